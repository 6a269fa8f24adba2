' Edits one thermal oxidizer measure on two sheets, existing and then proposed, by switching the
' same form between them rather than opening a second form. DoFormDisplay records the IDs, reloads
' the measure through LoadData, fills the oxidizer-type list, defaults the efficiencies and binds
' controls to the ThermalOxidizer item that IsExisting selects. Text boxes and check boxes use
' data binding, while combo boxes are copied in RebindControls and written back by their
' SelectedIndexChanged handlers. Every navigation handler saves first through SaveData. Next goes
' from the existing sheet to the proposed sheet and then to frmThermalOxidizers3a, and Back
' reverses that path.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Partial Class frmThermalOxidizers3
	Inherits System.Windows.Forms.Form
    Implements SPCFormWithRebind

    ''' <summary>
    ''' IDs kept from the last DoFormDisplay call. The Back and Next handlers pass these fields back
    ''' in, which also satisfies DoFormDisplay's ByRef parameters.
    ''' </summary>
    Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short

    Private m_IsExisting As Boolean
	''' <summary>
	''' Holds both the existing and proposed records. m_ThermalOxData points at one of them through
	''' Item(m_IsExisting). When this is Nothing, Form_Activated reloads it.
	''' </summary>
	Private m_ThermalOxMeasure As ThermalOxidizerMeasure
	Private m_ThermalOxData As ThermalOxidizer
	'------------------------------------------------------------------------------
	' Name: frmThermalOxidizers3.vb
	'
	' Description: This form displays the existing and proposed oxidizer
	'              characteristics pages for Thermal Oxidizers.
	'
    '------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
        ' The first instance made through DefInstance, or the start-up form's first instance,
        ' becomes the shared default instance. Later instances leave it unchanged.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' If the entry point cannot be read, for example when it is Nothing, the exception
                ' is swallowed and no default instance is set here.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' A new form always opens on the existing sheet.
        m_IsExisting = True
    End Sub

    ''' <summary>
    ''' The setter re-points m_ThermalOxData and the header but does not rebind controls. Both
    ''' callers follow it with DoFormDisplay, which reloads and rebinds.
    ''' </summary>
    Public Property IsExisting() As Boolean
        Get
            Return m_IsExisting
        End Get
        Set(ByVal Value As Boolean)
            m_IsExisting = Value
            If (Not m_ThermalOxMeasure Is Nothing) Then
                m_ThermalOxData = m_ThermalOxMeasure.Item(m_IsExisting)
            End If
            If m_IsExisting = True Then
                lblInputHeader.Text = "Existing Oxidizer Characteristics"
            Else
                lblInputHeader.Text = "Proposed Oxidizer Characteristics"
            End If
        End Set
    End Property

    'Takes ByRef arguments instead of ByVal, so it has to be called with a variable and not a function.
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short) Implements SPCFormWithRebind.DoFormDisplay
		' Populates the current sheet. LoadData must run before the combo list is built, because
		' the proposed list reads the freshly loaded existing item. The efficiency defaults must
		' come after LoadData, or the loaded values would overwrite them.
		Dim oxFormatter As ThermalOxFormatter
		oxFormatter = New ThermalOxFormatter
		SpcNavBar1.FinishEnabled = False
		Dim SheetsPerForm As Short
		Dim currentOxidizerType As ThermalOxidizer.OxidizerTypes
		bModifiedInit = True
		
		' Save current selected project id for use later
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		' Get number of sheets for this measure type
		SheetsPerForm = SheetsPerMeasure(MeasureType.TYPE_THERMAL_OXIDIZER, CalcMethod.METHOD_MEASURED_SAVINGS)
		
		' Clear combo box
		cmbOxidizerType.Items.Clear()
		
		' Set form title
		If m_IsExisting Then
            ' The existing sheet is numbered 2 and the proposed sheet 3, out of the sheet count
            ' for measured-savings thermal oxidizers.
            SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_THERMAL_OXIDIZER), "Sheet 2 of " & SheetsPerForm)
        Else
            SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_THERMAL_OXIDIZER), "Sheet 3 of " & SheetsPerForm)
        End If
        ' The measure is reread from the working database on every display. This is why Back and
        ' Next call SaveData before switching sheets.
        LoadData()

        ' Set combo box items
        If m_IsExisting = True Then
            ' Display all values if in the existing page
            cmbOxidizerType.Items.Add(oxFormatter.Format("Enum", ThermalOxidizer.OxidizerTypes.THERMAL, Nothing))
            cmbOxidizerType.Items.Add(oxFormatter.Format("Enum", ThermalOxidizer.OxidizerTypes.CATALYTIC, Nothing))
            cmbOxidizerType.Items.Add(oxFormatter.Format("Enum", ThermalOxidizer.OxidizerTypes.RECUPERATIVE, Nothing))
            cmbOxidizerType.Items.Add(oxFormatter.Format("Enum", ThermalOxidizer.OxidizerTypes.RECUPERATIVE_CATALYTIC, Nothing))
            cmbOxidizerType.Items.Add(oxFormatter.Format("Enum", ThermalOxidizer.OxidizerTypes.REGENERATIVE, Nothing))
            cmbOxidizerType.Items.Add(oxFormatter.Format("Enum", ThermalOxidizer.OxidizerTypes.REGENERATIVE_CATALYTIC, Nothing))
        Else
            ' Display only greater values in the proposed page
            If Not m_ThermalOxMeasure Is Nothing Then
                If Not m_ThermalOxMeasure.Item(True) Is Nothing Then
                    ' Offers only types whose enum value is greater than the existing type's
                    ' value, up to REGENERATIVE_CATALYTIC. If the existing type is already
                    ' REGENERATIVE_CATALYTIC the loop runs zero times and the list is empty. If
                    ' there is no existing item, the list also stays empty.
                    For currentOxidizerType = CType(m_ThermalOxMeasure.Item(True).OxidizerType + 1, ThermalOxidizer.OxidizerTypes) To ThermalOxidizer.OxidizerTypes.REGENERATIVE_CATALYTIC
                        cmbOxidizerType.Items.Add(oxFormatter.Format("Enum", currentOxidizerType, Nothing))
                    Next
                End If
            End If
        End If

        ' Default efficiencies to 75%
        If m_ThermalOxData.CombustionBlowerEff = 0 Then m_ThermalOxData.CombustionBlowerEff = 75
		' This runs after LoadData, so only an unset value for these two efficiencies is given
		' 75. RebindControls follows so the page reflects the new values.
		If m_ThermalOxData.OxidationFanEff = 0 Then m_ThermalOxData.OxidationFanEff = 75
		
		RebindControls()
		
		bModifiedInit = False
		
		Me.Visible = True
		
		' In step-by-step mode, a result of 1 advances at once through the Next handler. That
		' handler still applies the range and required-field checks.
		If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared default instance used by DefInstance. m_InitializingDefInstance tells the constructor
    ''' to register itself as that instance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmThermalOxidizers3
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmThermalOxidizers3
        Get
            ' A disposed default instance is replaced with a new one, so callers never receive a
            ' closed form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmThermalOxidizers3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmThermalOxidizers3)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Saves before leaving so nothing entered on this sheet is lost on the way to the main
        ' page.
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Writes to the working database first, so the copy includes this sheet's current values.
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
    End Sub

    ''' <summary>
    ''' Back saves without CheckRanges, so out-of-range values are still written. From the proposed
    ''' sheet it returns to the existing sheet within this same form.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        SaveData()
        UnbindControls()
        If m_IsExisting = True Then
            SavePosition(Me, False)
            GotoPrevPage(Me)
        Else
            IsExisting = True
            DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        End If
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Checks ranges first, then required fields. Either failure leaves the user on the current
        ' sheet with nothing saved.
        If Not CheckRanges() Then Return
        If Not CheckRequired(Me) Then Exit Sub
        SaveData()
        SavePosition(Me, False)

        UnbindControls()

        If m_IsExisting = True Then
            IsExisting = False
            DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            ' After the proposed sheet, the next form is shown and this one is pushed on the form
            ' stack and hidden.
            frmThermalOxidizers3a.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False

            ' Setting m_ThermalOxMeasure to nothing forces load
            m_ThermalOxMeasure = Nothing
            frmThermalOxidizers3a.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        End If

    End Sub

    ''' <summary>
    ''' Builds a new measure object each time, so unsaved edits held in the previous object are
    ''' discarded.
    ''' </summary>
    Private Sub LoadData()
        UnbindControls()

        m_ThermalOxMeasure = New ThermalOxidizerMeasure()
        m_ThermalOxMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
        m_ThermalOxData = m_ThermalOxMeasure.Item(m_IsExisting)
        RebindControls()
    End Sub

	Private Sub SaveData()
		' Save data to working database
		' -----------------------------
		' set the missing data flag for this form if any required fields are missing
		
        Dim errormessage As String
        ' Any missing required field sets the missing-data flag for this form name and measure. If
        ' none are missing, the flag is cleared.
        errormessage = GetMissingFields(Me)
        If errormessage <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
		End If
		
		' don't leave invalid data in bound controls because this data will be saved to database
		
		UnbindControls()
		
		' Saves the measure object, which holds both the existing and proposed items, and then
		' binding is restored for further editing.
		m_ThermalOxMeasure.SaveToDatabase(iCurMeasureID, WorkingDatabase)
		RebindControls()
	End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		PositionForm(Me, False)
		
		' Reloads only after cmdNextPage_Click has cleared the measure, so returning to this form
		' shows what the later form saved.
		If m_ThermalOxMeasure Is Nothing Then LoadData()
	End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
		
		PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Clears bindings only on controls directly in Me.Controls. Controls nested in containers keep
    ''' their bindings.
    ''' </summary>
    Private Sub UnbindControls()
        Dim Component As Control
        For Each Component In Me.Controls
            Component.DataBindings.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Does nothing when there is no current record. Otherwise it clears the old bindings first, so
    ''' fields cannot be bound twice to two records.
    ''' </summary>
    Public Sub RebindControls() Implements SPCFormWithRebind.RebindControls
        Dim OxFormatter As ThermalOxFormatter
        OxFormatter = New ThermalOxFormatter

        If Not m_ThermalOxData Is Nothing Then
            UnbindControls()

            txtManufacturer.DataBindings.Add("Text", m_ThermalOxData, "Manufacturer")
            txtModelNum.DataBindings.Add("Text", m_ThermalOxData, "ModelNum")
            txtSerialNum.DataBindings.Add("Text", m_ThermalOxData, "SerialNum")

            'databindings for cmboxes
            cmbOxidizerType.Text = OxFormatter.Format("Enum", m_ThermalOxData.OxidizerType, Nothing)

            txtHeatExchangerEff.DataBindings.Add("Text", m_ThermalOxData, "HeatExchangerEff")

            txtCombustionChamberTemp.DataBindings.Add("Text", m_ThermalOxData, "CombustionChamberTemp")

            txtPressureDrop.DataBindings.Add("Text", m_ThermalOxData, "OxPressureDrop")

            cmbOxidationFanHP.Text = CStr(m_ThermalOxData.OxidationFanHP)
            cmbOxidationFanMotorLetterCode.Text = CStr(m_ThermalOxData.OxidationFanMotorLetterCode)
            txtOxidationFanMotorEff.DataBindings.Add("Text", m_ThermalOxData, "OxidationFanMotorEff")

            cmbCombustionBlowerHP.Text = CStr(m_ThermalOxData.CombustionBlowerHP)
            txtCombustionBlowerAirFlow.DataBindings.Add("Text", m_ThermalOxData, "CombustionAirFlow")
            cmbCombustionBlowerMotorLetterCode.Text = CStr(m_ThermalOxData.CombustionBlowerMotorLetterCode)
            txtCombustionBlowerMotorEff.DataBindings.Add("Text", m_ThermalOxData, "CombustionBlowerMotorEff")

            chkBlowerRunsAtIdle.DataBindings.Add("Checked", m_ThermalOxData, "BlowerRunsAtIdle")
            chkBlowerRunsAtFull.DataBindings.Add("Checked", m_ThermalOxData, "BlowerRunsAtFull")
            chkBlowerDrawsFreshAir.DataBindings.Add("Checked", m_ThermalOxData, "BlowerDrawsFreshAir")

        End If
    End Sub

    Private Sub cmbOxidizerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOxidizerType.SelectedIndexChanged
        Dim OxFormatter As ThermalOxFormatter
        OxFormatter = New ThermalOxFormatter

        If Not m_ThermalOxData Is Nothing Then
            ' Converts the displayed text back to the enum through the formatter, which is the
            ' reverse of the Format calls used to fill the list.
            m_ThermalOxData.OxidizerType = CType(ThermalOxFormatter.Parse(m_ThermalOxData.OxidizerType.GetType, cmbOxidizerType.Text), ThermalOxidizer.OxidizerTypes)

            ' For THERMAL or CATALYTIC, heat exchanger efficiency is forced to 0 and its box is
            ' disabled. Any other type re-enables the box but keeps its value.
            If m_ThermalOxData.OxidizerType = ThermalOxidizer.OxidizerTypes.THERMAL Or m_ThermalOxData.OxidizerType = ThermalOxidizer.OxidizerTypes.CATALYTIC Then
                m_ThermalOxData.HeatExchangerEff = 0
                txtHeatExchangerEff.Enabled = False
            Else
                txtHeatExchangerEff.Enabled = True

            End If
        End If
    End Sub

    Private Sub cmbOxidationFanMotorLetterCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOxidationFanMotorLetterCode.SelectedIndexChanged
        ' The code "N/A" enables manual entry of motor efficiency. Any other letter code disables
        ' that box.
        m_ThermalOxData.OxidationFanMotorLetterCode = cmbOxidationFanMotorLetterCode.Text
        If cmbOxidationFanMotorLetterCode.Text = "N/A" Then
            txtOxidationFanMotorEff.Enabled = True
        Else
            txtOxidationFanMotorEff.Enabled = False
        End If
    End Sub
    Private Sub cmbCombustionBlowerMotorLetterCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCombustionBlowerMotorLetterCode.SelectedIndexChanged
        m_ThermalOxData.CombustionBlowerMotorLetterCode = cmbCombustionBlowerMotorLetterCode.Text
        If cmbCombustionBlowerMotorLetterCode.Text = "N/A" Then
            txtCombustionBlowerMotorEff.Enabled = True
        Else
            txtCombustionBlowerMotorEff.Enabled = False
        End If
    End Sub

    Private Sub cmbOxidationFanHP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOxidationFanHP.SelectedIndexChanged
        ' The HP combo text is converted with CDbl, so a non-numeric entry raises a conversion
        ' error here.
        m_ThermalOxData.OxidationFanHP = CDbl(cmbOxidationFanHP.Text)
    End Sub

    Private Sub cmbCombustionBlowerHP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCombustionBlowerHP.SelectedIndexChanged
        m_ThermalOxData.CombustionBlowerHP = CDbl(cmbCombustionBlowerHP.Text)
    End Sub

    ''' <summary>
    ''' Checks the bound record's values, not the control text, in a fixed order and stops at the
    ''' first failure. For example, a chamber temperature of 2500 fails the second check, and the
    ''' pressure drop and later checks are not run.
    ''' </summary>
    Private Function CheckRanges() As Boolean

        If Not ValidateRange(m_ThermalOxData.HeatExchangerEff, 30, 99, True, "Thermal efficiency must be between 30% and 99%", txtHeatExchangerEff) Then Return False
        If Not ValidateRange(m_ThermalOxData.CombustionChamberTemp, 400, 2200, True, "Combustion chamber temperature must be between 400 and 2200", txtCombustionChamberTemp) Then Return False
        If Not ValidateRange(m_ThermalOxData.OxPressureDrop, 1, 50, True, "Oxidizer air flow pressure drop must be between 1 and 50", txtPressureDrop) Then Return False

        If Not ValidateRange(m_ThermalOxData.OxidationFanHP, 25, 750, True, "Oxidizer fan motor HP must be between 25 and 750", cmbOxidationFanHP) Then Return False
        If Not ValidateRange(m_ThermalOxData.OxidationFanMotorEff, 45, 99, True, "Oxidizer fan motor efficiency must be between 45% and 99%", txtOxidationFanMotorEff) Then Return False

        If Not ValidateRange(m_ThermalOxData.CombustionAirFlow, 1, 10000, True, "Combustion blower air flow must be between 1 and 10,000", txtCombustionBlowerAirFlow) Then Return False
        If Not ValidateRange(m_ThermalOxData.CombustionBlowerHP, 1, 200, True, "Combustion blower motor HP must be between 1 and 200", cmbCombustionBlowerHP) Then Return False
        If Not ValidateRange(m_ThermalOxData.CombustionBlowerMotorEff, 45, 99, True, "Combustion blower motor efficiency must be between 45% and 99%", txtCombustionBlowerMotorEff) Then Return False

        Return True

    End Function

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' This will trap when the user hits the "X" button.
        '
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            ' Returning without calling MyBase.WndProc drops the close command, so the form stays
            ' open.
            If Not HandleQueryUnload(Me) Then
                ' If we return, then the form will not be closed.
                '
                Return

            End If
        End If

        MyBase.WndProc(m)
    End Sub
End Class
