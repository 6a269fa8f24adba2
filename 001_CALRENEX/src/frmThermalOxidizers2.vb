' Edits the heat exchanger details of a thermal oxidizer measure as sheet 2 of a multi-sheet
' sequence. DoFormDisplay stores the record IDs and calls LoadData, which loads the measure from
' the working database and binds its HeatExchanger object's properties to the text boxes. Home,
' Back and Next all go through SaveData, which records whether required fields are missing and
' writes the measure back. Next first validates ranges and required fields, then hands the same
' IDs to frmThermalOxidizers4. Clearing m_ThermalOxMeasure on the way out makes Form_Activated
' reload fresh data when the user returns.
Option Strict Off
Option Explicit On
Friend Class frmThermalOxidizers2
    Inherits System.Windows.Forms.Form
    Implements SPCFormWithRebind
	'=========================================================
	'Thermal Oxidizers Data Entry Form
	'==================================================================================================
	'==================================================================================================
    '                                    PRIVATE DATA MEMBERS
	'==================================================================================================
	'ThermalOxidizerMeasure object to allow data entry
    Private iCurProjID As Short, iCurSponID As Short, iCurSiteID As Short, iCurMeasureID As Short
    ''' <summary>
    ''' Nothing before the first load and after Next; Form_Activated uses that state to decide
    ''' whether to reload.
    ''' </summary>
    Private m_ThermalOxMeasure As ThermalOxidizerMeasure
    ''' <summary>
    ''' All bindings and range checks use this object, which is the HeatExchanger of the loaded
    ''' measure.
    ''' </summary>
    Private m_ThermalOxHX As ThermalOxidizerHX

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmThermalOxidizers2
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form when none exists or the last one was disposed, so callers always get a
    ''' usable instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmThermalOxidizers2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmThermalOxidizers2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmThermalOxidizers2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short) Implements SPCFormWithRebind.DoFormDisplay
        SpcNavBar1.FinishEnabled = False
        ' The flag is raised while LoadData populates the controls and lowered before the form is
        ' shown.
        GlobalVars.bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        Dim iSheets As Short
        ' The sheet count feeds the header text, so a result of 3 gives "Sheet 2 of 3".
        iSheets = Utils.SheetsPerMeasure(GlobalVars.MeasureType.MEASURE_THERMAL_OXIDIZER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(GlobalVars.MeasureType.MEASURE_THERMAL_OXIDIZER), "Sheet 2 of " & CStr(iSheets))

        LoadData()
        ' This runs after LoadData, so only an unset OxidationFanEff is given 75.
        ' It is a separate property from the bound OxidationFanMotorEff.
        If m_ThermalOxHX.OxidationFanEff = 0 Then m_ThermalOxHX.OxidationFanEff = 75

        GlobalVars.bModifiedInit = False
        Me.Visible = True

        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            ' In step-by-step mode a return of 1 advances to the next sheet without a click.
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SpcNavBar1.HomeClicked
        ' Home saves only to the working database; only the Save button commits with
        ' CopyFromWorkingDB.
        SaveData()

        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Commit changes to the database
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SpcNavBar1.BackClicked
        ' Back saves without range or required-field checks, so out-of-range values can still be
        ' stored.
        SaveData()
        UnbindControls()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SpcNavBar1.NextClicked
        ' Range checks run before required-field checks; either failure keeps the user here with
        ' nothing saved.
        If Not CheckRanges() Then Exit Sub
        If Not Utils.CheckRequired(Me) Then Exit Sub
        SaveData()

        Utils.SavePosition(Me, False)
        UnbindControls()

        frmThermalOxidizers4.DefInstance.Show()

        FormStack.PushForm(Me)
        Me.Visible = False
        ' Forces Form_Activated to reload from the database when this form is shown again.
        m_ThermalOxMeasure = Nothing
        frmThermalOxidizers4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Sub LoadData()
        ' DataBindings.Add throws when a control property is already bound, so old bindings must
        ' go before RebindControls runs again.
        UnbindControls()

        m_ThermalOxMeasure = New ThermalOxidizerMeasure()
        m_ThermalOxMeasure.LoadFromDatabase(iCurMeasureID, GlobalVars.WorkingDatabase)

        m_ThermalOxHX = m_ThermalOxMeasure.HeatExchanger

        RebindControls()
    End Sub

    Private Sub SaveData()

        ' An empty result means nothing is missing and clears the flag; any other text sets it.
        ' The flag is written even if the save then fails.
        Select Case Utils.GetMissingFields(Me)
            Case ""
                DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
                'clears missing field flag
            Case Else
                DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True) 'sets missing field flag
        End Select


        ' The controls are detached during the save and reattached to the same object afterwards.
        UnbindControls()

        m_ThermalOxMeasure.SaveToDatabase(iCurMeasureID, GlobalVars.WorkingDatabase)

        RebindControls()
    End Sub

    Private Sub Form_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)

        ' Reloads only after Next has cleared the measure, so a plain reactivation keeps unsaved
        ' edits.
        If m_ThermalOxMeasure Is Nothing Then
            LoadData()
        End If
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        '------------------------------------------------------------------------------------
        'DETERMINE THE FORM COLOR
        '------------------------------------------------------------------------------------
        Utils2.SetFormColors(Me)
        '------------------------------------------------------------------------------------
        'POSITION THE FORM, TOOLTIPS AND SAVE THE POSITION
        '------------------------------------------------------------------------------------
        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)
    End Sub

    Private Sub UnbindControls()
        ' Only top-level controls are visited; bindings on controls nested inside containers stay
        ' in place.
        For Each ctrl As Control In Me.Controls
            ctrl.DataBindings.Clear()
        Next
    End Sub

    Public Sub RebindControls() Implements SPCFormWithRebind.RebindControls
        ' Before the first load there is no object to bind, so nothing is attached.
        If m_ThermalOxHX Is Nothing Then
            Exit Sub
        End If
        txtManufacturerE.DataBindings.Add("Text", m_ThermalOxHX, "ManufacturerE")
        txtModelNumE.DataBindings.Add("Text", m_ThermalOxHX, "ModelNumE")
        txtSerialNumE.DataBindings.Add("Text", m_ThermalOxHX, "SerialNumE")
        txtCombustionChamberTemp.DataBindings.Add("Text", m_ThermalOxHX, "CombustionChamberTemp")
        txtOxidizerExhaustTemp.DataBindings.Add("Text", m_ThermalOxHX, "OxidizerExhaustTemp")
        ' The combo box is not data-bound: its value is copied here once and written back by the
        ' SelectedIndexChanged handler.
        cmbOxidationFanMotorLetterCode.Text = m_ThermalOxHX.OxidationFanMotorLetterCode
        txtOxidationFanMotorEff.DataBindings.Add("Text", m_ThermalOxHX, "OxidationFanMotorEff")
        txtExistingPressureDrop.DataBindings.Add("Text", m_ThermalOxHX, "ExistingPressureDrop")
        txtManufacturerP.DataBindings.Add("Text", m_ThermalOxHX, "ManufacturerP")
        txtModelNumP.DataBindings.Add("Text", m_ThermalOxHX, "ModelNumP")
        txtEffectiveness.DataBindings.Add("Text", m_ThermalOxHX, "Effectiveness")
        txtNewPressureDrop.DataBindings.Add("Text", m_ThermalOxHX, "NewPressureDrop")
    End Sub

    Private Sub cmbOxidationFanMotorLetterCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOxidationFanMotorLetterCode.SelectedIndexChanged
        m_ThermalOxHX.OxidationFanMotorLetterCode = cmbOxidationFanMotorLetterCode.Text
        ' The efficiency box is editable only when the letter code is "N/A"; any real letter code
        ' disables it.
        If cmbOxidationFanMotorLetterCode.Text = "N/A" Then txtOxidationFanMotorEff.Enabled = True Else txtOxidationFanMotorEff.Enabled = False
    End Sub

    Private Function CheckRanges() As Boolean
        ' Checks run in order and the first failure stops the rest. A chamber temperature of 350
        ' fails here, so the later fields are not checked.
        If Not Utils2.ValidateRange(m_ThermalOxHX.CombustionChamberTemp, 400, 2200, True, "Average combustion chamber temperature must be between 400 and 2,200.", txtCombustionChamberTemp) Then
            Return False
        End If

        If Not Utils2.ValidateRange(m_ThermalOxHX.OxidizerExhaustTemp, 400, 2200, True, "Average exhause gas temperature must be between 400 and 2,200.", txtOxidizerExhaustTemp) Then
            Return False
        End If

        ' This checks OxidationFanMotorEff, not the OxidationFanEff defaulted in DoFormDisplay.
        If Not Utils2.ValidateRange(m_ThermalOxHX.OxidationFanMotorEff, 45, 99, True, "Oxidation fan motor efficiency must be between 45% and 99%.", txtOxidationFanMotorEff) Then
            Return False
        End If

        If Not Utils2.ValidateRange(m_ThermalOxHX.ExistingPressureDrop, 1, 50, True, "Oxidizer air flow pressure drop must be between 1 and 50.", txtExistingPressureDrop) Then
            Return False
        End If

        If Not Utils2.ValidateRange(m_ThermalOxHX.Effectiveness, 50, 99, True, "Heat exchanger effectiveness must be between 50% and 99%.", txtEffectiveness) Then
            Return False
        End If
        If Not Utils2.ValidateRange(m_ThermalOxHX.NewPressureDrop, 1, 20, True, "Heat exchanger pressure drop must be between 1 and 20.", txtNewPressureDrop) Then
            Return False
        End If

        Return True
    End Function

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'WM_SYSCOMMAND with SC_CLOSE
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And 65520) = SC_CLOSE AndAlso Not Utils.HandleQueryUnload(Me) Then
            Exit Sub
        End If
        ' Every other message, and any close that was allowed, goes to the default handler.
        MyBase.WndProc(m)
    End Sub

End Class
