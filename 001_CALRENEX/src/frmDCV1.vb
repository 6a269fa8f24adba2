''' <summary>
''' First of two data-entry sheets for a Demand Control Ventilation measure, showing and editing
''' equipment, city, economizer, efficiency, building type and building area. DoFormDisplay stores
''' the project, sponsor, site and measure IDs. LoadData then reads the measure from the working
''' database into m_DCVMeasure and binds the controls to its Site object, and edits flow back into
''' that object through the bindings and the change handlers. SaveData writes the measure back, and
''' Home, Save and Next all call it before doing anything else. Next passes the same DCVMeasure
''' instance to frmDCV2 and hides this form, so both sheets edit one object.
''' </summary>
Friend Class frmDCV1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The shared default instance. DefInstance creates it on demand and creates a new one after
    ''' the form is disposed, so callers always reach one live form.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmDCV1
    ''' <summary>
    ''' True only while the DefInstance getter is constructing a form, which tells the constructor
    ''' to register itself as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The measure being edited. LoadData replaces it with a blank DCVMeasure when the measure ID
    ''' is zero or less, and Next hands this same instance to frmDCV2.
    ''' </summary>
    Private m_DCVMeasure As New DCVMeasure
    ''' <summary>
    ''' The measure's Site object, which every control binds to. RebindControls does nothing while
    ''' it is Nothing.
    ''' </summary>
    Private m_DCVData As DCVData

    ''' <summary>
    ''' These IDs are copied in DoFormDisplay. LoadData and SaveData use the measure and site IDs,
    ''' and all four are passed on to frmDCV2.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    Public Sub New()
        MyBase.New()
        ' A form built directly becomes the default instance only when none exists yet and either
        ' DefInstance is building it or this class is the program's entry-point type. The
        ' reflection check sits in Try, so any failure there leaves the field unset.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmDCV1
        Get
            ' A form that was closed and disposed can't be shown again, so a new one is built in
            ' its place.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmDCV1
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmDCV1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Entry point called by the previous form. The ByRef IDs are only read here.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        ' Finish is turned off on this sheet, which the header labels as sheet 1 of 2.
        SpcNavBar1.FinishEnabled = False

        ' bModifiedInit stays True while LoadData fills the controls, because their change
        ' handlers set bModified. It is cleared again afterwards.
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' load any available data from database
        Call SetFormHeader(Me, "Demand Control Ventilation (DCV)", "Sheet 1 of 2")
        ' LoadData must run after the IDs are stored, because it looks up the names and the
        ' measure by these fields.
        Call LoadData()

        bModifiedInit = False

        Me.Visible = True

        ' In step-by-step mode, an OK from ProcessStepByStep moves straight on through the Next
        ' handler, including its required-field check and save.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
                Call cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' Both lists are filled before LoadData. RebindControls sets their SelectedIndex from stored
    ''' values, and that needs the items to be present.
    ''' </summary>
    Private Sub frmDCV1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call SetFormColors(Me)
        Call PositionForm(Me, False)
        Call SetToolTips(Me)

        Call LoadComboBoxItems(Me.cmbCity, "Name", "WeatherZone", "ORDER BY ID")
        Call LoadBldgType()

        ' load any available data from database
        Call LoadData()

    End Sub

    ''' <summary>
    ''' The item order defines the stored code, since BldgType = list index + 1. So School is 1 and
    ''' Small Office is 4.
    ''' </summary>
    Private Sub LoadBldgType()
        cmbBldgType.Items.Clear()
        Call cmbBldgType.Items.Add("School")
        Call cmbBldgType.Items.Add("Retail")
        Call cmbBldgType.Items.Add("Restaurant")
        Call cmbBldgType.Items.Add("Small Office")
    End Sub

    ''' <summary>
    ''' The order matters here. UnbindControls drops bindings to the old data object before
    ''' m_DCVData is replaced, and RebindControls then attaches the controls to the new one.
    ''' </summary>
    Private Sub LoadData()

        ' display the site and measure names
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", WorkingDatabase)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", WorkingDatabase)

        UnbindControls()

        ' A measure ID of zero or less has no stored record, so a blank measure is used instead.
        If iCurMeasureID > 0 Then
            Call m_DCVMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
        Else
            m_DCVMeasure = New DCVMeasure
        End If

        m_DCVData = m_DCVMeasure.Site

        RebindControls()
    End Sub

    Private Sub SaveData()

        ' The measure is flagged as having missing data when GetMissingFields returns any text,
        ' and the flag is cleared otherwise. The save goes ahead in both cases.
        If GetMissingFields(Me) <> "" Then
            Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If


        ' The bindings are removed for the write and rebuilt afterwards. Rebuilding also runs the
        ' combo and option handlers again, which set bModified.
        UnbindControls()

        Call m_DCVMeasure.SaveToDatabase(iCurMeasureID, WorkingDatabase)

        RebindControls()
    End Sub


    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Back leaves only when ExitMeasure allows it, and it does not call SaveData.
        If Not ExitMeasure(Me) Then
            Exit Sub
        End If
        Call SavePosition(Me, False)
        Call GotoPrevPage(Me)
        ' The preliminary and application levels return to measure data sheet 1 for this measure.
        ' The one-year and install levels open no further form here.
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_1YEAR
            Case SubmittalLevel.SUBMIT_PRELIM
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL
        End Select
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoMainPage(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    ''' <summary>
    ''' Saves the measure, runs CopyFromWorkingDB, then reloads so the controls show the values as
    ''' stored.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()

        Call CopyFromWorkingDB(Nothing)

        Call LoadData()
    End Sub

    Private Sub frmDCV1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Text boxes get two-way data bindings. Combos and option buttons are set by hand, and their
    ''' handlers are called directly so the data object also receives derived values such as
    ''' WeatherZone.
    ''' </summary>
    Private Sub RebindControls()
        If Not (m_DCVData Is Nothing) Then
            txtManufacturer.DataBindings.Add("Text", m_DCVData, "Manufacturer")
            txtModel.DataBindings.Add("Text", m_DCVData, "Model")
            txtSerial.DataBindings.Add("Text", m_DCVData, "Serial")

            ' set combo boxes and check buttons to prior values
            cmbCity.SelectedIndex = m_DCVData.City - 1
            cmbCity_SelectedIndexChanged(Me, New System.EventArgs())

            ' An IsEconomy value other than YES or NO leaves both buttons untouched. The same
            ' holds below for an Efficiency value that isn't LOW, MEDIUM or HIGH.
            If m_DCVData.IsEconomy = DCVData.EconomyTypes.YES Then
                OpYes.Checked = True
                OpYes_CheckedChanged(Me, New System.EventArgs())
            ElseIf m_DCVData.IsEconomy = DCVData.EconomyTypes.NO Then
                OpNo.Checked = True
                OpNo_CheckedChanged(Me, New System.EventArgs())
            End If

            If m_DCVData.Efficiency = DCVData.EfficiencyTypes.LOW Then
                OpLow.Checked = True
                OpLow_CheckedChanged(Me, New System.EventArgs())
            ElseIf m_DCVData.Efficiency = DCVData.EfficiencyTypes.MEDIUM Then
                OpMedium.Checked = True
                OpMedium_CheckedChanged(Me, New System.EventArgs())
            ElseIf m_DCVData.Efficiency = DCVData.EfficiencyTypes.HIGH Then
                OpHigh.Checked = True
                OpHigh_CheckedChanged(Me, New System.EventArgs())
            End If

            cmbBldgType.SelectedIndex = m_DCVData.BldgType - 1
            cmbBldgType_SelectedIndexChanged(Me, New System.EventArgs())


            txtBldgArea.DataBindings.Add("Text", m_DCVData, "BldgArea")
        End If
    End Sub

    ''' <summary>
    ''' Only the form's direct child controls are visited; controls placed inside containers are not
    ''' reached by this loop.
    ''' </summary>
    Private Sub UnbindControls()
        ' remove databindings
        For Each ctl As Control In Me.Controls
            ctl.DataBindings.Clear()
        Next ctl
    End Sub


    ''' <summary>
    ''' Each option handler writes only when its own button becomes checked. That way the unchecking
    ''' of another button in the group can't overwrite the value.
    ''' </summary>
    Private Sub OpYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpYes.CheckedChanged
        bModified = True

        If Not (m_DCVData Is Nothing) Then
            If OpYes.Checked Then
                m_DCVData.IsEconomy = DCVData.EconomyTypes.YES
            End If
        End If
    End Sub

    Private Sub OpNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpNo.CheckedChanged
        bModified = True

        If Not (m_DCVData Is Nothing) Then
            If OpNo.Checked Then
                m_DCVData.IsEconomy = DCVData.EconomyTypes.NO
            End If
        End If
    End Sub

    Private Sub OpLow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpLow.CheckedChanged
        bModified = True

        If Not (m_DCVData Is Nothing) Then
            If OpLow.Checked Then
                m_DCVData.Efficiency = DCVData.EfficiencyTypes.LOW
            End If
        End If
    End Sub

    Private Sub OpMedium_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpMedium.CheckedChanged
        bModified = True
        If Not (m_DCVData Is Nothing) Then
            If OpMedium.Checked Then
                m_DCVData.Efficiency = DCVData.EfficiencyTypes.MEDIUM
            End If
        End If
    End Sub

    Private Sub OpHigh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpHigh.CheckedChanged
        bModified = True
        If Not (m_DCVData Is Nothing) Then
            If OpHigh.Checked Then
                m_DCVData.Efficiency = DCVData.EfficiencyTypes.HIGH
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores list index + 1, so choosing Restaurant (index 2) stores 3.
    ''' </summary>
    Private Sub cmbBldgType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBldgType.SelectedIndexChanged
        bModified = True

        If Not (m_DCVData Is Nothing) Then
            m_DCVData.BldgType = cmbBldgType.SelectedIndex + 1
        End If
    End Sub

    Private Sub cmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        bModified = True

        If Not (m_DCVData Is Nothing) Then
            ' WeatherZone is the zone looked up from the city's name plus one, so a lookup result
            ' of 4 stores 5. City keeps the 1-based list position.
            m_DCVData.WeatherZone = LookupWeatherZone(cmbCity.Text) + 1
            m_DCVData.City = cmbCity.SelectedIndex + 1
        End If
    End Sub

    ''' <summary>
    ''' CheckRequired must pass before anything is saved or the page changes.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked

        If Not CheckRequired(Me) Then
            Exit Sub
        End If

        Call SaveData()

        Call SavePosition(Me, False)

        ' Sheet 2 receives this very object, so its edits act on the instance that SaveData has
        ' just written.
        frmDCV2.DefInstance.DCVMeas = m_DCVMeasure

        Call frmDCV2.DefInstance.Show()
        Call PushForm(Me)
        ' This form is pushed on the form stack and recorded as sheet 2's previous form before it
        ' is hidden.
        frmDCV2.DefInstance.m_PrevForm = Me

        Me.Visible = False

        ' Sheet 2 is already shown by this point, and DoFormDisplay then gives it the same four
        ' IDs.
        frmDCV2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)


    End Sub

    ''' <summary>
    ''' Text edits only set bModified here; the new text reaches m_DCVData through the binding.
    ''' </summary>
    Private Sub txtManufacturer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtManufacturer.TextChanged
        bModified = True
    End Sub

    Private Sub txtModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtModel.TextChanged
        bModified = True
    End Sub

    Private Sub txtSerial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerial.TextChanged
        bModified = True
    End Sub

    Private Sub txtBldgArea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBldgArea.TextChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' Catches the close command from the title bar or system menu. The low four bits of wParam are
    ''' masked off before comparing with SC_CLOSE, and if HandleQueryUnload returns False the
    ''' message is dropped so the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If

        MyBase.WndProc(m)
    End Sub
End Class
