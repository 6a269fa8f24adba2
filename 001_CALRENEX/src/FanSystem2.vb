' Collects nameplate data for one fan of a fan system measure, either an existing fan or a
' proposed one, and moves the user on through the measure's screens. DoFormDisplay stores the
' project, sponsor, site and measure IDs and calls LoadData, which loads a FanSystemMeasure from
' the working database. Assigning that measure through FanSysMeasure picks the fan from
' ExistingFans or ProposedFans at the zero-based _FanNum, sets which inputs are enabled, rebuilds
' the combo lists and fills the controls. IsExisting and FanNum choose the fan, so they should be
' set before DoFormDisplay loads the data. On navigation, SaveData copies the controls back into
' the fan and saves the whole measure; Next also validates the input and, after the last proposed
' fan, calculates and checks the results.
Option Strict Off
Option Explicit On
Public Class FanSystem2
    Inherits System.Windows.Forms.Form
    Const CURRENT_SCREEN As Integer = 1

    ''' <summary>
    ''' Saved by DoFormDisplay and passed unchanged to the next forms; iCurMeasureID is also the key
    ''' for loading and saving the measure.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    ''' <summary>
    ''' The whole measure loaded from the working database. Leaving through Next sets it to Nothing,
    ''' so the Activated handler reloads it when the form is shown again.
    ''' </summary>
    Private _MeasureInfo As FanSystemMeasure

    ''' <summary>
    ''' The fan being edited, taken from _MeasureInfo at _FanNum. ControlsToObject and
    ''' UpdateFanEfficiency write the on-screen values into it.
    ''' </summary>
    Private _FanInfo As FanProperties
    Private _IsExisting As Boolean
    ''' <summary>
    ''' Zero-based index into the fan arrays, while the public FanNum property is one-based: setting
    ''' FanNum = 1 stores 0 here.
    ''' </summary>
    Private _FanNum As Integer

    ''' <summary>
    ''' Turns enum values into the display text held by the combo boxes; FanSystemFormatter.Parse
    ''' turns that text back into the enum.
    ''' </summary>
    Private fmtr As New FanSystemFormatter

    Private iInstType As GlobalVars.InstallType

#Region "Upgrade Support"
    ''' <summary>
    ''' Shared single instance, rebuilt the next time it is read once it is Nothing or has been
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As FanSystem2
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As FanSystem2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FanSystem2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As FanSystem2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Setting this picks the fan for the current existing or proposed mode. For an existing fan
    ''' only the motor button is enabled here. For a proposed fan EnableInputs decides by
    ''' replacement type. UpdateControls must run before ObjectToControls, because setting
    ''' SelectedItem only works once the combo lists hold the items.
    ''' </summary>
    Private Property FanSysMeasure() As FanSystemMeasure
        Get
            FanSysMeasure = _MeasureInfo
        End Get
        Set(ByVal Value As FanSystemMeasure)
            _MeasureInfo = Value
            If Not _MeasureInfo Is Nothing Then
                If _IsExisting Then
                    _FanInfo = _MeasureInfo.ExistingFans(_FanNum)
                    cmdMotorDetails.Enabled = True
                Else
                    _FanInfo = _MeasureInfo.ProposedFans(_FanNum)
                    EnableInputs()
                End If
                UpdateControls()
                ObjectToControls()
            End If

        End Set
    End Property

    ''' <summary>
    ''' Re-picks the fan only when a measure is already loaded, and updates the header label, but
    ''' does not refresh the other controls.
    ''' </summary>
    Public Property IsExisting() As Boolean
        Get
            IsExisting = _IsExisting
        End Get
        Set(ByVal Value As Boolean)
            _IsExisting = Value

            'Update the fan info
            If Not _MeasureInfo Is Nothing Then
                If _IsExisting Then
                    _FanInfo = _MeasureInfo.ExistingFans(_FanNum)
                Else
                    _FanInfo = _MeasureInfo.ProposedFans(_FanNum)
                End If
            End If

            lblInputHeader.Text = IIf(_IsExisting, "Existing", "Proposed") & " Fan Nameplate Data"
        End Set
    End Property

    ''' <summary>
    ''' Converts between the one-based number callers use and the zero-based _FanNum; for example,
    ''' setting 3 stores 2, and reading returns 3 again.
    ''' </summary>
    Public Property FanNum() As Integer
        Get
            FanNum = _FanNum + 1
        End Get
        Set(ByVal Value As Integer)
            _FanNum = Value - 1

            'Update the fan info
            If Not _MeasureInfo Is Nothing Then
                If _IsExisting Then
                    _FanInfo = _MeasureInfo.ExistingFans(_FanNum)
                Else
                    _FanInfo = _MeasureInfo.ProposedFans(_FanNum)
                End If
            End If

            lblInputHeader.Text = IIf(_IsExisting, "Existing", "Proposed") & " Fan Nameplate Data"
        End Set
    End Property

    ''' <summary>
    ''' Set to True while the form loads and fills its controls, and reset to False after LoadData.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        Dim iSheetID As Short

        'Save all of the information given to MY form level variables
        GlobalVars.bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstType = LookupMeasureInstallType(iCurMeasureID)

        'Set the form's caption bar and the Form Title box in upper right
        iSheetID = IIf(IsExisting, 2, 7)
        SetFormHeader(Me, MeasureTypeIDToStr(53), "Sheet " & iSheetID)

        'Retrieve the site name from the database
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)

        'And the measure name
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)

        'Load the data into the MeasureInfo object
        LoadData()

        GlobalVars.bModifiedInit = False


        'Default the finish button to DISABLED
        SpcNavBar1.FinishEnabled = False

        Me.Visible = True

        '----- If the entry mode is step-by-step, display the first input form
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            ' In step-by-step mode the form runs its inputs in sequence, and an OK result is
            ' treated as a Finish click.
            If ProcessStepByStep((Me)) = Windows.Forms.DialogResult.OK Then
                Call cmdOK_Click(SpcNavBar1, New System.EventArgs())
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds a new measure object each time. Assigning it through FanSysMeasure, not to the field,
    ''' is what selects the fan and refreshes the controls. FanSystem3 also gets this as its reload
    ''' delegate.
    ''' </summary>
    Private Sub LoadData()

        Dim TempMeasureInfo As New FanSystemMeasure
        'Load the data into the MeasureInfo object
        TempMeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        FanSysMeasure = TempMeasureInfo

    End Sub

    ''' <summary>
    ''' The controls are copied into _FanInfo first, so the save writes what is on screen. It needs
    ''' _MeasureInfo to be loaded.
    ''' </summary>
    Private Sub SaveData()
        ControlsToObject()
        _MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Sub FanSystem2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'All positioning code is in this function
        PositionForm(Me, False)

        'In case the data didn't load on the Load Event, try it again
        If _MeasureInfo Is Nothing Then
            LoadData()
        End If

    End Sub

    Private Sub FanSystem2_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)

    End Sub


    Private Sub FanSystem2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Sets the form colors
        SetFormColors(Me)

        'Position the form
        PositionForm(Me, False)
        SetToolTips(Me)

    End Sub


    ''' <summary>
    ''' The low four bits of wParam are masked off before comparing with SC_CLOSE. When
    ''' HandleQueryUnload returns False, the message is not passed on and the window stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'Override the WndProc in System.Windows.Forms.Form to handle when
        'the user clicks the 'X' in the form corner
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If HandleQueryUnload(Me) = False Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Copies every input into _FanInfo. A blank fan type keeps the previous FanType ID. Numbers go
    ''' through SafeCDbl, and the enum combos are parsed back from their display text.
    ''' </summary>
    Private Sub ControlsToObject()
        With _FanInfo
            .FanID = txtFanID.Text
            .Manufacturer = txtManufacturer.Text
            .Model = txtModel.Text
            .SerialNumber = txtSerialNum.Text
            If Trim(cmbFanType.Text) <> "" Then
                .FanType = DatabaseFuncs.Name2ID(cmbFanType.Text, "FanSystemFanTypes")
            End If
            .ControlType = FanSystemFormatter.Parse(.ControlType.GetType, cmbControlType.Text)
            .DriveType = FanSystemFormatter.Parse(.DriveType.GetType, cmbDriveType.Text)
            .FanSpeed = SafeCDbl(txtFanSpeed.Text)
            .Flow = SafeCDbl(txtFlow.Text)
            .TotalStaticPressure = SafeCDbl(txtTotalStaticPressure.Text)
            .Efficiency = SafeCDbl(txtEfficiency.Text)
        End With
    End Sub

    ''' <summary>
    ''' Shows zero numbers as blank fields rather than "0"; for example, a FanSpeed of 1750.5 shows
    ''' as "1,750.5" and 0 shows as "".
    ''' </summary>
    Private Sub ObjectToControls()
        txtFanID.Text = _FanInfo.FanID
        txtManufacturer.Text = _FanInfo.Manufacturer
        txtModel.Text = _FanInfo.Model
        txtSerialNum.Text = _FanInfo.SerialNumber
        cmbFanType.SelectedItem = DatabaseFuncs.Id2Name(_FanInfo.FanType, "FanSystemFanTypes")
        cmbControlType.SelectedItem = fmtr.Format("Enum", _FanInfo.ControlType, Nothing)
        cmbDriveType.SelectedItem = fmtr.Format("Enum", _FanInfo.DriveType, Nothing)
        txtFanSpeed.Text = IIf(_FanInfo.FanSpeed = 0, "", Format(_FanInfo.FanSpeed, "#,##0.###"))
        txtFlow.Text = IIf(_FanInfo.Flow = 0, "", Format(_FanInfo.Flow, "#,##0.###"))
        txtTotalStaticPressure.Text = IIf(_FanInfo.TotalStaticPressure = 0, "", Format(_FanInfo.TotalStaticPressure, "#,##0.00"))
        txtEfficiency.Text = IIf(_FanInfo.Efficiency = 0, "", Format(_FanInfo.Efficiency, "#,##0.#"))

        lblSystemMaxFlow.Text = Format(_MeasureInfo.DesignMaxFlow, "#,000") & IIf(_MeasureInfo.Exhaust, " (System Exhaust Flow)", " (System Design Flow)")
        ' Blank when DesignMaxFlow is not positive; for example, 12000 on a non-exhaust system
        ' shows "12,000 (System Design Flow)".
        lblSystemMaxFlow.Text = IIf(_MeasureInfo.DesignMaxFlow > 0, Format(_MeasureInfo.DesignMaxFlow, "#,000") & IIf(_MeasureInfo.Exhaust, " (System Exhaust Flow)", " (System Design Flow)"), "")
        lblDriveMotorHP.Text = IIf(_FanInfo.DriveMotor.Size = 0, "", Format(_FanInfo.DriveMotor.Size, "#,##0"))
    End Sub

    ''' <summary>
    ''' Fan fields are editable for FAN_ONLY or FAN_AND_MOTOR replacement, and the motor button is
    ''' enabled for MOTOR_ONLY or FAN_AND_MOTOR. The control type also stays locked when the fan
    ''' already has a variable speed drive.
    ''' </summary>
    Private Sub EnableInputs()
        Dim bEnable_Fan As Boolean
        Dim bEnable_Motor As Boolean
        Dim bCommonCheck As Boolean

        'Enable the approipriate controls
        bEnable_Fan = _MeasureInfo.FanReplacementType(_FanNum) = FanProperties.FanReplacementTypes.FAN_ONLY Or _
        _MeasureInfo.FanReplacementType(_FanNum) = FanProperties.FanReplacementTypes.FAN_AND_MOTOR

        bEnable_Motor = _MeasureInfo.FanReplacementType(_FanNum) = FanProperties.FanReplacementTypes.MOTOR_ONLY Or _
            _MeasureInfo.FanReplacementType(_FanNum) = FanProperties.FanReplacementTypes.FAN_AND_MOTOR


        ' True only when the control type is neither the axial nor the centrifugal variable speed
        ' drive.
        bCommonCheck = Not (_FanInfo.ControlType = FanProperties.ControlTypes.AXIAL_VARIABLE_SPEED_DRIVE) And (_FanInfo.ControlType <> FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE)

        txtFanID.Enabled = bEnable_Fan
        txtManufacturer.Enabled = bEnable_Fan
        txtModel.Enabled = bEnable_Fan
        txtSerialNum.Enabled = bEnable_Fan
        cmbFanType.Enabled = bEnable_Fan
        cmbControlType.Enabled = bEnable_Fan And bCommonCheck
        cmbDriveType.Enabled = bEnable_Fan
        txtFanSpeed.Enabled = bEnable_Fan
        txtFlow.Enabled = bEnable_Fan

        txtTotalStaticPressure.Enabled = bEnable_Fan
        txtEfficiency.Enabled = bEnable_Fan
        cmdMotorDetails.Enabled = bEnable_Motor

    End Sub
    ''' <summary>
    ''' Rebuilds the combo lists for the measure's system type. If the fan already has a variable
    ''' speed drive, the control type list holds only that entry. Otherwise it offers on/off and
    ''' outlet dampers, plus inlet vanes on a centrifugal system that is not exhaust.
    ''' </summary>
    Private Sub UpdateControls()
        Dim bCentrifugal As Boolean
        Dim bCommonCheck As Boolean
        bCentrifugal = _MeasureInfo.FanSystemType = FanSystemMeasure.FanSystemTypes.CENTRIFUGAL
        bCommonCheck = Not (_FanInfo.ControlType = FanProperties.ControlTypes.AXIAL_VARIABLE_SPEED_DRIVE) _
                      And (_FanInfo.ControlType <> FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE)

        cmbFanType.Items.Clear()
        ' Fan types are limited to rows matching the numeric system type and the exhaust flag,
        ' written as Yes or No.
        LoadComboBoxItems(Me.cmbFanType, "Name", "FanSystemFanTypes", "WHERE System=" & _MeasureInfo.FanSystemType & " AND IsExhaust=" & IIf(_MeasureInfo.Exhaust, "Yes", "No"))
        cmbFanType.Text = DatabaseFuncs.Id2Name(_FanInfo.FanType, "FanSystemFanTypes")

        cmbControlType.Items.Clear()
        If bCentrifugal Then
            If _FanInfo.ControlType = FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE Then
                cmbControlType.Items.Add(fmtr.Format("Enum", FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE, Nothing))
            Else
                cmbControlType.Items.Add(fmtr.Format("Enum", FanProperties.ControlTypes.CENTRIFUGAL_ON_OFF, Nothing))
                cmbControlType.Items.Add(fmtr.Format("Enum", FanProperties.ControlTypes.CENTRIFUGAL_OUTLET_DAMPERS, Nothing))
                If Not _MeasureInfo.Exhaust Then cmbControlType.Items.Add(fmtr.Format("Enum", FanProperties.ControlTypes.CENTRIFUGAL_INLET_VANES, Nothing))
            End If
        Else
            If _FanInfo.ControlType = FanProperties.ControlTypes.AXIAL_VARIABLE_SPEED_DRIVE Then
                cmbControlType.Items.Add(fmtr.Format("Enum", FanProperties.ControlTypes.AXIAL_VARIABLE_SPEED_DRIVE, Nothing))
            Else
                cmbControlType.Items.Add(fmtr.Format("Enum", FanProperties.ControlTypes.AXIAL_ON_OFF, Nothing))
                cmbControlType.Items.Add(fmtr.Format("Enum", FanProperties.ControlTypes.AXIAL_OUTLET_DAMPERS, Nothing))
            End If
        End If

        ' Set after the list is filled so that the current value can match an entry.
        cmbControlType.Text = fmtr.Format("Enum", _FanInfo.ControlType, Nothing)

        cmbDriveType.Items.Clear()
        cmbDriveType.Items.Add(fmtr.Format("Enum", FanProperties.DriveTypes.DIRECT, Nothing))
        cmbDriveType.Items.Add(fmtr.Format("Enum", FanProperties.DriveTypes.STD_V_BELT_DRIVE, Nothing))
        cmbDriveType.Items.Add(fmtr.Format("Enum", FanProperties.DriveTypes.RUBBER_CHAIN, Nothing))

        cmbDriveType.Text = fmtr.Format("Enum", _FanInfo.DriveType, Nothing)

    End Sub

    ''' <summary>
    ''' Hard checks that block Next. The first failing check shows its message, moves focus to that
    ''' control and returns False, so the order sets which error the user sees. For example, with
    ''' DesignMaxFlow 10000, a flow of 12000 fails.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim sErr As String

        If cmbFanType.SelectedIndex = -1 Then
            sErr = "You must select a Fan Type before continuing."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            cmbFanType.Focus()
            Return False
        ElseIf cmbControlType.SelectedIndex = -1 Then
            sErr = "You must select a Control Type before continuing."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            cmbControlType.Focus()
            Return False
        ElseIf cmbDriveType.SelectedIndex = -1 Then
            sErr = "You must select Drive Type before continuing."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            cmbDriveType.Focus()
            Return False
        ElseIf 0 >= SafeCDbl(txtFanSpeed.Text) Then
            sErr = "Fan speed must be greater than zero."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            txtFanSpeed.Focus()
            Return False
        ElseIf (0 >= SafeCDbl(txtFlow.Text)) OrElse (SafeCDbl(txtFlow.Text) > _MeasureInfo.DesignMaxFlow) Then
            sErr = "Flow must be between 0 and " & _MeasureInfo.DesignMaxFlow & "."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            txtFlow.Focus()
            Return False
        ElseIf Not _MeasureInfo.Exhaust AndAlso (_MeasureInfo.TotalStaticPressure > SafeCDbl(txtTotalStaticPressure.Text)) Then
            sErr = "Total Static Pressure must be greater than system Press. at Max Flow (" & _MeasureInfo.TotalStaticPressure & ")."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            txtTotalStaticPressure.Focus()
            Return False
        ElseIf (0 >= SafeCDbl(txtEfficiency.Text)) OrElse (SafeCDbl(txtEfficiency.Text) >= 90) Then
            sErr = "Static Efficiency must be between 0% and 90% (exclusive)."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            txtEfficiency.Focus()
            Return False
        ElseIf _FanInfo.DriveMotor.Speed = 0 Then
            sErr = "You must enter Fan Drive Motor information before continuing."
            MsgBox(sErr, MsgBoxStyle.Critical, "CALRENEX")
            cmdMotorDetails.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Soft checks that the user can accept. Only controls that are visible, enabled and in a
    ''' visible parent are tested, so fields disabled by the replacement type are never reported as
    ''' blank.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim Flds() As Object = {txtFanID, txtManufacturer, txtModel, txtSerialNum, cmbFanType, cmbControlType, cmbDriveType}
        Dim FldNames() As String = New String() {"Fan ID", "Manufacturer", "Model", "Serial #", "Fan Type", "Control Type", "Drive Type"}
        Dim SysCheck As Boolean
        Dim i As Integer
        Dim ctl As Control
        Dim strWarnings As String
        Dim sMsg1 As String
        Dim sMsg2 As String
        Dim Ans As MsgBoxResult

        strWarnings = ""

        For i = LBound(Flds) To UBound(Flds)
            ctl = Flds(i)
            SysCheck = ctl.Parent.Visible And ctl.Enabled And ctl.Visible
            If SysCheck And IsControlEmpty(ctl) Then
                ' Each warning is prefixed with a comma; the leading one is cut off below and the
                ' rest become line breaks, so ",Fan ID; Blank Field,Model; Blank Field" shows as
                ' two indented lines.
                strWarnings = strWarnings & "," & FldNames(i) & "; Blank Field"
            End If
        Next

        'Fan static pressure spec. limit is 35 "Wg
        If SafeCDbl(txtTotalStaticPressure.Text) > 35 Then
            strWarnings = strWarnings & ",Fan Static Press.; Exceeds 35 ""Wg, which reduces calculation accuracy."
        End If

        If strWarnings <> "" Then
            sMsg1 = "The following warning(s) were found:"
            sMsg2 = vbCrLf & "Would you like to continue anyway?"
            strWarnings = Mid(strWarnings, 2)
            strWarnings = vbCrLf & vbTab & Replace(strWarnings, ",", vbCrLf & vbTab)
            Ans = MsgBox(sMsg1 & strWarnings & sMsg2, vbQuestion + vbYesNo, "CALRENEX")

            ' Answering No keeps the user on this form; Yes lets Next go on.
            If Ans = vbNo Then
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Saves first so that FanSystem3 loads the current values. FanSystem3 gets the same mode, the
    ''' one-based fan number and LoadData as its reload delegate. PushForm runs before the next form
    ''' is shown.
    ''' </summary>
    Private Sub cmdMotorDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMotorDetails.Click
        'save the data to the global MeasureInfo object
        SaveData()

        SavePosition(Me, False)

        'Load the next form, passing it the database information
        FanSystem3.DefInstance.IsExisting = _IsExisting
        FanSystem3.DefInstance.FanNum = _FanNum + 1
        FanSystem3.DefInstance.ParentLoadDelegate = New FanSystem3.LoadDataSub(AddressOf LoadData)
        PushForm(Me)
        FanSystem3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

        'and hide this one
        Me.Visible = False

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")

    End Sub
    ''' <summary>
    ''' Home and Back save without running CheckFatal or CheckFields, so incomplete data is still
    ''' written to the working database.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub
    ''' <summary>
    ''' Saves to the working database, copies from it, then reloads so that the controls show the
    ''' stored values.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Holding Ctrl while clicking Next also writes the calculation's debug messages to a file.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim bDebugMode As Boolean
        'This allows the user to save results to a file for debugging
        bDebugMode = ((Control.ModifierKeys And Keys.Control) = Keys.Control)

        'Do some error checking to make sure the required fields are filled in
        If Not CheckFatal() Then Exit Sub
        If Not CheckFields() Then Exit Sub

        SaveData()

        SavePosition(Me, False)

        ' An existing fan goes straight on to FanSystem4. Clearing _MeasureInfo makes Activated
        ' reload the data on return.
        If _IsExisting Then
            PushForm(Me)
            'Load the next form, passing it the database information
            _MeasureInfo = Nothing
            FanSystem4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

            'and hide this one
            Me.Visible = False
        Else
            Dim i As Integer
            Dim sMsg As String
            Dim sDBRs As String
            Dim sWarnings As String
            Dim sOut As String

            'Move on to next proposed fan, or recursive enhancer
            i = _FanNum + 1
            ' i is the next zero-based fan index. With NumFans 3, editing index 0 gives i = 1, so
            ' FanNum becomes 2 and the second proposed fan is loaded. Editing index 2 gives i = 3,
            ' which is not less than 3, so the results are calculated instead.
            If i < _MeasureInfo.NumFans Then

                FanNum = i + 1 'FanNum handles conversion to/from nth-based array
                txtTotalStaticPressure.Text = ""
                ' Reassigning the same measure runs the setter again, which enables, rebuilds and
                ' fills the controls for the new fan.
                FanSysMeasure = _MeasureInfo

            Else

                'Force the evaluation of the results
                _MeasureInfo.CalculateResults()

                If bDebugMode Then _MeasureInfo.SaveDebugMessages("FanSystemOutput.txt")

                '--  First check for Hard error states (VSDs)
                sDBRs = _MeasureInfo.IsValidFanOperatingFlow()

                If sDBRs <> "" Then
                    sMsg = "The following errors were encountered while calculating measure results:" & vbCrLf & vbCrLf
                    sMsg = sMsg & sDBRs & vbCrLf & vbCrLf
                    sMsg = sMsg & "This indicates erroneous flow or BEP data or that the designated fan is inappropriate for this application."
                    MsgBox(sMsg, MsgBoxStyle.Critical)
                Else

                    '-- Second check for these Hard error states (Abort_XX)
                    If _MeasureInfo.ABORT_EXHAUST Then
                        sMsg = "Estimated fan performance indicates that the fan design information is erroneous or that fan is not suited to this application."
                        MsgBox(sMsg, MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    If _MeasureInfo.ABORT_GOALSEEK Then
                        sMsg = "The specified fan does not appear suited to this application - please modify the fan or system specifications."
                        MsgBox(sMsg, MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    ' A variable speed drive abort only stops here when ReportMessages has text.
                    If _MeasureInfo.ABORT_VSD Then
                        sDBRs = _MeasureInfo.ReportMessages
                        If sDBRs <> "" Then
                            MsgBox(sDBRs, MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End If

                    '--  Third, handle soft warnings
                    sWarnings = _MeasureInfo.ReportMessages

                    If sWarnings <> "" Then
                        sMsg = "The following warnings were encountered while calculating measure results:" & vbCrLf & vbCrLf
                        sMsg = sMsg & sWarnings & vbCrLf & vbCrLf
                        sMsg = sMsg & "Would you like to continue?"

                        If MsgBox(sMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical) = vbNo Then
                            Exit Sub
                        End If
                    End If
                    '  End of the < Calculation Layer > Code

                    '  Goto the Pre-Final Layer
                    FanSystem7.DefInstance.Show()

                    PushForm(Me)
                    'Hide this forms
                    Me.Visible = False

                    'Point _MeasureInfo to keep this form from being
                    'recalculated on activate
                    _MeasureInfo = Nothing

                    'Load the next form, passing it the database information
                    FanSystem7.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

                    '  End of the < Persistence Layer > Code

                End If          '  End of the Error Checks

            End If          '  End of the "If More Proposed Fan Modules"

        End If          '  End of the "If Existing"

    End Sub


    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub

    ''' <summary>
    ''' Each input that affects the estimate refreshes it straight away.
    ''' </summary>
    Private Sub cmbFanType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFanType.SelectedIndexChanged
        UpdateFanEfficiency()
    End Sub

    Private Sub cmbControlType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbControlType.SelectedIndexChanged
        UpdateFanEfficiency()
    End Sub

    ''' <summary>
    ''' Re-formats non-blank input on leaving the field, so "1750" becomes "1,750".
    ''' </summary>
    Private Sub txtFanSpeed_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFanSpeed.LostFocus
        If Trim(txtFanSpeed.Text) <> "" Then
            txtFanSpeed.Text = Format(SafeCDbl(txtFanSpeed.Text), "#,##0.###")
        End If
    End Sub

    Private Sub txtFanSpeed_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFanSpeed.TextChanged
        UpdateFanEfficiency()
    End Sub

    Private Sub txtFlow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlow.LostFocus
        If Trim(txtFlow.Text) <> "" Then
            txtFlow.Text = Format(SafeCDbl(txtFlow.Text), "#,##0.###")
        End If
    End Sub

    Private Sub txtFlow_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlow.TextChanged
        UpdateFanEfficiency()
    End Sub

    Private Sub txtTotalStaticPressure_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalStaticPressure.LostFocus
        If Trim(txtTotalStaticPressure.Text) <> "" Then
            ' Keeps two to four decimals: "3.5" becomes "3.50".
            txtTotalStaticPressure.Text = Format(SafeCDbl(txtTotalStaticPressure.Text), "#,##0.00##")
        End If
    End Sub

    Private Sub txtTotalStaticPressure_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalStaticPressure.TextChanged
        UpdateFanEfficiency()
    End Sub

    Private Sub txtEfficiency_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEfficiency.LostFocus
        If Trim(txtEfficiency.Text) <> "" Then
            txtEfficiency.Text = Format(SafeCDbl(txtEfficiency.Text), "#,##0.#")
        End If
    End Sub

    Private Sub txtEfficiency_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEfficiency.TextChanged
    End Sub

    ''' <summary>
    ''' The estimate needs both combos to be selected and flow, speed and pressure to be positive;
    ''' otherwise the label shows n/a. The inputs are written into _FanInfo before
    ''' GetFanEfficiencyBEP is called, so the fan object is changed even if the user never clicks
    ''' Next. For example, 72.46 shows as "72.5%".
    ''' </summary>
    Private Sub UpdateFanEfficiency()
        Dim bDataAvail As Boolean
        Dim bDataAvail2 As Boolean

        Dim sngEfficiency As Double

        bDataAvail = cmbFanType.SelectedIndex > -1 And cmbControlType.SelectedIndex > -1
        bDataAvail2 = bDataAvail And SafeCDbl(txtFlow.Text) > 0
        bDataAvail = bDataAvail2 And SafeCDbl(txtFanSpeed.Text) > 0

        If bDataAvail And SafeCDbl(txtTotalStaticPressure.Text) > 0 Then
            'Update the fan info
            _FanInfo.FanType = DatabaseFuncs.Name2ID(cmbFanType.Text, "FanSystemFanTypes")
            _FanInfo.ControlType = FanSystemFormatter.Parse(_FanInfo.ControlType.GetType, cmbControlType.Text)
            _FanInfo.FanSpeed = SafeCDbl(txtFanSpeed.Text)
            _FanInfo.Flow = SafeCDbl(txtFlow.Text)
            _FanInfo.TotalStaticPressure = SafeCDbl(txtTotalStaticPressure.Text)
            'Update the fan efficiency
            sngEfficiency = _MeasureInfo.GetFanEfficiencyBEP(_FanInfo)
            lblEstimatedEfficiency.Text = Format(sngEfficiency, "00.#") & "% (Estimated Fan Design Efficiency)"
        Else
            lblEstimatedEfficiency.Text = "n/a (Estimated Fan Design Efficiency)"
        End If
    End Sub
End Class
