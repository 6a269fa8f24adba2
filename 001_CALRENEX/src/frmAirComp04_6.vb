' Runs one input sheet of an air compressor measure. It loads the measure from the working
' database, binds its values to check boxes, combo boxes and text boxes, and writes the user's
' choices back into that measure object. DoFormDisplay must be called first: it stores the IDs,
' reads the install type, which chooses between the retrofit flow controller and storage fields
' and the increased-load airflow fields, and then loads the data. Assigning AirCompMeasure unbinds
' and rebinds the controls, and bLoading holds off change handlers while that happens. Next page
' validates the input, builds the proposed compressors and saves. It then opens the compressor
' sheet for the first replaced compressor, or computes savings and opens the results. Both paths
' drop m_MeasureInfo so that Form_Activated reloads it when the user comes back.
Option Explicit On

Imports ADODB
Imports AxMSFlexGridLib

Friend Class frmAirComp04_6
    Inherits System.Windows.Forms.Form

	'SPC Info=DO NOT REMOVE OR MODIFY THIS LINE!
	'SPC Prog=frmAirComp04
	'SPC Desc=CCT 2012 Air Compressor Measures Data Input Screen 03
	'SPC Ver=14.00
	'SPC Hist=None

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmAirComp04_6
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared instance, building a new form when none exists yet or when the previous
    ''' one has been disposed, so a closed sheet is recreated on the next access.
    ''' </summary>
    Public Shared Property DefInstance() As frmAirComp04_6
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' This flag is true only while the constructor runs from this getter.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAirComp04_6()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAirComp04_6)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#Region "Global variables/constants..."
	' Current Program Identification
	Private iCurProjID As Short
	''' <summary>
	''' The sponsor, site and measure IDs, like the project ID, are copied in DoFormDisplay and
	''' handed on unchanged to whichever form opens next; iCurMeasureID also keys LoadFromDB and
	''' SaveToDB.
	''' </summary>
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	'Current Measure Info
    Private m_MeasureInfo As AirCompressorMeasure
    ''' <summary>
    ''' This is true while RebindControls fills the controls, so that TopLevelCheckedChanged and the
    ''' cmbNewOps handlers do not write the values being displayed back into the measure.
    ''' </summary>
    Private bLoading As Boolean
    ''' <summary>
    ''' Turns enum values into the display text used in the combo boxes;
    ''' AirCompressorFormatter.Parse reverses it when a selection is read back.
    ''' </summary>
    Private fmtr As New AirCompressorFormatter
    ''' <summary>
    ''' Set in DoFormDisplay; RebindControls, CheckRanges and CalcSavings all branch on it.
    ''' </summary>
    Private iInstType As GlobalVars.InstallType
#End Region

#Region "Private Properties..."
    ''' <summary>
    ''' The setter always clears every binding before swapping the measure, so no control stays
    ''' bound to the old object; assigning Nothing therefore leaves the controls unbound.
    ''' </summary>
    Private Property AirCompMeasure() As AirCompressorMeasure
        Get
            Return m_MeasureInfo
        End Get
        Set(ByVal Value As AirCompressorMeasure)
            Call UnbindControls()
            m_MeasureInfo = Value
            If (Not m_MeasureInfo Is Nothing) Then Call RebindControls()
        End Set
    End Property
#End Region

#Region "Method DoFormDisplay() sets up the form for display..."
	''' <summary>
	''' The ByRef IDs are only read here; they are kept in fields for the titles and for the next
	''' form.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' Disable the Next Page/Save & Close
		SpcNavBar1.FinishEnabled = False
        ' Held true while the form is filled and reset after LoadData has run.
        GlobalVars.bModifiedInit = True
		
        ' These values are needed to populate the titles
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
        'Check first to see if this is a retrofit or original install

        iInstType = DatabaseFuncs.LookupMeasureInstallType(iCurMeasureID)

        ' A retrofit enables the flow controller and storage check boxes and hides the
        ' increased-load panel; any other install type disables those boxes and shows the panel
        ' instead.
        If iInstType = GlobalVars.InstallType.RETROFIT Then
            chkHasFlowController.Enabled = True
            chkHasStorage.Enabled = True
            pnlIncreasedLoad.Visible = False
        Else
            chkHasFlowController.Enabled = False
            chkHasStorage.Enabled = False
            pnlIncreasedLoad.Visible = True
        End If
		
		' Setup the titles Header
        Utils.SetFormHeader((Me), DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_AIR_COMP), "Sheet 7")

        ' Must come after iInstType is set, because RebindControls chooses its binding branch from
        ' it.
        Call LoadData()
		
		GlobalVars.bModifiedInit = False
		Me.Visible = True
		' If we're in STEP BY STEP mode, advance to next form
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            ' When step-by-step processing returns 1, the Finish handler is invoked as if the user
            ' had clicked it.
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
                Call cmdOK_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub
#End Region

#Region "Load,Store, and Update Data Sub Routines..."
    ''' <summary>
    ''' Builds a fresh measure from the working database; assigning it through AirCompMeasure
    ''' triggers the rebind.
    ''' </summary>
    Private Sub LoadData()
        Dim aircomp As New AirCompressorMeasure
        Call UnbindControls()
        aircomp.LoadFromDB(iCurMeasureID, GlobalVars.WorkingDatabase)
        AirCompMeasure = aircomp
    End Sub
    ''' <summary>
    ''' Requires m_MeasureInfo to be loaded; it writes the in-memory measure back under the current
    ''' measure ID.
    ''' </summary>
    Private Sub SaveData()
        m_MeasureInfo.SaveToDB(iCurMeasureID, GlobalVars.WorkingDatabase)
    End Sub

#End Region

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Utils.PositionForm((Me), False)
        ' m_MeasureInfo is Nothing after this sheet hands off to the next one, so coming back
        ' reloads from the database and picks up whatever the later sheets saved.
        If m_MeasureInfo Is Nothing Then Call LoadData()
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Utils.SavePosition((Me), False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Call Utils2.SetFormColors(Me)
        ' The three check boxes share one handler; chkHasSequencer is not wired, but its value is
        ' copied whenever any of these three changes.
        AddHandler chkHasReplacement.CheckedChanged, AddressOf TopLevelCheckedChanged
        AddHandler chkHasFlowController.CheckedChanged, AddressOf TopLevelCheckedChanged
        AddHandler chkHasStorage.CheckedChanged, AddressOf TopLevelCheckedChanged
        Utils.PositionForm((Me), False)
        Call FormStack.SetToolTips((Me))
    End Sub

    ''' <summary>
    ''' Intercepts the system close command (title bar close, Alt+F4); if HandleQueryUnload returns
    ''' False, the message is not passed on and the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' Windows uses the low four bits of the SC_ value internally, so they are masked off
        ' before comparing with SC_CLOSE.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            Dim bClosing As Boolean = Utils.HandleQueryUnload(Me)
            If Not bClosing Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub RebindControls(Optional ByVal CurDayType As Integer = -1)

        ' These arrays index the per-compressor and per-day-type controls by row; the elements are
        ' late-bound Objects, so members such as visible and text are resolved at run time.
        Dim lblComps() As Object = New Object() {lblCompressor0, lblCompressor1, lblCompressor2}
        Dim cmbChanges() As Object = New Object() {cmbCompressorChange0, cmbCompressorChange1, cmbCompressorChange2}
        Dim cmbOps() As Object = New Object() {cmbNewOps0, cmbNewOps1, cmbNewOps2}
        Dim lblOps() As Object = New Object() {lblNewOps0, lblNewOps1, lblNewOps2}
        Dim txtIncreases() As Object = New Object() {txtAirflowIncrease0, txtAirflowIncrease1, txtAirflowIncrease2, txtAirflowIncrease3}
        Dim lblIncreases() As Object = New Object() {lblAirflowIncrease0, lblAirflowIncrease1, lblAirflowIncrease2, lblAirflowIncrease3}

        bLoading = True
        If Not m_MeasureInfo Is Nothing Then
            ' Must run before the cmbOps text is set, because it clears and refills each list and
            ' resets its selection and Enabled state.
            Call ReloadOperatingModes(m_MeasureInfo.Site.NumCompressors)
            chkHasReplacement.Checked = m_MeasureInfo.HasReplacement
            chkHasFlowController.Checked = m_MeasureInfo.HasFlowController
            chkHasSequencer.Checked = m_MeasureInfo.HasSequencer
            chkHasStorage.Checked = m_MeasureInfo.HasStorage
            pnlCompressorReplacement.Enabled = m_MeasureInfo.HasReplacement
            pnlFlowController.Enabled = m_MeasureInfo.HasFlowController
            pnlStorageUpgrade.Enabled = m_MeasureInfo.HasStorage
            ' Rows below NumCompressors are shown and the rest are hidden; with 2 compressors,
            ' rows 0 and 1 appear and row 2 is hidden.
            For i As Integer = 0 To 2
                If (i < m_MeasureInfo.Site.NumCompressors) Then
                    lblComps(i).visible = True
                    lblComps(i).text = m_MeasureInfo(i).CompressorID
                    cmbChanges(i).visible = True
                    ' The SelectedIndex mapping is 0 no change, 1 replace, 2 operation change, 3
                    ' remove. Only an operation change enables the mode combo and shows the
                    ' replacement's mode; the other cases show the existing compressor's mode.
                    If m_MeasureInfo.ReplacementInfo(i).HasReplacement Then
                        cmbChanges(i).SelectedIndex = 1
                        cmbOps(i).Enabled = False
                        cmbOps(i).Text = fmtr.Format("Enum", m_MeasureInfo(i).OperatingMode, Nothing)
                    ElseIf m_MeasureInfo.ReplacementInfo(i).HasOperationChange Then
                        cmbChanges(i).SelectedIndex = 2
                        cmbOps(i).Enabled = True
                        cmbOps(i).Text = fmtr.Format("Enum", m_MeasureInfo.ReplacementInfo(i).OperatingMode, Nothing)
                    ElseIf (m_MeasureInfo.ReplacementInfo(i).IsRemoving) Then
                        cmbChanges(i).SelectedIndex = 3
                        cmbOps(i).Enabled = False
                        cmbOps(i).Text = fmtr.Format("Enum", m_MeasureInfo(i).OperatingMode, Nothing)
                    Else
                        cmbChanges(i).SelectedIndex = 0
                        cmbOps(i).Enabled = False
                        cmbOps(i).Text = fmtr.Format("Enum", m_MeasureInfo(i).OperatingMode, Nothing)
                    End If
                    lblOps(i).visible = True
                    cmbOps(i).visible = True
                Else
                    lblComps(i).visible = False
                    cmbChanges(i).visible = False
                    lblOps(i).visible = False
                    cmbOps(i).visible = False
                End If
            Next i

            ' Retrofit binds the pressure, flow, volume and storage boxes two-way to the measure's
            ' sub-objects; the upstream percentage box and Label5 are enabled only while
            ' HasFlowController is True.
            If iInstType = GlobalVars.InstallType.RETROFIT Then
                Call txtNewUpstreamPressure.DataBindings.Add("Text", m_MeasureInfo.FlowControllerInfo, "NewUpstreamPressure")
                Call txtNewDownstreamPressure.DataBindings.Add("Text", m_MeasureInfo.FlowControllerInfo, "NewDownstreamPressure")
                Call txtLeakageFlow.DataBindings.Add("Text", m_MeasureInfo.Site, "LeakageFlow")
                Call txtUnregulatedFlow.DataBindings.Add("Text", m_MeasureInfo.Site, "UnregulatedFlow")
                Call txtUpstreamVolume.DataBindings.Add("Text", m_MeasureInfo.FlowControllerInfo, "ExistingUpstreamVolume")
                Call txtDownstreamVolume.DataBindings.Add("Text", m_MeasureInfo.FlowControllerInfo, "ExistingDownstreamVolume")
                Call txtTotalAddedVolume.DataBindings.Add("Text", m_MeasureInfo.StorageInfo, "TotalAddedVolume")
                Call txtUpstreamPercentage.DataBindings.Add("Text", m_MeasureInfo.StorageInfo, "UpstreamPercentage")
                Call txtUpstreamPercentage.DataBindings.Add("Enabled", m_MeasureInfo, "HasFlowController")
                Call Label5.DataBindings.Add("Enabled", m_MeasureInfo, "HasFlowController")
            Else
                ' Otherwise up to four day types get an airflow increase row; unused rows are
                ' hidden.
                For i As Integer = 0 To 3
                    If (i < m_MeasureInfo.NumDayTypes) Then
                        If (m_MeasureInfo.Units <> AirCompressorMeasure.ProfileUnits.ACFM) Then
                            ' Converts the day type to ACFM when the measure uses other units, so
                            ' the baseline below is always in ACFM.
                            Call m_MeasureInfo.ConvertDayType2ACFM(m_MeasureInfo.DayTypes(i), True, True)
                        End If

                        ' The baseline is the peak of the 24 hourly ACFM values. For example, a
                        ' peak of 500 with a 10 percent increase gives a proposed flow of 500 * (1
                        ' + 10/100) = 550, shown as "550.0".
                        dBaselineFlow(i) = m_MeasureInfo.DayTypes(i).HourlyACFM(0)
                        For j As Integer = 1 To 23
                            dBaselineFlow(i) = Math.Max(dBaselineFlow(i), m_MeasureInfo.DayTypes(i).HourlyACFM(j))
                        Next
                        CType(lblIncreases(i), System.Windows.Forms.Label).Visible = True
                        CType(lblIncreases(i), System.Windows.Forms.Label).Text = String.Format("Day Type {0} - {1}", i + 1, m_MeasureInfo.DayTypes(i).ModeName)
                        CType(txtIncreases(i), System.Windows.Forms.TextBox).Visible = True
                        CType(txtIncreases(i), System.Windows.Forms.TextBox).DataBindings.Add("Text", m_MeasureInfo.DayTypes(i), "AirflowIncrease")
                        CType(txtBaseline(i), System.Windows.Forms.TextBox).Visible = True
                        CType(txtBaseline(i), System.Windows.Forms.TextBox).Text = Format(dBaselineFlow(i), "#,##0.0")
                        CType(txtProposed(i), System.Windows.Forms.TextBox).Visible = True
                        CType(txtProposed(i), System.Windows.Forms.TextBox).Text = Format(dBaselineFlow(i) * (1 + m_MeasureInfo.DayTypes(i).AirflowIncrease / 100), "#,##0.0")

                    Else
                        ' A zero baseline keeps a later Validated recalculation for an unused day
                        ' type at 0.
                        dBaselineFlow(i) = 0
                        CType(lblIncreases(i), System.Windows.Forms.Label).Visible = False
                        CType(txtIncreases(i), System.Windows.Forms.TextBox).Visible = False
                        CType(txtBaseline(i), System.Windows.Forms.TextBox).Visible = False
                        CType(txtProposed(i), System.Windows.Forms.TextBox).Visible = False
                    End If
                Next i
            End If

        End If
        bLoading = False

    End Sub
    Private Sub UnbindControls()

        ' Clearing is needed before rebinding, since WinForms throws if a second binding is added
        ' for a property that is already bound. It covers two levels: each top-level control with
        ' no children, and each direct child of a top-level container.
        For Each objControl As System.Windows.Forms.Control In Me.Controls
            If (objControl.Controls.Count > 0) Then
                For Each objChildControl As System.Windows.Forms.Control In objControl.Controls
                    Call objChildControl.DataBindings.Clear()
                Next
            Else
                Call objControl.DataBindings.Clear()
            End If
        Next
    End Sub

    Private Sub TopLevelCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not bLoading Then
            ' Validating first pushes any pending text box edit into its bound object before the
            ' flags and panels change.
            Me.Validate()
            m_MeasureInfo.HasReplacement = chkHasReplacement.Checked
            m_MeasureInfo.HasFlowController = chkHasFlowController.Checked
            m_MeasureInfo.HasSequencer = chkHasSequencer.Checked
            m_MeasureInfo.HasStorage = chkHasStorage.Checked
            pnlCompressorReplacement.Enabled = m_MeasureInfo.HasReplacement
            pnlFlowController.Enabled = m_MeasureInfo.HasFlowController
            pnlStorageUpgrade.Enabled = m_MeasureInfo.HasStorage
            ' Without a flow controller, the storage split is forced to 100 percent upstream and 0
            ' percent downstream.
            If Not m_MeasureInfo.HasFlowController Then
                m_MeasureInfo.StorageInfo.UpstreamPercentage = 100
                m_MeasureInfo.StorageInfo.DownstreamPercentage = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' There is no bLoading check, so setting SelectedIndex in RebindControls runs this handler
    ''' too. It rewrites the same flags, leaving at most one of the three True: index 0 sets none,
    ''' and indexes 1 to 3 set exactly one.
    ''' </summary>
    Private Sub cmbCompressorChange0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompressorChange0.SelectedIndexChanged
        m_MeasureInfo.ReplacementInfo(0).HasReplacement = (cmbCompressorChange0.SelectedIndex = 1)
        m_MeasureInfo.ReplacementInfo(0).HasOperationChange = (cmbCompressorChange0.SelectedIndex = 2)
        m_MeasureInfo.ReplacementInfo(0).IsRemoving = (cmbCompressorChange0.SelectedIndex = 3)
        cmbNewOps0.Enabled = (cmbCompressorChange0.SelectedIndex = 2)
        ' A disabled mode combo goes back to showing the existing compressor's mode.
        If cmbNewOps0.Enabled = False Then cmbNewOps0.Text = fmtr.Format("Enum", m_MeasureInfo(0).OperatingMode, Nothing)
    End Sub
    Private Sub cmbCompressorChange1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompressorChange1.SelectedIndexChanged
        m_MeasureInfo.ReplacementInfo(1).HasReplacement = (cmbCompressorChange1.SelectedIndex = 1)
        m_MeasureInfo.ReplacementInfo(1).HasOperationChange = (cmbCompressorChange1.SelectedIndex = 2)
        m_MeasureInfo.ReplacementInfo(1).IsRemoving = (cmbCompressorChange1.SelectedIndex = 3)
        cmbNewOps1.Enabled = (cmbCompressorChange1.SelectedIndex = 2)
        If cmbNewOps1.Enabled = False Then cmbNewOps1.Text = fmtr.Format("Enum", m_MeasureInfo(1).OperatingMode, Nothing)
    End Sub
    Private Sub cmbCompressorChange2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompressorChange2.SelectedIndexChanged
        m_MeasureInfo.ReplacementInfo(2).HasReplacement = (cmbCompressorChange2.SelectedIndex = 1)
        m_MeasureInfo.ReplacementInfo(2).HasOperationChange = (cmbCompressorChange2.SelectedIndex = 2)
        m_MeasureInfo.ReplacementInfo(2).IsRemoving = (cmbCompressorChange2.SelectedIndex = 3)
        cmbNewOps2.Enabled = (cmbCompressorChange2.SelectedIndex = 2)
        If cmbNewOps2.Enabled = False Then cmbNewOps2.Text = fmtr.Format("Enum", m_MeasureInfo(2).OperatingMode, Nothing)
    End Sub

    ''' <summary>
    ''' The choices depend on the compressor count. With 1 compressor, only trim is offered and the
    ''' combo is locked. With 2, the choices are lead and trim, with trim selected. With 3 or more,
    ''' they are lead, additional and trim, with trim selected. The same list goes to all three
    ''' combos.
    ''' </summary>
    Private Sub ReloadOperatingModes(ByVal NumComp As Integer)
        Dim cmbOps() As Object = New Object() {cmbNewOps0, cmbNewOps1, cmbNewOps2}
        For Each cmbOp As Object In cmbOps
            cmbOp.Items.Clear()
            If NumComp = 1 Then
                cmbOp.Items.Add(fmtr.Format("Enum", AirCompressor.OperatingModes.TRIM_VARIABLE, Nothing))
                cmbOp.SelectedIndex = 0
                cmbOp.Enabled = False
            ElseIf NumComp = 2 Then
                cmbOp.Items.Add(fmtr.Format("Enum", AirCompressor.OperatingModes.LEAD_BASELOAD, Nothing))
                cmbOp.Items.Add(fmtr.Format("Enum", AirCompressor.OperatingModes.TRIM_VARIABLE, Nothing))
                cmbOp.SelectedIndex = 1
                cmbOp.Enabled = True
            Else
                cmbOp.Items.Add(fmtr.Format("Enum", AirCompressor.OperatingModes.LEAD_BASELOAD, Nothing))
                cmbOp.Items.Add(fmtr.Format("Enum", AirCompressor.OperatingModes.ADDITIONAL_BASELOAD, Nothing))
                cmbOp.Items.Add(fmtr.Format("Enum", AirCompressor.OperatingModes.TRIM_VARIABLE, Nothing))
                cmbOp.SelectedIndex = 2
                cmbOp.Enabled = True
            End If

        Next
    End Sub

    ''' <summary>
    ''' Parses the combo text back into an enum, using the type of the value currently stored; this
    ''' is skipped while loading so that displaying a mode does not overwrite the stored one.
    ''' </summary>
    Private Sub cmbNewOps0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNewOps0.SelectedIndexChanged
        If Not bLoading Then
            m_MeasureInfo.ReplacementInfo(0).OperatingMode = CType(AirCompressorFormatter.Parse(m_MeasureInfo.ReplacementInfo(0).OperatingMode.GetType, cmbNewOps0.Text), AirCompressor.OperatingModes)
        End If
    End Sub

    Private Sub cmbNewOps1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNewOps1.SelectedIndexChanged
        If Not bLoading Then
            m_MeasureInfo.ReplacementInfo(1).OperatingMode = CType(AirCompressorFormatter.Parse(m_MeasureInfo.ReplacementInfo(1).OperatingMode.GetType, cmbNewOps1.Text), AirCompressor.OperatingModes)
        End If
    End Sub

    Private Sub cmbNewOps2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNewOps2.SelectedIndexChanged
        If Not bLoading Then
            m_MeasureInfo.ReplacementInfo(2).OperatingMode = CType(AirCompressorFormatter.Parse(m_MeasureInfo.ReplacementInfo(2).OperatingMode.GetType, cmbNewOps2.Text), AirCompressor.OperatingModes)
        End If
    End Sub

    ''' <summary>
    ''' Clamps the entry to 0 to 100, so "150" becomes "100" and "-5" becomes "0". Writing Text back
    ''' raises TextChanged again, and that second pass sees an in-range value and leaves it as it
    ''' is. Exceptions are swallowed, leaving the text unchanged.
    ''' </summary>
    Private Sub txtUpstreamVolume_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUpstreamVolume.TextChanged
        Try
            Dim curvalue As Integer
            Dim MinValue As Integer = 0
            Dim MaxValue As Integer = 100
            With txtUpstreamVolume
                curvalue = Utils.SafeCInt(.Text)
            End With
            curvalue = Math.Max(MinValue, Math.Min(MaxValue, curvalue))
            txtUpstreamVolume.Text = CStr(curvalue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same 0 to 100 clamp as the upstream volume box, applied to the upstream storage percentage.
    ''' </summary>
    Private Sub txtUpstreamPercentage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUpstreamPercentage.TextChanged
        Try
            Dim curvalue As Integer
            Dim MinValue As Integer = 0
            Dim MaxValue As Integer = 100
            With txtUpstreamPercentage
                curvalue = Utils.SafeCInt(.Text)
            End With
            curvalue = Math.Max(MinValue, Math.Min(MaxValue, curvalue))
            txtUpstreamPercentage.Text = CStr(curvalue)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Checks run in order; the first failure shows a message and returns False. The sequencer
    ''' alone does not count as a selected measure.
    ''' </summary>
    Private Function CheckRanges() As Boolean
        Dim i As Integer

        If Not (m_MeasureInfo.HasReplacement Or m_MeasureInfo.HasFlowController Or m_MeasureInfo.HasStorage) Then
            MsgBox("Please select one or more energy efficiency measure(s).")
            Return False
        End If

        If m_MeasureInfo.HasFlowController Then
            If m_MeasureInfo.FlowControllerInfo.NewUpstreamPressure < m_MeasureInfo.FlowControllerInfo.NewDownstreamPressure Then
                MsgBox("Supply pressure must be greater than or equal to the operating pressure.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
                Return False
            End If
            ' Both flows are percentages of total system flow; for example, 60 plus 50 makes 110
            ' and is rejected.
            If m_MeasureInfo.Site.LeakageFlow + m_MeasureInfo.Site.UnregulatedFlow > 100 Then
                MsgBox("Leakage flow plus other unregulated end use must total less than or equal to 100% of total system flow.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
                Return False
            End If
        End If
        If iInstType = GlobalVars.InstallType.RETROFIT_INCREASED_LOAD Then
            For i = 0 To m_MeasureInfo.NumDayTypes - 1
                ' Zero passes; only a negative increase is rejected, and only for the
                ' increased-load install type.
                If m_MeasureInfo.DayTypes(i).AirflowIncrease < 0 Then
                    MsgBox("Average airflow increase must be a positive number.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
                    Return False
                End If
            Next
        End If

        ' When only compressor replacement is selected, at least one compressor must actually be
        ' marked for replacement.
        If Not (m_MeasureInfo.HasFlowController Or m_MeasureInfo.HasStorage) Then
            Dim HasComp As Boolean = False
            For i = 0 To m_MeasureInfo.Site.NumCompressors - 1
                If m_MeasureInfo.ReplacementInfo(i).HasReplacement Then
                    HasComp = True
                    Exit For
                End If
            Next i
            If HasComp = False Then
                MsgBox("Please select one or more compressors for replacement.")
                Return False
            End If
        End If

        Return True

    End Function
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub
    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim i As Integer
        Dim HasComp As Boolean
        Dim idx As Integer

        ' Required-field checks come before range checks; either failure leaves the sheet open
        ' with nothing saved.
        If Not Utils.CheckRequired(Me) Then Exit Sub

        If CheckRanges() = False Then Exit Sub

        For i = 0 To m_MeasureInfo.Site.NumCompressors - 1

            ' A compressor not being replaced, or every compressor when replacement is off, gets a
            ' clone of its existing record as its proposed record. A replaced compressor keeps its
            ' proposed entry from the compressor sheet, or gets a blank one if it has none.
            If Not m_MeasureInfo.ReplacementInfo(i).HasReplacement Or Not m_MeasureInfo.HasReplacement Then
                m_MeasureInfo.ProposedCompressors(i) = CType(m_MeasureInfo(i).Clone(), AirCompressor)
            End If
            If m_MeasureInfo.ProposedCompressors(i) Is Nothing Then
                m_MeasureInfo.ProposedCompressors(i) = New AirCompressor
            End If
            ' An operation change applies the new mode and a removal sets STAND_BY; otherwise, a
            ' proposed compressor left at STAND_BY by an earlier removal gets its existing mode
            ' back.
            If m_MeasureInfo.ReplacementInfo(i).HasOperationChange Then
                m_MeasureInfo.ProposedCompressors(i).OperatingMode = m_MeasureInfo.ReplacementInfo(i).OperatingMode
            ElseIf m_MeasureInfo.ReplacementInfo(i).IsRemoving Then
                m_MeasureInfo.ProposedCompressors(i).OperatingMode = AirCompressor.OperatingModes.STAND_BY
            ElseIf m_MeasureInfo.ProposedCompressors(i).OperatingMode = AirCompressor.OperatingModes.STAND_BY Then
                m_MeasureInfo.ProposedCompressors(i).OperatingMode = m_MeasureInfo(i).OperatingMode
            End If
        Next i

        idx = 0
        ' HasComp stays True only when every compressor is marked for removal, or when there are
        ' none.
        HasComp = True

        ' idx stops at the first replaced compressor; if none is found, the loop ends with idx
        ' equal to NumCompressors, which makes the test below false.
        For idx = 0 To m_MeasureInfo.Site.NumCompressors - 1

            If Not m_MeasureInfo.ReplacementInfo(idx).IsRemoving Then HasComp = False

            If m_MeasureInfo.ReplacementInfo(idx).HasReplacement Then
                HasComp = False
                Exit For
            End If
        Next idx

        ' Saving before branching means either next form reads the current state from the working
        ' database.
        Call SaveData()
        Call Utils.SavePosition(Me, False)

        If idx < m_MeasureInfo.Site.NumCompressors And m_MeasureInfo.HasReplacement = True Then


            'Doesn't work with Remove or Add compressor.
            Dim frmComp As frmAirComp04_2
            frmComp = New frmAirComp04_2
            frmComp.IsExisting = False
            ' CompressorNum is 1-based, so a first replaced compressor at index 1 opens as
            ' compressor 2.
            frmComp.CompressorNum = idx + 1
            frmComp.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            ' Dropping the measure makes Form_Activated reload it from the database when the user
            ' returns to this sheet.
            Call UnbindControls()
            m_MeasureInfo = Nothing
            frmComp.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

        Else

            ' Leaves the sheet open when the check on the proposed compressor operating modes
            ' fails; the data stays saved.
            If Not m_MeasureInfo.CompressorOpsOK(False, True) Then Exit Sub

            If HasComp = True Then
                MsgBox("You must keep or replace at least 1 compressor.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Savings are computed with the install type, so retrofit and increased-load measures
            ' take their own path.
            m_MeasureInfo.CalcSavings(iInstType)

            Dim config As New AppConfig
            ' The day type profiles are written to a CSV file only when the SaveProfiles setting
            ' is True; it defaults to False.
            If CBool(config.GetValue("SaveProfiles", GetType(Boolean), False)) Then
                m_MeasureInfo.SaveDayTypes("DayTypes.csv")
            End If

            ' Warnings from the calculation are shown with a Yes or No prompt; answering No keeps
            ' the user on this sheet with the data already saved.
            If m_MeasureInfo.ReportMessages <> "" Then
                Dim strMsgs As String = "The following warnings were encountered while calculating measure results:" & vbNewLine & vbNewLine
                strMsgs += m_MeasureInfo.ReportMessages & vbNewLine & vbNewLine
                strMsgs += "Would you like to continue?"
                If MsgBox(strMsgs, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If


            frmAirComp04_res.DefInstance.Show()
            Call FormStack.PushForm(Me)
            Me.Visible = False
            Call UnbindControls()
            m_MeasureInfo = Nothing
            frmAirComp04_res.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Saves before going back, so edits are not lost when the previous sheet is shown.
        Call SaveData()
        Call Utils.SavePosition(Me, False)
        Call UnbindControls()
        Call FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        ' Saves to the working database and copies it over, then reloads so the controls show the
        ' stored values.
        Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
        Call LoadData()
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call Utils.SavePosition(Me, False)
        Call FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call Utils.HandleHelpButton((Me), "")
    End Sub

    Private Sub txtAirflowIncrease0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAirflowIncrease0.Validated
        ' Mono validates every box when a hidden page is closed at the end of the measure, after
        ' the measure was dropped; there is nothing to show then.
        If m_MeasureInfo Is Nothing Then Exit Sub
        CType(txtProposed(0), System.Windows.Forms.TextBox).Text = Format(dBaselineFlow(0) * (1 + m_MeasureInfo.DayTypes(0).AirflowIncrease / 100), "#,##0.0")
    End Sub

    ''' <summary>
    ''' Same recalculation as day type 0, using the peak baseline that RebindControls stored for day
    ''' type 1.
    ''' </summary>
    Private Sub txtAirflowIncrease1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAirflowIncrease1.Validated
        If m_MeasureInfo Is Nothing Then Exit Sub
        CType(txtProposed(1), System.Windows.Forms.TextBox).Text = Format(dBaselineFlow(1) * (1 + m_MeasureInfo.DayTypes(1).AirflowIncrease / 100), "#,##0.0")
    End Sub

    ''' <summary>
    ''' Recalculates the proposed flow for day type 2 after its increase is validated.
    ''' </summary>
    Private Sub txtAirflowIncrease2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAirflowIncrease2.Validated
        If m_MeasureInfo Is Nothing Then Exit Sub
        CType(txtProposed(2), System.Windows.Forms.TextBox).Text = Format(dBaselineFlow(2) * (1 + m_MeasureInfo.DayTypes(2).AirflowIncrease / 100), "#,##0.0")
    End Sub

    ''' <summary>
    ''' Recalculates the proposed flow for day type 3 after its increase is validated.
    ''' </summary>
    Private Sub txtAirflowIncrease3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAirflowIncrease3.Validated
        If m_MeasureInfo Is Nothing Then Exit Sub
        CType(txtProposed(3), System.Windows.Forms.TextBox).Text = Format(dBaselineFlow(3) * (1 + m_MeasureInfo.DayTypes(3).AirflowIncrease / 100), "#,##0.0")
    End Sub

    Private txtBaseline() As Object = New Object(3) {}
    Private txtProposed() As Object = New Object(3) {}
    ''' <summary>
    ''' Holds the peak hourly ACFM for each of up to four day types; RebindControls fills it and
    ''' sets 0 for unused day types, and the Validated handlers scale it by the airflow increase.
    ''' </summary>
    Private dBaselineFlow(3) As Double


End Class
