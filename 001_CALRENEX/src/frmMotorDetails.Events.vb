' Handles the user events of the motor-details form. Most edits write their parsed value into the
' shared MotorDef or MeasureDef records, set bModified and, when bLoading is off, rerun
' CalExistMotorLoad so the load display follows the input. DoFormDisplay and DoQuickUpdate both
' store the caller's project, sponsor, measure and detail IDs in form fields, load
' early-retirement data when iProjectYear is 2005 or later, and then call LoadData; DoQuickUpdate
' follows with SaveData without showing the form. The back and next handlers save, ask the parent
' form to refresh through UpdateMotorDisplay, and leave the page, while the home, next and save
' buttons must first pass isValidMaxPercent. For the existing motor of an early-retirement
' measure, size, enclosure, RPM and NEMA class edits recompute its efficiency through GetEpactEff
' before the load.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMotorDetails
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    ''' <summary>
    ''' Returns one shared form instance and builds a new one when none exists or the old one was
    ''' disposed; m_InitializingDefInstance is True only while that constructor runs. The setter
    ''' replaces the shared instance without any check.
    ''' </summary>
    Public Shared Property DefInstance() As frmMotorDetails
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMotorDetails
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmMotorDetails)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Checks the percentage shown in lblLoad against iMaxPercent, a limit that applies only while
    ''' it is above 0. The label text is trimmed of '%' signs and converted. E.g. with a limit of
    ''' 120, '135%' gives 135, which is not below 120, so the check fails and the limit stays;
    ''' '98.5%' passes. A pass also clears the limit to 0, so later checks succeed until the limit
    ''' is set again.
    ''' </summary>
    Private Function isValidMaxPercent() As Boolean
        Dim valid As Boolean = True

        If iMaxPercent > 0 Then
            Dim p As Double
            p = SafeCDbl(lblLoad.Text.Trim("%"c))
            valid = p < iMaxPercent
        End If

        If valid Then iMaxPercent = 0
        Return valid
    End Function

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Cancel clears the limit first, so leaving this way is never blocked by a high load; the
        ' data is still saved.
        iMaxPercent = 0
        SaveData()
        Call SavePosition(Me, False)
        If Not frmParent Is Nothing Then
            ' frmParent is reached through late-bound reflection, so the parent only needs a
            ' public parameterless instance method UpdateMotorDisplay; a parent without it makes
            ' InvokeMember throw MissingMethodException.
            frmParent.GetType().InvokeMember("UpdateMotorDisplay", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.InvokeMethod, Nothing, frmParent, New Object() {})
            ' The parent takes this form's window state, so a maximized page returns to a
            ' maximized parent.
            frmParent.WindowState = Me.WindowState
        End If
        Call GotoPrevPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Unlike Next, the home path skips CheckRequired, so only the load limit can stop it.
        If Not isValidMaxPercent() Then
            MsgBox("Your motor load is too high, please change it or hit Cancel to go back.", vbExclamation, "CALRENEX")
            Exit Sub
        End If

        SaveData()
        Call SavePosition(Me, False)
        Call GotoMainPage(Me)
    End Sub


    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Required fields are checked before the load limit; either failure keeps the page open
        ' and nothing is saved.
        If Not CheckRequired(Me) Then Exit Sub

        If Not isValidMaxPercent() Then
            MsgBox("Your motor load is too high, please change it or hit Cancel to go back.", vbExclamation, "CALRENEX")
            Exit Sub
        End If


        ' From here the steps match the Cancel path: save, store the position, refresh the parent,
        ' then leave.
        SaveData()
        Call SavePosition(Me, False)
        If Not frmParent Is Nothing Then
            frmParent.GetType().InvokeMember("UpdateMotorDisplay", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.InvokeMethod, Nothing, frmParent, New Object() {})
            frmParent.WindowState = Me.WindowState
        End If
        Call GotoPrevPage(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        If Not isValidMaxPercent() Then
            MsgBox("Your motor load is too high, please change it or hit Cancel to go back.", vbExclamation, "CALRENEX")
            Exit Sub
        End If

        ' Save writes the controls into the working data, copies it out with CopyFromWorkingDB,
        ' then reloads the controls with LoadData so they show what was stored; the page stays
        ' open.
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cboEnclosure_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboEnclosure.SelectedIndexChanged
        bModified = True
        ' SelectedIndex + 1 becomes a string that is compared with numeric cases, which works only
        ' because Option Strict is off. No selection gives '0', matches no case and leaves
        ' iEnclosure unchanged.
        Dim iEnc As String = CStr(cboEnclosure.SelectedIndex + 1)
        Select Case iEnc
            Case 1
                MotorDef.iEnclosure = 0
            Case 2
                MotorDef.iEnclosure = 1
        End Select
        ' A failed coefficient check stops here, before any efficiency or load recomputation.
        If Not bCheckMotorCoefficients() Then Exit Sub
        If Not bLoading Then
            ' Only the existing motor of an early-retirement measure gets its efficiency from
            ' GetEpactEff, fed by size, enclosure, RPM, year built and NEMA class.
            If iProjectYear > 2003 And bEarlyRetirement And iCurDetailID = iExistingDetailID Then
                MotorDef.fEffcy = GetEpactEff(MotorDef.fHPSize, MotorDef.iEnclosure, MotorDef.fRPM, CShort(EarlyRetQ.YearBuilt), MotorDef.iNEMAClass)
            End If
            Call CalExistMotorLoad()
        End If
    End Sub
    Private Sub cboHPsize_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboHPsize.SelectedIndexChanged
        ' Empty text stores 0 without calling SafeCDbl. For project years after 2003 the
        ' early-retirement record gets the same size, but it is left unchanged when the text is
        ' empty.
        If cboHPsize.Text <> vbNullString Then
            MotorDef.fHPSize = SafeCDbl(cboHPsize.Text)
            If iProjectYear > 2003 Then EarlyRetQ.MotorSize = SafeCDbl(cboHPsize.Text)
        Else
            MotorDef.fHPSize = 0
        End If
        ' The size is stored before the coefficient check, so a failed check keeps the new size
        ' but skips the recomputation.
        If Not bCheckMotorCoefficients() Then Exit Sub
        If Not bLoading Then
            If iProjectYear > 2003 And bEarlyRetirement And iCurDetailID = iExistingDetailID Then
                MotorDef.fEffcy = GetEpactEff(MotorDef.fHPSize, MotorDef.iEnclosure, MotorDef.fRPM, CShort(EarlyRetQ.YearBuilt), MotorDef.iNEMAClass)
            End If
            Call CalExistMotorLoad()
        End If
    End Sub
    Private Sub cboLeterCode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLeterCode.SelectedIndexChanged
        ' The letter-code index picks a fixed full-load efficiency. The first entry leaves the
        ' efficiency as typed, and no selection gives '0', which changes nothing and leaves the
        ' box disabled.
        Dim iLC As String = CStr(cboLeterCode.SelectedIndex + 1)
        Select Case iLC
            Case 1 ' Don't change, Early retirement effeciency entered manually
            Case 2
                MotorDef.fEffcy = 95
            Case 3
                MotorDef.fEffcy = 94.1
            Case 4
                MotorDef.fEffcy = 93
            Case 5
                MotorDef.fEffcy = 91.7
            Case 6
                MotorDef.fEffcy = 90.2
            Case 7
                MotorDef.fEffcy = 88.5
            Case 8
                MotorDef.fEffcy = 86.5
            Case 9
                MotorDef.fEffcy = 84
            Case 10
                MotorDef.fEffcy = 81.5
            Case 11
                MotorDef.fEffcy = 78.5
            Case 12
                MotorDef.fEffcy = 75.5
            Case 13
                MotorDef.fEffcy = 72
            Case 14
                MotorDef.fEffcy = 68
            Case 15
                MotorDef.fEffcy = 64
            Case 16
                MotorDef.fEffcy = 59.5
            Case 17
                MotorDef.fEffcy = 55
            Case 18
                MotorDef.fEffcy = 50.5
            Case 19
                MotorDef.fEffcy = 46
            Case 20
                MotorDef.fEffcy = 45.9
        End Select
        ' When the text differs, writing the box raises its TextChanged, which parses the value
        ' back into fEffcy and, outside loading, reruns the load as well.
        txtFLEffcy.Text = CStr(MotorDef.fEffcy)
        ' Manual entry is allowed only for the first choice; every fixed value locks the box.
        If iLC = 1 Then
            txtFLEffcy.Enabled = True
        Else
            txtFLEffcy.Enabled = False
        End If
        ' The combo's text becomes the letter code, which txtFLEffcy_KeyPress reads to decide
        ' whether typing is allowed.
        MotorDef.strLetterCode = cboLeterCode.Text
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub
    Private Sub cboNemaClass_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboNemaClass.SelectedIndexChanged
        bModified = True
        ' Indexes 0 to 2 become NEMA classes 0 to 2; with no selection nothing matches and the
        ' class is kept.
        Select Case CShort(cboNemaClass.SelectedIndex + 1)
            Case 1
                MotorDef.iNEMAClass = 0
            Case 2
                MotorDef.iNEMAClass = 1
            Case 3
                MotorDef.iNEMAClass = 2
        End Select
        If Not bLoading Then
            If iProjectYear > 2003 And bEarlyRetirement And iCurDetailID = iExistingDetailID Then
                MotorDef.fEffcy = GetEpactEff(MotorDef.fHPSize, MotorDef.iEnclosure, MotorDef.fRPM, CShort(EarlyRetQ.YearBuilt), MotorDef.iNEMAClass)
            End If
            Call CalExistMotorLoad()
        End If
    End Sub
    ''' <summary>
    ''' Only MeasureDef changes here, and the normal-load choice does not rerun the load. Any index
    ''' other than 0, including -1 for no selection, stores 1.
    ''' </summary>
    Private Sub cboNormalLoad_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboNormalLoad.SelectedIndexChanged
        bModified = True
        If cboNormalLoad.SelectedIndex = 0 Then
            MeasureDef.iNormalLoad = 0
        Else
            MeasureDef.iNormalLoad = 1
        End If
    End Sub

    Private Sub cboRewound_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRewound.SelectedIndexChanged
        bModified = True
        ' As with the normal load, any index other than 0, including -1, stores 1.
        If cboRewound.SelectedIndex = 0 Then
            MotorDef.iRewound = 0
        Else
            MotorDef.iRewound = 1
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub

    Private Sub cboVolts_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboVolts.SelectedIndexChanged
        bModified = True
        If cboVolts.SelectedIndex > -1 Then
            ' The volts text goes through SafeCInt, unlike the SafeCDbl used for the other numeric
            ' fields; no selection stores 0.
            MotorDef.fVolts = SafeCInt((cboVolts.Text))
        Else
            MotorDef.fVolts = 0
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub

    Public Sub ShowMeasurementInfo()
        fraMeasurement.Visible = True
    End Sub

    Public Sub HideMeasurementInfo()
        fraMeasurement.Visible = False
    End Sub

    ''' <summary>
    ''' Refreshes the stored data for a motor detail without showing the form. It sets the same IDs
    ''' as DoFormDisplay, loads the controls, and writes them straight back with SaveData, so
    ''' whatever the controls hold after loading is saved.
    ''' </summary>
    Public Sub DoQuickUpdate(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iMeasID As Short, ByRef iDetailID As Short, ByRef iExistID As Short, ByRef iMeasurementID As Short, ByRef frmPar As Form)
        ' bModifiedInit stays True while the controls are filled and is cleared before the save.
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurMeasureID = iMeasID
        iCurDetailID = iDetailID
        iExistingDetailID = iExistID
        iCurMeasurementID = iMeasurementID
        frmParent = frmPar
        ' The panel shows for the existing motor only, as DoFormDisplay shows it; SaveData keys the missing-data entry by it.
        fraMeasurement.Visible = (iDetailID = iExistID)

        ' bEarlyRetirement is reset on each call, so the previous measure's setting never carries
        ' over; it can only become True for project years of 2005 or later.
        bEarlyRetirement = False
        If iProjectYear >= 2005 Then
            EarlyRetQ.ProjectYear = iProjectYear
            EarlyRetQ.Type = LookupMeasureType(iMeasID)
            EarlyRetQ.LoadFromDatabase(iMeasID, WorkingDatabase)
            bEarlyRetirement = EarlyRetQ.HasEarlyRetirement
        End If
        ' Init controls with data from DB
        LoadData()
        bModifiedInit = False

        ' DoEvents lets pending window messages from the control updates run before SaveData reads
        ' the controls back.
        System.Windows.Forms.Application.DoEvents()
        ' Save data from GUI controls/labels to DB
        SaveData()
    End Sub

    ''' <summary>
    ''' Prepares and shows the page: it stores the IDs, decides early retirement, chooses which
    ''' efficiency controls are visible, loads data, trims the horsepower list and, in step-by-step
    ''' mode, may advance at once.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iMeasID As Short, ByRef iDetailID As Short, ByRef iExistID As Short, ByRef iMeasurementID As Short, ByRef bShowMeasurement As Boolean, ByRef sTitle As String, ByRef sSheet As String, ByRef frmPar As Form)

        WindowState = frmPar.WindowState

        SpcNavBar1.FinishEnabled = False

        bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurMeasureID = iMeasID
        iCurDetailID = iDetailID
        iExistingDetailID = iExistID
        iCurMeasurementID = iMeasurementID
        frmParent = frmPar

        bEarlyRetirement = False

        Dim s As String = sTitle

        If iProjectYear >= 2005 Then
            EarlyRetQ.ProjectYear = iProjectYear
            EarlyRetQ.Type = LookupMeasureType(iMeasID)
            EarlyRetQ.LoadFromDatabase(iMeasID, WorkingDatabase)
            bEarlyRetirement = EarlyRetQ.HasEarlyRetirement
        End If


        ' For the existing motor of an early-retirement measure, the efficiency box and letter
        ' code are hidden in favour of txtFLEffNA. The letter code is reset to its first entry,
        ' which leaves fEffcy untouched. The replacement motor and all other measures show the
        ' normal controls.
        If bEarlyRetirement Then
            s = "Early Retirement of " & sTitle
            If iCurDetailID = iExistingDetailID Then
                txtFLEffcy.Visible = False
                cboLeterCode.Visible = False
                cboLeterCode.SelectedIndex = 0
                Label24.Visible = False
                txtFLEffNA.Visible = True
            Else
                txtFLEffcy.Visible = True
                cboLeterCode.Visible = True
                Label24.Visible = True
                txtFLEffNA.Visible = False
            End If
        Else
            txtFLEffcy.Visible = True
            cboLeterCode.Visible = True
            Label24.Visible = True
            txtFLEffNA.Visible = False
        End If

        SetFormHeader(Me, s, sSheet)
        ' LoadData runs after the visibility choices and before the rebuilt and horsepower changes
        ' below, so those changes override what was loaded.
        LoadData()
        If bShowMeasurement Then
            ShowMeasurementInfo()
            cboRewound.Visible = True
            txtRewound.Visible = False
        Else
            HideMeasurementInfo()
            cboRewound.Visible = False
            ' Without the measurement panel, the rebuilt choice is forced to the first entry and
            ' shown read-only through txtRewound, which copies its text.
            cboRewound.SelectedIndex = 0
            txtRewound.Visible = True
            txtRewound.Text = cboRewound.Text
        End If
        ' Show the user's initial default choices ..

        ' Mono raises SelectedIndexChanged with the shifted text on every removal below (.NET raises
        ' none), so the handler is off while the small sizes are removed and the stored HP stays.
        RemoveHandler cboHPsize.SelectedIndexChanged, AddressOf cboHPsize_SelectedIndexChanged
        If iProjectYear >= 2005 Then
            If EarlyRetQ.Type = MeasureType.TYPE_VSD Then
                ' OK
            ElseIf EarlyRetQ.Type = MeasureType.TYPE_MOTOR Then
                ' The upstream cap comes from the IncentiveProgram row for the default program
                ' type and program.
                Dim dMaxMCap As Double = LookupFloatField("MotorUpstreamCap", "IncentiveProgram", "ProgramTypeID=" & CInt(iDefaultProgramType) & " AND ID=" & CInt(iDefaultIncentiveProgram), 0, Nothing)
                ' Leading sizes at or below the cap are dropped, and the loop stops at the first
                ' larger size, so it relies on the list being in ascending order. E.g. sizes 1, 2,
                ' 5, 10 with a cap of 5 leave only 10; a cap of 0 removes no positive size.
                Do While cboHPsize.Items.Count > 0 AndAlso SafeCDbl(cboHPsize.Items(0)) <= dMaxMCap
                    cboHPsize.Items.RemoveAt(0)
                Loop
                ' Update the "Rebuilt" choice
                If bShowMeasurement Then
                    cboRewound.Visible = False
                    ' IIf returns an Object that late binding turns into index 1 for a rebuilt
                    ' motor and 0 otherwise; the box again shows the result as read-only text.
                    cboRewound.SelectedIndex = IIf(EarlyRetQ.IsRebuilt, 1, 0)
                    txtRewound.Visible = True
                    txtRewound.Text = cboRewound.Text
                End If
            End If
        End If

        ' Set default HP size for fans/motors >= 200hp?
        If iProjectYear >= 2007 AndAlso LookupMeasureType(iMeasID) = MeasureType.TYPE_MOTOR Then
            ' For motor measures from project year 2007 on with utility ID 2, sizes below 200 are
            ' removed the same way, so 200 itself stays.
            If MeasureID2UtilityID(iMeasID) = 2 Then
                Do While cboHPsize.Items.Count > 0 AndAlso SafeCDbl(cboHPsize.Items(0)) < 200
                    cboHPsize.Items.RemoveAt(0)
                Loop
            End If
        End If
        ' The handler is attached again only after both trims, so later user selections update the
        ' data as usual.
        AddHandler cboHPsize.SelectedIndexChanged, AddressOf cboHPsize_SelectedIndexChanged

        bModifiedInit = False
        Me.Visible = True
        Me.Refresh()

        ' In step-by-step entry, a return of 1 from ProcessStepByStep runs the Next handler
        ' directly, including its required-field and load checks.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                ' user clicked on the right-arrow button
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub frmMotorDetails_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activation restores the stored position and deactivation saves it, so the form reopens
        ' where it was left.
        Call PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Call SavePosition(Me, False)
    End Sub

    Private Sub frmMotorDetails_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        bLoading = True
        bLoading = False
        Call PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Intercepts the window's close command so HandleQueryUnload can veto it. The low four bits of
    ''' WParam are masked off, as system commands require; e.g. &amp;HF062 And &amp;HFFF0 gives
    ''' &amp;HF060, a close. When HandleQueryUnload returns False the message is dropped and the
    ''' window stays open. Every other message goes to the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE AndAlso Not HandleQueryUnload(Me) Then
            ' do nothing
        Else
            MyBase.WndProc(m)
        End If
    End Sub
    Private Sub txtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDate.TextChanged
        bModified = True
        ' The date is stored as typed, with no parsing.
        MeasureDef.strDate = txtDate.Text
    End Sub
    Private Sub txtFlamps_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlamps.TextChanged

        bModified = True
        ' Empty text stores 0 without calling SafeCDbl; the same pattern holds for every numeric
        ' box in this file.
        If txtFlamps.Text <> vbNullString Then
            MotorDef.fAmps = SafeCDbl(txtFlamps.Text)
        Else
            MotorDef.fAmps = 0
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub
    Private Sub txtFlamps_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFlamps.KeyPress
        ' Asc gives the key's character code. The text is passed in parentheses, so TBDoubleOnly
        ' gets a copy and cannot change the box. A KeyAscii of 0 after the call marks the key as
        ' rejected, and Handled keeps it out of the box.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtFlamps.Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtFLEffcy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFLEffcy.TextChanged

        bModified = True
        If txtFLEffcy.Text <> vbNullString Then
            MotorDef.fEffcy = SafeCDbl(txtFLEffcy.Text)
        Else
            MotorDef.fEffcy = 0
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub

    Private Sub txtFLEffcy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFLEffcy.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Typing is accepted only while the stored letter code is exactly 'N/A'; any other code
        ' rejects every key, so fixed efficiencies cannot be overtyped.
        If MotorDef.strLetterCode <> "N/A" Then
            KeyAscii = 0
        Else
            TBDoubleOnly((txtFLEffcy.Text), KeyAscii)
        End If

        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtFLRPM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFLRPM.TextChanged

        bModified = True
        If txtFLRPM.Text <> vbNullString Then
            MotorDef.fRPM = SafeCDbl(txtFLRPM.Text)
        Else
            MotorDef.fRPM = 0
        End If
        If Not bLoading Then
            ' RPM is one of the GetEpactEff inputs, so an RPM edit on the existing
            ' early-retirement motor refreshes its efficiency before the load is recomputed.
            If iProjectYear > 2003 And bEarlyRetirement And iCurDetailID = iExistingDetailID Then
                MotorDef.fEffcy = GetEpactEff(MotorDef.fHPSize, MotorDef.iEnclosure, MotorDef.fRPM, CShort(EarlyRetQ.YearBuilt), MotorDef.iNEMAClass)
            End If
            Call CalExistMotorLoad()
        End If
    End Sub
    Private Sub txtFLRPM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFLRPM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' RPM takes whole numbers only, through TBIntegerOnly, while the other numeric boxes
        ' accept decimals.
        TBIntegerOnly((txtFLRPM.Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtFLRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFLRPM.Leave
        ' The coefficient check also runs on leaving the RPM box, since typing in it does not run
        ' the check.
        If Not bCheckMotorCoefficients() Then Exit Sub
    End Sub

    Private Sub txtFrame_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFrame.TextChanged
        bModified = True
        ' Text fields go through NonEmptyString and do not rerun the load.
        MotorDef.strFrame = NonEmptyString((txtFrame.Text))
    End Sub

    Private Sub txtkW_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtkW.TextChanged

        bModified = True
        If txtkW.Text <> vbNullString Then
            ' Measured kW, power factor, phase amps and AB voltage go into MeasureDef rather than
            ' MotorDef, and each edit reruns the load.
            MeasureDef.fKW = SafeCDbl(txtkW.Text)
        Else
            MeasureDef.fKW = 0
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub
    Private Sub txtkW_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtkW.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtkW.Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtManufacturer.TextChanged
        bModified = True
        MotorDef.strManufacturer = NonEmptyString((txtManufacturer.Text))
    End Sub
    Private Sub txtModel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtModel.TextChanged
        bModified = True
        MotorDef.strModelNum = NonEmptyString((txtModel.Text))
    End Sub
    Private Sub txtPFactor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPFactor.TextChanged
        bModified = True
        If txtPFactor.Text <> vbNullString Then
            MeasureDef.fPwFactor = SafeCDbl(txtPFactor.Text)
        Else
            MeasureDef.fPwFactor = 0
        End If

        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub
    Private Sub txtPFactor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPFactor.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtPFactor.Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtPhasea_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhasea.TextChanged

        bModified = True
        If txtPhasea.Text <> vbNullString Then
            MeasureDef.fAmpsA = SafeCDbl(txtPhasea.Text)
        Else
            MeasureDef.fAmpsA = 0
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub

    Private Sub txtPhasea_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPhasea.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtPhasea.Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtPhaseab_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhaseab.TextChanged

        bModified = True

        If txtPhaseab.Text <> vbNullString Then
            ' The AB reading is stored as a voltage in fVoltsAB, while the phase A and B boxes
            ' store amps.
            MeasureDef.fVoltsAB = SafeCDbl(txtPhaseab.Text)
        Else
            MeasureDef.fVoltsAB = 0
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub

    Private Sub txtPhaseab_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPhaseab.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtPhaseab.Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtPhaseb_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhaseb.TextChanged

        bModified = True
        If txtPhaseb.Text <> vbNullString Then
            ' Phase B mirrors phase A and stores its reading in fAmpsB.
            MeasureDef.fAmpsB = SafeCDbl(txtPhaseb.Text)
        Else
            MeasureDef.fAmpsB = 0
        End If
        If Not bLoading Then
            Call CalExistMotorLoad()
        End If
    End Sub

End Class
