' Edits the variable speed drive and pump or motor replacement choices of one pumping system
' measure, held in a PumpSystemMeasure loaded from the working database. DoFormDisplay must run
' first to store the project, sponsor, site and measure IDs that LoadData and the next forms use.
' Assigning PumpSysMeasure unbinds the controls, snapshots each pump's replacement type and
' rebinds. Next runs CheckFatal and then CheckFields, reconciles each proposed pump with the
' existing one, saves, and opens either the replacement pump sheet or the results sheet. Leaving
' the form sets m_MeasureInfo to Nothing, which makes Activated reload from the database on
' return.
Partial Friend Class PumpSystem6
	Inherits System.Windows.Forms.Form

    'Pump System Input Form - Variable Speed Drive

    Private iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID As Short
    Private m_MeasureInfo As PumpSystemMeasure

    ''' <summary>
    ''' True while RebindControls sets control values, so TopLevelCheckedChanged ignores the
    ''' CheckedChanged events that this programmatic change raises.
    ''' </summary>
    Private bLoading As Boolean

    Dim fmtr As New PumpSystemFormatter
    Private iInstType As GlobalVars.InstallType

    ''' <summary>
    ''' Copy of HasReplacement taken when the measure is assigned.
    ''' </summary>
    Dim curHasReplacement As Boolean
    ''' <summary>
    ''' Reused in cmdNextPage_Click as the loaded type of the pump being processed.
    ''' </summary>
    Dim curReplacement As PumpSystemReplacement.ReplacementTypes
    ''' <summary>
    ''' One entry per site pump, filled from ReplacementInfo when the measure is assigned, and read
    ''' by index in the Next handler's copy loop.
    ''' </summary>
    Dim curReplacements() As PumpSystemReplacement.ReplacementTypes

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Shared instance handed out by DefInstance; it is created again once it is disposed.
    ''' </summary>
    Shared m_vb6FormDefInstance As PumpSystem6
    Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Shared Property DefInstance() As PumpSystem6
        Get
            ' A disposed form cannot be shown again, so a closed instance is replaced by a new one
            ' as well as a missing one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag stays True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PumpSystem6
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As PumpSystem6)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Property PumpSysMeasure() As PumpSystemMeasure
        Get
            Return m_MeasureInfo
        End Get
        Set(ByVal Value As PumpSystemMeasure)
            ' RebindControls adds new DataBindings, and WinForms throws if the same control
            ' property is bound twice, so the old bindings must be cleared first.
            UnbindControls()

            'Set data object
            m_MeasureInfo = Value

            curHasReplacement = m_MeasureInfo.HasReplacement
            ' Snapshot of each pump's replacement type at load time; the copy loop in
            ' cmdNextPage_Click compares against it.
            curReplacement = m_MeasureInfo.ReplacementInfo(0).Replacement
            ' The array's size follows NumPumps; with NumPumps = 0 it becomes empty and the copy
            ' loop does not run.
            ReDim curReplacements(m_MeasureInfo.Site.NumPumps - 1)
            For i As Integer = 0 To m_MeasureInfo.Site.NumPumps - 1
                curReplacements(i) = m_MeasureInfo.ReplacementInfo(i).Replacement
            Next

            If Not m_MeasureInfo Is Nothing Then
                RebindControls()
            End If

        End Set
    End Property

    ''' <summary>
    ''' Entry point used by the previous form. It stores the IDs, fills the header and labels, loads
    ''' the measure and shows the form.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        SpcNavBar1.FinishEnabled = False
        ' The global flag is True while the form loads and is cleared once LoadData has finished.
        GlobalVars.bModifiedInit = True
        'Store search values
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstType = DatabaseFuncs.LookupMeasureInstallType(iCurMeasureID)

        'Initialize display
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_PUMPING_SYSTEM), "Sheet 6")
        ' The filter is built by concatenation, so for site 12 the lookup uses "ID=12".
        lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
        lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)

        'Read data into data object
        LoadData()

        GlobalVars.bModifiedInit = False
        Me.Visible = True

        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            ' A result of 1 from the step-by-step prompt moves straight on as if Next were
            ' clicked.
            If (InputBoxFuncs.ProcessStepByStep(Me) = 1) Then 'Going to the next form exits here
                cmdNextPage_Click(Me, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A fresh object is loaded each time rather than refreshing the current one, and the property
    ''' setter then rebinds the controls to it.
    ''' </summary>
    Private Sub LoadData()
        Dim newMeasure As New PumpSystemMeasure
        UnbindControls()
        newMeasure.LoadFromDB(iCurMeasureID, GlobalVars.WorkingDatabase)
        PumpSysMeasure = newMeasure
    End Sub

    Private Sub SaveData()
        'Write data object to database
        m_MeasureInfo.SaveToDB(iCurMeasureID, GlobalVars.WorkingDatabase)
    End Sub

    ''' <summary>
    ''' Runs each time the form comes to the front.
    ''' </summary>
    Private Sub PumpSystem6_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        'Move the form to the position it was saved in (from previous run)
        Utils.PositionForm(Me, False)

        'Do this here so going back to this form doesn't reload old data
        If (m_MeasureInfo Is Nothing) Then
            LoadData()
        End If
    End Sub

    Private Sub PumpSystem6_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        'Save the location and size of the form for the next time the form is opened
        Utils.SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' The checkbox handlers are attached here rather than through Handles clauses. Both boxes
    ''' share one handler, which reads both states.
    ''' </summary>
    Private Sub PumpSystem6_Load(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Set the background colors to the standard window background color
        Utils2.SetFormColors(Me)

        AddHandler chkHasReplacement.CheckedChanged, AddressOf TopLevelCheckedChanged
        AddHandler chkHasFlowController.CheckedChanged, AddressOf TopLevelCheckedChanged

        'Move the form to the position it was saved in
        Utils.PositionForm(Me, False)

        'Set tool tips
        FormStack.SetToolTips(Me)
    End Sub

    'Overriding WndProc allows code to intercept and handle Windows messages
    'before they get to the form's Close and Activate events
    Protected Overrides Sub WndProc(ByRef m As Message)

        'WM_SYSCOMMAND with SC_CLOSE
        If (m.Msg = 274 AndAlso (m.WParam.ToInt32() And 65520) = 61536) Then
            ' Returning without passing the message to the base class cancels the window close.
            If Not Utils.HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        'Processes all Windows messages not handled by VB forms
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Copies the measure into the controls. The checkboxes, panels and pump rows are set directly,
    ''' and the three VSD text boxes get two-way data bindings to VSDInfo. CurDayType is not read.
    ''' </summary>
    Private Sub RebindControls(Optional ByVal CurDayType As Integer = -1)
        Dim lblCompressors() As Object = {lblCompressor0, lblCompressor1, lblCompressor2}
        Dim cmbCompressorChanges() As Object = {cmbCompressorChange0, cmbCompressorChange1, cmbCompressorChange2}

        bLoading = True

        If Not m_MeasureInfo Is Nothing Then
            chkHasReplacement.Checked = m_MeasureInfo.HasReplacement
            chkHasFlowController.Checked = m_MeasureInfo.HasVSD

            pnlCompressorReplacement.Enabled = m_MeasureInfo.HasReplacement
            pnlFlowController.Enabled = m_MeasureInfo.HasVSD

            ' There are only three pump rows. With NumPumps = 2, rows 0 and 1 are filled and row 2
            ' is hidden.
            For i As Integer = 0 To 2
                If (i < m_MeasureInfo.Site.NumPumps) Then
                    lblCompressors(i).visible = True
                    lblCompressors(i).text = m_MeasureInfo(i).PumpID
                    cmbCompressorChanges(i).visible = True
                    ' The replacement enum is turned into the combobox text by the formatter;
                    ' cmbCompressorChange0's handler parses it back.
                    cmbCompressorChanges(i).Text = fmtr.Format("Enum", m_MeasureInfo.ReplacementInfo(i).Replacement, Nothing)
                Else
                    lblCompressors(i).visible = False
                    cmbCompressorChanges(i).visible = False
                End If
            Next

            ' A binding writes the edited text back to VSDInfo when the control validates, which
            ' is why TopLevelCheckedChanged and the navigation paths can read the object directly.
            txtFullLoadEfficiency.DataBindings.Add("Text", m_MeasureInfo.VSDInfo, "FullLoadEfficiency")
            txtMinOperatingSpeed.DataBindings.Add("Text", m_MeasureInfo.VSDInfo, "MinOperatingSpeed")
            txtEfficiencyMinSpeed.DataBindings.Add("Text", m_MeasureInfo.VSDInfo, "EfficiencyMinSpeed")

            ' CheckFields compares the entry with this same looked-up value at SpeedFraction=100.
            Me.lblFullLoadEfficiency.Text = DatabaseFuncs.LookupFloatField("VSDEfficiency", "PumpSystemVSDPerformance", "SpeedFraction=100", 0, Nothing) & "% (Typical)"
        End If

        bLoading = False

    End Sub

    ''' <summary>
    ''' Clears bindings on the form's top-level controls and on their direct children only; controls
    ''' nested two levels deep keep their bindings.
    ''' </summary>
    Private Sub UnbindControls()
        For Each ctlContainer As Control In Me.Controls
            If ctlContainer.Controls.Count > 0 Then
                For Each ctl As Control In ctlContainer.Controls
                    ctl.DataBindings.Clear()
                Next
            Else
                ctlContainer.DataBindings.Clear()
            End If
        Next
    End Sub

    Private Sub TopLevelCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not bLoading Then
            ' Validate commits any pending bound text edit to VSDInfo before the flags change.
            Me.Validate()
            m_MeasureInfo.HasReplacement = chkHasReplacement.Checked
            m_MeasureInfo.HasVSD = chkHasFlowController.Checked

            'Disable the pump groupbox if not replacing the pumps/motors
            pnlCompressorReplacement.Enabled = m_MeasureInfo.HasReplacement
            pnlFlowController.Enabled = m_MeasureInfo.HasVSD
        End If
    End Sub

    Private Sub cmbCompressorChange0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompressorChange0.SelectedIndexChanged
        ' The combobox text is parsed into the enum type of the current value and stored for pump
        ' 0.
        m_MeasureInfo.ReplacementInfo(0).Replacement = PumpSystemFormatter.Parse(m_MeasureInfo.ReplacementInfo(0).Replacement.GetType, cmbCompressorChange0.Text)
    End Sub

    ''' <summary>
    ''' Blocking checks. Each failure shows a critical message, focuses the offending box where
    ''' there is one, and returns False so Next stops.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim sWarnings As String
        If Not (m_MeasureInfo.HasReplacement Or m_MeasureInfo.HasVSD) Then
            sWarnings = "Please select one or more energy efficiency measure(s)."
            MsgBox(sWarnings, MsgBoxStyle.Critical, "CALRENEX")
            Return False
        End If

        ' Enabled reads False when the box or a container holding it is disabled, so the range
        ' check runs only while the value can be edited.
        If txtFullLoadEfficiency.Enabled Then
            ' Both limits are exclusive, so 100 or 0 is rejected and 99.5 passes.
            If 0 >= m_MeasureInfo.VSDInfo.FullLoadEfficiency OrElse m_MeasureInfo.VSDInfo.FullLoadEfficiency >= 100 Then
                sWarnings = "Full Load Efficiency must be between 0% and 100%."
                MsgBox(sWarnings, MsgBoxStyle.Critical, "CALRENEX")
                txtFullLoadEfficiency.Focus()
                Return False
            End If
        End If

        If txtMinOperatingSpeed.Enabled Then
            If 0 >= m_MeasureInfo.VSDInfo.MinOperatingSpeed Then
                sWarnings = "Minimum Operating Speed must be greater than 0%."
                MsgBox(sWarnings, MsgBoxStyle.Critical, "CALRENEX")
                txtMinOperatingSpeed.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Soft checks. Mismatches with the suggested values are gathered, and the user decides in a
    ''' Yes/No prompt whether to go on.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim sWarnings As String

        If (m_MeasureInfo.HasVSD) Then
            Dim StandardEfficiency As Double = DatabaseFuncs.LookupFloatField("VSDEfficiency", "PumpSystemVSDPerformance", "SpeedFraction=100", 0, Nothing)

            If m_MeasureInfo.VSDInfo.FullLoadEfficiency <> StandardEfficiency Then
                ' Each warning starts with a comma, which later serves as its line separator.
                sWarnings &= ",Full Load Efficiency; Does not match the suggested value"
            End If

            If m_MeasureInfo.VSDInfo.MinOperatingSpeed <> 50 Then
                sWarnings &= ",Minimum Operating Speed; Does not match the suggested value"
            End If
        End If

        If sWarnings <> "" Then
            Dim sIntro As String = "The following warning(s) were found:"
            Dim sOutro As String = vbCrLf & "Would you like to continue anyway?"

            ' With ",A; x,B; y", Mid drops the leading comma and Replace gives a newline and tab
            ' before "A; x" and before "B; y", one warning per indented line.
            sWarnings = Mid(sWarnings, 2)
            sWarnings = vbCrLf & Chr(9) & Replace(sWarnings, ",", vbCrLf & Chr(9))

            Dim iResult As MsgBoxResult
            iResult = MsgBox(sIntro & sWarnings & sOutro, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "CALRENEX")
            If iResult = MsgBoxResult.No Then
                Return False
            End If
        End If
        Return True
    End Function

#Region "Navigation Button Handlers"

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Going home saves the measure unchecked; only Next runs the validations.
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        DatabaseFuncs.CopyFromWorkingDB(Nothing)

        'This forces the measure object to re-load from the click to save the DB links with
        'weather and rate schedule info, which are saved with the workingDatabase.  Otherwise,
        'subsequent saves get a foreign key constraint error
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Back saves the current edits as well, without validation.
        SaveData()
        Utils.SavePosition(Me, False)
        UnbindControls()

        'This exits calmly and quietly
        FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked

        Dim bDebugHoldSaving As Boolean

        'Check for control+Click
        bDebugHoldSaving = (Control.ModifierKeys And Keys.Control) = Keys.Control

        'Check for fields that are incorrect/have fatal errors
        If Not CheckFatal() Then
            Exit Sub
        End If

        If Not CheckFields() Then
            Exit Sub
        End If

        'copy pump and/or motor from measure pump
        Dim iPump As Integer
        Dim bCopyMotor As Boolean
        Dim bCopyPump As Boolean
        Dim iReplacementType As PumpSystemReplacement.ReplacementTypes

        ' Reconciles each proposed pump with the existing pump, read through the measure's default
        ' indexer, by comparing the loaded replacement type with the chosen one.
        For iPump = 0 To m_MeasureInfo.Site.NumPumps - 1
            bCopyMotor = False
            bCopyPump = False
            iReplacementType = m_MeasureInfo.ReplacementInfo(iPump).Replacement
            curReplacement = curReplacements(iPump)


            ' Each pump's current choice is compared with curReplacement, which is that
            ' pump's type as loaded, so every pump is judged against its own stored choice. A
            ' missing proposed pump, or no replacement at all, copies the whole existing pump.
            If (m_MeasureInfo.ProposedPumps(iPump) Is Nothing) Or Not m_MeasureInfo.HasReplacement Then
                bCopyMotor = True
                bCopyPump = True
            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.PUMP And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.PUMP Then
                bCopyPump = True
            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.PUMP And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.MOTOR Then
                ' Both flags together mean a full clone of the existing pump. For example, a pump
                ' loaded as PUMP and now set to MOTOR is reset to the existing pump and motor.
                bCopyMotor = True
                bCopyPump = True
            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.PUMP And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR Then
                bCopyPump = True

            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.MOTOR And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.PUMP Then
                bCopyMotor = True
                bCopyPump = True
            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.MOTOR And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.MOTOR Then
                bCopyMotor = True
            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.MOTOR And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR Then
                bCopyMotor = True

            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.PUMP Then
                bCopyPump = True
            ElseIf (curReplacement) = PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR And _
                (iReplacementType) = PumpSystemReplacement.ReplacementTypes.MOTOR Then
                ' Pairs not listed, such as PUMP_AND_MOTOR loaded and kept, set neither flag and
                ' leave the proposed pump as it is.
                bCopyMotor = True
            End If

            If bCopyMotor And bCopyPump Then
                m_MeasureInfo.ProposedPumps(iPump) = CType(m_MeasureInfo(iPump).Clone, PumpSystem)
            ElseIf bCopyMotor Then
                ' Only bCopyMotor: the proposed motor is saved, the whole existing pump is cloned
                ' in, and the saved motor is put back, so the pump comes from the existing system
                ' and the motor stays proposed.
                Dim m_tempPumpMotor As PumpSystemMotor = m_MeasureInfo.ProposedPumps(iPump).DriveMotor.Clone
                m_MeasureInfo.ProposedPumps(iPump) = CType(m_MeasureInfo(iPump).Clone, PumpSystem)
                m_MeasureInfo.ProposedPumps(iPump).DriveMotor = CType(m_tempPumpMotor.Clone, PumpSystemMotor)
            ElseIf bCopyPump Then
                ' Only bCopyPump: the proposed pump stays, and its drive motor is replaced with a
                ' clone of the existing motor.
                m_MeasureInfo.ProposedPumps(iPump).DriveMotor = CType(m_MeasureInfo(iPump).DriveMotor.Clone, PumpSystemMotor)
            End If
        Next

        SaveData()
        Utils.SavePosition(Me, False)

        ' With a replacement, savings are not calculated here. A new PumpSystem2 instance opens
        ' for the first proposed pump.
        If m_MeasureInfo.HasReplacement Then
            UnbindControls()
            Dim form2 As New PumpSystem2
            form2.IsExisting = False
            form2.PumpNum = 1
            FormStack.PushForm(Me)
            Me.Visible = False
            ' Clearing the measure makes Activated reload it if the user comes back to this form.
            m_MeasureInfo = Nothing
            form2.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
            Return
        End If

        ' This path is reached only without a replacement, so the calculation uses the VSD
        ' settings alone.
        m_MeasureInfo.CalcSavings()

        If bDebugHoldSaving Then
            m_MeasureInfo.SaveDebugMessages("PumpSystemOutput.txt")
        End If

        ' A goal-seek abort always stops. A VSD abort stops only when messages explain it. Other
        ' messages let the user choose whether to continue.
        If m_MeasureInfo.ABORT_GOALSEEK Then
            MsgBox("The specified pump does not appear suited to this application - please modify the pump or system specifications.", MsgBoxStyle.Critical)
            Return
        ElseIf m_MeasureInfo.ABORT_VSD AndAlso m_MeasureInfo.ReportMessages <> "" Then
            MsgBox(m_MeasureInfo.ReportMessages, MsgBoxStyle.Critical)
            Return
        ElseIf m_MeasureInfo.ReportMessages <> "" Then
            Dim PromptString As String
            PromptString = "The following warnings were encountered while calculating measure results:" & vbCrLf & vbCrLf
            PromptString = PromptString & m_MeasureInfo.ReportMessages & vbCrLf & vbCrLf
            PromptString = PromptString & "Would you like to continue?"

            If MsgBox(PromptString, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return
            End If
        End If

        UnbindControls()

        ' Unlike PumpSystem2, the results form is the shared DefInstance. It is shown before
        ' DoFormDisplay loads its data.
        PumpSystem7.DefInstance.Show()
        FormStack.PushForm(Me)
        Me.Visible = False
        m_MeasureInfo = Nothing

        PumpSystem7.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

#End Region

End Class
