' Edits the control characteristics of one existing or proposed air compressor inside an air
' compressor measure. DoFormDisplay takes the project, sponsor, site and measure IDs, looks up the
' install type, sets the header and sheet number, then LoadData reads the measure from the working
' database. Assigning the measure picks the compressor by IsExisting and CompressorNum, then
' RebindControls fills the combo lists and binds the text boxes. Combo changes reach the
' compressor through change handlers that are muted by bLoading, while text boxes write through
' data bindings. Next validates before saving; Back, Home and Save save without checks, and every
' save calls ParentLoadDelegate.
Imports VB = Microsoft.VisualBasic

Friend Class frmAirComp04_2b
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Shared default instance, created on demand by DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmAirComp04_2b
    ''' <summary>
    ''' True only while DefInstance is constructing a new instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The getter builds a fresh form whenever none exists or the stored one was disposed, so
    ''' callers get a live instance back.
    ''' </summary>
    Public Shared Property DefInstance() As frmAirComp04_2b
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAirComp04_2b()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAirComp04_2b)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#Region "Private Member Variables"

    ''' <summary>
    ''' Copies of the IDs handed to DoFormDisplay; only iCurMeasureID is used afterwards, to load
    ''' and save the measure.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    ''' <summary>
    ''' The whole measure as loaded; SaveData writes all of it back, not only the compressor shown
    ''' here.
    ''' </summary>
    Private m_MeasureInfo As AirCompressorMeasure
    Private m_SiteInfo As AirCompressorSite
    ''' <summary>
    ''' The compressor being edited, taken from either the Compressor or the ProposedCompressors
    ''' list at index m_CompressorNum.
    ''' </summary>
    Private m_CompressorInfo As AirCompressor

    Private m_IsExisting As Boolean
    ''' <summary>
    ''' Zero-based index; CompressorNum exposes it one-based.
    ''' </summary>
    Private m_CompressorNum As Integer

    ''' <summary>
    ''' Held True by RebindControls so that the combo handlers fired during loading do not write the
    ''' displayed text back into the compressor.
    ''' </summary>
    Private bLoading As Boolean

    ''' <summary>
    ''' Set in the TextChanged handler of txtMinSpeedPercent and consumed and cleared in its
    ''' Validated handler.
    ''' </summary>
    Private bMinSpeedChanged As Boolean

    ''' <summary>
    ''' Invoked after each save so the parent can reload; cleared whenever this form navigates away.
    ''' </summary>
    Public ParentLoadDelegate As LoadDataSub
    ''' <summary>
    ''' Filled by DoFormDisplay; it decides the Existing/Proposed header wording and the sheet
    ''' number.
    ''' </summary>
    Private iInstType As GlobalVars.InstallType
#End Region

#Region "Procedures and Properties for external use"

    ''' <summary>
    ''' When given a measure, the setter unbinds, takes the site, selects the compressor by
    ''' m_IsExisting and m_CompressorNum, and rebinds. Assigning Nothing only clears the field and
    ''' leaves the current bindings in place.
    ''' </summary>
    Private Property AirCompMeasure() As AirCompressorMeasure
        Get
            Return m_MeasureInfo
        End Get
        Set(ByVal Value As AirCompressorMeasure)
            m_MeasureInfo = Value
            If m_MeasureInfo Is Nothing = False Then
                UnbindControls()

                m_SiteInfo = m_MeasureInfo.Site
                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo.Compressor(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If
                RebindControls()
            End If
        End Set

    End Property

    ''' <summary>
    ''' Changing this switches between the existing and proposed lists at the same index and
    ''' relabels the header. The header reads Existing only when the compressor is existing and the
    ''' install type is not NEW_INSTALL.
    ''' </summary>
    Public Property IsExisting() As Boolean
        Get
            Return m_IsExisting
        End Get
        Set(ByVal Value As Boolean)
            m_IsExisting = Value
            If m_MeasureInfo Is Nothing = False Then
                UnbindControls()

                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo.Compressor(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If

                RebindControls()
            End If

            If (m_IsExisting) And (iInstType <> GlobalVars.InstallType.NEW_INSTALL) Then
                lblInputHeader.Text = "Existing Compressor #" & CompressorNum & " Control Characteristics"
            Else
                lblInputHeader.Text = "Proposed Compressor #" & CompressorNum & " Control Characteristics"
            End If
        End Set
    End Property

    ''' <summary>
    ''' One-based view of m_CompressorNum: setting 2 stores 1 and, once a measure is loaded, selects
    ''' Compressor(1) or ProposedCompressors(1). Whether a measure is loaded or not, the header is
    ''' rewritten with the value as given.
    ''' </summary>
    Public Property CompressorNum() As Integer
        Get
            Return (m_CompressorNum + 1)
        End Get
        Set(ByVal Value As Integer)
            m_CompressorNum = Value - 1
            If m_MeasureInfo Is Nothing = False Then
                UnbindControls()

                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo.Compressor(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If

                RebindControls()
            End If

            If (m_IsExisting) And (iInstType <> GlobalVars.InstallType.NEW_INSTALL) Then
                lblInputHeader.Text = "Existing Compressor #" & Value & " Control Characteristics"
            Else
                lblInputHeader.Text = "Proposed Compressor #" & Value & " Control Characteristics"
            End If

        End Set
    End Property


    ''' <summary>
    ''' Order matters here: iInstType must be looked up before the header is refreshed, and LoadData
    ''' runs while bModifiedInit is True, which is cleared only afterwards.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        SpcNavBar1.FinishEnabled = False

        GlobalVars.bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstType = LookupMeasureInstallType(iCurMeasureID)

        Dim iSheet As Short
        ' Self-assignment reruns the IsExisting setter so the header label uses the install type
        ' that was just looked up.
        IsExisting = IsExisting

        ' Existing compressors and new installs use sheet 3, while a proposed compressor on any
        ' other install type uses sheet 9. This differs from the header rule, where a new install
        ' always reads Proposed.
        If (m_IsExisting) Or (iInstType = GlobalVars.InstallType.NEW_INSTALL) Then
            iSheet = 3
        Else
            iSheet = 9
        End If

        SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_AIR_COMP), "Sheet " & iSheet)

        LoadData()

        GlobalVars.bModifiedInit = False


        Me.Visible = True
        ' In step-by-step entry mode, a result of 1 from ProcessStepByStep runs the Finish handler
        ' directly.
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                Call cmdOK_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

#End Region

#Region "Private Data Processing"


    ''' <summary>
    ''' Bindings are cleared before the fresh measure object replaces the old one, and the
    ''' AirCompMeasure setter then rebinds. Any unsaved edits held in the previous m_MeasureInfo are
    ''' discarded.
    ''' </summary>
    Private Sub LoadData()
        Dim pMeasure As New AirCompressorMeasure

        UnbindControls()

        'Load from database
        pMeasure.LoadFromDB(iCurMeasureID, GlobalVars.WorkingDatabase)

        AirCompMeasure = pMeasure
    End Sub

    ''' <summary>
    ''' m_MeasureInfo must already be loaded, because it is saved under iCurMeasureID with no null
    ''' check.
    ''' </summary>
    Private Sub SaveData()

        'Save to database
        m_MeasureInfo.SaveToDB(iCurMeasureID, GlobalVars.WorkingDatabase)

        'Tell the parent form that we have saved our data (so they
        'can reload it and display the updated data.
        If Not ParentLoadDelegate Is Nothing Then
            ParentLoadDelegate.Invoke()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The measure is loaded only when none is held yet, so activations after the first keep the
    ''' edits made on screen.
    ''' </summary>
    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me, False)

        If m_MeasureInfo Is Nothing = True Then
            Call LoadData()
        End If

    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        Call SavePosition(Me, False)

    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call SetFormColors(Me)

        PositionForm(Me, False)

        SetToolTips(Me)

    End Sub

    ''' <summary>
    ''' The low four bits of WParam are masked off before the comparison with SC_CLOSE. When
    ''' HandleQueryUnload returns False the message is not passed on, so the window stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not Utils.HandleQueryUnload(Me) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Runs with bLoading set. It rebuilds the operating-mode and control-type lists, sets each
    ''' combo from the model and calls its handler directly so the dependent lists and enabled
    ''' states refresh, then binds the text boxes.
    ''' </summary>
    Private Sub RebindControls()

        Dim sFormat As New AirCompressorFormatter

        bLoading = True

        If Not m_SiteInfo Is Nothing Then
            ReloadOperatingModes(m_SiteInfo.NumCompressors)
        End If

        If Not m_CompressorInfo Is Nothing Then

            ' Non-VSD compressors with a zero cut-in or cut-out are given defaults around the
            ' site's nominal pressure. For example, nominal 100 gives cut-in 95 and cut-out 105,
            ' while a nominal of 5 or less leaves them at zero.
            If m_CompressorInfo.ControlType <> AirCompressor.ControlTypes.VSD Then
                If m_CompressorInfo.FullLoadPressureCutIn = 0 And m_MeasureInfo.Site.NominalSupplyPressure > 5 Then
                    m_CompressorInfo.FullLoadPressureCutIn = m_MeasureInfo.Site.NominalSupplyPressure - 5
                End If
                If m_CompressorInfo.FullFlowPressureCutOut = 0 And m_MeasureInfo.Site.NominalSupplyPressure > 5 Then
                    m_CompressorInfo.FullFlowPressureCutOut = m_MeasureInfo.Site.NominalSupplyPressure + 5
                End If
            End If

            ReloadControlTypes()

            txtCompressorID.DataBindings.Add("Text", m_CompressorInfo, "CompressorID")

            cmbOperatingMode.Text = sFormat.Format("Enum", m_CompressorInfo.OperatingMode, Nothing)
            Call cmbOperatingMode_SelectedIndexChanged(Me, New System.EventArgs())

            cmbControlType.Text = sFormat.Format("Enum", m_CompressorInfo.ControlType, Nothing)
            ' The VSD branch of this handler is not gated by bLoading, so loading a VSD compressor
            ' zeroes NoLoadPower, cut-in and cut-out on the model.
            Call cmbControlType_SelectedIndexChanged(Me, New System.EventArgs())

            ' The control-type handler has just rebuilt the capacity list and selected its first
            ' entry, so the stored capacity is written over that text afterwards.
            cmbUnloadCapacity.Text = CStr(m_CompressorInfo.UnloadCapacity)
            Call cmbUnloadCapacity_SelectedIndexChanged(Me, New System.EventArgs())

            cmbUnloadPower.Text = CStr(m_CompressorInfo.UnloadPower)
            Call cmbUnloadPower_SelectedIndexChanged(Me, New System.EventArgs())

            txtNoLoadPower.DataBindings.Add("Text", m_CompressorInfo, "NoLoadPower")
            txtFullLoadPressureCutIn.DataBindings.Add("Text", m_CompressorInfo, "FullLoadPressureCutIn")
            txtFullFlowPressureCutOut.DataBindings.Add("Text", m_CompressorInfo, "FullFlowPressureCutOut")

            txtMinSpeedPercent.DataBindings.Add("Text", m_CompressorInfo, "MinSpeedPercent")
            txtMinSpeedPower.DataBindings.Add("Text", m_CompressorInfo, "MinSpeedPower")
            txtMinSpeedCapacity.DataBindings.Add("Text", m_CompressorInfo, "MinSpeedCapacity")

            ' Setting Checked fires chkHasShutdownTimer_CheckedChanged, which ignores bLoading. A
            ' positive timer keeps its value, while a zero or negative one is stored as 0.
            If m_CompressorInfo.ShutdownTimer > 0 Then
                chkHasShutdownTimer.Checked = True
            Else
                chkHasShutdownTimer.Checked = False
            End If
            txtShutdownTimer.DataBindings.Add("Text", m_CompressorInfo, "ShutdownTimer")
            ' The Enabled state of the box is tied to ShutdownTimer through a second binding on
            ' the same data source.
            txtShutdownTimer.DataBindings.Add("Enabled", m_CompressorInfo, "ShutdownTimer")
        End If

        bLoading = False

    End Sub

    ''' <summary>
    ''' Must run before any rebind, because adding a second binding to a property that is already
    ''' bound throws. Me.Controls does not include nested children, so the VSD panel is cleared
    ''' separately.
    ''' </summary>
    Private Sub UnbindControls()

        For Each ctl As Control In Me.Controls
            ctl.DataBindings.Clear()
        Next

        For Each ctl As Control In pnlVSDInputs.Controls
            ctl.DataBindings.Clear()
        Next

    End Sub

#Region " Control Behavior "

    ''' <summary>
    ''' Parses the displayed text back to the OperatingModes enum; this is skipped while loading or
    ''' with no compressor.
    ''' </summary>
    Private Sub cmbOperatingMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOperatingMode.SelectedIndexChanged
        Dim sFormat As New AirCompressorFormatter

        If m_CompressorInfo Is Nothing = False And bLoading = False Then
            m_CompressorInfo.OperatingMode = AirCompressorFormatter.Parse(m_CompressorInfo.OperatingMode.GetType, cmbOperatingMode.Text)
        End If

    End Sub

    ''' <summary>
    ''' The parse reads m_CompressorInfo before the null test, so a compressor must already be
    ''' selected when this handler fires.
    ''' </summary>
    Private Sub cmbControlType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbControlType.SelectedIndexChanged
        Dim sFormat As New AirCompressorFormatter
        Dim iCurrentControlType As AirCompressor.ControlTypes

        iCurrentControlType = AirCompressorFormatter.Parse(m_CompressorInfo.ControlType.GetType, cmbControlType.Text)

        'If "Change" event starts with a false, then recalculation gets called for 
        'all the updates made here.

        If m_CompressorInfo Is Nothing = False And bLoading = False Then
            m_CompressorInfo.ControlType = iCurrentControlType
        End If

        ' VSD shows the VSD panel and forces no-load power, cut-in and cut-out to zero with their
        ' boxes disabled; any other type hides the panel and re-enables them.
        If iCurrentControlType = AirCompressor.ControlTypes.VSD Then
            Me.pnlVSDInputs.Visible = True
            m_CompressorInfo.NoLoadPower = 0

            txtNoLoadPower.Enabled = False
            m_CompressorInfo.FullLoadPressureCutIn = 0
            txtFullLoadPressureCutIn.Enabled = False
            m_CompressorInfo.FullFlowPressureCutOut = 0
            txtFullFlowPressureCutOut.Enabled = False

        Else
            Me.pnlVSDInputs.Visible = False
            txtNoLoadPower.Enabled = True
            txtFullLoadPressureCutIn.Enabled = True
            txtFullFlowPressureCutOut.Enabled = True
        End If

        ' Only a user change resets no-load power to a default: 20 for load/unload, 70 for inlet
        ' modulation without unload, 0 for VSD and 25 for any other type.
        If bLoading = False Then

            Select Case iCurrentControlType
                Case AirCompressor.ControlTypes.LOAD_UNLOAD
                    m_CompressorInfo.NoLoadPower = 20

                Case AirCompressor.ControlTypes.INLET_MODULATION_NO_UNLOAD
                    m_CompressorInfo.NoLoadPower = 70

                Case AirCompressor.ControlTypes.VSD
                    m_CompressorInfo.NoLoadPower = 0

                Case Else
                    m_CompressorInfo.NoLoadPower = 25
            End Select
        End If


        ' The unload capacity choices depend on the type: 60 for inlet modulation with unload, 40
        ' or 50 for variable displacement with unload, and otherwise a disabled 0.
        cmbUnloadCapacity.Items.Clear()

        If (iCurrentControlType = AirCompressor.ControlTypes.INLET_MODULATION_WITH_UNLOAD) Then
            cmbUnloadCapacity.Enabled = True
            cmbUnloadPower.Enabled = True
            cmbUnloadCapacity.Items.Add("60")
        ElseIf (iCurrentControlType = AirCompressor.ControlTypes.VARIABLE_DISPLACEMENT_WITH_UNLOAD) Then
            cmbUnloadCapacity.Enabled = True
            cmbUnloadPower.Enabled = True
            cmbUnloadCapacity.Items.Add("40")
            cmbUnloadCapacity.Items.Add("50")
        Else
            cmbUnloadCapacity.Enabled = False
            cmbUnloadPower.Enabled = False
            cmbUnloadCapacity.Items.Add("0")

        End If

        ' Selecting the first entry fires cmbUnloadCapacity_SelectedIndexChanged, which rebuilds
        ' the unload power list.
        cmbUnloadCapacity.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' A single compressor can only be trim, so the list is locked. Two compressors offer lead or
    ''' trim, and any other count, including 0, adds additional baseload. Trim is preselected in
    ''' each case, and RebindControls then overwrites it with the stored mode.
    ''' </summary>
    Private Sub ReloadOperatingModes(ByVal NumComp As Integer)
        Dim sFormat As New AirCompressorFormatter

        cmbOperatingMode.Items.Clear()

        If NumComp = 1 Then
            cmbOperatingMode.Items.Add(sFormat.Format("Enum", AirCompressor.OperatingModes.TRIM_VARIABLE, Nothing))
            cmbOperatingMode.SelectedIndex = 0
            cmbOperatingMode.Enabled = False
        ElseIf NumComp = 2 Then
            cmbOperatingMode.Items.Add(sFormat.Format("Enum", AirCompressor.OperatingModes.LEAD_BASELOAD, Nothing))
            cmbOperatingMode.Items.Add(sFormat.Format("Enum", AirCompressor.OperatingModes.TRIM_VARIABLE, Nothing))
            cmbOperatingMode.SelectedIndex = 1
            cmbOperatingMode.Enabled = True
        Else
            cmbOperatingMode.Items.Add(sFormat.Format("Enum", AirCompressor.OperatingModes.LEAD_BASELOAD, Nothing))
            cmbOperatingMode.Items.Add(sFormat.Format("Enum", AirCompressor.OperatingModes.ADDITIONAL_BASELOAD, Nothing))
            cmbOperatingMode.Items.Add(sFormat.Format("Enum", AirCompressor.OperatingModes.TRIM_VARIABLE, Nothing))
            cmbOperatingMode.SelectedIndex = 2
            cmbOperatingMode.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Lubricated rotary screws, single or two stage, get all five control methods, the other
    ''' listed compressor types get load/unload only, and an unlisted type leaves the list empty.
    ''' The selection is cleared so the Text assignment that follows in RebindControls decides the
    ''' shown value.
    ''' </summary>
    Private Sub ReloadControlTypes()
        Dim sFormat As New AirCompressorFormatter

        If m_CompressorInfo Is Nothing = False Then
            cmbControlType.Items.Clear()

            Select Case m_CompressorInfo.CompressorType
                Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT, _
                        AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT
                    cmbControlType.Items.Add(sFormat.Format("Enum", AirCompressor.ControlTypes.LOAD_UNLOAD, Nothing))
                    cmbControlType.Items.Add(sFormat.Format("Enum", AirCompressor.ControlTypes.INLET_MODULATION_NO_UNLOAD, Nothing))
                    cmbControlType.Items.Add(sFormat.Format("Enum", AirCompressor.ControlTypes.INLET_MODULATION_WITH_UNLOAD, Nothing))
                    cmbControlType.Items.Add(sFormat.Format("Enum", AirCompressor.ControlTypes.VARIABLE_DISPLACEMENT_WITH_UNLOAD, Nothing))
                    cmbControlType.Items.Add(sFormat.Format("Enum", AirCompressor.ControlTypes.VSD, Nothing))
                Case AirCompressor.CompressorTypes.RECIPROCATING, _
                        AirCompressor.CompressorTypes.TWOSTAGE_RECIPROCATING, _
                        AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_FREE
                    cmbControlType.Items.Add(sFormat.Format("Enum", AirCompressor.ControlTypes.LOAD_UNLOAD, Nothing))
                Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_FREE
                    cmbControlType.Items.Add(sFormat.Format("Enum", AirCompressor.ControlTypes.LOAD_UNLOAD, Nothing))
            End Select

            cmbControlType.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Checking the box with no timer set defaults it to 15, while unchecking always stores 0.
    ''' </summary>
    Private Sub chkHasShutdownTimer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHasShutdownTimer.CheckedChanged
        If chkHasShutdownTimer.Checked = True Then

            If m_CompressorInfo.ShutdownTimer = 0 Then
                m_CompressorInfo.ShutdownTimer = 15

            End If

        Else
            m_CompressorInfo.ShutdownTimer = 0
        End If
    End Sub

    ''' <summary>
    ''' Power choices follow the capacity: 40 gives 61, 50 gives 63 or 69, 60 gives 88, and anything
    ''' else gives 0. Setting index 0 then fires the power handler.
    ''' </summary>
    Private Sub cmbUnloadCapacity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnloadCapacity.SelectedIndexChanged

        Dim dTmpCapacity As Double

        dTmpCapacity = SafeCDbl(cmbUnloadCapacity.Text)

        If m_CompressorInfo Is Nothing = False And bLoading = False Then
            m_CompressorInfo.UnloadCapacity = dTmpCapacity
        End If

        cmbUnloadPower.Items.Clear()

        If dTmpCapacity = 40 Then
            cmbUnloadPower.Items.Add("61")
        ElseIf dTmpCapacity = 50 Then
            cmbUnloadPower.Items.Add("63")
            cmbUnloadPower.Items.Add("69")
        ElseIf dTmpCapacity = 60 Then
            cmbUnloadPower.Items.Add("88")
        Else
            cmbUnloadPower.Items.Add("0")
        End If

        cmbUnloadPower.SelectedIndex = 0


    End Sub

    Private Sub cmbUnloadPower_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnloadPower.SelectedIndexChanged
        If m_CompressorInfo Is Nothing = False And bLoading = False Then
            m_CompressorInfo.UnloadPower = SafeCDbl(cmbUnloadPower.Text)
        End If
    End Sub

#End Region

#Region " Validation Routines "

    ''' <summary>
    ''' For non-VSD compressors, cut-in must be below cut-out, which is a hard stop. A cut-in at or
    ''' above nominal, a cut-out at or below it, or a zero no-load power on an enabled box each ask
    ''' Yes/No. For example, nominal 100 with 95/105 passes silently, but a cut-in of 100 prompts.
    ''' VSD compressors only require minimum-speed power and capacity below 100.
    ''' </summary>
    Private Function CheckRanges() As Boolean
        Dim sFormat As New AirCompressorFormatter

        If m_CompressorInfo.ControlType <> AirCompressor.ControlTypes.VSD Then
            If m_CompressorInfo.FullLoadPressureCutIn >= m_CompressorInfo.FullFlowPressureCutOut Then
                MsgBox("Full load pressure (cut in) must be less than full flow pressure (cut out).", MsgBoxStyle.Critical, "CALRENEX")
                Return False
            End If
            If m_CompressorInfo.FullLoadPressureCutIn >= m_MeasureInfo.Site.NominalSupplyPressure Then
                If MsgBox("Full load pressure (cut in) should be less than the nominal supply pressure (" & SafeCStr(m_MeasureInfo.Site.NominalSupplyPressure) & ").  Are you sure you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                    Return False
                End If
            End If
            If m_CompressorInfo.FullFlowPressureCutOut <= m_MeasureInfo.Site.NominalSupplyPressure Then
                If MsgBox("Full flow pressure (cut out) should be greater than the nominal supply pressure (" & SafeCStr(m_MeasureInfo.Site.NominalSupplyPressure) & ").  Are you sure you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                    Return False
                End If
            End If
            If txtNoLoadPower.Enabled = True And m_CompressorInfo.NoLoadPower = 0 Then
                If MsgBox("No load power should be non-zero for control method " & sFormat.Format("Enum", m_CompressorInfo.ControlType, Nothing) & ".  Are you sure you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                    Return False
                End If
            End If
        Else
            If m_CompressorInfo.MinSpeedPower >= 100 Then
                MsgBox("Percent full load power at minimum speed must be less than 100%.", MsgBoxStyle.Critical, "CALRENEX")
                Return False
            End If
            If m_CompressorInfo.MinSpeedCapacity >= 100 Then
                MsgBox("Percent full load capacity at minimum speed must be less than 100%.", MsgBoxStyle.Critical, "CALRENEX")
                Return False
            End If
        End If

        Return True

    End Function


#End Region

#Region " Navigation Buttons "

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    ''' <summary>
    ''' Only this path validates. A failure from CheckRequired or CheckRanges stops here without
    ''' saving, and on success the bindings and parent callback are dropped before leaving.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked

        If Not CheckRequired(Me) Then
            Exit Sub
        End If

        If Not CheckRanges() Then
            Exit Sub
        End If

        SaveData()

        SavePosition(Me, False)

        UnbindControls()
        ParentLoadDelegate = Nothing

        GotoPrevPage(Me) 'Remember, GOTO NEXTPAGE DOES A "GOTO PREVIOUS PAGE" IN THE
        'CALL TREE (OR, GOES BACK A SCREEN TO THE NAV SCREEN)


    End Sub

    ''' <summary>
    ''' Back saves without running CheckRequired or CheckRanges.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()

        SavePosition(Me, False)

        UnbindControls()
        ParentLoadDelegate = Nothing

        GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Saves, calls CopyFromWorkingDB, then reloads from the working database so the controls show
    ''' the stored values.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()

        CopyFromWorkingDB(Nothing)

        Call LoadData()
    End Sub

    ''' <summary>
    ''' Home also saves without any checks before returning to the main page.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()

        SavePosition(Me, False)

        UnbindControls()
        ParentLoadDelegate = Nothing

        GotoMainPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked

        Call HandleHelpButton(Me, "")

    End Sub

#End Region

    ''' <summary>
    ''' The binding has not yet pushed the typed text, so this compares it with the stored value.
    ''' For example, stored 30 and typed 40 sets the flag.
    ''' </summary>
    Private Sub txtMinSpeedPercent_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinSpeedPercent.TextChanged
        If m_CompressorInfo.MinSpeedPercent <> SafeCDbl(txtMinSpeedPercent.Text) Then
            bMinSpeedChanged = True
        Else
            bMinSpeedChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Once the binding has written the new percentage, the capacity at minimum speed is reset to
    ''' it, so the earlier example leaves both at 40.
    ''' </summary>
    Private Sub txtMinSpeedPercent_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinSpeedPercent.Validated
        If bMinSpeedChanged = True Then
            m_CompressorInfo.MinSpeedCapacity = m_CompressorInfo.MinSpeedPercent
            bMinSpeedChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Parameterless callback type used for ParentLoadDelegate.
    ''' </summary>
    Public Delegate Sub LoadDataSub()

End Class
