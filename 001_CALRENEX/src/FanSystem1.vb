''' <summary>
''' Provides the first data-entry sheet for a fan-system measure. It loads a FanSystemMeasure record
''' from the working database into the controls, then writes the edited values back through
''' ControlsToObject and SaveToDB. DoFormDisplay sets the current IDs and calls LoadData, which
''' raises IsLoadingForm so the city and ambient-temperature handlers do not overwrite the loaded
''' inlet temperature with weather data. The Next button runs CheckFatal first, for blocking errors,
''' and then CheckFields, for warnings the user may override, before it saves and hands the same IDs
''' to FanSystem2. A shared default instance is created on demand and replaced when the previous one
''' has been disposed.
''' </summary>
Friend Class FanSystem1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the shared instance returned by DefInstance; the getter creates a new form when this
    ''' is Nothing or disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As FanSystem1
    ''' <summary>
    ''' Is True only while the DefInstance getter is running the constructor.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As FanSystem1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FanSystem1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As FanSystem1)
            m_vb6FormDefInstance = value
        End Set
    End Property

    ''' <summary>
    ''' Set by DoFormDisplay and used for the site and measure name lookups, the database load and
    ''' save, and the hand-off to FanSystem2.
    ''' </summary>
    Private iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID As Short

    ''' <summary>
    ''' The record behind the controls; cmdNextPage_Click sets it to Nothing so the Activated
    ''' handler reloads it from the database when this form becomes active again.
    ''' </summary>
    Private _MeasureInfo As FanSystemMeasure
    Private iInstType As InstallType
    Dim fmtr As FanSystemFormatter = New FanSystemFormatter
    ''' <summary>
    ''' True while LoadData fills the controls, so selection-change handlers can tell programmatic
    ''' changes from user edits.
    ''' </summary>
    Private IsLoadingForm As Boolean

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' bModifiedInit stays True across the whole load and is cleared only after LoadData has
        ' filled every control.
        bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        SetFormHeader(Me, MeasureTypeIDToStr(53), "Sheet 1")

        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", Nothing)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", Nothing)

        LoadData()
        bModifiedInit = False

        SpcNavBar1.FinishEnabled = False
        Visible = True
        ' In step mode, a ProcessStepByStep result of 1 invokes the Finish handler directly, as if
        ' the navigation bar's Finish had been clicked.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdOK_Click(Me.SpcNavBar1, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub LoadData()
        Dim newObj As New FanSystemMeasure
        IsLoadingForm = True
        ' A fresh object is loaded each time, so no values from an earlier load carry over into
        ' the controls.
        _MeasureInfo = New FanSystemMeasure
        _MeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        ObjectToControls()
        IsLoadingForm = False
    End Sub

    Private Sub SaveData()
        ControlsToObject()
        _MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Sub FanSystem1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        PositionForm(Me, False)
        ' Reloads only when the record was cleared, which happens after moving on to FanSystem2.
        If (_MeasureInfo Is Nothing) Then
            LoadData()
        End If
    End Sub

    Private Sub FanSystem1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub FanSystem1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure in the setup calls below is ignored and the next call still runs.
        On Error Resume Next

        SetFormColors(Me)
        ' The city list must be filled before ObjectToControls, which selects a city by list
        ' position.
        LoadWeatherList(cmbCity)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Intercepts WM_SYSCOMMAND (274) whose command, with the low four bits masked off by
        ' 65520, is SC_CLOSE (61536); when HandleQueryUnload returns False, the message is
        ' swallowed and the window stays open.
        If m.Msg = 274 AndAlso (m.WParam.ToInt32 And 65520) = 61536 Then
            If HandleQueryUnload(Me) = False Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub ControlsToObject()
        _MeasureInfo.Name = txtFanSystemName.Text
        ' The stored city ID is the list index plus one; for example, the third entry (index 2) is
        ' saved as 3, and no selection (-1) is saved as 0.
        _MeasureInfo.LocationCity = cmbCity.SelectedIndex + 1
        ' Converts the combo text back to the enum using the type of the current FanSystemType
        ' value.
        _MeasureInfo.FanSystemType = CType(FanSystemFormatter.Parse(_MeasureInfo.FanSystemType.GetType(), cmbFanSystemType.Text), Integer)
        ' Index 0 means one fan; no selection gives 0.
        _MeasureInfo.NumFans = cmbNumFans.SelectedIndex + 1
        _MeasureInfo.AmbientAirTemp = (cmbAmbientAirTemp.Text = "Yes")
        _MeasureInfo.InletAirTemp = SafeCDbl(txtInletAirTemp.Text)
        _MeasureInfo.Exhaust = (cmbExhaust.Text = "Yes")
        _MeasureInfo.DesignMaxFlow = SafeCDbl(txtFlow.Text)
        ' When the system is exhausting, the static-pressure box is hidden, so zero is stored
        ' instead of whatever text it still holds.
        If _MeasureInfo.Exhaust = False Then
            _MeasureInfo.TotalStaticPressure = SafeCDbl(txtStaticPressure.Text)
        Else
            _MeasureInfo.TotalStaticPressure = 0
        End If
    End Sub

    Private Sub ObjectToControls()
        txtFanSystemName.Text = _MeasureInfo.Name
        ' A city ID of 0 means none was chosen, so the current selection is left unchanged.
        If (_MeasureInfo.LocationCity > 0) Then
            cmbCity.SelectedIndex = _MeasureInfo.LocationCity - 1
        End If
        cmbFanSystemType.SelectedItem = fmtr.Format("Enum", _MeasureInfo.FanSystemType, Nothing)
        ' NumFans 0 gives index -1, which clears the selection.
        cmbNumFans.SelectedIndex = _MeasureInfo.NumFans - 1
        cmbAmbientAirTemp.Text = IIf(_MeasureInfo.AmbientAirTemp, "Yes", "No")
        ' Zero is shown as blank, and other values are formatted with thousands separators and up
        ' to two decimals; for example, 1234.567 is shown as 1,234.57.
        txtInletAirTemp.Text = IIf(_MeasureInfo.InletAirTemp = 0, "", Format(_MeasureInfo.InletAirTemp, "#,##0.##"))
        cmbExhaust.Text = IIf(_MeasureInfo.Exhaust, "Yes", "No")
        txtFlow.Text = IIf(_MeasureInfo.DesignMaxFlow = 0, "", Format(_MeasureInfo.DesignMaxFlow, "#,##0.##"))
        ' Unlike flow and inlet temperature, static pressure is written back without number
        ' formatting.
        txtStaticPressure.Text = IIf(_MeasureInfo.TotalStaticPressure = 0, "", _MeasureInfo.TotalStaticPressure)
    End Sub

    ''' <summary>
    ''' Collects each warning as a comma-prefixed "label; message" entry and shows them all in one
    ''' Yes/No prompt.
    ''' </summary>
    Private Function CheckFields() As Boolean

        'should return TRUE unless user cancels or field is out of range (we've already covered the fatal stuff before this is called

        Dim p As Control
        Dim sTmp As String
        Dim iIndex As Integer
        Dim iResult As Microsoft.VisualBasic.MsgBoxResult
        Dim bTest As Boolean
        Dim sErrText, sContinueText As String

        Dim RequiredFields() As Object = {New Object() {txtFanSystemName, "Fan System Name"}, _
                                            New Object() {cmbCity, "Location/City"}, _
                                            New Object() {cmbFanSystemType, "Fan System Type"}, _
                                            New Object() {cmbNumFans, "Number of Fans"}, _
                                           New Object() {txtFlow, "System Design Flow"}, _
                                           New Object() {txtStaticPressure, "System Total Static Press."}}

        sTmp = ""
        For iIndex = LBound(RequiredFields) To UBound(RequiredFields)

            p = RequiredFields(iIndex)(0) 'downcast to a Control

            ' A field counts as required only when it, its parent and its enabled state are all
            ' visible and active, so the static-pressure box hidden in exhaust mode is never
            ' flagged.
            bTest = p.Parent.Visible And p.Enabled And p.Visible
            If (bTest And IsControlEmpty(p)) Then sTmp = sTmp & "," & RequiredFields(iIndex)(1) & "; Blank Field"
        Next

        ' The 32–200 range check applies only when the inlet temperature is user-editable, that
        ' is, when ambient air temperature is "No".
        If txtInletAirTemp.Enabled = True Then
            If (32 > SafeCDbl(txtInletAirTemp.Text) OrElse SafeCDbl(txtInletAirTemp.Text) > 200) Then sTmp = sTmp & ",Inlet Air Temperature; Range from 32°F to 200°F."
        End If

        If sTmp <> "" Then
            sErrText = "The following warning(s) were found:"
            sContinueText = vbCrLf & "Would you like to continue anyway?"
            ' Drops the leading comma, then turns every remaining comma into a new tab-indented
            ' line; for example, ",A; Blank Field,B; Blank Field" becomes two indented lines.
            sTmp = Mid(sTmp, 2)
            sTmp = vbCrLf & vbTab & Replace(sTmp, ",", vbCrLf & vbTab)
            iResult = MsgBox(sErrText & sTmp & sContinueText, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "CALRENEX")
            CheckFields = (iResult = MsgBoxResult.Yes)
        Else
            CheckFields = True
        End If

    End Function

    ''' <summary>
    ''' Stops at the first failing field, shows a critical message, focuses that control and returns
    ''' False.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim sTmp As String
        Dim allowNegs As Boolean

        If cmbCity.SelectedIndex = -1 Then
            sTmp = "You must select the Location/City before continuing."
            MsgBox(sTmp, MsgBoxStyle.Critical, "CALRENEX")
            cmbCity.Focus()
            CheckFatal = False
            Exit Function
        End If

        If cmbFanSystemType.SelectedIndex = -1 Then
            sTmp = "You must select a Fan System Type before continuing."
            MsgBox(sTmp, MsgBoxStyle.Critical, "CALRENEX")
            cmbFanSystemType.Focus()
            CheckFatal = False
            Exit Function
        End If

        If cmbNumFans.SelectedIndex = -1 Then
            sTmp = "You must select Number of Fans before continuing."
            MsgBox(sTmp, MsgBoxStyle.Critical, "CALRENEX")
            cmbNumFans.Focus()
            CheckFatal = False
            Exit Function
        End If

        ' The flow must be above zero, but only while its text box is visible.
        allowNegs = txtFlow.Visible
        If allowNegs And 0 >= SafeCDbl(txtFlow.Text) Then
            sTmp = "System Design Flow must be greater than zero."
            MsgBox(sTmp, MsgBoxStyle.Critical, "CALRENEX")
            txtFlow.Focus()
            CheckFatal = False
            Exit Function
        End If

        ' The static pressure is checked only while visible, so exhaust systems skip this test.
        allowNegs = txtStaticPressure.Visible
        If allowNegs And 0 >= SafeCDbl(txtStaticPressure.Text) Then
            sTmp = "System Total Static Pressure must be greater than zero."
            MsgBox(sTmp, MsgBoxStyle.Critical, "CALRENEX")
            txtStaticPressure.Focus()
            CheckFatal = False
            Exit Function
        End If

        CheckFatal = True
    End Function

    Private Sub cmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        If (IsLoadingForm = False) Then
            UpdateInletAirTemperature()
        End If
    End Sub
    Private Sub cmbAmbientAirTemp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAmbientAirTemp.SelectedIndexChanged
        ' The inlet temperature is editable only when ambient air is not used.
        txtInletAirTemp.Enabled = cmbAmbientAirTemp.Text = "No"
        If (IsLoadingForm = False) Then
            UpdateInletAirTemperature()
        End If
    End Sub

    Private Sub cmbExhaust_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExhaust.SelectedIndexChanged

        ' Choosing exhaust relabels the flow field, swaps its tooltip, and hides static pressure,
        ' which also removes it from both validations.
        lblFlow.Text = IIf(cmbExhaust.Text = "No", "System Design (Max) Flow (CFM)", "Exhaust Flow (CFM)")
        Dim sToolTipText As String = IIf(cmbExhaust.Text = "No", "Max. system flow, which may correspond with fan flow at maximum operating" + System.Environment.NewLine + "flow condition -- used to estimate system loss curve.", "Max. exhaust flow; fan flow with dampers fully open or with no flow control.")
        ToolTip1.SetToolTip(txtFlow, sToolTipText)
        lblStaticPressure.Visible = cmbExhaust.Text = "No"
        txtStaticPressure.Visible = cmbExhaust.Text = "No"


    End Sub

    Private Sub UpdateInletAirTemperature()
        If (cmbAmbientAirTemp.Text = "Yes") Then
            ' Uses the same index-plus-one mapping as LocationCity to read the ambient temperature
            ' for the weather zone, with 0 as the default.
            txtInletAirTemp.Text = LookupFloatField("AmbientTemp", "WeatherZone", "ID=" & CStr(cmbCity.SelectedIndex + 1), 0, Nothing)
        End If
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Going Home saves without running CheckFatal or CheckFields.
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Saves to the working database, copies from it, and then reloads so the controls show the
        ' values as stored.
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Leaving is abandoned when ExitMeasure returns False.
        If ExitMeasure(Me) = False Then Exit Sub
        SavePosition(Me, False)
        GotoPrevPage(Me)
        ' Only the preliminary and application submittal levels reopen the measure-data form for
        ' this measure.
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_1YEAR
                'NOP
            Case SubmittalLevel.SUBMIT_PRELIM
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL
                'NOP
        End Select
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Marks the data as modified before validation, so it stays set even if a check fails.
        bModified = True
        If Not CheckFatal() Then Exit Sub
        If Not CheckFields() Then Exit Sub
        SaveData()
        SavePosition(Me, False)

        ' FanSystem2 is configured for an existing record at fan 1 before it is displayed.
        FanSystem2.DefInstance.IsExisting = True
        FanSystem2.DefInstance.FanNum = 1
        PushForm(Me)
        _MeasureInfo = Nothing
        FanSystem2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

        ' The form is hidden rather than closed.
        Me.Visible = False
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    ''' <summary>
    ''' Normalizes any typed value to the same display format that ObjectToControls uses.
    ''' </summary>
    Private Sub txtInletAirTemp_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInletAirTemp.LostFocus
        If Trim(txtInletAirTemp.Text) <> "" Then
            txtInletAirTemp.Text = Format(SafeCDbl(txtInletAirTemp.Text), "#,##0.##")
        End If
    End Sub

    ''' <summary>
    ''' Reformats the flow the same way; blank text is left blank.
    ''' </summary>
    Private Sub txtFlow_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlow.LostFocus
        If Trim(txtFlow.Text) <> "" Then
            txtFlow.Text = Format(SafeCDbl(txtFlow.Text), "#,##0.##")
        End If
    End Sub

End Class
