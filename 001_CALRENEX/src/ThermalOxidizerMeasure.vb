''' <summary>
''' Estimates annual fuel (therms) and electricity (kW, kWh) for an existing versus a proposed
''' thermal-oxidizer setup, under one of two measure kinds: replacing the oxidizer, or adding a heat
''' exchanger to it. The measure owns a site, an existing and a proposed oxidizer, and a proposed
''' heat exchanger, and saves or loads the type row itself before handing the same ID to whichever
''' children the type uses. CalcSavings fills the private per-model, per-mode arrays in a fixed
''' dependency order (airflow, temperature rise, heat terms, fuel, then blower and fan power) and
''' writes the totals to Results. GetDetailedResults then reads those arrays, so it reflects the
''' most recent CalcSavings run.
''' </summary>
<Serializable()> _
Public Class ThermalOxidizerMeasure

#Region "Class-level Stuff"
    ''' <summary>
    ''' Stored in the TypeID column and used to pick which child objects are saved, loaded and used
    ''' in the calculations.
    ''' </summary>
    Enum OxidizerMeasureTypes
        OXIDIZER_REPLACEMENT = 0
        HEAT_EXCHANGER_ADDITION = 1
    End Enum
    ''' <summary>
    ''' These values double as the first index of the calculated arrays, and the loops step them
    ''' from EXISTING to PROPOSED with +1, so they must stay 0 and 1.
    ''' </summary>
    Enum MeasureModel
        EXISTING = 0
        PROPOSED = 1
    End Enum
    ''' <summary>
    ''' Second array index, stepped from IDLE to FULL by +1 in CalcSavings; GetDetailedResults
    ''' labels index 0 "Idle" and index 1 "VOC Destruction".
    ''' </summary>
    Enum OperatingMode
        IDLE = 0
        FULL = 1
    End Enum

#Region "Module-level Constants"
    ''' <summary>
    ''' Used when a turndown ratio is 0: idle flow is full flow divided by this, so 1000 SCFM
    ''' becomes about 333 SCFM at idle.
    ''' </summary>
    Const DEFAULT_TURNDOWN As Double = 3.0
    ''' <summary>
    ''' Divisor that turns annual BTU into therms, e.g. 250,000,000 BTU / 100,000 = 2,500 therms.
    ''' </summary>
    Const BTU_PER_THERM As Double = 100000.0
    Const KW_PER_THERM As Double = 10.0
    ''' <summary>
    ''' Converts brake horsepower to kW for both the combustion blower and the oxidation fan.
    ''' </summary>
    Const KW_PER_BHP As Double = 0.7457
    ''' <summary>
    ''' Used in two places: the idle fan power gets 5% of the full-mode fan kW added, and
    ''' CalcQRadiativeLoss takes it as the loss fraction for regenerative oxidizers.
    ''' </summary>
    Const VSD_INEFFICIENCY As Double = 0.05
#End Region
#Region "Module-level Variables"
    ''' <summary>
    ''' Replacement is the default, so a new measure runs the oxidizer branches until MeasureType or
    ''' LoadFromDatabase changes it.
    ''' </summary>
    Dim m_Type As OxidizerMeasureTypes = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT
    ''' <summary>
    ''' Children are created up front so the calculations and SaveToDatabase have objects to work
    ''' with even before anything is loaded.
    ''' </summary>
    Dim m_Site As ThermalOxidizerSite = New ThermalOxidizerSite
    Dim m_ExistingOxidizer As ThermalOxidizer = New ThermalOxidizer
    Dim m_ProposedOxidizer As ThermalOxidizer = New ThermalOxidizer
    Dim m_ProposedHeatExchanger As ThermalOxidizerHX = New ThermalOxidizerHX

    'Since these calculated fields are interdependent, we will keep them as private module-level fields
    Dim m_QWasteGas(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    ''' <summary>
    ''' Each [MeasureModel, OperatingMode] array is declared with upper bounds 1,1, giving four
    ''' cells: existing/proposed by idle/full.
    ''' </summary>
    Dim m_QRadiativeLoss(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    Dim m_QVOC(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    Dim m_QFuel(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    Dim m_CombustionBlowerBHP(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    Dim m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    Dim m_OxidationFanBHP(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    Dim m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
    ''' <summary>
    ''' Set only in the heat-exchanger branch of CalcSavings, before CalcDeltaT reads it back
    ''' through CDbl; the replacement branch never assigns it.
    ''' </summary>
    Dim m_SystemEfficiency
    ''' <summary>
    ''' Flow arrays are indexed by mode only: CalcSavings always computes them from the EXISTING
    ''' model, so both models share the same airflow.
    ''' </summary>
    Dim m_SCFM(OperatingMode.FULL) As Double
    Dim m_ACFM(OperatingMode.FULL) As Double
    ''' <summary>
    ''' Temperature rise (°F) per model and mode; CalcQWasteGas and the heat-exchanger branch of
    ''' CalcQFuel read it instead of recomputing it.
    ''' </summary>
    Dim m_DeltaT(MeasureModel.PROPOSED, OperatingMode.FULL) As Double
#End Region

#End Region

#Region "Class Methods"
    ''' <summary>
    ''' Left out of serialization; its values come only from CalcSavings.
    ''' </summary>
    <NonSerialized()> _
    Public Results As CalcResults.CALC_RESULTS = New CalcResults.CALC_RESULTS

    ''' <summary>
    ''' Raised by the MeasureType setter on every assignment, even when the value does not change.
    ''' </summary>
    Public Event MeasureTypeChanged As EventHandler

#Region "Properties"
    ''' <summary>
    ''' Setting this raises MeasureTypeChanged; LoadFromDatabase writes m_Type directly and so
    ''' raises no event.
    ''' </summary>
    Public Property MeasureType() As OxidizerMeasureTypes
        Get
            Return (m_Type)
        End Get
        Set(ByVal value As OxidizerMeasureTypes)
            m_Type = value
            RaiseEvent MeasureTypeChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property Site() As ThermalOxidizerSite
        Get
            Return (m_Site)
        End Get
        Set(ByVal value As ThermalOxidizerSite)
            m_Site = value
        End Set
    End Property

    ''' <summary>
    ''' Default indexed property, so measure(True) gives the existing oxidizer and measure(False)
    ''' gives the proposed one; the setter replaces the stored object.
    ''' </summary>
    Default Public Property Oxidizer(ByVal bExisting As Boolean) As ThermalOxidizer
        Get
            If bExisting = True Then
                Oxidizer = m_ExistingOxidizer
            Else
                Oxidizer = m_ProposedOxidizer
            End If
        End Get
        Set(ByVal value As ThermalOxidizer)
            If bExisting Then
                m_ExistingOxidizer = value
            Else
                m_ProposedOxidizer = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read-only alias that forwards to Oxidizer with the same flag.
    ''' </summary>
    Public ReadOnly Property Item(ByVal bExisting As Boolean) As ThermalOxidizer
        Get
            Item = Oxidizer(bExisting)
        End Get
    End Property

    ''' <summary>
    ''' The only heat-exchanger object. It is saved, loaded and used in the calculations only when
    ''' the type is not OXIDIZER_REPLACEMENT.
    ''' </summary>
    Public Property HeatExchanger() As ThermalOxidizerHX
        Get
            Return (m_ProposedHeatExchanger)
        End Get
        Set(ByVal value As ThermalOxidizerHX)
            m_ProposedHeatExchanger = value
        End Set
    End Property

#End Region
#Region "Save To Database Function"
    ''' <summary>
    ''' Writes the measure row as an upsert keyed by ID, then has the site and the type-relevant
    ''' children save under the same ID.
    ''' </summary>
    Public Sub SaveToDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)

        Dim rsMeasure As ADODB.Recordset
        Dim sSQL As String

        rsMeasure = New ADODB.Recordset
        sSQL = "SELECT * FROM ThermalOxidizerMeasure WHERE ID=" & ID
        rsMeasure.Open(sSQL, Conn, 2, ADODB.LockTypeEnum.adLockPessimistic)  'adOpenDynamic, adLockPessimistic
        ' No row for this ID yet: add one and set its key before writing TypeID.
        If rsMeasure.EOF Then
            rsMeasure.AddNew()
            rsMeasure.Fields("ID").Value = ID
        End If
        rsMeasure.Fields("TypeID").Value = Me.m_Type
        rsMeasure.Update()
        rsMeasure.Close()

        ' The site is saved for either type; only the pair of oxidizers or only the heat exchanger
        ' is saved, so rows for the other type's children are left untouched.
        If m_Site IsNot Nothing Then m_Site.SaveToDatabase(ID, Conn)
        If m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT Then
            If m_ExistingOxidizer IsNot Nothing Then m_ExistingOxidizer.SaveToDatabase(ID, MeasureModel.EXISTING, Conn)
            If m_ProposedOxidizer IsNot Nothing Then m_ProposedOxidizer.SaveToDatabase(ID, MeasureModel.PROPOSED, Conn)
        Else
            If m_ProposedHeatExchanger IsNot Nothing Then m_ProposedHeatExchanger.SaveToDatabase(ID, Conn)
        End If

    End Sub

#End Region
#Region "Load From Database Function"
    ''' <summary>
    ''' Reads TypeID first, because the loaded type decides which children are loaded; any child
    ''' that is Nothing is recreated before its own load.
    ''' </summary>
    Public Sub LoadFromDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)
        Dim rsMeasure As ADODB.Recordset
        Dim sSQL As String

        rsMeasure = New ADODB.Recordset
        sSQL = "SELECT * FROM ThermalOxidizerMeasure WHERE ID=" & ID
        rsMeasure.Open(sSQL, Conn, 2, ADODB.LockTypeEnum.adLockPessimistic)  'adOpenDynamic, adLockPessimistic
        If Not rsMeasure.EOF Then
            ' If no row exists, the current m_Type is kept and the children for that type still
            ' load with this ID.
            Me.m_Type = CInt(rsMeasure.Fields("TypeID").Value)
        End If
        rsMeasure.Close()

        If m_Site Is Nothing Then
            m_Site = New ThermalOxidizerSite
        End If
        m_Site.LoadFromDatabase(ID, Conn)

        ' Oxidizers load with MeasureModel.EXISTING or PROPOSED to tell apart the two records that
        ' share the ID.
        If m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT Then
            If m_ExistingOxidizer Is Nothing Then
                m_ExistingOxidizer = New ThermalOxidizer
            End If
            m_ExistingOxidizer.LoadFromDatabase(ID, MeasureModel.EXISTING, Conn)
            If m_ProposedOxidizer Is Nothing Then
                m_ProposedOxidizer = New ThermalOxidizer
            End If
            m_ProposedOxidizer.LoadFromDatabase(ID, MeasureModel.PROPOSED, Conn)
        Else
            If m_ProposedHeatExchanger Is Nothing Then
                m_ProposedHeatExchanger = New ThermalOxidizerHX
            End If
            m_ProposedHeatExchanger.LoadFromDatabase(ID, Conn)
        End If
    End Sub

#End Region
#Region "Calculation Functions"
    ''' <summary>
    ''' Returns standard flow (bCorrected False) or flow corrected for site pressure and gas
    ''' temperature (True). Idle flow is full flow divided by the turndown ratio, taken from the
    ''' chosen oxidizer or from the heat exchanger.
    ''' </summary>
    Private Function CalcAirFlow(ByVal index As MeasureModel, ByVal ops As OperatingMode, ByVal bCorrected As Boolean) As Double
        Dim dblTurndownRatio As Double
        Dim dblSCFM As Double
        Dim dblACFM As Double
        Dim dblWasteGasTemp As Double
        Dim dblStdPressure As Double
        If (m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            If (index = MeasureModel.EXISTING) Then
                dblTurndownRatio = m_ExistingOxidizer.TurndownRatio
            Else
                dblTurndownRatio = m_ProposedOxidizer.TurndownRatio
            End If
        Else
            dblTurndownRatio = m_ProposedHeatExchanger.TurndownRatio
        End If

        ' A turndown of 0 would divide by zero at idle, so the default of 3 is used instead.
        If dblTurndownRatio = 0 Then
            dblTurndownRatio = DEFAULT_TURNDOWN
        End If

        'From Calc Wizard
        dblStdPressure = 29.92 * (1.0 - 0.000006875 * m_Site.SiteElevation) ^ 5.2559 * 0.491159135

        ' dblStdPressure is barometric pressure in psi: at elevation 0 it is 29.92 inHg ×
        ' 0.491159135 ≈ 14.70, and it falls as SiteElevation rises. Full mode uses the waste-gas
        ' temperature, idle uses ambient.
        If (ops = OperatingMode.FULL) Then
            dblSCFM = m_Site.WasteGasFlow
            dblWasteGasTemp = m_Site.WasteGasTemp
        Else
            dblSCFM = m_Site.WasteGasFlow / dblTurndownRatio
            dblWasteGasTemp = m_Site.AverageAmbientTemp
        End If

        ' Example: 1000 SCFM at sea level and 300 °F gives 1000 × (14.7/14.70) × (760/528) ≈ 1440
        ' ACFM; 460 converts °F to °R and 68 °F is the reference temperature.
        If (bCorrected = True) Then
            dblACFM = dblSCFM * (14.7 / dblStdPressure) * ((460 + dblWasteGasTemp) / (460 + 68.0))
        Else
            dblACFM = dblSCFM
        End If

        CalcAirFlow = dblACFM
    End Function

    ''' <summary>
    ''' Returns the temperature rise, in °F, that the burner must supply for a model and mode. For a
    ''' replacement it depends on the oxidizer's heat recovery; for a heat exchanger it comes from
    ''' exhaust temperatures derived from m_SystemEfficiency and the exchanger effectiveness.
    ''' </summary>
    Private Function CalcDeltaT(ByVal index As MeasureModel, ByVal ops As OperatingMode) As Double
        Dim oxidizer As ThermalOxidizer
        Dim hxProposed As ThermalOxidizerHX
        Dim dblTemp As Double
        Dim dblWasteGasTemp As Double
        Dim dblEffectiveness As Double
        Dim dblSystemEff As Double
        Dim dblPreheatTemp As Double
        Dim dblNewWasteGasTemp As Double
        Dim dblHotSideTemp As Double
        Dim dblNewExhaustTemp As Double
        Dim dblOxidizerExhaust As Double
        Dim dblCombTemp As Double

        If (m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            If (index = MeasureModel.EXISTING) Then
                oxidizer = m_ExistingOxidizer
            Else
                oxidizer = m_ProposedOxidizer
            End If

            If (ops = OperatingMode.FULL) Then
                dblWasteGasTemp = m_Site.WasteGasTemp
            Else
                dblWasteGasTemp = m_Site.AverageAmbientTemp
            End If

            ' Oxidizer types outside the listed cases match no branch and return 0.
            Select Case (oxidizer.OxidizerType)
                ' No heat recovery: the burner lifts gas all the way from inlet to chamber
                ' temperature, e.g. 1400 − 100 = 1300.
                Case ThermalOxidizer.OxidizerTypes.THERMAL, ThermalOxidizer.OxidizerTypes.CATALYTIC
                    dblTemp = 0
                    CalcDeltaT = oxidizer.CombustionChamberTemp - dblWasteGasTemp

                Case ThermalOxidizer.OxidizerTypes.RECUPERATIVE, ThermalOxidizer.OxidizerTypes.RECUPERATIVE_CATALYTIC
                    ' Heat recovery preheats the gas by HeatExchangerEff% of the gap. Example:
                    ' chamber 1400, gas 100, 70% → 910 recovered, so the rise is 1400 − 910 − 100
                    ' = 390.
                    dblTemp = oxidizer.HeatExchangerEff / 100.0 * (oxidizer.CombustionChamberTemp - dblWasteGasTemp)
                    ' When the blower draws fresh air and runs in this mode, the recovered heat is
                    ' shared with the combustion air. The positive-flow checks also keep the
                    ' divisor above zero.
                    If (oxidizer.BlowerDrawsFreshAir = True And _
                        oxidizer.CombustionAirFlow > 0 And _
                        m_Site.WasteGasFlow > 0 And _
                        ((ops = OperatingMode.IDLE And oxidizer.BlowerRunsAtIdle = True) Or _
                        (ops = OperatingMode.FULL And oxidizer.BlowerRunsAtFull = True))) Then
                        ' Example: 910 × 1000 / (1000 + 250) = 728, so the rise grows from 390 to
                        ' 572.
                        dblTemp = dblTemp * m_Site.WasteGasFlow / (m_Site.WasteGasFlow + oxidizer.CombustionAirFlow)
                    End If
                    CalcDeltaT = oxidizer.CombustionChamberTemp - dblTemp - dblWasteGasTemp

                ' Regenerative types use the same recovery and dilution formula as recuperative
                ' ones; only the efficiency value from the oxidizer differs.
                Case ThermalOxidizer.OxidizerTypes.REGENERATIVE, ThermalOxidizer.OxidizerTypes.REGENERATIVE_CATALYTIC
                    dblTemp = oxidizer.HeatExchangerEff / 100.0 * (oxidizer.CombustionChamberTemp - dblWasteGasTemp)
                    If (oxidizer.BlowerDrawsFreshAir = True And _
                        oxidizer.CombustionAirFlow > 0 And _
                        m_Site.WasteGasFlow > 0 And _
                        ((ops = OperatingMode.IDLE And oxidizer.BlowerRunsAtIdle = True) Or _
                        (ops = OperatingMode.FULL And oxidizer.BlowerRunsAtFull = True))) Then
                        dblTemp = dblTemp * m_Site.WasteGasFlow / (m_Site.WasteGasFlow + oxidizer.CombustionAirFlow)
                    End If
                    CalcDeltaT = oxidizer.CombustionChamberTemp - dblTemp - dblWasteGasTemp
            End Select
        Else
            ' Heat-exchanger measure: both models use the one exchanger object, and
            ' m_SystemEfficiency must already hold CalcExistingSystemEff's result.
            hxProposed = m_ProposedHeatExchanger
            dblSystemEff = CDbl(m_SystemEfficiency)
            dblCombTemp = hxProposed.CombustionChamberTemp
            dblEffectiveness = hxProposed.Effectiveness / 100.0

            If (ops = OperatingMode.FULL) Then
                dblWasteGasTemp = m_Site.WasteGasTemp
                dblOxidizerExhaust = hxProposed.OxidizerExhaustTemp
            Else
                dblWasteGasTemp = m_Site.AverageAmbientTemp
                ' At idle there is no measured exhaust temperature, so the existing exhaust is
                ' estimated from the system efficiency applied to the chamber-to-ambient gap.
                dblOxidizerExhaust = dblCombTemp - dblSystemEff * (dblCombTemp - dblWasteGasTemp)
            End If

            ' Solves for the hot-side temperature once the added exchanger preheats the inlet.
            ' Example: chamber 1400, gas 100, system eff 0.5, effectiveness 0.6 → (700 + 20) / 0.7
            ' ≈ 1028.6, preheat ≈ 657.1, new exhaust ≈ 471.4.
            dblHotSideTemp = (dblCombTemp * (1.0 - dblSystemEff) + dblSystemEff * dblWasteGasTemp * (1.0 - dblEffectiveness)) / (1.0 - dblSystemEff * dblEffectiveness)
            dblNewWasteGasTemp = dblWasteGasTemp + dblEffectiveness * (dblHotSideTemp - dblWasteGasTemp)
            dblNewExhaustTemp = dblHotSideTemp - dblEffectiveness * (dblHotSideTemp - dblWasteGasTemp)
            dblPreheatTemp = dblNewWasteGasTemp

            ' Existing uses the current exhaust; proposed uses the lower post-exchanger exhaust.
            ' In the example above that is 650 versus about 371.4 at full load.
            If (index = MeasureModel.EXISTING) Then
                CalcDeltaT = dblOxidizerExhaust - dblWasteGasTemp
            Else
                CalcDeltaT = dblNewExhaustTemp - dblWasteGasTemp
            End If
        End If
    End Function

    ''' <summary>
    ''' Heat in BTU/hr needed to raise the waste gas by m_DeltaT, plus, when the blower draws fresh
    ''' air and runs in this mode, the heat to warm that combustion air. Reads m_SCFM and m_DeltaT,
    ''' so those must be filled first.
    ''' </summary>
    Private Function CalcQWasteGas(ByVal index As MeasureModel, ByVal ops As OperatingMode) As Double
        Dim oxidizer As ThermalOxidizer
        Dim dblTurndownRatio As Double
        Dim dblCp As Double
        Dim dblRHO As Double
        Dim dblDeltaT As Double
        Dim dblTemp As Double

        Select Case m_Type
            Case OxidizerMeasureTypes.OXIDIZER_REPLACEMENT
                If (index = MeasureModel.EXISTING) Then
                    oxidizer = m_ExistingOxidizer
                Else
                    oxidizer = m_ProposedOxidizer
                End If
                dblTurndownRatio = oxidizer.TurndownRatio
            Case Else
                dblTurndownRatio = m_ProposedHeatExchanger.TurndownRatio
        End Select
        If dblTurndownRatio = 0 Then
            dblTurndownRatio = DEFAULT_TURNDOWN
        End If

        ' Cp and RHO are fixed factors in the formula; RHO is 0.28 at full load and 0.26 at idle.
        dblCp = 0.075
        If (ops = OperatingMode.FULL) Then
            dblRHO = 0.28
        Else
            dblRHO = 0.26
        End If

        'These variables aren't set locally
        Dim dblSCFM As Double = m_SCFM(ops)
        ' Example: 1000 SCFM and a ΔT of 390 give 1000 × 60 × 0.075 × 0.28 × 390 = 491,400 BTU/hr
        ' at full load.
        dblDeltaT = m_DeltaT(index, ops)

        'Units for SCFM and density Rho are volume and mass per minute.  Conversion from minutes to hours (*60)
        CalcQWasteGas = dblSCFM * 60 * dblCp * dblRHO * dblDeltaT
        ' Only the replacement measure adds combustion-air heat; the oxidizer variable is assigned
        ' only in that branch.
        If (m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            If (oxidizer.BlowerDrawsFreshAir = True And _
                ((ops = OperatingMode.IDLE And oxidizer.BlowerRunsAtIdle = True) Or _
                (ops = OperatingMode.FULL And oxidizer.BlowerRunsAtFull = True))) Then
                Select Case oxidizer.OxidizerType
                    Case ThermalOxidizer.OxidizerTypes.THERMAL, ThermalOxidizer.OxidizerTypes.CATALYTIC
                        ' Without recovery, fresh air is heated from ambient to chamber
                        ' temperature.
                        dblTemp = oxidizer.CombustionChamberTemp - m_Site.AverageAmbientTemp
                    Case ThermalOxidizer.OxidizerTypes.RECUPERATIVE, ThermalOxidizer.OxidizerTypes.RECUPERATIVE_CATALYTIC
                        ' At idle m_DeltaT is already measured from ambient. At full load it is
                        ' measured from the waste-gas temperature, so the waste-gas-to-ambient gap
                        ' is added back.
                        If (ops = OperatingMode.IDLE) Then
                            dblTemp = dblDeltaT
                        Else
                            dblTemp = dblDeltaT + m_Site.WasteGasTemp - m_Site.AverageAmbientTemp
                        End If
                    Case ThermalOxidizer.OxidizerTypes.REGENERATIVE, ThermalOxidizer.OxidizerTypes.REGENERATIVE_CATALYTIC
                        If (ops = OperatingMode.IDLE) Then
                            dblTemp = dblDeltaT
                        Else
                            dblTemp = dblDeltaT + m_Site.WasteGasTemp - m_Site.AverageAmbientTemp
                        End If
                End Select
                ' Combustion air uses the idle density 0.26 in both modes. Example: 250 CFM × 60 ×
                ' 0.075 × 0.26 × 1300 ≈ 380,250 BTU/hr added.
                CalcQWasteGas = CalcQWasteGas + oxidizer.CombustionAirFlow * 60 * dblCp * 0.26 * dblTemp
            End If
        End If

    End Function

    ''' <summary>
    ''' Shell loss is a fixed fraction of m_QWasteGas, which must be computed first for the same
    ''' model and mode.
    ''' </summary>
    Private Function CalcQRadiativeLoss(ByVal index As MeasureModel, ByVal ops As OperatingMode) As Double
        Dim oxidizer As ThermalOxidizer
        Dim dblRadiationInefficiency As Double
        If (index = MeasureModel.EXISTING) Then
            oxidizer = m_ExistingOxidizer
        Else
            oxidizer = m_ProposedOxidizer
        End If
        ' Regenerative types lose 5% (the VSD_INEFFICIENCY value) and all others lose 10%, e.g.
        ' 10% of 491,400 = 49,140 BTU/hr.
        If (oxidizer.OxidizerType = ThermalOxidizer.OxidizerTypes.REGENERATIVE) Or _
           (oxidizer.OxidizerType = ThermalOxidizer.OxidizerTypes.REGENERATIVE_CATALYTIC) Then
            dblRadiationInefficiency = VSD_INEFFICIENCY
        Else
            dblRadiationInefficiency = 0.1
        End If
        CalcQRadiativeLoss = dblRadiationInefficiency * m_QWasteGas(index, ops)
    End Function

    ''' <summary>
    ''' VOC heat offsets fuel only at full load on non-catalytic oxidizers; idle and catalytic cases
    ''' get 0.
    ''' </summary>
    Private Function CalcQVOC(ByVal index As MeasureModel, ByVal ops As OperatingMode) As Double
        Dim oxidizer As ThermalOxidizer
        If (index = MeasureModel.EXISTING) Then
            oxidizer = m_ExistingOxidizer
        Else
            oxidizer = m_ProposedOxidizer
        End If
        If (ops = OperatingMode.FULL) And (oxidizer.IsCatalytic = False) Then
            CalcQVOC = m_Site.HeatReleasedFromVOC
        Else
            CalcQVOC = 0
        End If
    End Function

    ''' <summary>
    ''' Ratio of heat recovered to available heat for the existing setup. Example: chamber 1400,
    ''' exhaust 750, waste gas 100 gives 650 / 1300 = 0.5. Replacement measures return 0.
    ''' </summary>
    Private Function CalcExistingSystemEff() As Double
        If (m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            CalcExistingSystemEff = 0
        Else
            Dim dblA, dblB As Double
            dblA = m_ProposedHeatExchanger.CombustionChamberTemp - m_ProposedHeatExchanger.OxidizerExhaustTemp
            dblB = m_ProposedHeatExchanger.CombustionChamberTemp - m_Site.WasteGasTemp
            ' A waste-gas temperature at or above chamber temperature would give a zero or
            ' negative divisor, so the efficiency becomes 0.
            If dblB > 0 Then
                CalcExistingSystemEff = dblA / dblB
            Else
                CalcExistingSystemEff = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Burner heat in BTU/hr. For replacements it is the heat need plus loss minus VOC release; for
    ''' heat exchangers it is the waste-gas heat from m_DeltaT.
    ''' </summary>
    Private Function CalcQFuel(ByVal index As MeasureModel, ByVal ops As OperatingMode) As Double
        If (m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            ' Clamped at zero: if VOC heat exceeds the need (e.g. 540,540 needed, 600,000
            ' released) fuel is 0, not negative.
            CalcQFuel = Math.Max(0.0, m_QWasteGas(index, ops) + m_QRadiativeLoss(index, ops) - m_QVOC(index, ops))
        Else
            ' The heat-exchanger branch has no loss or VOC terms, and m_QWasteGas,
            ' m_QRadiativeLoss and m_QVOC are not filled for it.
            Dim dblSCFM As Double
            Dim dblDeltaT As Double
            Dim dblHXCp As Double
            Dim dblHXDensity As Double

            dblHXCp = 0.075
            If ops = OperatingMode.FULL Then
                dblHXDensity = 0.28
            Else
                dblHXDensity = 0.26
            End If

            dblSCFM = m_SCFM(ops)
            dblDeltaT = m_DeltaT(index, ops)

            CalcQFuel = dblDeltaT * dblSCFM * 60 * dblHXCp * dblHXDensity
        End If
    End Function

    ''' <summary>
    ''' Blower brake horsepower for the modes where the blower runs; heat-exchanger measures always
    ''' get 0.
    ''' </summary>
    Private Function CalcBlowerBHP(ByVal index As MeasureModel, ByVal ops As OperatingMode) As Double
        Dim oxidizer As ThermalOxidizer
        Dim dblEff As Double
        If (m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            If (index = MeasureModel.EXISTING) Then
                oxidizer = m_ExistingOxidizer
            Else
                oxidizer = m_ProposedOxidizer
            End If
            dblEff = oxidizer.CombustionBlowerMotorEff / 100.0
        End If
        CalcBlowerBHP = 0.0
        If (m_Type = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            If (((ops = OperatingMode.IDLE) And (oxidizer.BlowerRunsAtIdle = True)) Or _
                ((ops = OperatingMode.FULL) And (oxidizer.BlowerRunsAtFull = True))) Then
                ' Example: 10 HP at 90% motor efficiency → 10 / 0.9 × 0.75 ≈ 8.33 BHP, ≈ 6.21 kW.
                ' A zero efficiency leaves 0.
                If (dblEff > 0) Then CalcBlowerBHP = oxidizer.CombustionBlowerHP / dblEff * 0.75
            End If
        End If
    End Function

    ''' <summary>
    ''' Oxidation fan brake horsepower from full-load ACFM, pressure drop and combined fan × motor
    ''' efficiency, scaled down at idle by the cube of the turndown ratio.
    ''' </summary>
    Private Function CalcFanBHP(ByVal index As MeasureModel, ByVal ops As OperatingMode) As Double
        Dim oxidizer As ThermalOxidizer
        Dim hxProposed As ThermalOxidizerHX
        Dim dblACFM As Double
        Dim dblTurndownRatio As Double
        Dim dblEff As Double
        Dim dblInletLoss As Double
        Select Case m_Type
            Case OxidizerMeasureTypes.OXIDIZER_REPLACEMENT
                If (index = MeasureModel.EXISTING) Then
                    oxidizer = m_ExistingOxidizer
                Else
                    oxidizer = m_ProposedOxidizer
                End If
                dblTurndownRatio = oxidizer.TurndownRatio
                ' Both modes start from full-load ACFM; idle gets its reduction from the cube-law
                ' scaling below, not from m_ACFM(IDLE).
                dblACFM = m_ACFM(OperatingMode.FULL)
                dblEff = oxidizer.OxidationFanEff / 100.0 * (oxidizer.OxidationFanMotorEff / 100.0)
                dblInletLoss = oxidizer.OxPressureDrop
            Case Else
                hxProposed = m_ProposedHeatExchanger
                dblTurndownRatio = hxProposed.TurndownRatio
                dblACFM = m_ACFM(OperatingMode.FULL)
                dblEff = hxProposed.OxidationFanEff / 100.0 * (hxProposed.OxidationFanMotorEff / 100.0)
                ' The proposed fan works against the existing pressure drop plus the added
                ' exchanger's drop, so it draws more power than the existing case.
                If (index = MeasureModel.EXISTING) Then
                    dblInletLoss = hxProposed.ExistingPressureDrop
                Else
                    dblInletLoss = hxProposed.ExistingPressureDrop + hxProposed.NewPressureDrop
                End If
        End Select

        ' 3 here matches DEFAULT_TURNDOWN and prevents a zero divisor at idle.
        If dblTurndownRatio = 0 Then
            dblTurndownRatio = 3
        End If
        ' 6356 turns CFM × inches of water into horsepower. Example: 1440 ACFM, 20 in., 0.7 × 0.9
        ' = 0.63 → 28,800 / 4004.3 ≈ 7.19 BHP.
        If dblEff > 0 Then
            'Conversion factor for the HP formula
            CalcFanBHP = dblACFM * dblInletLoss / (6356.0 * dblEff)
        Else
            CalcFanBHP = 0
        End If
        If ops = OperatingMode.IDLE Then
            ' Fan power follows the cube of speed: turndown 3 divides by 27, so 7.19 BHP becomes
            ' about 0.27 BHP.
            CalcFanBHP = CalcFanBHP * (1 / (dblTurndownRatio ^ 3))
        End If

    End Function
#End Region
    ''' <summary>
    ''' Runs the whole calculation for the current type and writes therms, demand kW, kWh and
    ''' full-load hours to Results. Each step reads arrays filled by the earlier ones, so the order
    ''' below matters.
    ''' </summary>
    Public Sub CalcSavings()
        If (Me.MeasureType = OxidizerMeasureTypes.OXIDIZER_REPLACEMENT) Then
            Dim ops As OperatingMode
            Dim index As MeasureModel
            'Calculations
            'Unadjusted Airflow
            ops = OperatingMode.IDLE
            ' Flows are computed from the EXISTING model only and reused for both models.
            Do While ops <= OperatingMode.FULL
                m_SCFM(ops) = CalcAirFlow(MeasureModel.EXISTING, ops, False)
                m_ACFM(ops) = CalcAirFlow(MeasureModel.EXISTING, ops, True)
                ops += 1
            Loop
            'Energy Savings
            index = MeasureModel.EXISTING
            ' Within each model the order is ΔT, waste-gas heat, loss (reads waste-gas heat), VOC,
            ' then fuel (reads all three).
            Do While index <= MeasureModel.PROPOSED
                m_DeltaT(index, OperatingMode.IDLE) = CalcDeltaT(index, OperatingMode.IDLE)
                m_DeltaT(index, OperatingMode.FULL) = CalcDeltaT(index, OperatingMode.FULL)
                m_QWasteGas(index, OperatingMode.IDLE) = CalcQWasteGas(index, OperatingMode.IDLE)
                m_QWasteGas(index, OperatingMode.FULL) = CalcQWasteGas(index, OperatingMode.FULL)
                m_QRadiativeLoss(index, OperatingMode.IDLE) = CalcQRadiativeLoss(index, OperatingMode.IDLE)
                m_QRadiativeLoss(index, OperatingMode.FULL) = CalcQRadiativeLoss(index, OperatingMode.FULL)
                m_QVOC(index, OperatingMode.IDLE) = CalcQVOC(index, OperatingMode.IDLE)
                m_QVOC(index, OperatingMode.FULL) = CalcQVOC(index, OperatingMode.FULL)
                m_QFuel(index, OperatingMode.IDLE) = CalcQFuel(index, OperatingMode.IDLE)
                m_QFuel(index, OperatingMode.FULL) = CalcQFuel(index, OperatingMode.FULL)
                index += 1
            Loop
            ' Annual therms = (idle BTU/hr × idle hours + full BTU/hr × full hours) / 100,000;
            ' e.g. 500,000 BTU/hr × 2000 full hours with no idle → 10,000 therms.
            Results.dBaselineTherms = Math.Round((m_QFuel(MeasureModel.EXISTING, OperatingMode.IDLE) * m_Site.AnnualOpHoursIdle + m_QFuel(MeasureModel.EXISTING, OperatingMode.FULL) * m_Site.AnnualOpHoursFull) / BTU_PER_THERM)
            Results.dProposedTherms = Math.Round((m_QFuel(MeasureModel.PROPOSED, OperatingMode.IDLE) * m_Site.AnnualOpHoursIdle + m_QFuel(MeasureModel.PROPOSED, OperatingMode.FULL) * m_Site.AnnualOpHoursFull) / BTU_PER_THERM)
            ' Full-load hours are the site's hours for both cases; the measure does not change run
            ' time.
            Results.dBaselineHourFL = m_Site.AnnualOpHoursFull
            Results.dProposedHourFL = m_Site.AnnualOpHoursFull

            'Electric Savings
            index = MeasureModel.EXISTING
            ' For each model the idle and full powers are computed before the idle fan adjustment
            ' below, which needs the full-mode value.
            Do While index <= MeasureModel.PROPOSED
                ops = OperatingMode.IDLE
                Do While ops <= OperatingMode.FULL
                    m_CombustionBlowerBHP(index, ops) = CalcBlowerBHP(index, ops)
                    m_CombustionBlowerKW(index, ops) = m_CombustionBlowerBHP(index, ops) * KW_PER_BHP
                    m_OxidationFanBHP(index, ops) = CalcFanBHP(index, ops)
                    m_OxidationFanKW(index, ops) = m_OxidationFanBHP(index, ops) * KW_PER_BHP
                    ops += 1
                Loop
                ' Adds 5% of full-mode fan kW to idle fan kW; this must follow the inner loop,
                ' otherwise the full value would still be 0.
                m_OxidationFanKW(index, OperatingMode.IDLE) = m_OxidationFanKW(index, OperatingMode.IDLE) + m_OxidationFanKW(index, OperatingMode.FULL) * VSD_INEFFICIENCY
                index += 1
            Loop
            'Assumes the larger of the two is the demand
            Results.dBaselineKW = Math.Round(Math.Max(m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.IDLE), _
                                                m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.FULL)), 1)
            ' Annual kWh weighs each mode's blower plus fan kW by its hours; e.g. 6.21 kW for 2000
            ' full hours with no idle → 12,420 kWh.
            Results.dBaselineKWH = Math.Round((m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.IDLE)) * m_Site.AnnualOpHoursIdle + _
                                    (m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.FULL)) * m_Site.AnnualOpHoursFull)
            ' Proposed demand and energy use the same max-of-modes and hour weighting as the
            ' baseline, so the two can be compared directly.
            Results.dProposedKW = Math.Round(Math.Max(m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.IDLE), _
                                                m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.FULL)), 1)
            Results.dProposedKWH = Math.Round((m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.IDLE)) * m_Site.AnnualOpHoursIdle + _
                                    (m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.FULL)) * m_Site.AnnualOpHoursFull)

        Else
            'Heat Exchanger
            Dim ops As OperatingMode
            Dim index As MeasureModel

            ' Must run before CalcDeltaT, which reads m_SystemEfficiency.
            m_SystemEfficiency = CalcExistingSystemEff()

            'Calculations
            ops = OperatingMode.IDLE
            Do While ops <= OperatingMode.FULL
                m_SCFM(ops) = CalcAirFlow(MeasureModel.EXISTING, ops, False)
                m_ACFM(ops) = CalcAirFlow(MeasureModel.EXISTING, ops, True)
                ops += 1
            Loop
            'Energy Savings
            index = MeasureModel.EXISTING
            Do While index <= MeasureModel.PROPOSED
                m_DeltaT(index, OperatingMode.IDLE) = CalcDeltaT(index, OperatingMode.IDLE)
                m_DeltaT(index, OperatingMode.FULL) = CalcDeltaT(index, OperatingMode.FULL)
                ' Only ΔT and fuel are computed here; the waste-gas, loss and VOC arrays keep
                ' whatever earlier runs left in them.
                m_QFuel(index, OperatingMode.IDLE) = CalcQFuel(index, OperatingMode.IDLE)
                m_QFuel(index, OperatingMode.FULL) = CalcQFuel(index, OperatingMode.FULL)
                index += 1
            Loop
            Results.dBaselineTherms = Math.Round((m_QFuel(MeasureModel.EXISTING, OperatingMode.IDLE) * m_Site.AnnualOpHoursIdle + m_QFuel(MeasureModel.EXISTING, OperatingMode.FULL) * m_Site.AnnualOpHoursFull) / BTU_PER_THERM)
            Results.dProposedTherms = Math.Round((m_QFuel(MeasureModel.PROPOSED, OperatingMode.IDLE) * m_Site.AnnualOpHoursIdle + m_QFuel(MeasureModel.PROPOSED, OperatingMode.FULL) * m_Site.AnnualOpHoursFull) / BTU_PER_THERM)
            Results.dBaselineHourFL = m_Site.AnnualOpHoursFull
            Results.dProposedHourFL = m_Site.AnnualOpHoursFull

            'Electric Savings
            index = MeasureModel.EXISTING
            Do While index <= MeasureModel.PROPOSED
                ops = OperatingMode.IDLE
                Do While ops <= OperatingMode.FULL
                    m_CombustionBlowerBHP(index, ops) = CalcBlowerBHP(index, ops)
                    m_CombustionBlowerKW(index, ops) = m_CombustionBlowerBHP(index, ops) * KW_PER_BHP
                    m_OxidationFanBHP(index, ops) = CalcFanBHP(index, ops)
                    m_OxidationFanKW(index, ops) = m_OxidationFanBHP(index, ops) * KW_PER_BHP
                    ops += 1
                Loop
                ' Same idle fan adjustment as the replacement branch; the blower kW is 0 here
                ' because CalcBlowerBHP returns 0 for this type.
                m_OxidationFanKW(index, OperatingMode.IDLE) = m_OxidationFanKW(index, OperatingMode.IDLE) + m_OxidationFanKW(index, OperatingMode.FULL) * VSD_INEFFICIENCY
                index += 1
            Loop
            'Assumes the larger of the two is the demand
            Results.dBaselineKW = Math.Round(Math.Max(m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.IDLE), _
                                                m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.FULL)), 1)
            Results.dBaselineKWH = Math.Round((m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.IDLE)) * m_Site.AnnualOpHoursIdle + _
                                    (m_CombustionBlowerKW(MeasureModel.EXISTING, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.EXISTING, OperatingMode.FULL)) * m_Site.AnnualOpHoursFull)
            Results.dProposedKW = Math.Round(Math.Max(m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.IDLE), _
                                                m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.FULL)), 1)
            Results.dProposedKWH = Math.Round((m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.IDLE) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.IDLE)) * m_Site.AnnualOpHoursIdle + _
                                    (m_CombustionBlowerKW(MeasureModel.PROPOSED, OperatingMode.FULL) + m_OxidationFanKW(MeasureModel.PROPOSED, OperatingMode.FULL)) * m_Site.AnnualOpHoursFull)

        End If
    End Sub

    ''' <summary>
    ''' Builds a table of the heat terms from the last CalcSavings run, one row per quantity and
    ''' mode, with existing and proposed columns.
    ''' </summary>
    Public Function GetDetailedResults() As System.Data.DataTable

        Dim tblResults As New System.Data.DataTable
        tblResults.Columns.Add("Type", GetType(String))
        tblResults.Columns.Add("Existing", GetType(Double))
        tblResults.Columns.Add("Proposed", GetType(Double))
        Dim sOps As String
        ' Rows come out in order: four idle rows, then four "VOC Destruction" (full-load) rows.
        For index As Integer = 0 To OperatingMode.FULL
            If (index = 0) Then
                sOps = "Idle"
            Else
                sOps = "VOC Destruction"
            End If
            ' After a heat-exchanger run only the Auxiliary Heat rows hold values from that run.
            tblResults.Rows.Add("Heat Required - " + sOps + " (BTU/hr)", m_QWasteGas(MeasureModel.EXISTING, index), m_QWasteGas(MeasureModel.PROPOSED, index))
            tblResults.Rows.Add("Heat Loss - " + sOps + " (BTU/hr)", m_QRadiativeLoss(MeasureModel.EXISTING, index), m_QRadiativeLoss(MeasureModel.PROPOSED, index))
            tblResults.Rows.Add("Heat Released - " + sOps + " (BTU/hr)", m_QVOC(MeasureModel.EXISTING, index), m_QVOC(MeasureModel.PROPOSED, index))
            tblResults.Rows.Add("Auxiliary Heat - " + sOps + " (BTU/hr)", m_QFuel(MeasureModel.EXISTING, index), m_QFuel(MeasureModel.PROPOSED, index))
        Next index

        ' The caller gets a new table on each call; it is not kept by the measure.
        Return tblResults

    End Function
#End Region

End Class
