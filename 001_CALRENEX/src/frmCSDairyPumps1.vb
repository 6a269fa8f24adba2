' Collects the first sheet of data for a dairy vacuum pump measure: current and proposed pump
' size, motor type, vacuum type, operating hours, an adjustable speed drive flag and a service
' type. On load the combo boxes are filled with fixed code lists. DoFormDisplay then stores the
' project, sponsor, site and measure IDs and calls LoadData, which reads the site and measure
' names and the stored pump detail into the controls. SaveData copies the controls back into
' PumpInfo, persists it and updates the missing-data flag. Combo positions map to stored codes as
' index plus one, and the navigation handlers save and move to the previous page, the main page or
' the second sheet.
Imports ADODB

Friend Class frmCSDairyPumps1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Record filled by LoadDairyPumpDetail in LoadData and written back by SaveDairyPumpDetail in
    ''' SaveData, so both work on the same copy between calls.
    ''' </summary>
    Private PumpInfo As tDairyPumpInfo
    ''' <summary>
    ''' The four IDs are set only by DoFormDisplay; LoadData, SaveData, the Back handler and the
    ''' Next handler all use them, so DoFormDisplay must run first.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmCSDairyPumps1
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily creates the shared form, and creates a new one whenever the old one was closed and
    ''' disposed; m_InitializingDefInstance is True only while that constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As frmCSDairyPumps1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCSDairyPumps1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCSDairyPumps1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

    Private SavingsRes As CalcResults.CALC_RESULTS

    ''' <summary>
    ''' Like the other TextChanged and CheckStateChanged handlers here, this one only raises the
    ''' shared bModified flag.
    ''' </summary>
    Private Sub cboExAdditionalPumpSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboExAdditionalPumpSize.TextChanged
        bModified = True
    End Sub

    Private Sub cboExPrimaryPumpSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboExPrimaryPumpSize.TextChanged
        bModified = True
    End Sub

    Private Sub cboExTypeofMotor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboExTypeofMotor.TextChanged
        bModified = True
    End Sub

    Private Sub cboExVacuumType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboExVacuumType.TextChanged
        bModified = True
    End Sub

    Private Sub cboPrPrimaryPumpSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPrPrimaryPumpSize.TextChanged
        bModified = True
    End Sub
    ''' <summary>
    ''' Fills 14 entries for size codes 1 to 14, so the stored code is list index plus one; for
    ''' example, code 3 sits at index 2.
    ''' </summary>
    Private Sub LoadPumpSize2ComboBox(ByRef cmb As ComboBox)
        Dim iIdx As Short
        cmb.Items.Clear()
        For iIdx = 1 To 14
            cmb.Items.Add(CStr(getPumpSizeHP(iIdx)))
        Next
    End Sub
    ''' <summary>
    ''' Two motor-type entries for codes 1 and 2, following the same index-plus-one mapping that
    ''' LoadData and SaveData use.
    ''' </summary>
    Private Sub LoadPropTypeMotor2ComboBox(ByRef cmb As ComboBox)
        Dim iIdx As Short
        cmb.Items.Clear()
        For iIdx = 1 To 2
            cmb.Items.Add(getPropPumpType2Str(iIdx))
        Next
    End Sub
    ''' <summary>
    ''' Three service-type entries for codes 1 to 3.
    ''' </summary>
    Private Sub LoadAddTypeService2ComboBox(ByRef cmb As ComboBox)
        Dim iIdx As Short
        cmb.Items.Clear()
        For iIdx = 1 To 3
            cmb.Items.Add(getAddPumpServiceType2Str(iIdx))
        Next
    End Sub
    ''' <summary>
    ''' Adds one entry per enum value from TURBINE up to 4; LoadData and SaveData treat the first
    ''' entry as stored code 1.
    ''' </summary>
    Private Sub LoadVacuumType2ComboBox(ByRef cmb As ComboBox)
        Dim iIdx As DairyPumpType
        cmb.Items.Clear()
        For iIdx = DairyPumpType.TURBINE To 4
            cmb.Items.Add(getDairyPumpTypeStr(iIdx))
        Next
    End Sub

    Private Sub cboPrTypeofMotor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPrTypeofMotor.TextChanged
        bModified = True
    End Sub
    Private Sub cboPrTypeofService_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPrTypeofService.TextChanged
        bModified = True
    End Sub
    Private Sub cboPrVacuumType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPrVacuumType.TextChanged
        bModified = True
    End Sub

    Private Sub chkASDinstalled_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkASDinstalled.CheckStateChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' ExitMeasure can veto leaving. Otherwise the cursor position is saved and the form returns to
    ''' the previous page, and at the preliminary and application levels the measure data form is
    ''' redisplayed for this measure. The 1-year and install levels take no extra step.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        'Return to main window
        If Not ExitMeasure(Me) Then Exit Sub
        SavePosition(Me, False)
        GotoPrevPage(Me)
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
        HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Saves with no CheckRequired test, so incomplete data is stored and caught instead by the
    ''' missing-data flag in SaveData.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Left empty; DoFormDisplay disables the Finish button on this sheet.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub

    ''' <summary>
    ''' Writes the pump detail first, then calls CopyFromWorkingDB so the copy is made with the new
    ''' values already saved.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub frmCSDairyPumps1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        'Save the current mouse cursor position
        SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' bModifiedInit is raised while the lists are filled and defaulted, and cleared afterward,
    ''' marking the setup window during which TextChanged fires.
    ''' </summary>
    Private Sub frmCSDairyPumps1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        bModifiedInit = True
        LoadPumpSize2ComboBox(Me.cboExPrimaryPumpSize)
        LoadPumpSize2ComboBox(Me.cboExAdditionalPumpSize)
        LoadPumpSize2ComboBox(Me.cboPrPrimaryPumpSize)
        LoadPropTypeMotor2ComboBox(Me.cboExTypeofMotor)
        LoadPropTypeMotor2ComboBox(Me.cboPrTypeofMotor)
        LoadAddTypeService2ComboBox(Me.cboPrTypeofService)
        LoadVacuumType2ComboBox(Me.cboExVacuumType)
        LoadVacuumType2ComboBox(Me.cboPrVacuumType)
        ' Only these five combos get a default here; cboExTypeofMotor and both vacuum combos stay
        ' unselected until LoadData sets them.
        cboExPrimaryPumpSize.SelectedIndex = 0
        cboExAdditionalPumpSize.SelectedIndex = 0
        cboPrPrimaryPumpSize.SelectedIndex = 0
        cboPrTypeofMotor.SelectedIndex = 0
        cboPrTypeofService.SelectedIndex = 0
        bModifiedInit = False
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Catches the window Close command; the low four bits of WParam are masked off as Windows
    ''' requires before comparing with SC_CLOSE. If HandleQueryUnload returns False the message is
    ''' swallowed and the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' The IDs are stored before LoadData because it queries by them. In step-by-step mode, an OK
    ''' from ProcessStepByStep moves straight to the second sheet as if Next were clicked.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        SpcNavBar1.FinishEnabled = False

        SetFormHeader(Me, "Dairy Pumps", "Sheet 1 of 2")

        LoadData()

        Visible = True
        Refresh()

        If (iEntryMode = DataEntryMode.MODE_STEP) Then
            If ProcessStepByStep(Me) = System.Windows.Forms.DialogResult.OK Then
                Call cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub
    Private Sub LoadData()
        Dim rsTemp As Recordset
        ' The numeric ID is turned into text and appended directly to the SQL; an ID with no row
        ' leaves the label unchanged.
        rsTemp = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & CStr(iCurSiteID))
        If Not (rsTemp.EOF) Then
            lblSiteName.Text = rsTemp.Fields("Name").Value
        End If
        rsTemp.Close()
        rsTemp = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & CStr(iCurMeasureID))
        If Not (rsTemp.EOF) Then
            lblMeasureName.Text = rsTemp.Fields("Name").Value
        End If
        rsTemp.Close()
        ' Fills PumpInfo for the measure, whose members are then copied into the controls below.
        LoadDairyPumpDetail(iCurMeasureID, PumpInfo)
        txtLocation.Text = PumpInfo.Location
        txtExOperatingHours.Text = NonZeroString(PumpInfo.OpHourPerDayE)
        txtPrOperatingHours.Text = NonZeroString(PumpInfo.OpHourPerDayP)
        ' Stored codes are 1-based, so code 0 becomes index -1, which clears the selection; a code
        ' larger than the list length makes the ComboBox throw ArgumentOutOfRangeException.
        cboExPrimaryPumpSize.SelectedIndex = PumpInfo.PrimPumpSizeE - 1
        cboExAdditionalPumpSize.SelectedIndex = PumpInfo.AddPumpSizeE - 1
        txtExAdditionPumpNum.Text = NonZeroString(PumpInfo.AddPumpNumE)
        cboPrPrimaryPumpSize.SelectedIndex = PumpInfo.PrimPumpSizeP - 1
        ' The stored number is used directly as a CheckState: 0 unchecked, 1 checked, 2
        ' indeterminate.
        chkASDinstalled.CheckState = PumpInfo.PrimASDInstalledP
        cboExTypeofMotor.SelectedIndex = PumpInfo.PrimTypeMotorE - 1
        cboPrTypeofMotor.SelectedIndex = PumpInfo.PrimTypeMotorP - 1
        cboPrTypeofService.SelectedIndex = PumpInfo.AddTypeServiceP - 1
        txtDescription.Text = PumpInfo.Description
        cboExVacuumType.SelectedIndex = PumpInfo.VacuumTypeE - 1
        cboPrVacuumType.SelectedIndex = PumpInfo.VacuumTypeP - 1
    End Sub
    ''' <summary>
    ''' Mirrors LoadData: each combo's index plus one becomes its code, so an unselected combo
    ''' (index -1) is saved as 0. After persisting, the missing-data flag for this form and measure
    ''' is set whenever GetMissingFields returns any text.
    ''' </summary>
    Public Sub SaveData()
        PumpInfo.Location = SafeCStr(Me.txtLocation.Text)
        PumpInfo.OpHourPerDayE = SafeCInt(Me.txtExOperatingHours.Text)
        PumpInfo.OpHourPerDayP = SafeCInt(Me.txtPrOperatingHours.Text)
        PumpInfo.PrimPumpSizeE = cboExPrimaryPumpSize.SelectedIndex + 1
        PumpInfo.AddPumpSizeE = cboExAdditionalPumpSize.SelectedIndex + 1
        PumpInfo.AddPumpNumE = SafeCInt(txtExAdditionPumpNum.Text)
        PumpInfo.PrimPumpSizeP = cboPrPrimaryPumpSize.SelectedIndex + 1
        PumpInfo.PrimASDInstalledP = chkASDinstalled.CheckState
        PumpInfo.PrimTypeMotorE = cboExTypeofMotor.SelectedIndex + 1
        PumpInfo.PrimTypeMotorP = cboPrTypeofMotor.SelectedIndex + 1
        PumpInfo.AddTypeServiceP = cboPrTypeofService.SelectedIndex + 1
        PumpInfo.Description = SafeCStr(txtDescription.Text)
        PumpInfo.VacuumTypeE = cboExVacuumType.SelectedIndex + 1
        PumpInfo.VacuumTypeP = cboPrVacuumType.SelectedIndex + 1
        SaveDairyPumpDetail(iCurMeasureID, PumpInfo)
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
    End Sub

    Private Sub txtDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDescription.TextChanged
        bModified = True
    End Sub
    Private Sub txtExAdditionPumpNum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExAdditionPumpNum.TextChanged
        bModified = True
    End Sub
    ''' <summary>
    ''' TBIntegerOnly is given the current text and the key. When KeyAscii comes back as 0, the key
    ''' is rejected by marking the event handled so the character never reaches the box.
    ''' </summary>
    Private Sub txtExAdditionPumpNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExAdditionPumpNum.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly(txtExAdditionPumpNum.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtExOperatingHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExOperatingHours.TextChanged
        bModified = True
    End Sub
    Private Sub txtExOperatingHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExOperatingHours.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly(txtExOperatingHours.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On leaving the box, values above 24 are rejected with a message and focus is sent back, for
    ''' example 25 fails while 24 passes; the text itself is left as typed.
    ''' </summary>
    Private Sub txtExOperatingHours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExOperatingHours.Leave
        With txtExOperatingHours
            Dim I As Double = SafeCDbl(.Text)
            If I > 24 Then
                MsgBox("Invalid input! Average Operating Hours cannot exceed 24 hours per day", MsgBoxStyle.Critical, "CALRENEX")
                .Focus()
            End If
        End With
    End Sub

    Private Sub txtPrOperatingHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrOperatingHours.TextChanged
        bModified = True
    End Sub
    Private Sub txtPrOperatingHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPrOperatingHours.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly(txtPrOperatingHours.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtPrOperatingHours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrOperatingHours.Leave
        With txtPrOperatingHours
            Dim I As Double = SafeCDbl(.Text)
            If I > 24 Then
                MsgBox("Invalid input! Average Operating Hours cannot exceed 24 hours per day", MsgBoxStyle.Critical, "CALRENEX")
                .Focus()
            End If
        End With
    End Sub

    Private Sub txtLocation_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLocation.TextChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' Required fields must pass first. vacuumType is the proposed combo index plus one, so it is 0
    ''' when nothing is selected, which skips the drive check.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If Not CheckRequired(Me) Then Exit Sub
        Dim vacuumType As DairyPumpType = cboPrVacuumType.SelectedIndex + 1
        Dim warningMsg As String
        If vacuumType > 0 Then
            ' A checked drive with any non-blower vacuum type asks for confirmation; answering No
            ' keeps the user on this sheet with nothing saved.
            If chkASDinstalled.CheckState = CheckState.Checked And vacuumType <> DairyPumpType.BLOWER Then
                warningMsg = "Variable speed drives are typically installed with Blower pumps not "
                warningMsg = warningMsg & getDairyPumpTypeStr(vacuumType) & " pumps."
                warningMsg = warningMsg & vbCrLf & "Would you like to continue anyway?"
                If MsgBox(warningMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "CALRENEX") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If
        ' Saves before leaving, so sheet 2 reads the data entered here. PushForm then records this
        ' form before it is hidden, and the same four IDs are passed on.
        SaveData()
        SavePosition(Me, False)
        frmCSDairyPumps2.DefInstance.Show()
        PushForm(Me)
        Visible = False
        frmCSDairyPumps2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub
End Class
