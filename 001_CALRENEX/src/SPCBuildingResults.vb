''' <summary>
''' Builds a results screen for one measure in a stage workflow. It compares existing, code baseline
''' and proposed demand, electricity and gas use, then shows the savings and incentive that follow
''' from them. The constructor loads a BuildingResults data source from the project and fills the
''' three scenarios from the HVAC end uses of the interop runs. ApplyBaseline then picks either the
''' existing or the code baseline values as the SPC baseline. Savings and the incentive are computed
''' on each read from the rounded properties, so no separate step stores them, and a button opens a
''' detailed results dialog over the same data.
''' </summary>
Public Class SPCBuildingResults
    Inherits EngageAPI.UserControls.Ctrl_RootStage

    ''' <summary>
    ''' Results data for the project, loaded in the constructor and later passed to the detailed
    ''' results dialog.
    ''' </summary>
    Private m_Data As EngageAPI.Stages.BuildingResults
    Private m_EngageMeasureID As Integer

    Private m_fExistingKW As Double
    Private m_fExistingKWH As Double
    Private m_fExistingTherms As Double
    Private m_fBaseKW As Double
    Private m_fBaseKWH As Double
    Private m_fBaseTherms As Double
    Private m_fSPCBaseKW As Double
    Private m_fSPCBaseKWH As Double
    Private m_fSPCBaseTherms As Double
    Private m_fPropKW As Double
    Private m_fPropKWH As Double
    Private m_fPropTherms As Double

    Private m_fSavedKW As Double
    Private m_fSavedKWH As Double
    Private m_fSavedTherms As Double

    Private m_fElecIncentRate As Double
    Private m_bSimplePayback As Boolean
    Private m_HasEarlyRetirement As Boolean


    ''' <summary>
    ''' Set by ApplyEndUses and read by ApplyBaseline to decide whether kWh or therms decide the
    ''' baseline choice.
    ''' </summary>
    Private m_MeasureType As MeasureType
    Private Enum MeasureType
        Electric = 0
        Gas = 1
    End Enum

    Protected m_ActiveMeasure As EngageAPI.UserControls.Ctrl_RootMeasure

    Public Sub New(ByRef Project As EngageAPI.BuildingProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_Data = New EngageAPI.Stages.BuildingResults(Project)
        ' The data source has to be loaded before ApplyEndUses reads m_Data.Results, and every
        ' value shown on the screen comes from it.
        m_Data.LoadDataSource()

        ' The active measure ID picks the end-use set in ApplyEndUses, and an ID it does not list
        ' makes the constructor throw.
        m_EngageMeasureID = Project.ActiveMeasureID
        m_HasEarlyRetirement = Project.HasEarlyRetirement

        IncentiveRate = IncentiveFuncs.getMeasureIncentiveRate(iCurCalcMeasure)
        ' ApplyEndUses must run before ApplyBaseline, because the baseline choice compares the
        ' existing and baseline fields that ApplyEndUses fills.
        ApplyEndUses()
        ApplyBaseline()

        ' Each label reads a property that has already rounded its value, and the format adds
        ' thousands separators, so 1234.56 kW shows as 1,234.6.
        lblExistingKW.Text = Format(ExistingKW, "#,###,##0.0")
        lblExistingKWh.Text = Format(ExistingKWh, "#,###,##0")
        lblExistingTherms.Text = Format(ExistingTherms, "#,###,##0")
        lblBaseKW.Text = Format(BaselineKW, "#,###,##0.0")
        lblBaseKWh.Text = Format(BaselineKWh, "#,###,##0")
        lblBaseTherms.Text = Format(BaselineTherms, "#,###,##0")
        lblPropKW.Text = Format(ProposedKW, "#,###,##0.0")
        lblPropKWH.Text = Format(ProposedKWh, "#,###,##0")
        lblPropTherms.Text = Format(ProposedTherms, "#,###,##0")

        ' The savings labels are computed here from the SPC baseline chosen above, and each is
        ' clamped so it never shows a negative value.
        lblSaveKW.Text = Format(SavedKW, "#,###,##0.0")
        lblSaveKWh.Text = Format(SavedKWh, "#,###,##0")
        lblSaveTherms.Text = Format(SavedTherms, "#,###,##0")

        ' The description shows the rate rounded to cents, and IncentiveAmount multiplies that
        ' same rounded rate by SavedKWh.
        lblIncentiveDesc.Text = ("Incentive  (@ " & Format(IncentiveRate, "$0.00") & " kWh/yr)")
        lblIncentive.Text = Format(IncentiveAmount, "$#,###,##0.00")

        ' The payback labels start hidden, and the detailed results button shows only when the
        ' global flag is on.
        lblPaybackCalcDesc.Visible = False
        lblPaybackCalc.Visible = False
        btnShowAllResults.Visible = GlobalVars.bShowAllResults
    End Sub

    Private Sub ApplyEndUses()

        ' The type is set to Electric before the dispatch, so ApplyBaseline uses its kWh
        ' comparison for every listed ID.
        m_MeasureType = MeasureType.Electric
        ' Each listed ID sums the HVAC end uses, and any other ID raises an ApplicationException
        ' naming the ID, which stops the control from being built.
        Select Case m_EngageMeasureID
            Case 505
                ApplyAllHVACEndUses()
            Case 516
                ApplyAllHVACEndUses()
            Case 518
                ApplyAllHVACEndUses()
            Case 520
                ApplyAllHVACEndUses()
            Case 528
                ApplyAllHVACEndUses()
            Case 521
                ApplyAllHVACEndUses()
            Case 525
                ApplyAllHVACEndUses()
            Case 527
                ApplyAllHVACEndUses()
            Case 512
                ApplyAllHVACEndUses()
            Case Else
                Throw New ApplicationException("SPCBuildingResults::ApplyEndUses() Don't know what enduses apply to Measure ID = " & m_EngageMeasureID.ToString)
        End Select
        
    End Sub

    ''' <summary>
    ''' Reads the whole-building totals for the three scenarios, whereas ApplyAllHVACEndUses sums
    ''' only the HVAC end uses of the interop runs.
    ''' </summary>
    Private Sub ApplyDefaultEndUses()
        'Existing
        ExistingKW = m_Data.Results.ExistingTotalKw
        ExistingKWh = m_Data.Results.ExistingTotalKwh
        ExistingTherms = m_Data.Results.ExistingTotalTherm
        'Baseline
        BaselineKW = m_Data.Results.Title24TotalKw
        BaselineKWh = m_Data.Results.Title24TotalKwh
        BaselineTherms = m_Data.Results.Title24TotalTherm
        'Proposed
        ProposedKW = m_Data.Results.ProposedTotalKw
        ProposedKWh = m_Data.Results.ProposedTotalKwh
        ProposedTherms = m_Data.Results.ProposedTotalTherm
    End Sub

    ''' <summary>
    ''' Fills all nine values from existingBaselineRun, codeBaselineRun and proposedMeasureRun.
    ''' Demand and electricity each add six end uses per run: heating, cooling, heat rejection,
    ''' pumping and auxiliaries, ventilation and heat pump supplemental. For example, 10, 20, 5, 3,
    ''' 2 and 0 kW give 40 kW.
    ''' </summary>
    Private Sub ApplyAllHVACEndUses()

        'Existing Baseline
        ExistingKW = m_Data.Results.InteropResults.existingBaselineRun.peakCoincidentDemand.fSpaceHeating + _
                     m_Data.Results.InteropResults.existingBaselineRun.peakCoincidentDemand.fSpaceCooling + _
                     m_Data.Results.InteropResults.existingBaselineRun.peakCoincidentDemand.fHeatRejection + _
                     m_Data.Results.InteropResults.existingBaselineRun.peakCoincidentDemand.fPumpingAndAuxiliaries + _
                     m_Data.Results.InteropResults.existingBaselineRun.peakCoincidentDemand.fVentilation + _
                     m_Data.Results.InteropResults.existingBaselineRun.peakCoincidentDemand.fHeatPumpSupplemental

        ExistingKWh = m_Data.Results.InteropResults.existingBaselineRun.energyUse.fSpaceHeating + _
                      m_Data.Results.InteropResults.existingBaselineRun.energyUse.fSpaceCooling + _
                      m_Data.Results.InteropResults.existingBaselineRun.energyUse.fHeatRejection + _
                      m_Data.Results.InteropResults.existingBaselineRun.energyUse.fPumpingAndAuxiliaries + _
                      m_Data.Results.InteropResults.existingBaselineRun.energyUse.fVentilation + _
                      m_Data.Results.InteropResults.existingBaselineRun.energyUse.fHeatPumpSupplemental

        ' Only the heating and cooling gas components count toward therms, so gas that other end
        ' uses in the run report is left out of all three scenarios.
        ExistingTherms = m_Data.Results.InteropResults.existingBaselineRun.naturalGasUse.fSpaceHeating + _
                      m_Data.Results.InteropResults.existingBaselineRun.naturalGasUse.fSpaceCooling

        'Baseline
        BaselineKW = m_Data.Results.InteropResults.codeBaselineRun.peakCoincidentDemand.fSpaceHeating + _
                     m_Data.Results.InteropResults.codeBaselineRun.peakCoincidentDemand.fSpaceCooling + _
                     m_Data.Results.InteropResults.codeBaselineRun.peakCoincidentDemand.fHeatRejection + _
                     m_Data.Results.InteropResults.codeBaselineRun.peakCoincidentDemand.fPumpingAndAuxiliaries + _
                     m_Data.Results.InteropResults.codeBaselineRun.peakCoincidentDemand.fVentilation + _
                     m_Data.Results.InteropResults.codeBaselineRun.peakCoincidentDemand.fHeatPumpSupplemental

        BaselineKWh = m_Data.Results.InteropResults.codeBaselineRun.energyUse.fSpaceHeating + _
                      m_Data.Results.InteropResults.codeBaselineRun.energyUse.fSpaceCooling + _
                      m_Data.Results.InteropResults.codeBaselineRun.energyUse.fHeatRejection + _
                      m_Data.Results.InteropResults.codeBaselineRun.energyUse.fPumpingAndAuxiliaries + _
                      m_Data.Results.InteropResults.codeBaselineRun.energyUse.fVentilation + _
                      m_Data.Results.InteropResults.codeBaselineRun.energyUse.fHeatPumpSupplemental

        BaselineTherms = m_Data.Results.InteropResults.codeBaselineRun.naturalGasUse.fSpaceHeating + _
                      m_Data.Results.InteropResults.codeBaselineRun.naturalGasUse.fSpaceCooling

        'Proposed
        ProposedKW = m_Data.Results.InteropResults.proposedMeasureRun.peakCoincidentDemand.fSpaceHeating + _
                     m_Data.Results.InteropResults.proposedMeasureRun.peakCoincidentDemand.fSpaceCooling + _
                     m_Data.Results.InteropResults.proposedMeasureRun.peakCoincidentDemand.fHeatRejection + _
                     m_Data.Results.InteropResults.proposedMeasureRun.peakCoincidentDemand.fPumpingAndAuxiliaries + _
                     m_Data.Results.InteropResults.proposedMeasureRun.peakCoincidentDemand.fVentilation + _
                     m_Data.Results.InteropResults.proposedMeasureRun.peakCoincidentDemand.fHeatPumpSupplemental

        ProposedKWh = m_Data.Results.InteropResults.proposedMeasureRun.energyUse.fSpaceHeating + _
                      m_Data.Results.InteropResults.proposedMeasureRun.energyUse.fSpaceCooling + _
                      m_Data.Results.InteropResults.proposedMeasureRun.energyUse.fHeatRejection + _
                      m_Data.Results.InteropResults.proposedMeasureRun.energyUse.fPumpingAndAuxiliaries + _
                      m_Data.Results.InteropResults.proposedMeasureRun.energyUse.fVentilation + _
                      m_Data.Results.InteropResults.proposedMeasureRun.energyUse.fHeatPumpSupplemental

        ProposedTherms = m_Data.Results.InteropResults.proposedMeasureRun.naturalGasUse.fSpaceHeating + _
                      m_Data.Results.InteropResults.proposedMeasureRun.naturalGasUse.fSpaceCooling

    End Sub

    ''' <summary>
    ''' Chooses the SPC baseline that savings are measured from. For an electric measure the
    ''' existing values are used if the type looked up for iCurCalcMeasure is either listed type, or
    ''' if existing kWh is below code baseline kWh. For gas, the existing values are used if
    ''' existing therms are below baseline therms. Otherwise the code baseline is used.
    ''' </summary>
    Private Sub ApplyBaseline()

        Dim SwitchElecGas As Boolean = False
        'Determine Baseline SPC 
        If m_MeasureType = MeasureType.Electric Then
            If LookupMeasureType(iCurCalcMeasure) = GlobalVars.MeasureType.TYPE_HVAC_VSD_ENGAGE Then
                SwitchElecGas = True
            ElseIf LookupMeasureType(iCurCalcMeasure) = GlobalVars.MeasureType.TYPE_ECONO_CYCLE_ENGAGE Then
                SwitchElecGas = True
            ElseIf m_fExistingKWH < m_fBaseKWH Then
                SwitchElecGas = True
            End If
        ElseIf m_MeasureType = MeasureType.Gas Then
            If m_fExistingTherms < m_fBaseTherms Then
                SwitchElecGas = True
            End If
        End If
        ' All three values are copied together, so SPC kW, kWh and therms always come from the
        ' same scenario.
        If SwitchElecGas = True Then  'Baseline performance was worse.  SPC Savings will be set to zero
            SPCBaselineKW = m_fExistingKW
            SPCBaselineKWh = m_fExistingKWH
            SPCBaselineTherms = m_fExistingTherms
        Else
            SPCBaselineKW = m_fBaseKW
            SPCBaselineKWh = m_fBaseKWH
            SPCBaselineTherms = m_fBaseTherms
        End If
    End Sub

    ''' <summary>
    ''' Each getter rounds on read, kW to one decimal and kWh and therms to whole numbers, while the
    ''' setter stores the raw value. Math.Round rounds half to even by default, so 2.5 becomes 2.
    ''' </summary>
    Public Property ExistingKW() As Double
        Get
            Return Math.Round(m_fExistingKW, 1)
        End Get
        Set(ByVal Value As Double)
            m_fExistingKW = Value
        End Set
    End Property

    Public Property ExistingKWh() As Double
        Get
            Return Math.Round(m_fExistingKWH, 0)
        End Get
        Set(ByVal Value As Double)
            m_fExistingKWH = Value
        End Set
    End Property

    Public Property ExistingTherms() As Double
        Get
            Return Math.Round(m_fExistingTherms, 0)
        End Get
        Set(ByVal Value As Double)
            m_fExistingTherms = Value
        End Set
    End Property

    Public Property BaselineKW() As Double
        Get
            Return Math.Round(m_fBaseKW, 1)
        End Get
        Set(ByVal Value As Double)
            m_fBaseKW = Value
        End Set
    End Property

    Public Property BaselineKWh() As Double
        Get
            ' This getter returns the stored value without rounding, so only the label's format
            ' rounds it for display.
            Return m_fBaseKWH
        End Get
        Set(ByVal Value As Double)
            m_fBaseKWH = Value
        End Set
    End Property

    Public Property BaselineTherms() As Double
        Get
            Return Math.Round(m_fBaseTherms, 0)
        End Get
        Set(ByVal Value As Double)
            m_fBaseTherms = Value
        End Set
    End Property

    Public Property SPCBaselineKW() As Double
        Get
            Return Math.Round(m_fSPCBaseKW, 1)
        End Get
        Set(ByVal Value As Double)
            m_fSPCBaseKW = Value
        End Set
    End Property

    Public Property SPCBaselineKWh() As Double
        Get
            Return Math.Round(m_fSPCBaseKWH, 0)
        End Get
        Set(ByVal Value As Double)
            m_fSPCBaseKWH = Value
        End Set
    End Property

    Public Property SPCBaselineTherms() As Double
        Get
            Return Math.Round(m_fSPCBaseTherms, 0)
        End Get
        Set(ByVal Value As Double)
            m_fSPCBaseTherms = Value
        End Set
    End Property

    Public Property ProposedKW() As Double
        Get
            Return Math.Round(m_fPropKW, 1)
        End Get
        Set(ByVal Value As Double)
            m_fPropKW = Value
        End Set
    End Property

    Public Property ProposedKWh() As Double
        Get
            Return Math.Round(m_fPropKWH, 0)
        End Get
        Set(ByVal Value As Double)
            m_fPropKWH = Value
        End Set
    End Property

    Public Property ProposedTherms() As Double
        Get
            Return Math.Round(m_fPropTherms, 0)
        End Get
        Set(ByVal Value As Double)
            m_fPropTherms = Value
        End Set
    End Property

    ''' <summary>
    ''' Savings use the rounded getters on both sides and are clamped at zero. For example, an SPC
    ''' baseline of 12.34 kW reads as 12.3 and a proposed 10.06 reads as 10.1, giving 2.2 kW. If the
    ''' proposed value exceeds the baseline, the result is 0.
    ''' </summary>
    Public ReadOnly Property SavedKW() As Double
        Get
            Return Math.Round(Math.Max(SPCBaselineKW - ProposedKW, 0), 1)
        End Get
    End Property

    Public ReadOnly Property SavedKWh() As Double
        Get
            Return Math.Round(Math.Max(SPCBaselineKWh - ProposedKWh, 0), 0)
        End Get
    End Property

    Public ReadOnly Property SavedTherms() As Double
        Get
            ' Math.Round with no digit count rounds to a whole number, matching the kWh case.
            Return Math.Round(Math.Max(SPCBaselineTherms - ProposedTherms, 0))
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when bBELRAVELSuper is set and iDefaultUtility is Utility.BELRAVEL. That also
    ''' makes IncentiveAmount 0. The stored rate is kept, so the 0 lasts only while that condition
    ''' holds.
    ''' </summary>
    Public Property IncentiveRate() As Double
        Get
            If (bBELRAVELSuper) And (iDefaultUtility = Utility.BELRAVEL) Then
                Return 0
            Else
                ' Otherwise the stored rate is rounded to cents, so 0.126 reads as 0.13.
                Return Math.Round(m_fElecIncentRate, 2)
            End If

        End Get
        Set(ByVal Value As Double)
            m_fElecIncentRate = Value
        End Set
    End Property

    Public ReadOnly Property IncentiveAmount() As Double
        Get
            ' Uses the rounded rate and the rounded kWh savings. For example, 0.09 per kWh times
            ' 12,345 kWh saved gives 1,111.05.
            Return Math.Round(IncentiveRate * SavedKWh, 2)
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return "Building Measure Results"
    End Function

    ''' <summary>
    ''' In the workflow, this stage goes back to the retrofit options stage and forward to the
    ''' measure summary.
    ''' </summary>
    Public Overrides ReadOnly Property PreviousActivity() As EngageAPI.UserControls.Activity
        Get
            Return EngageAPI.UserControls.Activity.MeasureRetrofitOptions
        End Get
    End Property

    Public Overrides ReadOnly Property NextActivity() As EngageAPI.UserControls.Activity
        Get
            Return EngageAPI.UserControls.Activity.MeasureSummary
        End Get
    End Property

    Private Sub btnShowAllResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAllResults.Click
        ' Using disposes the dialog once ShowDialog returns, and the dialog receives the same
        ' m_Data loaded in the constructor.
        Using frmBuildingResults As New frmEngageDetailedResults(m_Data)
            frmBuildingResults.ShowDialog()
        End Using
    End Sub
End Class
