Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB

Friend Class frmHvacVSD1
    Inherits System.Windows.Forms.Form
    '/////////////////////////////////////////////////////////////
    'Desc:      Input screen for motor details
    '/////////////////////////////////////////////////////////////
    Private iCurProjID As Short     'current project
    ''' <summary>
    ''' IDs are held as Short; a database value above 32767 overflows when assigned.
    ''' </summary>
    Private iCurSponID As Short     'current project sponsor
    Private iCurSiteID As Short     'current site
    Private iCurMeasureID As Short  'current measure
    Private iCurMotorID As Short    'current motor ID
    Private iCurMeasurementID As Short
    Private iCurMotorCount As Short 'current motor count
    Private fCurMotorLoad As Double 'current motor load
    Private fCurMotorBHP As Double  'current motor BHP
    Private fCurMotorKW As Double   'current motor kW

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmHvacVSD1
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmHvacVSD1
        Get
            ' A disposed default instance is replaced, so reopening after a close gives a fresh
            ' form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag tells the constructor to register this new instance as the default one.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmHvacVSD1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmHvacVSD1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        '///////////////////////////////////////////////////////////////////////////////////////
        'Desc:  Cancel changes and go back to the measure page
        '
        'Parms: eventSender - sending control
        '       eventArgs - event arguments
        '
        'Notes: If editing an existing item, don't save changes
        '///////////////////////////////////////////////////////////////////////////////////////
        If ExitMeasure((Me)) = False Then Exit Sub
        ' Back does not call SaveData, so unsaved edits on this screen are not written.
        SavePosition(Me, False)
        GotoPrevPage((Me))
        ' Only preliminary and application submittals redisplay the measure data page for this
        ' measure; the other levels stop after GotoPrevPage.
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
        '//////////////////////////////////////////////////////////////////////
        'Name:    cmdHelp_Click
        'Desc:    Show help for this page
        'Created: 5/9/2001
        'Parms:   sender - caller
        'Returns: none
        'Notes:   none
        '//////////////////////////////////////////////////////////////////////
        HandleHelpButton((Me), "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        '/////////////////////////////////////////////////////////////////
        'Name:    cmdMainPage_Click
        'Desc:    Skip to the main input page for this measure
        'Created: 5/9/2001
        'Parms:   sender - calling form
        'Returns: none
        'Notes:   none
        '/////////////////////////////////////////////////////////////////
        SaveData()
        ' Unlike Next, Home saves without running CheckRequired first.
        SavePosition(Me, False)
        GotoMainPage((Me))
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        '///////////////////////////////////////////////////////////////////
        'Name:    cmdNextPage_Click
        'Desc:    Save the data and go to the next page for this measure
        'Created: 5/9/2001
        'Parms:   sender - calling form
        'Returns: none
        'Notes:   none
        '///////////////////////////////////////////////////////////////////
        If CheckRequired((Me)) = False Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        frmBuildingDef1.DefInstance.Show()
        ' This form is pushed before it is hidden, and the next form is already shown, so one
        ' window stays visible during the switch.
        PushForm((Me))
        Me.Visible = False
        frmBuildingDef1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        '//////////////////////////////////////////////////////////////////////
        'Name:    cmdSave_Click
        'Desc:    Save the data
        'Created: 5/9/2001
        'Parms:   sender - calling form
        'Returns: none
        'Notes:   none
        '//////////////////////////////////////////////////////////////////////
        SaveData()
        CopyFromWorkingDB(Nothing)
        ' Reloading shows the stored values, including the trimmed text fields.
        Call LoadData()

    End Sub

    Private Sub cmdMotor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMotor.Click
        '/////////////////////////////////////////////////////////////////////////////////////
        'Name:    cmdMotor_Click
        'Desc:    Open form for information about the non-project motor
        'Created: 11/28/2001
        'Parms:   sender - calling form
        '         e - event arguments
        'Returns: none
        'Notes:
        '/////////////////////////////////////////////////////////////////////////////////////
        Dim iSheetCount As Short
        ' Edits are written before the motor details form opens, so that form works from the
        ' stored values.
        SaveData()

        SavePosition(Me, False)
        frmMotorDetails.DefInstance.Show()
        PushForm((Me))
        Me.Visible = False
        iSheetCount = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)

        ' The header pairs with the "Sheet 1 of" text set in DoFormDisplay and uses the same
        ' SheetsPerMeasure count.
        frmMotorDetails.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, iCurMotorID, iCurMotorID, iCurMeasurementID, True, "HVAC VSD Supply Fan - Motor Specification", "Sheet 2 of " & iSheetCount, Me)
    End Sub

    Private Sub frmHvacVSD1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        '/////////////////////////////////////////////////////////////////////////
        'Name:    frmHvacVSD1_Activated
        'Desc:    Position the form onscreen
        'Created: 5/9/2001
        'Parms:   sender - caller
        '         e - event arguments
        'Returns: none
        'Notes:   none
        '/////////////////////////////////////////////////////////////////////////////////////
        PositionForm((Me), False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        '/////////////////////////////////////////////////////////////////////////
        'Name:    Form_Deactivate
        'Desc:    Save the postition of the form
        'Created: 4/24/2001
        'Parms:   sender - caller
        '         e - event arguments
        'Returns: none
        'Notes:   none
        '/////////////////////////////////////////////////////////////////////////////////////
        SavePosition((Me), False)
    End Sub

    Private Sub frmHvacVSD1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '///////////////////////////////////////////////////////////////////////////
        'Name:    frmHvacVSD1_Load
        'Desc:    Set form colors and read in default position
        'Created: 4/24/2001
        'Parms:   sender - caller
        '         e - event arguments
        'Returns: none
        'Notes:   none
        '///////////////////////////////////////////////////////////////////////////
        SetFormColors((Me))

        PositionForm((Me), False)

        Call SetToolTips((Me))
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' VB6 avoided WndProc handling and instead used the Form's QueryUnload event. In VB.NET, we must take measures
        ' to handle this Windows (WM_) message. We need to watch for the WM_SYSCOMMAND message with wParam SC_Close.
        ' This will handle the user attempting to close the form through the system menu's close option, the X in the
        ' top right corner of the form, or alt+F4.
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            ' When HandleQueryUnload returns False, the close message never reaches the base form,
            ' so the form stays open.
            If Not CALRENEX.Utils.HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        '/////////////////////////////////////////////////////////////////////////////////////
        'Name:    HvacVSD1.DoFormDisplay
        'Desc:    Display the form
        'Created: 4/20/2001
        'Parms:   iProjID - PK of current project
        '         iSiteID - PK of current site
        'Returns: none
        'Notes:   none
        '/////////////////////////////////////////////////////////////////////////////////////
        SpcNavBar1.FinishEnabled = False

        'this will supress the variables bChangingproject and bChangingSite at entry time
        'preventing untoward changes in these variables
        'may be needed at exit time??
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        'Figure out what sheet number this is, 1 of 1 or 1 of 2
        Dim iMeasType As MeasureType
        Dim iNumSheets As Short
        iMeasType = LookupMeasureType(iCurMeasureID)

        iNumSheets = SheetsPerMeasure(iMeasType, CalcMethod.METHOD_MEASURED_SAVINGS)

        ' With two sheets for this measure type the header reads "Sheet 1 of 2".
        Call SetFormHeader((Me), DatabaseFuncs.MeasureTypeIDToStr(iMeasType), "Sheet 1 of " & iNumSheets)

        LoadData()


        'this will supress the variables bChangingproject and bChangingSite at entry time
        'preventing untoward changes in these variables
        'may be needed at exit time??
        bModifiedInit = False

        Me.Visible = True
        Me.Refresh()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            ProcessStepByStep(Me)
            If MsgBox("Would you like to enter the motor details for this measure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.Yes Then
                Call cmdMotor_Click(cmdMotor, New System.EventArgs())
                Application.DoEvents()

                ' This loop keeps the UI responsive but does not return until the motor details
                ' form is hidden, so step-by-step entry pauses here while the user edits motor
                ' data.
                While (frmMotorDetails.DefInstance.Visible = True)
                    Application.DoEvents()
                End While
            Else
                Call cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Public Sub LoadData()
        '/////////////////////////////////////////////////////////////////
        'Name:    LoadData
        'Desc:    Load data into the form
        'Created: 4/8/2002
        'Parms:   none
        'Notes:   none
        '/////////////////////////////////////////////////////////////////
        Dim Table As ADODB.Recordset

        Table = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
        If Not Table.EOF Then
            Me.lblSiteName.Text = Table("Name").Value
        End If
        Table.Close()

        Table = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
        If Not Table.EOF Then
            Me.lblMeasureName.Text = Table("Name").Value
        End If
        Table.Close()
        iCurMotorCount = 0
        iCurMotorID = 0
        iCurMeasurementID = 0
        Table = WorkingDatabase.Execute("SELECT * FROM VSDMeasure WHERE ID=" & iCurMeasureID)
        If Not Table.EOF Then
            txtManufacturer.Text = Trim(CALRENEX.Utils.SafeCStr(Table.Fields("Manufacturer")))
            txtModelNum.Text = Trim(CALRENEX.Utils.SafeCStr(Table.Fields("ModelNum")))
            txtSerialNum.Text = Trim(CALRENEX.Utils.SafeCStr(Table.Fields("SerialNum")))
            iCurMotorCount = Table("NumMotors").Value
            iCurMotorID = Table("MotorDetail").Value
            iCurMeasurementID = Table("MeasurementID").Value
        End If

        Table.Close()

        ' iCurMotorID is zero when no VSDMeasure row exists, and load, BHP and kW are zero when no
        ' MotorDetails row matches.
        fCurMotorLoad = 0
        fCurMotorBHP = 0
        fCurMotorKW = 0
        Table = WorkingDatabase.Execute("SELECT * FROM MotorDetails WHERE ID=" & iCurMotorID)
        If Not Table.EOF Then
            fCurMotorLoad = Table("Load").Value
            fCurMotorBHP = Table("BHP").Value
            fCurMotorKW = Table("KW").Value
        End If

        Table.Close()

        ' The percent format multiplies by 100, so a stored load of 0.85 shows as "85.0%".
        lblLoad.Text = VB6.Format(fCurMotorLoad, "0.0%")
        lblBHPPer.Text = VB6.Format(fCurMotorBHP, "0.0")
        lblkWPer.Text = VB6.Format(fCurMotorKW, "0.0")
        ' Assigning the text raises txtMotorQuantity_TextChanged, which sets bModified and
        ' re-reads the count from the box.
        txtMotorQuantity.Text = iCurMotorCount
        ' Totals are the per-motor value times the count, e.g. 7.5 BHP per motor and 3 motors show
        ' "22.5".
        lblBHPTotal.Text = VB6.Format(fCurMotorBHP * iCurMotorCount, "0.0")
        lblKWTotal.Text = VB6.Format(fCurMotorKW * iCurMotorCount, "0.0")
    End Sub

    Public Sub SaveData()
        '//////////////////////////////////////////////////////////////////////
        'Name:    SaveData
        'Desc:    Save information
        'Created: 4/8/2002
        'Parms:   none
        'Notes:   none
        '//////////////////////////////////////////////////////////////////////
        Dim Table As Recordset
        Table = New Recordset

        Table.Open("SELECT * FROM VSDMeasure WHERE ID=" & iCurMeasureID, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        ' When the measure has no VSDMeasure row, nothing is inserted and the edits on this screen
        ' are not stored.
        If Not Table.EOF Then
            ' A space is appended to each text field; LoadData trims on read, so repeated save and
            ' load cycles do not grow the value.
            Table.Fields("Manufacturer").Value = txtManufacturer.Text & " "
            Table.Fields("ModelNum").Value = txtModelNum.Text & " "
            Table.Fields("SerialNum").Value = txtSerialNum.Text & " "
            ' The count comes from iCurMotorCount, which txtMotorQuantity_TextChanged keeps in
            ' step with the box, not from the box text itself.
            Table.Fields("NumMotors").Value = iCurMotorCount
            Table.Update()
        End If

        Table.Close()

        Dim strFormName As String
        ' The missing-data flag for this measure is set when GetMissingFields returns any text and
        ' cleared when it returns an empty string.
        If GetMissingFields(Me) <> "" Then
            strFormName = Me.Name
            SetMissingData(strFormName, iCurMeasureID, FormType.FORM_MEASURE, True)
            Me.Name = strFormName
        Else
            strFormName = Me.Name
            SetMissingData(strFormName, iCurMeasureID, FormType.FORM_MEASURE, False)
            Me.Name = strFormName
        End If
    End Sub
    Public Sub UpdateMotorDisplay()
        '////////////////////////////////////////////////////////////////////////
        'Name:    UpdateMotorDisplay
        'Desc:    meant to be called from frmMotorDetails to update display when
        '         details are updated
        'Created: 8/8/2002
        'Parms:   none
        'Notes:   none
        '////////////////////////////////////////////////////////////////////////
        Dim Table As Recordset
        Table = WorkingDatabase.Execute("SELECT * FROM MotorDetails WHERE ID=" & iCurMotorID)
        If Not Table.EOF Then
            fCurMotorLoad = Table("Load").Value
            fCurMotorBHP = Table("BHP").Value
            fCurMotorKW = Table("KW").Value
        End If

        Table.Close()

        lblLoad.Text = VB6.Format(fCurMotorLoad, "0.0%")
        lblBHPPer.Text = VB6.Format(fCurMotorBHP, "0.0")
        lblkWPer.Text = VB6.Format(fCurMotorKW, "0.0")
        ' This assignment raises txtMotorQuantity_TextChanged, which recomputes the totals from
        ' the box text.
        txtMotorQuantity.Text = iCurMotorCount
        lblBHPTotal.Text = VB6.Format(fCurMotorBHP * iCurMotorCount, "0.0")
        lblKWTotal.Text = VB6.Format(fCurMotorKW * iCurMotorCount, "0.0")

        ' In step mode the user is asked again after each motor update; No moves on to the next
        ' page.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If MsgBox("Would you like to enter the motor details for this measure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.Yes Then
                Call cmdMotor_Click(cmdMotor, New System.EventArgs())
            Else
                Call cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub txtManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtManufacturer.TextChanged
        bModified = True
    End Sub

    Private Sub txtModelNum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtModelNum.TextChanged
        bModified = True
    End Sub

    Private Sub txtMotorQuantity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMotorQuantity.TextChanged
        '//////////////////////////////////////////////////////////////////////
        'Name:    txtMotorQuantity_TextChanged
        'Desc:    adjust displayed values based on new motor quantity
        'Created: 5/27/2004
        'Parms:   sender-calling form
        '         e-event argument
        'Notes:
        '//////////////////////////////////////////////////////////////////////
        bModified = True

        ' An empty or blank box counts as zero motors, so the totals show "0.0".
        If Len(Trim(txtMotorQuantity.Text)) > 0 Then
            iCurMotorCount = Math.Min(SafeCInt(txtMotorQuantity.Text), CInt(Short.MaxValue))
        Else
            iCurMotorCount = 0
        End If
        ' The per-motor values are those from the last LoadData or UpdateMotorDisplay, e.g. 2.0 kW
        ' and a count of 4 show "8.0".
        lblBHPTotal.Text = VB6.Format(fCurMotorBHP * iCurMotorCount, "0.0")
        lblKWTotal.Text = VB6.Format(fCurMotorKW * iCurMotorCount, "0.0")

    End Sub

    Private Sub txtMotorQuantity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMotorQuantity.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The parentheses pass a copy of the text, so the helper cannot change the box contents.
        TBIntegerOnly((txtMotorQuantity.Text), KeyAscii)
        ' A zero KeyAscii means the key was rejected; Handled stops the TextBox from inserting it.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSerialNum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSerialNum.TextChanged
        bModified = True
    End Sub
End Class
