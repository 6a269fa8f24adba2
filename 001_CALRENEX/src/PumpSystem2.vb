' Drives one page of a pump-system measure wizard, where the user enters nameplate data for either
' the existing pump or for each proposed pump in turn, with IsExisting and PumpNum choosing which
' pump object the inputs edit. DoFormDisplay sets the record IDs and calls LoadData, which reads a
' PumpSystemMeasure from the working database. The PumpSysMeasure setter then picks the pump,
' fills the combo boxes through UpdateControls and binds the text boxes to it through
' RebindControls. Leaving the page always saves back to the database first. Next runs CheckFatal
' and then CheckFields, and then moves to the next proposed pump, the motor detail page or a later
' wizard page.
Partial Class PumpSystem2

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Used for SmartX IDE Windows Form Designer support
    Private Shared m_vb6FormDefInstance As PumpSystem2
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily creates one shared form instance, and creates a new one when the old instance is
    ''' missing or disposed. Other forms reach this page only through it, so its fields survive
    ''' between visits until the form is disposed.
    ''' </summary>
    Public Shared Property DefInstance() As PumpSystem2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PumpSystem2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As PumpSystem2)
            m_vb6FormDefInstance = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Project, sponsor, site and measure IDs saved by DoFormDisplay and passed unchanged to each
    ''' form this page opens.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    ''' <summary>
    ''' The loaded measure, its site and the one pump currently being edited. m_PumpInfo is always
    ''' taken from m_MeasureInfo, either as an existing pump or as one of its ProposedPumps.
    ''' </summary>
    Private m_MeasureInfo As PumpSystemMeasure
    Private m_SiteInfo As PumpSystemSite
    Private m_PumpInfo As PumpSystem

    Private m_IsExisting As Boolean
    ''' <summary>
    ''' Zero-based pump index. The public PumpNum property exposes it one-based, so PumpNum = 1
    ''' stores 0 here.
    ''' </summary>
    Private m_PumpNum As Integer
    ''' <summary>
    ''' Converts enum values to the display strings used as combo box items and text, so the items
    ''' and the selected Text match only when both come from this formatter.
    ''' </summary>
    Private fmtr As New PumpSystemFormatter
    Private iInstType As InstallType

    ''' <summary>
    ''' Assigning a measure rewires the whole page, in this order: clear old bindings, pick the site
    ''' and pump, fill the combos, then bind the text boxes. UpdateControls reads m_PumpInfo, so the
    ''' pump must be chosen before it runs, and the bindings must be cleared before RebindControls
    ''' adds them again. Assigning Nothing only stores the value and leaves the controls as they
    ''' are.
    ''' </summary>
    Private Property PumpSysMeasure() As PumpSystemMeasure
        Get

            PumpSysMeasure = m_MeasureInfo

        End Get
        Set(ByVal pumpsysmeasure_init As PumpSystemMeasure)

            m_MeasureInfo = pumpsysmeasure_init

            If Not (m_MeasureInfo Is Nothing) Then
                UnbindControls()
                m_SiteInfo = m_MeasureInfo.Site
                If m_IsExisting Then
                    m_PumpInfo = m_MeasureInfo(m_PumpNum)
                    cmdMotorDetails.Enabled = True
                Else
                    m_PumpInfo = m_MeasureInfo.ProposedPumps(m_PumpNum)
                    EnableInputs()
                End If
                UpdateControls()
                RebindControls()
            End If

        End Set
    End Property

    ''' <summary>
    ''' Switches the page between the existing pump and a proposed pump. With a measure loaded, it
    ''' re-points the bindings at the matching pump object. The header text changes, and Finish is
    ''' enabled only for proposed pumps. Unlike the PumpSysMeasure setter, it does not refill the
    ''' combos or change which inputs are enabled.
    ''' </summary>
    Public Property IsExisting() As Boolean
        Get

            IsExisting = m_IsExisting

        End Get
        Set(ByVal isexisting_init As Boolean)

            m_IsExisting = isexisting_init

            If Not (m_MeasureInfo Is Nothing) Then

                UnbindControls()
                If m_IsExisting = True Then
                    m_PumpInfo = m_MeasureInfo(m_PumpNum)
                Else
                    m_PumpInfo = m_MeasureInfo.ProposedPumps(m_PumpNum)
                End If
                RebindControls()
            End If

            If m_IsExisting = True Then
                lblInputHeader.Text = "Existing Pump Nameplate Data"
                SpcNavBar1.FinishEnabled = False
            Else
                lblInputHeader.Text = "Proposed Pump Nameplate Data"
                SpcNavBar1.FinishEnabled = True
            End If


        End Set
    End Property

    ''' <summary>
    ''' Takes a one-based pump number and stores it zero-based. For example, setting 2 selects index
    ''' 1, which is ProposedPumps(1) when editing proposed pumps.
    ''' </summary>
    Public Property PumpNum() As Integer
        Get

            PumpNum = m_PumpNum + 1

        End Get
        Set(ByVal pumpnum_init As Integer)

            m_PumpNum = pumpnum_init - 1
            If Not (m_MeasureInfo Is Nothing) Then

                UnbindControls()
                If m_IsExisting = True Then
                    m_PumpInfo = m_MeasureInfo(m_PumpNum)
                Else
                    m_PumpInfo = m_MeasureInfo.ProposedPumps(m_PumpNum)
                    EnableInputs()
                    ' EnableInputs may have just enabled the control type combo for a pump
                    ' replacement, so this line must come after it to keep the combo locked when
                    ' the measure has a VSD.
                    If m_MeasureInfo.HasVSD Then cmbControlType.Enabled = False
                End If
                RebindControls()
            End If

            If m_IsExisting = True Then
                lblInputHeader.Text = "Existing Pump Nameplate Data"
            Else
                lblInputHeader.Text = "Proposed Pump Nameplate Data"
            End If


        End Set
    End Property

    ''' <summary>
    ''' Opens the page for the given record IDs. IsExisting and PumpNum should already hold their
    ''' values, because LoadData picks the pump from them. bModifiedInit is set while loading so
    ''' that other routines do not treat the loading changes as user edits. In step-by-step entry
    ''' mode, an OK from ProcessStepByStep goes straight on to the motor details and then to the
    ''' next page.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim iCurPage As Short
        ' Set flag indicating that we are initializing
        ' Otherwise, other Sub's will automatically try to update data
        SpcNavBar1.FinishEnabled = False
        bModifiedInit = True

        ' Save Project so other routines can access it easier
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        iInstType = LookupMeasureInstallType(iCurMeasureID)

        ' Setup the form appearance
        If m_IsExisting Then
            ' The sheet number in the header is 2 for the existing pump and 7 for proposed pumps.
            iCurPage = 2
        Else
            iCurPage = 7
        End If
        SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_PUMPING_SYSTEM), "Sheet " & iCurPage)
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)

        ' Get the data for this measure
        LoadData()

        ' Done Initializing; clear flag
        bModifiedInit = False

        ' Needed to make the form visible when
        ' going back to this page
        Visible = True

        ' If we are using step-by-step entry, Do This Form
        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' Runs motor details before the next page, so the drive motor horsepower is usually
            ' filled in before CheckFatal checks it.
            If ProcessStepByStep(Me) = DialogResult.OK Then
                'Motor Details
                cmdMotorDetails_Click(Me, New System.EventArgs())
                'Next Page
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a new measure object from the working database each time, so any values not saved are
    ''' dropped. The property assignment then does the binding.
    ''' </summary>
    Private Sub LoadData()
        Dim tmpCmpSys As New PumpSystemMeasure

        ' Get new data
        UnbindControls()
        tmpCmpSys.LoadFromDB(iCurMeasureID, WorkingDatabase)
        PumpSysMeasure = tmpCmpSys
    End Sub

    ''' <summary>
    ''' Writes all of the measure's pumps and site data back under the current measure ID. Every way
    ''' of leaving the page calls this first.
    ''' </summary>
    Private Sub SaveData()
        ' Save the data to the working DB
        m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
    End Sub

    ''' <summary>
    ''' m_MeasureInfo is cleared when Next leaves for a later page, so coming back reloads data that
    ''' later pages may have saved.
    ''' </summary>
    Private Sub PumpSystem2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
        If m_MeasureInfo Is Nothing Then LoadData()
    End Sub

    Private Sub PumpSystem2_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub PumpSystem2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' A close from the title bar or system menu is routed through HandleQueryUnload. When that
    ''' returns False, the message is never passed to the base class, so the window stays open.
    ''' </summary>
    Protected Overrides Sub WndProc( _
    ByRef m As System.Windows.Forms.Message)                'Used to "Override" the default WndProc() code that is executed 
        'whenever an Windows Message is processed. This method allows us 
        'to add our own code to the WndProc.                                         
        Const WM_SYSCOMMAND As Integer = &H112              '274
        Const SC_CLOSE As Integer = &HF060                  '61536
        '
        'During certain Windows Operations such as Maximizing or Restoring windows or closing windows,
        'Windows sends the WndProc method a specific WndMsg. These Windows Messages are described
        'by Microsoft in the WM_SYSCOMMAND section of the MSDN
        'In this case if the Windows Message was WM_SYSCOMMAND and SC_CLOSE, then either the
        'X or the Close menu option within the Control found in the upper left hand
        'corner of the window was clicked. When this happens we want the cancel button's
        'click event to be raised. Write and Call our own cancel button click method 
        'handler. This will replace the existing event and manage the closing of the form.

        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            ' The low four bits of wParam are masked off above because Windows uses them
            ' internally in SC_* commands.
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' Text boxes are data-bound to properties of the pump. The combos are not bound: their Text is
    ''' set by hand, and then their change handlers are called directly to parse the text back into
    ''' the pump and refresh the estimate. Adding a second binding to the same control property
    ''' throws, so UnbindControls must run before this is called again.
    ''' </summary>
    Private Sub RebindControls()

        If Not (m_PumpInfo Is Nothing) Then

            txtPumpID.DataBindings.Add("Text", m_PumpInfo, "PumpID")
            txtManufacturer.DataBindings.Add("Text", m_PumpInfo, "Manufacturer")
            txtModel.DataBindings.Add("Text", m_PumpInfo, "Model")
            txtSerialNum.DataBindings.Add("Text", m_PumpInfo, "SerialNum")
            ' If this text does not match one of the items UpdateControls added, SelectedIndex
            ' stays -1, and CheckFatal will then ask for a pump type.
            cmbPumpType.Text = fmtr.Format("Enum", m_PumpInfo.PumpType, Nothing)
            cmbPumpType_SelectedIndexChanged(Me, New System.EventArgs())
            cmbControlType.Text = fmtr.Format("Enum", m_PumpInfo.ControlType, Nothing)
            cmbControlType_SelectedIndexChanged(Me, New System.EventArgs())
            cmbNumOfStages.Text = m_PumpInfo.NumOfStages
            cmbNumOfStages_SelectedIndexChanged(Me, New System.EventArgs())
            txtFlow.DataBindings.Add("Text", m_PumpInfo, "Flow")
            txtTotalDevelopedHead.DataBindings.Add("Text", m_PumpInfo, "TotalDevelopedHead")
            txtEfficiency.DataBindings.Add("Text", m_PumpInfo, "Efficiency")
            txtPumpDischargePressure.DataBindings.Add("Text", m_PumpInfo, "PumpDischargePressure")
            lblDriveMotorHP.DataBindings.Add("Text", m_PumpInfo.DriveMotor, "HP")
            ' The site's maximum flow, head and supply pressure are shown next to the inputs as
            ' reference values. CheckFields compares against these same values in its 15%
            ' warnings.
            lblSystemMaxFlow.Text = m_SiteInfo.Flow & " (System Max Flow)"
            lblHeadMaxFlow.Text = m_SiteInfo.TotalDevelopedHead & " (Head At Max Flow)"
            lblSupplyPressure.Text = m_SiteInfo.SupplyPressure & " (Press. At Max Flow)"
            UpdateEfficiencyEstimatedAverage()
        End If
    End Sub

    ''' <summary>
    ''' Clears bindings only on the controls that sit directly on the form.
    ''' </summary>
    Private Sub UnbindControls()
        Dim ctrl As Control

        For Each ctrl In Me.Controls
            ctrl.DataBindings.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Pump type feeds the efficiency lookup, so the estimate is recalculated after every change.
    ''' </summary>
    Private Sub cmbPumpType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPumpType.SelectedIndexChanged

        If Not (m_PumpInfo Is Nothing) Then
            ' Parses the display text back into the enum type of the current PumpType value, which
            ' keeps the parse in step with the formatter.
            m_PumpInfo.PumpType = PumpSystemFormatter.Parse(m_PumpInfo.PumpType.GetType(), cmbPumpType.Text)
        End If
        UpdateEfficiencyEstimatedAverage()
    End Sub

    Private Sub cmbControlType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbControlType.SelectedIndexChanged

        If Not (m_PumpInfo Is Nothing) Then
            m_PumpInfo.ControlType = PumpSystemFormatter.Parse(m_PumpInfo.ControlType.GetType(), cmbControlType.Text)
        End If
    End Sub

    Private Sub cmbNumOfStages_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumOfStages.SelectedIndexChanged

        If Not (m_PumpInfo Is Nothing) Then
            ' SafeCDbl converts the stage number text, and the estimate is refreshed after it
            ' because stages affect efficiency.
            m_PumpInfo.NumOfStages = SafeCDbl(cmbNumOfStages.Text)
        End If
        UpdateEfficiencyEstimatedAverage()
    End Sub

    ''' <summary>
    ''' Flow and head are bound text boxes, so the pump may not have the typed value until the
    ''' binding writes it. The estimate is refreshed when focus leaves rather than on each
    ''' keystroke.
    ''' </summary>
    Private Sub txtFlow_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlow.LostFocus
        UpdateEfficiencyEstimatedAverage()
    End Sub

    Private Sub txtTotalDevelopedHead_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalDevelopedHead.LostFocus
        UpdateEfficiencyEstimatedAverage()
    End Sub

    ''' <summary>
    ''' Reads this pump's replacement type. PUMP enables the pump nameplate fields, MOTOR enables
    ''' only the motor details button, and PUMP_AND_MOTOR enables both. Any other value disables all
    ''' of them.
    ''' </summary>
    Private Sub EnableInputs()
        Dim bIsPump As Boolean
        Dim bIsMotor As Boolean

        bIsPump = (m_MeasureInfo.ReplacementInfo(m_PumpNum).Replacement = PumpSystemReplacement.ReplacementTypes.PUMP Or m_MeasureInfo.ReplacementInfo(m_PumpNum).Replacement = PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR)
        bIsMotor = (m_MeasureInfo.ReplacementInfo(m_PumpNum).Replacement = PumpSystemReplacement.ReplacementTypes.MOTOR Or m_MeasureInfo.ReplacementInfo(m_PumpNum).Replacement = PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR)

        txtPumpID.Enabled = bIsPump
        txtManufacturer.Enabled = bIsPump
        txtModel.Enabled = bIsPump
        txtSerialNum.Enabled = bIsPump
        cmbPumpType.Enabled = bIsPump
        cmbControlType.Enabled = bIsPump
        cmbNumOfStages.Enabled = bIsPump
        txtFlow.Enabled = bIsPump
        txtTotalDevelopedHead.Enabled = bIsPump
        txtEfficiency.Enabled = bIsPump
        txtPumpDischargePressure.Enabled = bIsPump
        cmdMotorDetails.Enabled = bIsMotor

    End Sub

    ''' <summary>
    ''' Fills the combos and shows only the fields that fit the site's system type. Positive
    ''' displacement sites get only the positive displacement pump type and the RECIRC control, show
    ''' discharge pressure and hide head. All other sites get the centrifugal types and ON_OFF or
    ''' THROTTLING.
    ''' </summary>
    Private Sub UpdateControls()
        Dim bIsPosDispPump As Boolean
        If Not (m_SiteInfo Is Nothing) Then
            bIsPosDispPump = (m_SiteInfo.PumpSystemType = PumpSystemSite.PumpingSystemTypes.POSITIVE_DISPLACEMENT)

            ' Fill the Pump Type combobox with values from the form formatter class
            cmbPumpType.Items.Clear()
            If bIsPosDispPump Then
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.POSITIVE_DISPLACEMENT, Nothing))
            Else
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_END_SUCTION_SLURRY, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_END_SUCTION_SEWAGE, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_END_SUCTION_STOCK, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_API_DOUBLE_SUCTION, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_MULTISTAGE_BOILER_FEED, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_END_SUCTION_ANSI_API, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_AXIAL_FLOW, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_DOUBLE_SUCTION, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_VERTICAL_TURBINE, Nothing))
                cmbPumpType.Items.Add(fmtr.Format("Enum", PumpSystem.PumpTypes.CENTRIF_LARGE_END_SUCTION, Nothing))
            End If
            cmbPumpType.Text = fmtr.Format("Enum", m_PumpInfo.PumpType, Nothing)

            ' Fill the Control Type combobox with values from the form formatter class
            cmbControlType.Items.Clear()
            ' A proposed pump on a measure with a VSD is forced to the VSD control type, and the
            ' combo is locked so the user cannot pick another.
            If Not IsExisting AndAlso m_MeasureInfo.HasVSD Then
                cmbControlType.Items.Add(fmtr.Format("Enum", PumpSystem.ControlTypes.VSD, Nothing))
                cmbControlType.SelectedIndex = 0
                cmbControlType.Enabled = False
            Else
                If bIsPosDispPump Then
                    cmbControlType.Items.Add(fmtr.Format("Enum", PumpSystem.ControlTypes.RECIRC, Nothing))
                Else
                    cmbControlType.Items.Add(fmtr.Format("Enum", PumpSystem.ControlTypes.ON_OFF, Nothing))
                    cmbControlType.Items.Add(fmtr.Format("Enum", PumpSystem.ControlTypes.THROTTLING, Nothing))
                End If
                cmbControlType.Text = fmtr.Format("Enum", m_PumpInfo.ControlType, Nothing)
            End If

            cmbNumOfStages.Text = m_PumpInfo.NumOfStages

            ' Hide total dev head if pos. disp.
            lblTotalDevelopedHead.Visible = Not (bIsPosDispPump)
            txtTotalDevelopedHead.Visible = Not (bIsPosDispPump)
            lblHeadMaxFlow.Visible = Not (bIsPosDispPump)

            ' Show Pump Supply pressure for pos. disp.
            lblPumpDischargePressure.Visible = bIsPosDispPump
            txtPumpDischargePressure.Visible = bIsPosDispPump
            lblSupplyPressure.Visible = (bIsPosDispPump)
            ' Hiding the estimate for positive displacement also turns off the efficiency-match
            ' warning in CheckFields, which checks this label's Visible.
            lblEstimatedAverage.Visible = Not bIsPosDispPump
        End If
    End Sub

    ''' <summary>
    ''' Shows the efficiency the pump object calculates: the average for the existing pump and the
    ''' maximum for a proposed pump. The value is rounded to one decimal, so 72.46 is shown as
    ''' "72.5% (Estimated Maximum)".
    ''' </summary>
    Private Sub UpdateEfficiencyEstimatedAverage()
        Dim dEstimatedAverage As Double = 0

        If Not (m_PumpInfo Is Nothing) Then
            If m_IsExisting Then
                ' The pump's default indexed property returns the efficiency of the requested
                ' kind.
                dEstimatedAverage = m_PumpInfo(PumpSystem.PumpEfficiencyTypes.AVERAGE)
                dEstimatedAverage = System.Math.Round(dEstimatedAverage, 1)
                lblEstimatedAverage.Text = Format(dEstimatedAverage, "0.0") & "% (Estimated Average)"
            Else
                dEstimatedAverage = m_PumpInfo(PumpSystem.PumpEfficiencyTypes.MAXIMUM)
                dEstimatedAverage = System.Math.Round(dEstimatedAverage, 1)
                lblEstimatedAverage.Text = Format(dEstimatedAverage, "0.0") & "% (Estimated Maximum)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hard checks that block leaving the page. The first failure shows a message, moves focus to
    ''' the offending control and returns False. Range checks run only on enabled inputs, so a
    ''' motor-only replacement skips them, but drive motor horsepower is always required.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim sMsg As String
        Dim iLowerBound As Integer
        Dim iUpperBound As Integer
        Dim iPumpType As Integer

        Dim rsTemp As ADODB.Recordset
        Dim myFields As Object


        ' Check for required fields:
        If cmbPumpType.SelectedIndex = -1 Then
            sMsg = "You must select a Pump Type before continuing."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")

            cmbPumpType.Focus()
            CheckFatal = False
            Exit Function
        End If
        If cmbControlType.SelectedIndex = -1 Then
            sMsg = "You must select a Control Type before continuing."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")

            cmbControlType.Focus()
            CheckFatal = False
            Exit Function
        End If
        If cmbNumOfStages.SelectedIndex = -1 Then
            sMsg = "You must select Number of Stages before continuing."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")

            cmbNumOfStages.Focus()
            CheckFatal = False
            Exit Function
        End If

        If txtFlow.Enabled Then
            If m_PumpInfo.PumpType = PumpSystem.PumpTypes.POSITIVE_DISPLACEMENT Then
                ' Do a min max range check only
                If txtFlow.Enabled Then
                    If m_PumpInfo.Flow <= 0 Then
                        sMsg = "Flow must be greater than zero."
                        MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
                        txtFlow.Focus()
                        CheckFatal = False
                        Exit Function
                    End If
                End If
            Else
                ' Do a min max range check based on Pump Type
                iPumpType = m_PumpInfo.PumpType
                ' Pump types 9 and 10 use the efficiency table columns of type 7.
                If iPumpType = 9 Or iPumpType = 10 Then iPumpType = 7
                iLowerBound = 0
                iUpperBound = 100000
                ' The allowed flow range is the lowest and highest FlowRate that has an average
                ' efficiency above zero for this pump type. For example, for type 3 it reads
                ' column Type3_Avg. If no row comes back, the limits stay at 0 and 100000.
                sMsg = "SELECT MIN(FlowRate) FROM PumpSystemEfficiency WHERE Type" & iPumpType & "_Avg > 0"
                rsTemp = WorkingDatabase.Execute(sMsg)
                If Not rsTemp.EOF Then
                    myFields = rsTemp.Fields(0)
                    iLowerBound = SafeCInt(myFields)
                End If
                rsTemp.Close()
                sMsg = "SELECT MAX(FlowRate) FROM PumpSystemEfficiency WHERE Type" & iPumpType & "_Avg > 0"
                rsTemp = WorkingDatabase.Execute(sMsg)
                If Not rsTemp.EOF Then
                    myFields = rsTemp.Fields(0)
                    iUpperBound = SafeCInt(myFields)
                End If
                rsTemp.Close()

                If txtFlow.Enabled Then
                    ' Pump type 8 skips the flow range check.
                    If iPumpType <> 8 Then
                        If m_PumpInfo.Flow < iLowerBound OrElse m_PumpInfo.Flow > iUpperBound Then
                            sMsg = "Invalid Flow value for Pump type. Must be between " & iLowerBound & " and " & iUpperBound & " (inclusive)."
                            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
                            txtFlow.Focus()
                            CheckFatal = False
                            Exit Function
                        End If
                    End If
                End If

            End If
        End If

        If txtTotalDevelopedHead.Enabled Then
            If txtTotalDevelopedHead.Visible Then
                If m_PumpInfo.TotalDevelopedHead <= 0 Then
                    sMsg = "Total Developed Head must be greater than zero."
                    MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
                    txtTotalDevelopedHead.Focus()
                    CheckFatal = False
                    Exit Function
                End If
            End If
        End If
        If txtPumpDischargePressure.Enabled Then
            If txtPumpDischargePressure.Visible Then

                ' Hardcode the range check,
                ' otherwise Min and Max can come up with erroneous (low) values
                iUpperBound = 500
                ' The limit is fixed at 500 psig, or 2000 psig for positive displacement sites. A
                ' value must be above 0 and at or below the limit.
                If m_SiteInfo.PumpSystemType = PumpSystemSite.PumpingSystemTypes.POSITIVE_DISPLACEMENT Then iUpperBound = 2000

                If m_PumpInfo.PumpDischargePressure <= 0 OrElse m_PumpInfo.PumpDischargePressure > iUpperBound Then
                    sMsg = "Pump Discharge Pressure must be greater than 0 and less than or equal to " & iUpperBound & " psig."
                    MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
                    txtPumpDischargePressure.Focus()
                    CheckFatal = False
                    Exit Function
                End If
            End If
        End If
        If txtEfficiency.Enabled Then
            ' Efficiency is a percentage and must lie strictly between 0 and 100, so 0 and 100 are
            ' both rejected.
            If m_PumpInfo.Efficiency <= 0 OrElse m_PumpInfo.Efficiency >= 100 Then
                sMsg = "Pump Efficiency must be between 0% and 100% (exclusive)."
                MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
                txtEfficiency.Focus()
                CheckFatal = False
                Exit Function
            End If
        End If
        ' Drive motor horsepower comes from the motor details page, so a zero here means that page
        ' has not been completed.
        If m_PumpInfo.DriveMotor.HP = 0 Then
            sMsg = "You must enter Pump Drive Motor information before continuing."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            cmdMotorDetails.Focus()
            CheckFatal = False
            Exit Function
        End If

        CheckFatal = True
    End Function

    ''' <summary>
    ''' Soft checks that the user may override: blank ID fields, values more than 15% away from the
    ''' site's values, and an efficiency that differs from the suggested one. All warnings are
    ''' gathered into one Yes/No prompt. No returns False, and anything else returns True.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim bControlEnabled As Boolean

        ' see if there are any fields that are blank 
        Dim aTxtBoxes() As Object
        Dim aTxtDescriptions() As String
        Dim i As Integer
        Dim sMissing As String
        Dim MyCtrl As System.Windows.Forms.Control
        Dim dTemp As Double
        Dim dEstimatedAverage As Double
        Dim sWarningCaption As String
        Dim sLastPrompt As String
        Dim iResult As MsgBoxResult

        aTxtBoxes = New Object() {txtPumpID, txtManufacturer, txtModel, txtSerialNum}

        aTxtDescriptions = New String() {"Pump ID", "Manufacturer", "Model", "Serial #"}

        sMissing = ""
        For i = LBound(aTxtBoxes) To UBound(aTxtBoxes)
            MyCtrl = aTxtBoxes(i)
            ' A field counts only if it, and the container it sits in, are both visible and it is
            ' enabled, so fields disabled by the replacement type are never reported as blank.
            bControlEnabled = MyCtrl.Parent.Visible And MyCtrl.Enabled And MyCtrl.Visible

            If bControlEnabled And IsControlEmpty(MyCtrl) Then
                sMissing = sMissing & "," & aTxtDescriptions(i) & "; Blank Field"
            End If
        Next i

        If txtFlow.Enabled Then
            ' The band is plus or minus 15% of the site value, with both ends included. For a site
            ' flow of 1000, any pump flow from 850 to 1150 passes.
            dTemp = m_SiteInfo.Flow * 0.15
            If (m_PumpInfo.Flow < m_SiteInfo.Flow - dTemp) OrElse (m_PumpInfo.Flow > m_SiteInfo.Flow + dTemp) Then
                sMissing = sMissing & ",Flow; Not within the 15% range of System Flow"
            End If
        End If

        If txtPumpDischargePressure.Enabled Then
            If txtPumpDischargePressure.Visible Then
                dTemp = m_SiteInfo.SupplyPressure * 0.15
                If (m_PumpInfo.PumpDischargePressure < m_SiteInfo.SupplyPressure - dTemp) OrElse (m_PumpInfo.PumpDischargePressure > m_SiteInfo.SupplyPressure + dTemp) Then
                    sMissing = sMissing & ",Discharge Pressure; Not within the 15% range of System Supply Pressure"
                End If
            End If
        End If

        If txtTotalDevelopedHead.Enabled Then
            If txtTotalDevelopedHead.Visible Then
                dTemp = m_SiteInfo.TotalDevelopedHead * 0.15
                If (m_PumpInfo.TotalDevelopedHead < m_SiteInfo.TotalDevelopedHead - dTemp) OrElse (m_PumpInfo.TotalDevelopedHead > m_SiteInfo.TotalDevelopedHead + dTemp) Then
                    sMissing = sMissing & ",Total Developed Head; Not within the 15% range of System Total Developed Head"
                End If
            End If
        End If

        If txtEfficiency.Enabled Then
            If lblEstimatedAverage.Visible Then
                ' The comparison is exact against the value rounded to one decimal, the same value
                ' the label shows, so the entry must match the displayed figure exactly.
                dEstimatedAverage = m_PumpInfo(IIf(m_IsExisting, PumpSystem.PumpEfficiencyTypes.AVERAGE, PumpSystem.PumpEfficiencyTypes.MAXIMUM))
                dEstimatedAverage = System.Math.Round(dEstimatedAverage, 1)
                If Not (m_PumpInfo.Efficiency = dEstimatedAverage) Then
                    sMissing = sMissing & ",Efficiency; Does not match the suggested value"
                End If
            End If
        End If

        ' Each warning was added as a leading comma plus text. The text itself uses ';' rather
        ' than commas, so after the first comma is dropped, every remaining comma marks a new line
        ' starting with a tab.
        If sMissing <> "" Then
            sWarningCaption = "The following warning(s) were found:"
            sLastPrompt = ControlChars.CrLf & "Would you like to continue anyway?"

            ' Strip comma from beginning of string
            sMissing = Mid(sMissing, 2)
            ' Replace commas with CrLf
            sMissing = ControlChars.CrLf & ControlChars.Tab & _
                       Replace(sMissing, ",", ControlChars.CrLf & ControlChars.Tab)

            ' MAKE SURE THAT USER WANTS TO LEAVE WITH EMPTY FIELDS
            iResult = MsgBox(sWarningCaption & sMissing & sLastPrompt, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "CALRENEX")
            If iResult = MsgBoxResult.No Then
                CheckFields = False
                Exit Function
            End If
        End If

        CheckFields = True
    End Function

    ''' <summary>
    ''' Saves first, so the motor page loads the current values from the database. The
    ''' ParentLoadDelegate lets that page call LoadData here, so this page reloads on return. The
    ''' pump number is passed one-based.
    ''' </summary>
    Private Sub cmdMotorDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMotorDetails.Click
        SaveData()

        'Needed to make the remember position work for this page 
        SavePosition(Me, False)
        'Load New Form
        PumpSystem3.DefInstance.IsExisting = m_IsExisting
        PumpSystem3.DefInstance.PumpNum = m_PumpNum + 1
        ' Set before DoFormDisplay, so the motor page can already use it while it opens.
        PumpSystem3.DefInstance.ParentLoadDelegate = AddressOf Me.LoadData
        PushForm(Me)
        Visible = False
        PumpSystem3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        SaveData()
        'Needed to make the remember position work for this page 
        SavePosition(Me, False)
        'Go to main menu
        GotoMainPage(Me)
    End Sub
    ''' <summary>
    ''' Saves to the working database and calls CopyFromWorkingDB, then reloads, so the controls
    ''' show what was stored.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub
    ''' <summary>
    ''' Back saves without any validation, so values that are out of range are still written.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        'Needed to make the remember position work for this page 
        SavePosition(Me, False)
        UnbindControls()
        'Return to Prev Page
        GotoPrevPage(Me)
    End Sub
    ''' <summary>
    ''' Validates, saves and moves forward. The existing pump goes on to the proposed pump page.
    ''' Proposed pumps are visited one at a time on this same page. After the last one, savings are
    ''' calculated and the results page opens, unless the calculation aborts or the user declines
    ''' its warnings.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim bCtrlKey As Boolean
        Dim MyKeys As Keys
        Dim iNextPumpNum As Integer
        Dim sMsg As String


        ' Check for Ctrl+Click (Developer Only)
        MyKeys = Keys.Control
        ' Holding Ctrl while clicking Next also writes the calculation's debug messages to
        ' PumpSystemOutput.txt.
        bCtrlKey = ((Control.ModifierKeys And MyKeys) = MyKeys)

        ' Fatal checks come first, so the warning prompt is only shown for data that has already
        ' passed them.
        If CheckFatal() = True Then
            If CheckFields() = True Then
                SaveData()
                'Needed to make the remember position work for this page 
                SavePosition(Me, False)
                '
                If m_IsExisting Then
                    ' Existing...Go to Proposed page
                    UnbindControls()
                    PushForm(Me)
                    ' Clearing the measure makes the Activated handler reload it from the database
                    ' when the user comes back.
                    m_MeasureInfo = Nothing
                    PumpSystem4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
                    Visible = False
                Else
                    ' Proposed, each pump (there may be more than 1)
                    iNextPumpNum = m_PumpNum + 1
                    ' Both counts are zero-based here. With 3 site pumps, index 0 moves to PumpNum
                    ' 2 and index 1 moves to PumpNum 3. Index 2 gives 3, which is not below 3, so
                    ' the savings are calculated.
                    If iNextPumpNum < m_SiteInfo.NumPumps Then
                        ' Multiple pumps, switch to the next one on this page
                        PumpNum = iNextPumpNum + 1
                    Else
                        ' All done with pump data collection, go to summary page
                        m_MeasureInfo.CalcSavings()
                        If bCtrlKey = True Then
                            m_MeasureInfo.SaveDebugMessages("PumpSystemOutput.txt")
                        End If
                        ' A goal-seek abort always stops with a fixed message. A VSD abort stops
                        ' only when there is report text. Otherwise any report text is a warning
                        ' the user can accept. Declining it leaves the user on this page, with the
                        ' data already saved.
                        If m_MeasureInfo.ABORT_GOALSEEK = True Then
                            MsgBox("The specified pump does not appear suited to this application - please modify the pump or system specifications.", MsgBoxStyle.Critical)
                        ElseIf m_MeasureInfo.ABORT_VSD = True AndAlso m_MeasureInfo.ReportMessages <> "" Then
                            MsgBox(m_MeasureInfo.ReportMessages, MsgBoxStyle.Critical)
                        Else
                            If m_MeasureInfo.ReportMessages <> "" Then
                                sMsg = "The following warnings were encountered while calculating measure results:" & ControlChars.CrLf & ControlChars.CrLf
                                sMsg = sMsg & m_MeasureInfo.ReportMessages & ControlChars.CrLf & ControlChars.CrLf
                                sMsg = sMsg & "Would you like to continue?"
                                If MsgBox(sMsg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                    Exit Sub
                                End If
                            End If
                            UnbindControls()

                            PumpSystem7.DefInstance.Show()
                            PushForm(Me)
                            Visible = False
                            ' Cleared so that coming back to this page reloads the measure,
                            ' including results the calculation may have stored.
                            m_MeasureInfo = Nothing
                            PumpSystem7.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub
End Class
