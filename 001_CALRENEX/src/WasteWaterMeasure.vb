' Computes baseline and proposed kW and kWh totals for a wastewater measure made of up to four
' optional groups, AD, AC, BE and PE, each enabled by its Checked flag. LoadFromDatabase and
' SaveToDatabase move one WasteWaterMeasure row to and from a WasteWaterInfo, with "E" columns in
' element 1 and "P" columns in element 2. CalcSavings loads that row into m_CurInfo, clears the
' totals, runs each enabled group with iExisting at 1 and then at 2, and writes the rounded totals
' into Results. The two passes share state, because AC reads energy that AD and AC stored during
' pass 1.
Option Strict Off
Option Explicit On

Imports CALRENEX.GlobalVars
Imports ADODB
Imports System.Math

''' <summary>
''' The class is serializable as a whole, but Results is marked NonSerialized, so a deserialized
''' copy does not carry its last results.
''' </summary>
<Serializable()> Public Class WasteWaterMeasure

    ''' <summary>
    ''' Inputs for all four groups. Each array uses element 1 for the values loaded from "E" columns
    ''' (iBaseID) and element 2 for those from "P" columns (iPropID). Element 0 is never read or
    ''' written.
    ''' </summary>
    Public Structure WasteWaterInfo
        Public ADChecked As Boolean
        ''' <summary>
        ''' VBFixedArray does not allocate these arrays, so they stay Nothing until Initialize runs,
        ''' and any indexing before then throws.
        ''' </summary>
        <VBFixedArray(2)> Public ADAerationType() As Short
        <VBFixedArray(2)> Public ADInfluentBOD() As Double
        <VBFixedArray(2)> Public ADEffluentBOD() As Double
        <VBFixedArray(2)> Public ADInfluentTKN() As Double
        <VBFixedArray(2)> Public ADCapacity() As Double
        <VBFixedArray(2)> Public ADFlowrate() As Double

        Public ACChecked As Boolean
        <VBFixedArray(2)> Public ACAerationType() As Short
        <VBFixedArray(2)> Public ACFanType() As Short
        <VBFixedArray(2)> Public ACOxygenLevel() As Double
        <VBFixedArray(2)> Public ACFlowrate() As Double
        <VBFixedArray(2)> Public ACDescription() As String
        <VBFixedArray(2)> Public ACInfluentBOD() As Double
        <VBFixedArray(2)> Public ACEffluentBOD() As Double
        <VBFixedArray(2)> Public ACInfluentTKN() As Double
        <VBFixedArray(2)> Public ACCapacity() As Double

        Public BEChecked As Boolean
        Public BEDescription As String
        <VBFixedArray(2)> Public BEFlowrate() As Double
        <VBFixedArray(2)> Public BETemperature() As Double
        <VBFixedArray(2)> Public BEBlowerEffcy() As Double
        <VBFixedArray(2)> Public BEMotorEffcy() As Double
        <VBFixedArray(2)> Public BEInletPressure() As Double
        <VBFixedArray(2)> Public BEOutletPressure() As Double
        <VBFixedArray(2)> Public BEAnnualHours() As Double
        <VBFixedArray(2)> Public BECapacity() As Double

        Public PEChecked As Boolean
        Public PEDescription As String
        <VBFixedArray(2)> Public PEFlowrate() As Double
        <VBFixedArray(2)> Public PESystemHeadFT() As Double
        <VBFixedArray(2)> Public PEFluidGravity() As Double
        <VBFixedArray(2)> Public PEPumpEffcy() As Double
        <VBFixedArray(2)> Public PEMotorEffcy() As Double
        <VBFixedArray(2)> Public PEAnnualHours() As Double
        <VBFixedArray(2)> Public PECapacity() As Double

        ''' <summary>
        ''' ReDim replaces every array with a new zero-filled one (Nothing for ACDescription),
        ''' discarding earlier values. The Checked flags, BEDescription and PEDescription are left
        ''' as they were.
        ''' </summary>
        Public Sub Initialize()
            ReDim ADAerationType(2)
            ReDim ADInfluentBOD(2)
            ReDim ADEffluentBOD(2)
            ReDim ADInfluentTKN(2)
            ReDim ADCapacity(2)
            ReDim ADFlowrate(2)

            ReDim ACAerationType(2)
            ReDim ACFanType(2)
            ReDim ACOxygenLevel(2)
            ReDim ACFlowrate(2)
            ReDim ACDescription(2)
            ReDim ACInfluentBOD(2)
            ReDim ACEffluentBOD(2)
            ReDim ACInfluentTKN(2)
            ReDim ACCapacity(2)

            ReDim BEFlowrate(2)
            ReDim BETemperature(2)
            ReDim BEBlowerEffcy(2)
            ReDim BEMotorEffcy(2)
            ReDim BEInletPressure(2)
            ReDim BEOutletPressure(2)
            ReDim BECapacity(2)
            ReDim BEAnnualHours(2)

            ReDim PEFlowrate(2)
            ReDim PESystemHeadFT(2)
            ReDim PEFluidGravity(2)
            ReDim PEPumpEffcy(2)
            ReDim PEMotorEffcy(2)
            ReDim PECapacity(2)
            ReDim PEAnnualHours(2)
        End Sub

    End Structure

    ''' <summary>
    ''' Filled by CalcSavings and then read by every Calc*Savings method, so those methods only give
    ''' meaningful results when called through CalcSavings.
    ''' </summary>
    Dim m_CurInfo As WasteWaterMeasure.WasteWaterInfo
    Private m_DemandExceeded As Boolean = False
    ''' <summary>
    ''' The calculations only ever set this to True, and nothing in this class clears it. A True
    ''' value therefore persists across CalcSavings calls until the caller resets it.
    ''' </summary>
    Public Property DemandExceeded() As Boolean
        Get
            DemandExceeded = m_DemandExceeded
        End Get
        Set(ByVal Value As Boolean)
            m_DemandExceeded = Value
        End Set
    End Property

    ''' <summary>
    ''' Pass index shared by the Calc*Savings methods: 1 adds to the baseline totals and 2 adds to
    ''' the proposed totals. Some methods also use it to pick array elements.
    ''' </summary>
    Private iExisting As Short
    ''' <summary>
    ''' Running totals rebuilt on every CalcSavings call and only read after both passes finish.
    ''' </summary>
    Private BasekW As Double = 0
    Private BasekWh As Double = 0
    Private PropkW As Double = 0
    Private PropkWh As Double = 0
    Private Const iBaseID As Short = 1
    Private Const iPropID As Short = 2
    Private Const CONVERT_HR_TO_YR As Double = 8760 ' hours in a year

    ''' <summary>
    ''' Baseline energy kept from pass 1. ADBasekWh is read by CalcACSavings on pass 1, and
    ''' ACBasekWh is scaled by CalcACSavings on pass 2, so these must be set before those reads.
    ''' </summary>
    Private ACBasekWh As Double = 0
    Private ADBasekWh As Double = 0

    <NonSerialized()> Public Results As CalcResults.CALC_RESULTS

    ''' <summary>
    ''' MeasureData is ByRef, so the caller's structure is filled in place.
    ''' </summary>
    Public Sub LoadFromDatabase(ByVal iMeasID As Short, ByRef MeasureData As WasteWaterMeasure.WasteWaterInfo)
        Dim m_rs As Recordset
        Dim sSQL As String

        ' Initializing first means that a missing row leaves zero-filled arrays rather than
        ' Nothing.
        MeasureData.Initialize()

        m_rs = New Recordset
        sSQL = "SELECT * FROM WasteWaterMeasure WHERE ID=" & iMeasID
        m_rs.Open(sSQL, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' When no row matches, MeasureData keeps the zeroed arrays and whatever Checked flags and
        ' descriptions it already held.
        If m_rs.EOF Then
            'should never happen   
        Else
            ' Every matching row is copied into the same structure, so if several rows share the
            ' ID, the last one read wins.
            Do While Not m_rs.EOF
                With MeasureData
                    .ADChecked = m_rs.Fields("ADChecked").Value
                    .ACChecked = m_rs.Fields("ACChecked").Value
                    .BEChecked = m_rs.Fields("BEChecked").Value
                    .PEChecked = m_rs.Fields("PEChecked").Value

                    .ADAerationType(1) = SafeCInt(m_rs.Fields("ADAerationTypeE").Value)
                    .ADInfluentBOD(1) = SafeCDbl(m_rs.Fields("ADInfluentBODE").Value)
                    .ADEffluentBOD(1) = SafeCDbl(m_rs.Fields("ADEffluentBODE").Value)
                    .ADInfluentTKN(1) = SafeCDbl(m_rs.Fields("ADInfluentTKNE").Value)
                    .ADCapacity(1) = SafeCDbl(m_rs.Fields("ADCapacity").Value)
                    .ADFlowrate(1) = SafeCDbl(m_rs.Fields("ADFlowrateE").Value)

                    .ACAerationType(1) = SafeCInt(m_rs.Fields("ACAerationTypeE").Value)
                    .ACFanType(1) = SafeCInt(m_rs.Fields("ACFanTypeE").Value)
                    .ACOxygenLevel(1) = SafeCDbl(m_rs.Fields("ACOxygenLevelE").Value)
                    .ACFlowrate(1) = SafeCDbl(m_rs.Fields("ACFlowrateE").Value)
                    .ACDescription(1) = SafeCStr(m_rs.Fields("ACDescriptionE").Value)
                    .ACInfluentBOD(1) = SafeCDbl(m_rs.Fields("ACInfluentBODE").Value)
                    .ACEffluentBOD(1) = SafeCDbl(m_rs.Fields("ACEffluentBODE").Value)
                    .ACInfluentTKN(1) = SafeCDbl(m_rs.Fields("ACInfluentTKN").Value)
                    .ACCapacity(1) = SafeCDbl(m_rs.Fields("ACCapacity").Value)

                    .BETemperature(1) = SafeCDbl(m_rs.Fields("BETemperatureE").Value)
                    .BEBlowerEffcy(1) = SafeCDbl(m_rs.Fields("BEBlowerEffcyE").Value)
                    .BEMotorEffcy(1) = SafeCDbl(m_rs.Fields("BEMotorEffcyE").Value)
                    .BEInletPressure(1) = SafeCDbl(m_rs.Fields("BEInletPressureE").Value)
                    .BEOutletPressure(1) = SafeCDbl(m_rs.Fields("BEOutletPressureE").Value)
                    .BEFlowrate(1) = SafeCDbl(m_rs.Fields("BEFlowrateE").Value)
                    .BEAnnualHours(1) = SafeCDbl(m_rs.Fields("BEAnnualHours").Value)
                    .BECapacity(1) = SafeCDbl(m_rs.Fields("BECapacity").Value)

                    .PESystemHeadFT(1) = SafeCDbl(m_rs.Fields("PESystemHeadFTE").Value)
                    .PEFluidGravity(1) = SafeCDbl(m_rs.Fields("PEFluidGravityE").Value)
                    .PEPumpEffcy(1) = SafeCDbl(m_rs.Fields("PEPumpEffcyE").Value)
                    .PEMotorEffcy(1) = SafeCDbl(m_rs.Fields("PEMotorEffcyE").Value)
                    .PEFlowrate(1) = SafeCDbl(m_rs.Fields("PEFlowrateE").Value)
                    .PEAnnualHours(1) = SafeCDbl(m_rs.Fields("PEAnnualHours").Value)
                    .PECapacity(1) = SafeCDbl(m_rs.Fields("PECapacity").Value)

                    ' Only columns with a "P" variant fill element 2. AC flow, BOD, TKN and
                    ' capacity, and the BE and PE annual hours and capacity, have no "P" column,
                    ' so element 2 stays 0 for them, and the calculations read those values from
                    ' element 1.
                    .ADAerationType(2) = SafeCInt(m_rs.Fields("ADAerationTypeP").Value)
                    .ADInfluentBOD(2) = SafeCDbl(m_rs.Fields("ADInfluentBODP").Value)
                    .ADEffluentBOD(2) = SafeCDbl(m_rs.Fields("ADEffluentBODP").Value)
                    .ADInfluentTKN(2) = SafeCDbl(m_rs.Fields("ADInfluentTKNP").Value)
                    .ADCapacity(2) = SafeCDbl(m_rs.Fields("ADCapacityP").Value)
                    .ADFlowrate(2) = SafeCDbl(m_rs.Fields("ADFlowrateP").Value)

                    .ACAerationType(2) = SafeCInt(m_rs.Fields("ACAerationTypeP").Value)
                    .ACFanType(2) = SafeCInt(m_rs.Fields("ACFanTypeP").Value)
                    .ACOxygenLevel(2) = SafeCDbl(m_rs.Fields("ACOxygenLevelP").Value)
                    .ACDescription(2) = SafeCStr(m_rs.Fields("ACDescriptionP").Value)

                    .BETemperature(2) = SafeCDbl(m_rs.Fields("BETemperatureP").Value)
                    .BEBlowerEffcy(2) = SafeCDbl(m_rs.Fields("BEBlowerEffcyP").Value)
                    .BEMotorEffcy(2) = SafeCDbl(m_rs.Fields("BEMotorEffcyP").Value)
                    .BEInletPressure(2) = SafeCDbl(m_rs.Fields("BEInletPressureP").Value)
                    .BEOutletPressure(2) = SafeCDbl(m_rs.Fields("BEOutletPressureP").Value)
                    .BEFlowrate(2) = SafeCDbl(m_rs.Fields("BEFlowrateP").Value)
                    ' BEDescription and PEDescription are single strings, not per-element values
                    ' like ACDescription.
                    .BEDescription = SafeCStr(m_rs.Fields("BEDescription").Value)

                    .PESystemHeadFT(2) = SafeCDbl(m_rs.Fields("PESystemHeadFTP").Value)
                    .PEFluidGravity(2) = SafeCDbl(m_rs.Fields("PEFluidGravityP").Value)
                    .PEPumpEffcy(2) = SafeCDbl(m_rs.Fields("PEPumpEffcyP").Value)
                    .PEMotorEffcy(2) = SafeCDbl(m_rs.Fields("PEMotorEffcyP").Value)
                    .PEFlowrate(2) = SafeCDbl(m_rs.Fields("PEFlowrateP").Value)
                    .PEDescription = SafeCStr(m_rs.Fields("PEDescription").Value)
                End With

                m_rs.MoveNext()
            Loop
        End If
        m_rs.Close()
    End Sub

    ''' <summary>
    ''' Writes the same columns that LoadFromDatabase reads, so a save followed by a load
    ''' round-trips every value that LoadFromDatabase fills.
    ''' </summary>
    Public Sub SaveToDatabase(ByVal iMeasID As Short, ByRef MeasureData As WasteWaterMeasure.WasteWaterInfo)
        Dim m_rs As Recordset
        Dim sSQL As String

        m_rs = New Recordset
        sSQL = "SELECT * FROM WasteWaterMeasure WHERE ID=" & iMeasID
        m_rs.Open(sSQL, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        ' When there is no row for this ID, a new one is created with that ID. Otherwise the
        ' existing row is edited in place.
        If m_rs.EOF Then
            m_rs.AddNew()
            m_rs.Fields("ID").Value = iMeasID
        End If
            ' Each group either writes all of its inputs or, when unchecked, writes zeros and
            ' empty strings over them. A disabled group's earlier inputs are therefore not kept in
            ' the table.
            With MeasureData
                If .ADChecked Then
                    m_rs.Fields("ADChecked").Value = .ADChecked
                    m_rs.Fields("ADAerationTypeE").Value = .ADAerationType(1)
                    m_rs.Fields("ADInfluentBODE").Value = .ADInfluentBOD(1)
                    m_rs.Fields("ADEffluentBODE").Value = .ADEffluentBOD(1)
                    m_rs.Fields("ADInfluentTKNE").Value = .ADInfluentTKN(1)
                    m_rs.Fields("ADCapacity").Value = .ADCapacity(1)
                    m_rs.Fields("ADFlowrateE").Value = .ADFlowrate(1)

                    m_rs.Fields("ADAerationTypeP").Value = .ADAerationType(2)
                    m_rs.Fields("ADInfluentBODP").Value = .ADInfluentBOD(2)
                    m_rs.Fields("ADEffluentBODP").Value = .ADEffluentBOD(2)
                    m_rs.Fields("ADInfluentTKNP").Value = .ADInfluentTKN(2)
                    m_rs.Fields("ADCapacityP").Value = .ADCapacity(2)
                    m_rs.Fields("ADFlowrateP").Value = .ADFlowrate(2)
                Else
                    m_rs.Fields("ADChecked").Value = .ADChecked
                    m_rs.Fields("ADAerationTypeE").Value = 0
                    m_rs.Fields("ADInfluentBODE").Value = 0
                    m_rs.Fields("ADEffluentBODE").Value = 0
                    m_rs.Fields("ADInfluentTKNE").Value = 0
                    m_rs.Fields("ADCapacity").Value = 0
                    m_rs.Fields("ADFlowrateE").Value = 0

                    m_rs.Fields("ADAerationTypeP").Value = 0
                    m_rs.Fields("ADInfluentBODP").Value = 0
                    m_rs.Fields("ADEffluentBODP").Value = 0
                    m_rs.Fields("ADInfluentTKNP").Value = 0
                    m_rs.Fields("ADCapacityP").Value = 0
                    m_rs.Fields("ADFlowrateP").Value = 0
                End If

                If .ACChecked Then
                    m_rs.Fields("ACChecked").Value = .ACChecked
                    m_rs.Fields("ACAerationTypeE").Value = .ACAerationType(1)
                    m_rs.Fields("ACFanTypeE").Value = .ACFanType(1)
                    m_rs.Fields("ACOxygenLevelE").Value = .ACOxygenLevel(1)
                    m_rs.Fields("ACFlowrateE").Value = .ACFlowrate(1)
                    m_rs.Fields("ACDescriptionE").Value = .ACDescription(1)
                    m_rs.Fields("ACInfluentBODE").Value = .ACInfluentBOD(1)
                    m_rs.Fields("ACEffluentBODE").Value = .ACEffluentBOD(1)
                    m_rs.Fields("ACInfluentTKN").Value = .ACInfluentTKN(1)
                    m_rs.Fields("ACCapacity").Value = .ACCapacity(1)

                    m_rs.Fields("ACAerationTypeP").Value = .ACAerationType(2)
                    m_rs.Fields("ACFanTypeP").Value = .ACFanType(2)
                    m_rs.Fields("ACOxygenLevelP").Value = .ACOxygenLevel(2)
                    m_rs.Fields("ACDescriptionP").Value = .ACDescription(2)
                Else
                    m_rs.Fields("ACChecked").Value = .ACChecked
                    m_rs.Fields("ACAerationTypeE").Value = 0
                    m_rs.Fields("ACFanTypeE").Value = 0
                    m_rs.Fields("ACOxygenLevelE").Value = 0
                    m_rs.Fields("ACFlowrateE").Value = 0
                    m_rs.Fields("ACDescriptionE").Value = ""
                    m_rs.Fields("ACInfluentBODE").Value = 0
                    m_rs.Fields("ACEffluentBODE").Value = 0
                    m_rs.Fields("ACInfluentTKN").Value = 0
                    m_rs.Fields("ACCapacity").Value = 0

                    m_rs.Fields("ACAerationTypeP").Value = 0
                    m_rs.Fields("ACFanTypeP").Value = 0
                    m_rs.Fields("ACOxygenLevelP").Value = 0
                    m_rs.Fields("ACDescriptionP").Value = ""
                End If

                If .BEChecked Then
                    m_rs.Fields("BEChecked").Value = .BEChecked
                    m_rs.Fields("BETemperatureE").Value = .BETemperature(1)
                    m_rs.Fields("BEBlowerEffcyE").Value = .BEBlowerEffcy(1)
                    m_rs.Fields("BEMotorEffcyE").Value = .BEMotorEffcy(1)
                    m_rs.Fields("BEInletPressureE").Value = .BEInletPressure(1)
                    m_rs.Fields("BEOutletPressureE").Value = .BEOutletPressure(1)
                    m_rs.Fields("BEFlowrateE").Value = .BEFlowrate(1)
                    m_rs.Fields("BEAnnualHours").Value = .BEAnnualHours(1)
                    m_rs.Fields("BECapacity").Value = .BECapacity(1)

                    m_rs.Fields("BETemperatureP").Value = .BETemperature(2)
                    m_rs.Fields("BEBlowerEffcyP").Value = .BEBlowerEffcy(2)
                    m_rs.Fields("BEMotorEffcyP").Value = .BEMotorEffcy(2)
                    m_rs.Fields("BEInletPressureP").Value = .BEInletPressure(2)
                    m_rs.Fields("BEOutletPressureP").Value = .BEOutletPressure(2)
                    m_rs.Fields("BEFlowrateP").Value = .BEFlowrate(2)
                    m_rs.Fields("BEDescription").Value = .BEDescription
                Else
                    m_rs.Fields("BEChecked").Value = .BEChecked
                    m_rs.Fields("BETemperatureE").Value = 0
                    m_rs.Fields("BEBlowerEffcyE").Value = 0
                    m_rs.Fields("BEMotorEffcyE").Value = 0
                    m_rs.Fields("BEInletPressureE").Value = 0
                    m_rs.Fields("BEOutletPressureE").Value = 0
                    m_rs.Fields("BEFlowrateE").Value = 0
                    m_rs.Fields("BEAnnualHours").Value = 0
                    m_rs.Fields("BECapacity").Value = 0

                    m_rs.Fields("BETemperatureP").Value = 0
                    m_rs.Fields("BEBlowerEffcyP").Value = 0
                    m_rs.Fields("BEMotorEffcyP").Value = 0
                    m_rs.Fields("BEInletPressureP").Value = 0
                    m_rs.Fields("BEOutletPressureP").Value = 0
                    m_rs.Fields("BEFlowrateP").Value = 0
                    m_rs.Fields("BEDescription").Value = ""
                End If

                If .PEChecked Then
                    m_rs.Fields("PEChecked").Value = .PEChecked
                    m_rs.Fields("PESystemHeadFTE").Value = .PESystemHeadFT(1)
                    m_rs.Fields("PEFluidGravityE").Value = .PEFluidGravity(1)
                    m_rs.Fields("PEPumpEffcyE").Value = .PEPumpEffcy(1)
                    m_rs.Fields("PEMotorEffcyE").Value = .PEMotorEffcy(1)
                    m_rs.Fields("PEFlowrateE").Value = .PEFlowrate(1)
                    m_rs.Fields("PEAnnualHours").Value = .PEAnnualHours(1)
                    m_rs.Fields("PECapacity").Value = .PECapacity(1)

                    m_rs.Fields("PESystemHeadFTP").Value = .PESystemHeadFT(2)
                    m_rs.Fields("PEFluidGravityP").Value = .PEFluidGravity(2)
                    m_rs.Fields("PEPumpEffcyP").Value = .PEPumpEffcy(2)
                    m_rs.Fields("PEMotorEffcyP").Value = .PEMotorEffcy(2)
                    m_rs.Fields("PEFlowrateP").Value = .PEFlowrate(2)
                    m_rs.Fields("PEDescription").Value = .PEDescription
                Else
                    m_rs.Fields("PEChecked").Value = .PEChecked
                    m_rs.Fields("PESystemHeadFTE").Value = 0
                    m_rs.Fields("PEFluidGravityE").Value = 0
                    m_rs.Fields("PEPumpEffcyE").Value = 0
                    m_rs.Fields("PEMotorEffcyE").Value = 0
                    m_rs.Fields("PEFlowrateE").Value = 0
                    m_rs.Fields("PEAnnualHours").Value = 0
                    m_rs.Fields("PECapacity").Value = 0

                    m_rs.Fields("PESystemHeadFTP").Value = 0
                    m_rs.Fields("PEFluidGravityP").Value = 0
                    m_rs.Fields("PEPumpEffcyP").Value = 0
                    m_rs.Fields("PEMotorEffcyP").Value = 0
                    m_rs.Fields("PEFlowrateP").Value = 0
                    m_rs.Fields("PEDescription").Value = ""
                End If
            End With
        ' Commits either the new row from AddNew or the edits to the existing row.
        m_rs.Update()
        m_rs.Close()
    End Sub

    ''' <summary>
    ''' Group order within a pass matters. AC assigns, rather than adds, BasekWh and PropkWh, and it
    ''' runs after AD and before BE and PE, so BE and PE energy is added on top of AC's assignment.
    ''' </summary>
    Public Sub CalcSavings(ByVal iMeasID As Short)
        Dim iInstallType As InstallType

        m_CurInfo.Initialize()
        LoadFromDatabase(iMeasID, m_CurInfo)
        ' The install type is used only by CalcADSavings, to choose which element of the AD inputs
        ' to read.
        iInstallType = DatabaseFuncs.LookupMeasureInstallType(iMeasID)

        ' The totals are reset on each call, but DemandExceeded is not.
        BasekW = 0
        BasekWh = 0
        PropkW = 0
        PropkWh = 0

        For iExisting = 1 To 2
            If m_CurInfo.ADChecked Then
                CalcADSavings(iInstallType)
            End If
            If m_CurInfo.ACChecked Then
                CalcACSavings()
            End If

            If m_CurInfo.BEChecked Then
                CalcBESavings()
            End If

            If m_CurInfo.PEChecked Then
                CalcPESavings()
            End If
        Next iExisting

        ' Therm fields and the baseline hour modifier are always reported as 0 by this
        ' calculation.
        Results.dBaselineTherms = 0
        Results.dProposedTherms = 0
        Results.dBaselineHourMod = 0
        ' Round with no digits argument uses banker's rounding, and Max turns negative totals into
        ' 0. For example, BasekW 26.849 becomes 26.8, and PropkWh -12.4 becomes 0.
        Results.dBaselineKW = Max(0, Round(BasekW, 1))
        Results.dBaselineKWH = Max(0, Round(BasekWh))
        Results.dProposedKW = Max(0, Round(PropkW, 1))
        Results.dProposedKWH = Max(0, Round(PropkWh))
    End Sub

    ''' <summary>
    ''' On each pass, computes annual energy from the AD inputs, then adds that energy and its value
    ''' divided by 8760 to the baseline or proposed totals.
    ''' </summary>
    Private Sub CalcADSavings(ByVal iInstallType As GlobalVars.InstallType)
        Dim CapDBHP As Double
        Dim Flow As Double
        Dim InfluentBOD As Double
        Dim EffluentBOD As Double
        Dim InfluentTKN As Double
        Dim OTRf As Double
        Dim KWx As Double = 0

        ' The aerator type follows the pass (element 1 on pass 1, element 2 on pass 2), so the two
        ' passes differ only through this looked-up OTRf.
        OTRf = DatabaseFuncs.LookupFloatField("OTRf", "WasteWaterAeratorDef", "ID=" & m_CurInfo.ADAerationType(iExisting), 0, Nothing)
        ' For RETROFIT, element 1 is read on both passes; for any other install type, element 2 is
        ' read on both passes. The BOD, TKN, flow and capacity inputs are therefore the same in
        ' both passes.
        InfluentBOD = m_CurInfo.ADInfluentBOD(CInt(IIf(iInstallType = InstallType.RETROFIT, iBaseID, iPropID)))
        EffluentBOD = m_CurInfo.ADEffluentBOD(CInt(IIf(iInstallType = InstallType.RETROFIT, iBaseID, iPropID)))
        InfluentTKN = m_CurInfo.ADInfluentTKN(CInt(IIf(iInstallType = InstallType.RETROFIT, iBaseID, iPropID)))
        Flow = m_CurInfo.ADFlowrate(CInt(IIf(iInstallType = InstallType.RETROFIT, iBaseID, iPropID)))
        CapDBHP = m_CurInfo.ADCapacity(CInt(IIf(iInstallType = InstallType.RETROFIT, iBaseID, iPropID))) * 0.746

        ' Example: Flow 1, InfluentBOD 200, EffluentBOD 20, TKN 30 and OTRf 2 give
        ' 3.785*1*180*1.1*365/2 = 136770.98 plus 3.785*1*30*4.75*365/2 = 98433.66, for 235204.63
        ' kWh, which is about 26.85 kW after dividing by 8760.
        KWx = ((3.785 * Flow * (InfluentBOD - EffluentBOD) * 1.1 * 365 / OTRf) + (3.785 * Flow * InfluentTKN * 4.75 * 365 / OTRf))

        ' When OTRf is 0 and both numerators are 0, the division gives NaN, which is counted here
        ' as 0.
        If System.Double.IsNaN(KWx) Then KWx = 0
        ' Storing ADBasekWh lets CalcACSavings, which runs next, use it as the baseline energy
        ' when AD is also enabled.
        If iExisting = 1 Then
            ADBasekWh = KWx
            ' Demand here is annual energy divided by 8760, compared with ADCapacity times 0.746.
            ' The check is made only on pass 1.
            If ADBasekWh / CONVERT_HR_TO_YR > CapDBHP Then
                Me.DemandExceeded = True
            End If
            BasekW = BasekW + ADBasekWh / CONVERT_HR_TO_YR
            BasekWh = BasekWh + ADBasekWh
        ElseIf iExisting = 2 Then
            PropkW = PropkW + (KWx / CONVERT_HR_TO_YR)
            PropkWh = PropkWh + KWx
        End If
    End Sub

    ''' <summary>
    ''' On pass 1, computes AC baseline energy with the same formula as AD. On pass 2, scales that
    ''' baseline by how fan efficiency changes over 24 hourly profile rows.
    ''' </summary>
    Private Sub CalcACSavings()
        Dim Flow As Double
        Dim InfluentBOD As Double
        Dim EffluentBOD As Double
        Dim InfluentTKN As Double
        Dim CapDBHP As Double
        Dim tempKWh As Double = 0
        Dim CalOxygen As Double
        Dim Oxygen As Double
        Dim OTRf As Double
        Dim dEfficiencyA0 As Double
        Dim dEfficiencyA1 As Double
        Dim dEfficiencyA2 As Double
        Dim dEfficiencyK As Double
        Dim dEfficiencyB0 As Double
        Dim dEfficiencyB1 As Double
        Dim dEfficiencyB2 As Double
        Dim dEfficiencyKB As Double
        Dim dEffEff As Double
        Dim dEffHp As Double

        ' AC always reads element 1 for these inputs on both passes; only the oxygen level and fan
        ' type use element 2.
        InfluentBOD = m_CurInfo.ACInfluentBOD(iBaseID)
        EffluentBOD = m_CurInfo.ACEffluentBOD(iBaseID)
        InfluentTKN = m_CurInfo.ACInfluentTKN(iBaseID)
        CapDBHP = m_CurInfo.ACCapacity(iBaseID) * 0.746
        OTRf = DatabaseFuncs.LookupFloatField("OTRf", "WasteWaterAeratorDef", "ID=" & m_CurInfo.ACAerationType(iBaseID), 0, Nothing)
        Flow = m_CurInfo.ACFlowrate(iBaseID)

        If iExisting = 1 Then
            ACBasekWh = (3.785 * Flow * (InfluentBOD - EffluentBOD) * 1.1 * 365 / OTRf) + (3.785 * Flow * InfluentTKN * 4.75 * 365 / OTRf)
            ' The check runs before the NaN reset, but a NaN energy compares False, so it cannot
            ' set DemandExceeded.
            If ACBasekWh / CONVERT_HR_TO_YR > CapDBHP Then
                Me.DemandExceeded = True
            End If
            If System.Double.IsNaN(ACBasekWh) Then ACBasekWh = 0
            ' With AD enabled, AC adds no baseline kW and sets BasekWh to the AD energy, so AC's
            ' own energy is not counted twice. Without AD, BasekWh becomes the AC energy. Both are
            ' assignments and rely on BE and PE not having added anything yet in this pass.
            If m_CurInfo.ADChecked Then
                BasekW = BasekW + 0
                BasekWh = ADBasekWh
            Else
                BasekW = BasekW + (ACBasekWh / CONVERT_HR_TO_YR)
                BasekWh = ACBasekWh
            End If
        ElseIf iExisting = 2 Then
            ' Pass 2 depends on ACBasekWh having been set on pass 1 of the same CalcSavings call.
            Dim iHour As Short
            Dim rsFans As ADODB.Recordset
            Dim sFansSQL As String
            Dim dBaselineAvgEff As Double
            Dim dBaseO2Ref As Double
            Dim dInfO2def As Double
            Dim ProposedEfficiency As Double

            CalOxygen = m_CurInfo.ACOxygenLevel(iBaseID)
            Oxygen = m_CurInfo.ACOxygenLevel(iPropID)

            'get efficiency coefficients for the baseline fan from the fans database
            rsFans = New ADODB.Recordset
            ' If no fan row matches, the A coefficients stay 0, so the baseline fan's hourly sum
            ' adds nothing. The proposed-fan lookup below behaves the same way.
            sFansSQL = "SELECT * FROM WasteWaterFanType WHERE ID=" & m_CurInfo.ACFanType(iBaseID)
            rsFans.Open(sFansSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rsFans.EOF Then
                dEfficiencyA0 = rsFans.Fields("EffcyA").Value
                dEfficiencyA1 = rsFans.Fields("EffcyB").Value
                dEfficiencyA2 = rsFans.Fields("EffcyC").Value
                dEfficiencyK = rsFans.Fields("EffcyK").Value
            End If
            rsFans.Close()

            'get efficiency coefficients for the proposed fan from the fans database
            rsFans = New ADODB.Recordset
            sFansSQL = "SELECT * FROM WasteWaterFanType WHERE ID=" & m_CurInfo.ACFanType(iPropID)
            rsFans.Open(sFansSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rsFans.EOF Then
                dEfficiencyB0 = rsFans.Fields("EffcyA").Value
                dEfficiencyB1 = rsFans.Fields("EffcyB").Value
                dEfficiencyB2 = rsFans.Fields("EffcyC").Value
                dEfficiencyKB = rsFans.Fields("EffcyK").Value
            End If
            rsFans.Close()

            dEffEff = 0
            dEffHp = 0
            ' Reads WastewaterEfficiency rows with IDs 1 to 24, one per hour. A missing row yields
            ' the lookup's value passed as 0 for that hour.
            For iHour = 1 To 24
                dBaselineAvgEff = CalOxygen * DatabaseFuncs.LookupFloatField("AverageEfficiency", "WastewaterEfficiency", "ID=" & iHour, 0, Nothing)
                dBaseO2Ref = DatabaseFuncs.LookupFloatField("O2Ref", "WastewaterEfficiency", "ID=" & iHour, 0, Nothing)
                dInfO2def = dBaselineAvgEff - Oxygen
                ' The ratio uses the oxygen demand D = (InfluentBOD - EffluentBOD)*1.1 +
                ' InfluentTKN*4.57. For example, BOD 200/20 and TKN 30 give D = 198 + 137.1 =
                ' 335.1, which is then weighted by the hour's O2Ref in the numerator and by 1.2 in
                ' the denominator.
                ProposedEfficiency = ((((InfluentBOD - EffluentBOD) * 1.1) + (InfluentTKN * 4.57)) * dBaseO2Ref + dInfO2def) / ((((InfluentBOD - EffluentBOD) * 1.1) + (InfluentTKN * 4.57)) * 1.2 + dBaselineAvgEff)
                ' Each fan's efficiency is a quadratic in ProposedEfficiency (c0 + c1*x + c2*x²),
                ' multiplied by that fan's K coefficient and summed over the 24 hours.
                dEffEff += (dEfficiencyA0 + (dEfficiencyA1 * ProposedEfficiency) + (dEfficiencyA2 * Pow(ProposedEfficiency, 2))) * dEfficiencyK
                dEffHp += (dEfficiencyB0 + (dEfficiencyB1 * ProposedEfficiency) + (dEfficiencyB2 * Pow(ProposedEfficiency, 2))) * dEfficiencyKB
            Next iHour

            ' Dividing each sum by 24 gives hourly averages. For example, a baseline average of
            ' 0.8 and a proposed average of 0.6 give 1 - 0.2 = 0.8, so proposed energy is 80% of
            ' ACBasekWh. A proposed average above the baseline raises it.
            tempKWh = ACBasekWh * (1 - ((dEffEff / 24) - (dEffHp / 24)))
            If System.Double.IsNaN(tempKWh) Then tempKWh = 0
            ' The proposed kW added here is derived from the baseline energy ACBasekWh, not from
            ' tempKWh.
            If m_CurInfo.ADChecked Then
                PropkW = PropkW + 0
            Else
                PropkW = PropkW + (ACBasekWh / CONVERT_HR_TO_YR)
            End If
            ' This assignment replaces anything already in PropkWh for this pass, including the
            ' proposed energy AD added just before.
            PropkWh = tempKWh
        End If
    End Sub

    ''' <summary>
    ''' Computes a blower power value from flow, absolute temperature, efficiencies and the pressure
    ''' ratio. The result is added directly as kW, and times annual hours as kWh.
    ''' </summary>
    Private Sub CalcBESavings()
        Dim HPbhp As Double = 0 'Brake Horse Power
        Dim CapDBHP As Double
        Dim Flow As Double
        Dim Temperature As Double
        Dim BlowerEffcy As Double
        Dim MotorEffcy As Double
        Dim Inlet As Double
        Dim Outlet As Double
        Dim AnnualHour As Integer

        ' Flow, temperature, efficiencies and pressures follow the pass, while annual hours and
        ' capacity always come from element 1.
        Flow = m_CurInfo.BEFlowrate(iExisting)
        ' Adds 460 to the entered temperature before it is used in the formula.
        Temperature = 460 + m_CurInfo.BETemperature(iExisting)
        BlowerEffcy = m_CurInfo.BEBlowerEffcy(iExisting)
        MotorEffcy = m_CurInfo.BEMotorEffcy(iExisting)
        Inlet = m_CurInfo.BEInletPressure(iExisting)
        Outlet = m_CurInfo.BEOutletPressure(iExisting)
        ' CInt rounds the hours to the nearest whole number, with halves going to the even number,
        ' so 2500.5 becomes 2500.
        AnnualHour = CInt(m_CurInfo.BEAnnualHours(iBaseID))
        CapDBHP = m_CurInfo.BECapacity(iBaseID) * 0.746

        'Calculate Brake Horsepower (bhp) From Manual Measurement
        HPbhp = (0.746 * Flow * 53.3 * Temperature) / (550 * 0.283 * (BlowerEffcy / 100) * (MotorEffcy / 100)) * (Pow(Outlet / Inlet, 0.283) - 1)

        ' NaN arises, for example, when Inlet and Outlet are both 0, or when an efficiency is 0
        ' while Outlet equals Inlet. A zero efficiency with unequal pressures gives infinity
        ' instead, which this check does not catch.
        If System.Double.IsNaN(HPbhp) Then HPbhp = 0
        ' For BE, the capacity check is made only on the baseline pass.
        If iExisting = 1 Then
            If HPbhp > CapDBHP Then
                Me.DemandExceeded = True
            End If
            BasekW = BasekW + HPbhp
            BasekWh = BasekWh + HPbhp * AnnualHour
        ElseIf iExisting = 2 Then
            PropkW = PropkW + HPbhp
            PropkWh = PropkWh + HPbhp * AnnualHour
        End If
    End Sub

    ''' <summary>
    ''' Computes pump power from head, flow, specific gravity and efficiencies, and adds it as kW,
    ''' and times annual hours as kWh, to the totals for the current pass.
    ''' </summary>
    Private Sub CalcPESavings()
        Dim BHPbhp As Double = 0 'Brake Horse Power
        Dim CapDBHP As Double
        Dim Flow As Double
        Dim SystemHeadFT As Double
        Dim FluidGravity As Double
        Dim PumpEffcy As Double
        Dim MotorEffcy As Double
        Dim AnnualHour As Integer

        Flow = m_CurInfo.PEFlowrate(iExisting)
        SystemHeadFT = m_CurInfo.PESystemHeadFT(iExisting)
        FluidGravity = m_CurInfo.PEFluidGravity(iExisting)
        PumpEffcy = m_CurInfo.PEPumpEffcy(iExisting)
        MotorEffcy = m_CurInfo.PEMotorEffcy(iExisting)
        ' Annual hours and capacity come from element 1 on both passes, so only the power changes
        ' between baseline and proposed.
        AnnualHour = CInt(m_CurInfo.PEAnnualHours(iBaseID))
        CapDBHP = m_CurInfo.PECapacity(iBaseID) * 0.746

        ' Example: head 100, flow 500, gravity 1, pump 75 and motor 90 give 50000 /
        ' (5310*0.75*0.9) = 13.95. With 4000 annual hours, that adds 55800 to the kWh total.
        BHPbhp = (SystemHeadFT * Flow * FluidGravity) / (5310 * (PumpEffcy / 100) * (MotorEffcy / 100))
        ' Unlike the other groups, the PE capacity check runs on both passes, so a proposed pump
        ' above capacity also sets DemandExceeded.
        If BHPbhp > CapDBHP Then
            Me.DemandExceeded = True
        End If

        ' Zero efficiencies with a zero numerator give NaN, which is counted as 0. The capacity
        ' check above has already compared False for NaN.
        If System.Double.IsNaN(BHPbhp) Then BHPbhp = 0

        If iExisting = 1 Then
            BasekW = BasekW + BHPbhp
            BasekWh = BasekWh + BHPbhp * AnnualHour
        ElseIf iExisting = 2 Then
            PropkW = PropkW + (BHPbhp)
            PropkWh = PropkWh + BHPbhp * AnnualHour
        End If
    End Sub

End Class
