' Runs the first data-entry sheet for a thermal oxidizer measure. It loads a
' ThermalOxidizerMeasure from the working database, binds its site object's properties to the text
' boxes, and writes it back on save or navigation. DoFormDisplay records the project, sponsor,
' site and measure IDs and loads the data. LoadData and SaveData each clear every binding before
' rebinding, because RebindControls adds bindings rather than replacing them. Moving forward
' validates, saves, then opens sheet 3 for replacement measures or sheet 2 otherwise, passing the
' same IDs; clearing the measure reference on that path makes Form_Activated reload from the
' database when this form is activated again.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class frmThermalOxidizers1
    Inherits System.Windows.Forms.Form
    Implements SPCFormWithRebind

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Creates the shared instance lazily when none exists or the previous one was disposed; the
    ''' initializing flag tells the constructor that this new form is the one being registered.
    ''' </summary>
    Public Shared Property DefInstance() As frmThermalOxidizers1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmThermalOxidizers1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmThermalOxidizers1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

    Private Shared m_vb6FormDefInstance As frmThermalOxidizers1
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' When no shared instance exists, the form registers itself only if DefInstance is creating it
    ''' or if this form type declares the assembly entry point; the empty Catch lets construction
    ''' continue when that reflection check fails.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' IDs received by DoFormDisplay, used for the measure load and save and passed unchanged to
    ''' the next sheet.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    Private m_ThermalOxMeasure As ThermalOxidizerMeasure    'holds objects that are bound to controls
    ''' <summary>
    ''' Site object of the loaded measure; every text box binding points at it, and only LoadData
    ''' replaces it.
    ''' </summary>
    Private m_ThermalOxData As ThermalOxidizerSite

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short) Implements SPCFormWithRebind.DoFormDisplay
        SpcNavBar1.FinishEnabled = False   'don't allow premature exit
        ' bModifiedInit stays True only while LoadData runs and is cleared before the form is made
        ' visible.
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' Set form header
        Utils.SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.MEAS_OXIDIZERS), "Sheet 1 of " & CStr(SheetsPerMeasure(MeasureType.MEAS_OXIDIZERS, CalcMethod.METHOD_MEASURED_SAVINGS)))

        LoadData()
        bModifiedInit = False
        Visible = True

        ' In step mode the form advances automatically only when ProcessStepByStep returns vbOK,
        ' and it goes through the same validation as the Next button.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = vbOK Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' The save to the working database runs first, so CopyFromWorkingDB sees this sheet's
        ' current values.
        CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Confirm delete
        If Not ExitMeasure(Me) Then Exit Sub

        UnbindControls()
        SavePosition(Me, False)
        GotoPrevPage(Me)

        ' Only the preliminary and application submittal levels reopen the measure data sheet for
        ' this measure; the one-year and installation levels do nothing further after
        ' GotoPrevPage.
        Select Case iSubmitLevel
            Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
            Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
        End Select
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Range checks run before the required-field check, and either failure leaves the form
        ' open with nothing saved.
        If Not CheckRanges() Then Exit Sub

        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        ' The measure type decides the branch: a replacement goes to sheet 3 with IsExisting set,
        ' and every other type goes to sheet 2.
        If m_ThermalOxMeasure.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT Then  'changed from existing=true on 4/23/01
            frmThermalOxidizers3.DefInstance.IsExisting = True
            frmThermalOxidizers3.DefInstance.Show()
            PushForm(Me)
            Visible = False
            m_ThermalOxMeasure = Nothing 'don't want to put in form stack
            frmThermalOxidizers3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            frmThermalOxidizers2.DefInstance.Show()
            PushForm(Me)
            Visible = False
            m_ThermalOxMeasure = Nothing 'don't want to put in form stack
            frmThermalOxidizers2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        End If
    End Sub

    Private Sub LoadData()
        'changed 6/12/01 to load data
        UnbindControls()
        ' A fresh measure object is built on each load, so in-memory edits not yet saved are
        ' discarded; the site reference is taken from it so the bindings follow the new object.
        m_ThermalOxMeasure = New ThermalOxidizerMeasure
        m_ThermalOxMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
        m_ThermalOxData = m_ThermalOxMeasure.Site
        RebindControls()
    End Sub

    Private Sub SaveData()
        ' The missing-data flag for this measure is set whenever GetMissingFields returns any text
        ' and cleared otherwise, before the record is written.
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If

        ' Bindings are removed for the save and re-added afterwards, since RebindControls only
        ' ever adds them.
        UnbindControls()
        m_ThermalOxMeasure.SaveToDatabase(iCurMeasureID, WorkingDatabase)
        RebindControls()
    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
        ' Reloads only when the measure reference is empty, as it is after leaving for the next
        ' sheet; otherwise the in-memory object is kept.
        If m_ThermalOxMeasure Is Nothing Then LoadData()
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Fills the city combo from the weather list; picking a city triggers the elevation and
        ' ambient temperature lookup at the end of this class.
        LoadWeatherList(cmbCity)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub
    Private Sub cmbMeasureType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMeasureType.SelectedIndexChanged
        If Not m_ThermalOxMeasure Is Nothing Then
            ' The combo index is stored directly as the measure type value, so the combo items
            ' must stay in the same order as ThermalOxidizerMeasure.OxidizerMeasureTypes; the
            ' guard skips events fired before a measure is loaded.
            m_ThermalOxMeasure.MeasureType = cmbMeasureType.SelectedIndex
        End If
    End Sub

    Public Sub RebindControls() Implements SPCFormWithRebind.RebindControls
        'Don't try to bind controls to null objects.
        If Not m_ThermalOxMeasure Is Nothing Then
            cmbMeasureType.SelectedIndex = m_ThermalOxMeasure.MeasureType
        End If

        ' DataBindings.Add throws if the control already has a Text binding, which is why LoadData
        ' and SaveData clear bindings first. The heat-released label uses a Binding with a Format
        ' handler so the computed value is shown with grouping and one decimal.
        If Not m_ThermalOxData Is Nothing Then
            txtWasteGasConcentration.DataBindings.Add("Text", m_ThermalOxData, "VOCConcentration")
            txtWasteGasLoading.DataBindings.Add("Text", m_ThermalOxData, "VOCLoading")
            txtWasteGasCombustionHeat.DataBindings.Add("Text", m_ThermalOxData, "VOCHeat")
            txtWasteGasFlow.DataBindings.Add("Text", m_ThermalOxData, "WasteGasFlow")
            txtWasteGasTemp.DataBindings.Add("Text", m_ThermalOxData, "WasteGasTemp")
            Dim HeatReleasedFromVOCBinding As New System.Windows.Forms.Binding("Text", m_ThermalOxData, "HeatReleasedFromVOC")
            AddHandler HeatReleasedFromVOCBinding.Format, AddressOf FormatMyNumber
            lblHeatReleased.DataBindings.Add(HeatReleasedFromVOCBinding)
            txtSiteDRE.DataBindings.Add("Text", m_ThermalOxData, "DestructionRemovalEff")
            ' The city combo is set by value rather than bound; TextBox1 carries the bound City
            ' property.
            cmbCity.Text = m_ThermalOxData.City
            txtSiteElevation.DataBindings.Add("Text", m_ThermalOxData, "SiteElevation")
            txtAmbientTemp.DataBindings.Add("Text", m_ThermalOxData, "AverageAmbientTemp")
            txtOpHoursIdle.DataBindings.Add("Text", m_ThermalOxData, "AnnualOpHoursIdle")
            txtOpHoursFull.DataBindings.Add("Text", m_ThermalOxData, "AnnualOpHoursFull")
            TextBox1.DataBindings.Add("Text", m_ThermalOxData, "City")
        End If
    End Sub
    Private Sub UnbindControls()
        Dim oneCtrl As Control
        For Each oneCtrl In Me.Controls
            oneCtrl.DataBindings.Clear()
        Next
    End Sub

    Private Function CheckRanges() As Boolean
        ' Concentration must lie above 0 and at most 25, so 25 passes and 25.1 is rejected; the
        ' checks stop at the first field that fails and focus its control.
        If m_ThermalOxData.VOCConcentration <= 0 Then
            VB.MsgBox("Average VOC concentration must be greater than 0.", VB.MsgBoxStyle.OkOnly, "CALRENEX")
            txtWasteGasConcentration.Focus()
            Return False
        ElseIf m_ThermalOxData.VOCConcentration > 25 Then
            VB.MsgBox("This tool is not applicable to retrofits involving VOC concentration > 25%.", VB.MsgBoxStyle.OkOnly, "CALRENEX")
            txtWasteGasConcentration.Focus()
            Return False

        ElseIf Not ValidateRange(m_ThermalOxData.VOCLoading, 1, 500, True, "VOC loading must be between 1 and 500.", txtWasteGasLoading) Then
            Return False
        ElseIf Not ValidateRange(m_ThermalOxData.VOCHeat, 1, 50000, True, "VOC heat of combustion must be between 1 and 50,000.", txtWasteGasCombustionHeat) Then
            Return False

        ElseIf Not ValidateRange(m_ThermalOxData.WasteGasFlow, 100, 60000, True, "Volumetric flow rate must be between 100 and 60,000.", txtWasteGasFlow) Then
            Return False
        ElseIf Not ValidateRange(m_ThermalOxData.WasteGasTemp, 0, 500, True, "Entering temperature must be between 0 and 500.", txtWasteGasTemp) Then
            Return False

        ElseIf Not ValidateRange(m_ThermalOxData.DestructionRemovalEff, 75, 99.9, True, "Destruction removal efficiency must be between 75% and 99.9%.", txtSiteDRE) Then
            Return False
        ElseIf Not ValidateRange(m_ThermalOxData.AnnualOpHoursIdle, 0, 8760, True, "Annual operating hours at idle must be between 0 and 8760.", txtOpHoursIdle) Then
            Return False

        ElseIf Not ValidateRange(m_ThermalOxData.AnnualOpHoursFull, 0, 8760, True, "Annual operating hours at VOC destruction must be between 0 and 8760.", txtOpHoursFull) Then
            Return False

        ElseIf m_ThermalOxData.AnnualOpHoursIdle + m_ThermalOxData.AnnualOpHoursFull > 8760 Then
            VB.MsgBox("Total annual operating hours must be less than 8760.", VB.MsgBoxStyle.OkOnly, "CALRENEX")
            txtOpHoursIdle.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub FormatMyNumber(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        ' Only conversions to display text are formatted. With "#,###.#", 12345.67 shows as
        ' 12,345.7 and 0 shows as an empty string, since the pattern forces no digit.
        If cevent.DesiredType IsNot GetType(String) Then Exit Sub
        cevent.Value = CDbl(cevent.Value).ToString("#,###.#")
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' Closing from the title bar or Alt+F4 is dropped when HandleQueryUnload returns False.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And 65520) = SC_CLOSE Then
            If HandleQueryUnload(Me) = False Then
                Exit Sub
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    Private Sub cmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        If m_ThermalOxData Is Nothing Then Exit Sub
        m_ThermalOxData.City = cmbCity.Text
        ' The city name is placed inside a quoted filter with single quotes doubled, so a name
        ' containing an apostrophe stays inside the literal; each lookup also passes a numeric
        ' default, 0 for elevation and 68 for temperature.
        m_ThermalOxData.SiteElevation = LookupFloatField("Elevation", "WeatherZone", "Name='" & Replace(m_ThermalOxData.City, "'", "''") & "'", 0, WorkingDatabase)
        m_ThermalOxData.AverageAmbientTemp = LookupFloatField("AmbientTemp", "WeatherZone", "Name='" & Replace(m_ThermalOxData.City, "'", "''") & "'", 68, WorkingDatabase)
    End Sub
End Class
