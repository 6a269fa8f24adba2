' Computes baseline and proposed yearly kWh figures for drip-irrigated crops by pairing a site
' record with up to twenty crop line items, both read from database tables. CalcSavings loads the
' site and the line items, then walks each line item day by day through its growth phases under
' the existing and the proposed irrigation methods. For each phase it multiplies a head-based pump
' factor by the acre-feet pumped and sums the products into Results. The helpers pass state
' through shared fields: iCurItem picks the line item, dCurDate advances one day per pass,
' Phase2Method sets the two method codes, and GetDaysPerPhase reloads the phase fractions and crop
' coefficients that CalcEtoGrowthCoefPhase reads.
Option Strict Off
Option Explicit On

Imports ADODB
<Serializable()> _
Public Class DripIrrigationMeasure

    Private m_Site As DripIrrigationData = New DripIrrigationData

    ''' <summary>
    ''' Working copy of the line items for the measure being calculated; CalcSavings fills it and
    ''' every calculation helper indexes it with iCurItem.
    ''' </summary>
    Private m_CurInfo As CropMeasure

    Enum CropTypes As Integer
        FIELD_ROW = 1
        TREE_VINE
        ''' <summary>
        ''' Aliases share the values 1 and 2, so either spelling matches the stored CropType.
        ''' </summary>
        CT_FIELD = FIELD_ROW
        CT_TREE = TREE_VINE
    End Enum

    Enum GrowthPhases As Integer
        ''' <summary>
        ''' Values 1 to 4 act as loop bounds in CalcSavings and as Select keys in Phase2Method,
        ''' GetDaysPerPhase and CalcEtoGrowthCoefPhase.
        ''' </summary>
        AB = 1
        BC
        CD
        DE
    End Enum

    Enum RainfallReferenceTypes As Integer
        ''' <summary>
        ''' Values are used as EToID row keys in DripEToReferenceRainfallDef: 1 in CalcETc and 5 to
        ''' 8 for the soil-type runoff rows in CalcPPTeff.
        ''' </summary>
        ETo_IN_PER_DAY = 1
        ETo_IN_PER_MONTH
        ETo_DAYS_PER_MONTH
        ETo_IN_RAINFALL
        SLOPE_A_RUNOFF
        SLOPE_B_RUNOFF
        SLOPE_C_RUNOFF
        SLOPE_D_RUNOFF
    End Enum

    Dim Ref As RainfallReferenceTypes
    ''' <summary>
    ''' Shared calculation state: CalcSavings sets iCurItem, and Phase2Method overwrites both method
    ''' codes each time it is called.
    ''' </summary>
    Dim iCurItem, iExMethod, iPrMethod As Short
    Dim dCurDate As Date
    ''' <summary>
    ''' Cumulative season fractions and crop coefficients, overwritten by every GetDaysPerPhase call
    ''' that finds a crop row.
    ''' </summary>
    Dim dblABDur, dblCDDur, dblEDur As Double
    Dim dblKcA_B, dblKcC_D, dblKcE As Double
    Const THERMOLATORADJUSTMENT As Double = 28.7 / 100
    Const PUMPADJUSTMENT As Double = 0.6708

    <NonSerialized()> _
    Public Results As CalcResults.CALC_RESULTS = New CalcResults.CALC_RESULTS

    Public Structure CropInfo
        Public CropType As Short
        Public CropName As Short
        Public CropArea As Double
        Public PlantingDate As Date
        Public HarvestDate As Date
        Public SoilType As Short
        Public ExABMethod As Short
        Public ExBCMethod As Short
        Public ExCDMethod As Short
        Public ExDEMethod As Short
        Public PrABMethod As Short
        Public PrBCMethod As Short
        Public PrCDMethod As Short
        Public PrDEMethod As Short
    End Structure

    Public Structure CropMeasure
        ''' <summary>
        ''' Upper bound 20 gives 21 slots, 0 to 20; the line-item loops use 1 to 20.
        ''' </summary>
        <VBFixedArray(20)> Dim LineItems() As CropInfo
        Sub Initialize()
            ' LineItems stays Nothing until this runs, so it must be called before any slot is
            ' read or written.
            ReDim LineItems(20)
        End Sub
    End Structure

    Public Property Site() As DripIrrigationData
        Get
            Site = m_Site
        End Get
        Set(ByVal Value As DripIrrigationData)
            m_Site = Value
        End Set
    End Property

    Sub LoadDripMeasureInfo(ByVal iID As Integer, ByVal Conn As Connection)
        Dim RsCust As Recordset = New Recordset
        Dim strQuery As String

        strQuery = "SELECT * FROM DripIrrigationMeasure WHERE ID =" & iID
        RsCust.Open(strQuery, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        ' With no matching row, m_Site keeps whatever values it already had.
        If RsCust.EOF Then RsCust.Close() : Exit Sub

        With m_Site
            .Manufacturer = Trim(RsCust.Fields("Manufacturer").Value)
            .Model = Trim(RsCust.Fields("Model").Value)
            .DripTapeName = Trim(RsCust.Fields("DripTapeName").Value)
            .ETZone = RsCust.Fields("ETZone").Value
            .WellDepth = RsCust.Fields("WellDepth").Value
            .PumpLift = RsCust.Fields("PumpingLift").Value
            .DistanceWellPump = RsCust.Fields("DistancetoSubMain").Value
            .Flow = RsCust.Fields("Flow").Value
            .PipeDiameter = RsCust.Fields("PipeDiameter").Value
            .PressureHead = RsCust.Fields("Pressure").Value
        End With

        ' A stored efficiency of 0 becomes 72, which keeps the division by efficiency in
        ' CalcPumpEfficiency away from zero.
        If RsCust.Fields("OverallPumpEff").Value = 0 Then
            m_Site.OverallPumpEff = 72
        Else
            m_Site.OverallPumpEff = RsCust.Fields("OverallPumpEff").Value
        End If

        RsCust.Close()
    End Sub

    Sub SaveDripMeasureInfo(ByVal iID As Integer, ByVal Conn As Connection)
        Dim RsCust As Recordset = New Recordset
        Dim strQuery As String

        strQuery = "SELECT * FROM DripIrrigationMeasure WHERE ID =" & iID
        RsCust.Open(strQuery, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If RsCust.EOF = True Then
            ' A missing ID is inserted as a new row, so this acts as an upsert.
            RsCust.AddNew()
            RsCust.Fields("ID").Value = iID
        End If

        With m_Site
            ' Trailing spaces are added on save; LoadDripMeasureInfo trims them, so they do not
            ' survive a reload.
            RsCust.Fields("Manufacturer").Value = .Manufacturer & " "
            RsCust.Fields("Model").Value = .Model & " "
            RsCust.Fields("DripTapeName").Value = .DripTapeName & " "
            RsCust.Fields("ETZone").Value = .ETZone
            RsCust.Fields("WellDepth").Value = .WellDepth
            RsCust.Fields("PumpingLift").Value = .PumpLift
            RsCust.Fields("DistancetoSubMain").Value = .DistanceWellPump
            RsCust.Fields("Flow").Value = .Flow
            RsCust.Fields("PipeDiameter").Value = .PipeDiameter
            RsCust.Fields("Pressure").Value = .PressureHead
            RsCust.Fields("OverallPumpEff").Value = .OverallPumpEff
        End With

        RsCust.Update()
        RsCust.Close()
    End Sub

    Sub LoadCropDetailInfo(ByVal iID As Short, ByRef MeasureData As CropMeasure)
        Dim strQuery As String
        Dim RsCust As Recordset
        Dim iIndex As Short

        ' Resets every slot, so line items with no stored row keep a CropType of 0, which
        ' CalcSavings treats as the end of the list.
        MeasureData.Initialize()
        strQuery = "SELECT * FROM DripIrrigationDetail WHERE ID=" & iID & " ORDER BY LineItem"
        RsCust = WorkingDatabase.Execute(strQuery)
        Do While RsCust.EOF = False
            ' The stored LineItem number is used directly as the array index and must fall within
            ' 0 to 20.
            iIndex = RsCust.Fields("LineItem").Value
            With MeasureData.LineItems(iIndex)
                .CropType = RsCust.Fields("CropType").Value
                .CropName = RsCust.Fields("CropName").Value
                .CropArea = RsCust.Fields("CropArea").Value
                ' Taking only the date part drops any time of day.
                .PlantingDate = CDate(RsCust.Fields("PlantingDate").Value).Date
                .HarvestDate = CDate(RsCust.Fields("HarvestDate").Value).Date
                .SoilType = RsCust.Fields("SoilType").Value
                .ExABMethod = RsCust.Fields("ExInitalAB").Value
                .ExBCMethod = RsCust.Fields("ExRapidBC").Value
                .ExCDMethod = RsCust.Fields("ExMidSeasonCD").Value
                .ExDEMethod = RsCust.Fields("ExLateSeasonDE").Value
                .PrABMethod = RsCust.Fields("PrInitalAB").Value
                .PrBCMethod = RsCust.Fields("PrRapidBC").Value
                .PrCDMethod = RsCust.Fields("PrMidSeasonCD").Value
                .PrDEMethod = RsCust.Fields("PrLateSeasonDE").Value
            End With
            RsCust.MoveNext()
        Loop
        RsCust.Close()
    End Sub

    Sub SaveCropDetailInfo(ByVal iID As Short, ByVal MeasureData As CropMeasure)
        Dim strQuery As String = ""
        Dim RsDetail As New Recordset
        Dim intIndex As Short

        'Check to see if grwoth phase entered exists.
        For intIndex = 1 To 20
            strQuery = "SELECT * FROM DripIrrigationDetail WHERE ID=" & iID & " AND LineItem=" & intIndex
            RsDetail.Open(strQuery, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If RsDetail.EOF = True Then   'Add new record, else update record.
                RsDetail.AddNew()
                RsDetail.Fields("ID").Value = iID
                RsDetail.Fields("LineItem").Value = intIndex
            End If
            With MeasureData.LineItems(intIndex)
                RsDetail.Fields("CropType").Value = .CropType
                RsDetail.Fields("CropName").Value = .CropName
                RsDetail.Fields("CropArea").Value = .CropArea
                RsDetail.Fields("PlantingDate").Value = SafeCStr(.PlantingDate)
                RsDetail.Fields("HarvestDate").Value = SafeCStr(.HarvestDate)
                RsDetail.Fields("SoilType").Value = .SoilType
                RsDetail.Fields("ExInitalAB").Value = .ExABMethod
                RsDetail.Fields("ExRapidBC").Value = .ExBCMethod
                RsDetail.Fields("ExMidSeasonCD").Value = .ExCDMethod
                RsDetail.Fields("ExLateSeasonDE").Value = .ExDEMethod
                RsDetail.Fields("PrInitalAB").Value = .PrABMethod
                RsDetail.Fields("PrRapidBC").Value = .PrBCMethod
                RsDetail.Fields("PrMidSeasonCD").Value = .PrCDMethod
                RsDetail.Fields("PrLateSeasonDE").Value = .PrDEMethod
            End With

            RsDetail.Update()
            RsDetail.Close()
        Next
    End Sub

    Public Sub CalcSavings(ByVal iMeasID As Short)
        Dim dbl As Double
        Dim dblExKW As Double
        Dim dblExKWH As Double = 0.0
        Dim iCnt, iCrop, iExCrop, iPrCrop As Short
        Dim dblExTherms As Double
        Dim dblPrTherms As Double
        Dim dblExKWHr As Double
        Dim dblPrKWHr As Double
        Dim dblExHours As Double
        Dim dblPrHours As Double
        Dim dblDeltaTherms As Double
        Dim dblDeltaKW As Double
        Dim dblDeltaKWHr As Double
        Dim dblDeltaHours As Double
        Dim dblExSAB As Double
        Dim dblPrSAB As Double

        Dim dblPrKWH As Double = 0
        iExCrop = 0 : iPrCrop = 0
        Dim dblPrKW As Double = 0

        ' Both loads have to run before the loop, because every helper reads m_CurInfo and m_Site.
        m_CurInfo.Initialize()                          'Initialize variables
        LoadDripMeasureInfo(iMeasID, WorkingDatabase)   'Load Drip Irrigation Record
        LoadCropDetailInfo(iMeasID, m_CurInfo)          'Load Croup Detail record
        For iCnt = 1 To 20
            iCurItem = iCnt
            With m_CurInfo.LineItems(iCurItem)
                iExCrop = .CropType
                'See if record is blank
                If iExCrop > 0 And .CropName > 0 Then
                    dCurDate = .PlantingDate
                    ' The starting phase is the CropType value: type 1 runs phases AB to DE, and
                    ' type 2 runs BC to DE.
                    For iCrop = iExCrop To GrowthPhases.DE
                        ' Both factors call Phase2Method for the same phase and line item. The
                        ' acre-feet call also moves dCurDate forward one day per phase day.
                        dblExKWH += CalcPumpEfficiency(iCrop, True) * CalcAFofWaterPump(iCrop, True)
                    Next
                    ' dCurDate is reset to the planting date because the existing-method pass left
                    ' it at the end of the season.
                    dCurDate = m_CurInfo.LineItems(iCurItem).PlantingDate
                    For iCrop = iExCrop To GrowthPhases.DE
                        dblPrKWH += CalcPumpEfficiency(iCrop, False) * CalcAFofWaterPump(iCrop, False)
                    Next
                Else   'Else exit loop
                    Exit For
                End If
            End With
        Next

        dbl = 0.0#
        ' A zero efficiency, pipe diameter or month length can make the sums Infinity or NaN, for
        ' example 0/0 when a phase has no days; such totals are reported as 0.
        If Double.IsNaN(dblExKWH) OrElse Double.IsInfinity(dblExKWH) Then
            dblExKW = 0.0#
        Else
            dblExKW = dblExKWH
        End If
        dbl = 0.0#
        If Double.IsNaN(dblPrKWH) OrElse Double.IsInfinity(dblPrKWH) Then
            dblPrKW = 0.0#
        Else
            dblPrKW = dblPrKWH
        End If
        Results.dBaselineTherms = 0
        Results.dProposedTherms = 0
        Results.dBaselineHourMod = 0    'NA
        ' dbl is still 0 here, so both kW results are always 0.
        Results.dBaselineKW = System.Math.Round(dbl, 1) 'NA
        Results.dBaselineKWH = System.Math.Round(dblExKW)
        Results.dProposedKW = System.Math.Round(dbl, 1) 'NA
        Results.dProposedKWH = System.Math.Round(dblPrKW)
    End Sub

    '*****Calculate LOAD CONTROL DETAIL SECTION*****
    Private Function CalcPumpEfficiency(ByVal iPhase As Short, ByVal bExisting As Boolean) As Double
        ' Sets iExMethod and iPrMethod for the current line item and phase before the head is
        ' chosen.
        Phase2Method(iPhase)

        Dim dblTDH As Double
        If bExisting = True Then dblTDH = CalcTotalDynamicHead(iExMethod) Else dblTDH = CalcTotalDynamicHead(iPrMethod)
        Dim Eff As Double = m_Site.OverallPumpEff / 100

        ' The head is scaled by 1.0241 and divided by the efficiency fraction: TDH 200 with
        ' efficiency 72 gives 1.0241 * 200 / 0.72 ≈ 284.5.
        Dim dBhp As Double = 1.0241 * dblTDH / Eff   'Brake Horse Power
        CalcPumpEfficiency = dBhp
    End Function

    Private Sub Phase2Method(ByVal iPhase As Short)
        Select Case iPhase
            Case GrowthPhases.AB
                iExMethod = m_CurInfo.LineItems(iCurItem).ExABMethod
                iPrMethod = m_CurInfo.LineItems(iCurItem).PrABMethod
            Case GrowthPhases.BC
                iExMethod = m_CurInfo.LineItems(iCurItem).ExBCMethod
                iPrMethod = m_CurInfo.LineItems(iCurItem).PrBCMethod
            Case GrowthPhases.CD
                iExMethod = m_CurInfo.LineItems(iCurItem).ExCDMethod
                iPrMethod = m_CurInfo.LineItems(iCurItem).PrCDMethod
            Case GrowthPhases.DE
                iExMethod = m_CurInfo.LineItems(iCurItem).ExDEMethod
                iPrMethod = m_CurInfo.LineItems(iCurItem).PrDEMethod
            ' Any phase outside 1 to 4 sets both methods to 0.
            Case Else
                iExMethod = 0
                iPrMethod = 0
        End Select
    End Sub

    Private Function CalcTotalDynamicHead(ByVal iMethod As Short) As Double
        Dim psi As Double
        ' A method code other than 1 or 2 leaves psi at 0, so the head is then only well depth,
        ' lift and friction.
        Select Case iMethod
            Case 1
                psi = 42.7      ' Thermolators
            Case 2
                psi = (m_Site.PressureHead) / 0.4335     'Pressure Head / .4335
        End Select

        Dim iWD As Double = m_Site.WellDepth                'Well Depth
        Dim iPL As Double = m_Site.PumpLift                 'Pumping Lift 
        Dim dFT As Double = CalcFrictionHead()               'Friction head loss
        Dim iMID As Double = 0.0
        ' All terms are added together, so well depth, pumping lift and friction loss must all be
        ' in the same length unit as the pressure term.
        Dim TDH As Double = iWD + psi + iPL + dFT + iMID 'Total dynamic Head

        CalcTotalDynamicHead = TDH
    End Function

    ' Hazen-Williams equation 
    Private Function CalcFrictionHead() As Double
        Dim fQ As Double = 1045.0#  'This equation was taken from www.engineeringtoolbox.com           '250 ft 100' of 5" pipe with N = 50.  N = 30 for rubber lined bituminous, concrete pipres
        Dim fRC As Double = 135                                            'Roughness coefficient 120 - 130 PVC
        Dim fL As Double = m_Site.DistanceWellPump
        Dim fQF As Double = m_Site.Flow
        Dim fPD As Double = m_Site.PipeDiameter

        ' Friction grows with flow to the 1.852 power, falls with diameter to the 4.87 power, and
        ' scales linearly with distance per 100 units. A diameter of 0 gives Infinity.
        CalcFrictionHead = fQ * (fQF / fRC) ^ (1.852) / fPD ^ (4.87) * fL / 100
    End Function

    'Calculate AF (Acre Feet) of water pumped
    Private Function CalcAFofWaterPump(ByVal iPhase As Short, ByVal isExisting As Boolean) As Double
        Dim dETc, Dp, dblTotal As Double
        Dim iDays, iDaysofMonth As Short
        Dim dEa, P, dETa As Double
        Dim dAc As Double
        Dim dpump As Double

        '*****Start Initalization ****
        Dim fLR As Double = 0.125
        Dim FD As Double = 0.95
        '*****End Initalization *****

        Phase2Method(iPhase)
        dAc = m_CurInfo.LineItems(iCurItem).CropArea

        'Cycle through phase to calculate daily water evap demand
        For iDays = 1 To GetDaysPerPhase(iPhase)
            ' On the harvest date the month is not refreshed, so the previous day's month is used.
            If dCurDate <> m_CurInfo.LineItems(iCurItem).HarvestDate Then iDaysofMonth = Month(dCurDate)
            dETc = CalcETc(iPhase, iDaysofMonth, iDays)
            Dp = CalcPPTeff(iDaysofMonth)
            If isExisting = True Then dEa = GetIrrigationEfficiency(iExMethod) Else dEa = GetIrrigationEfficiency(iPrMethod)
            ' The daily net demand in inches is divided by 12 to give feet, so area times the sum
            ' gives acre-feet.
            dblTotal += (dETc - Dp) / 12
            dCurDate = DateAdd(DateInterval.Day, 1, dCurDate)
        Next

        'Equation 14.10 Ground water Pumped 
        dpump += ((dAc * dblTotal) / ((1 - fLR) * FD * dEa))
        CalcAFofWaterPump = dpump
    End Function

    'Crop Evapotranspiration for a given day - Equation 14.11
    Private Function CalcETc(ByVal iPhase As Short, ByVal iMonth As Short, ByVal iDay As Short) As Double
        Dim iETo As Short = RainfallReferenceTypes.ETo_IN_PER_DAY 'Day Standarized Reference Evapotranspiration 
        Dim dblKc As Double = CalcEtoGrowthCoefPhase(iPhase, iDay)
        Dim iETz As Short = m_Site.ETZone
        ' The month name selects the column, and the filter picks the EToID 1 row for the site's
        ' zone.
        Dim ETo As Double = LookupFloatField(MonthName(iMonth), "DripEToReferenceRainfallDef", "EToID=" & iETo & " AND ZoneID =" & iETz, 0, Nothing)
        CalcETc = dblKc * ETo
    End Function

    'Dp - Monthly Peak Period Effective Precipitation
    Private Function CalcPPTeff(ByVal iMonth As Short) As Double
        'Day Standarized Reference Rainfall
        Dim iETz As Short = m_Site.ETZone
        ' The month column of the EToID 2 row for the zone is divided by the month's length to
        ' give a daily value.
        Dim fRF As Double = LookupFloatField(MonthName(iMonth), "DripEToReferenceRainfallDef", "EToID=" & 2 & " AND ZoneID=" & iETz, 0, Nothing)
        Dim dblMo As Double = Month2Days(Month(dCurDate))
        Dim AMPR_DAY_STD As Double = fRF / dblMo
        Dim iSType, iETo As Short
        ' A soil type outside 1 to 4 leaves iETo at 0, so the runoff lookup filters on EToID 0.
        Select Case m_CurInfo.LineItems(iCurItem).SoilType
            Case 1
                iETo = RainfallReferenceTypes.SLOPE_A_RUNOFF        'slope = .2%
            Case 2
                iETo = RainfallReferenceTypes.SLOPE_B_RUNOFF        'slope = .5%
            Case 3
                iETo = RainfallReferenceTypes.SLOPE_C_RUNOFF        'slope = 1%
            Case 4
                iETo = RainfallReferenceTypes.SLOPE_D_RUNOFF        'slope = 3%
        End Select
        'Day Standarized reference runoff 
        Dim fRRF As Double = LookupFloatField(MonthName(iMonth), "DripEToReferenceRainfallDef", "EToID=" & iETo & " AND ZoneID=" & iETz, 0, Nothing)

        'AMP Requirement Minus effecitive rainfall
        Dim dblAMPR_Day_EFF As Double = AMPR_DAY_STD * (1 - fRRF)

        CalcPPTeff = dblAMPR_Day_EFF
    End Function

    Private Function CalcEtoGrowthCoefPhase(ByVal iPhase As Integer, ByVal iDay As Short) As Double
        Dim dblKc As Double
        Select Case iPhase
            Case GrowthPhases.AB
                dblKc = dblKcA_B
            Case GrowthPhases.BC
                ' Kc rises linearly across the phase: KcAB 0.3, KcCD 1.0 and 30 phase days give
                ' 0.3 + 0.7 / 30 * 15 = 0.65 on day 15. The late phase interpolates from KcCD
                ' toward KcE the same way.
                dblKc = dblKcA_B + ((dblKcC_D - dblKcA_B) / GetDaysPerPhase(iPhase)) * iDay
            Case GrowthPhases.CD
                dblKc = dblKcC_D
            Case GrowthPhases.DE
                dblKc = dblKcC_D + ((dblKcE - dblKcC_D) / GetDaysPerPhase(iPhase)) * iDay
        End Select
        CalcEtoGrowthCoefPhase = dblKc
    End Function

    Private Function GetIrrigationEfficiency(ByVal iMethod As Short) As Double
        GetIrrigationEfficiency = LookupFloatField("Ave", "DripIrrigationMethod", "ID=" & iMethod, 0, Nothing)
    End Function

    ''' <summary>
    ''' iPhase is ignored; the result is the whole season from planting to harvest in days.
    ''' </summary>
    Private Function GetDaysofPhase(ByVal iPhase) As Short
        With m_CurInfo.LineItems(iCurItem)
            GetDaysofPhase = DateDiff(DateInterval.Day, .PlantingDate, .HarvestDate)
        End With
    End Function

    Private Function GetDaysPerPhase(ByVal iPhase As Short) As Short
        Dim RsCust As Recordset
        Dim strQuery As String
        Dim Days As Short

        strQuery = "SELECT * FROM DripCropEfficiency WHERE ID=" & m_CurInfo.LineItems(iCurItem).CropName
        RsCust = WorkingDatabase.Execute(strQuery)
        With RsCust
            ' With no crop row the function returns 0, so the caller's day loop does not run, and
            ' the previous crop's fractions and coefficients stay in place.
            If Not .EOF Then
                dblABDur = .Fields("PercSeasonB").Value / 100
                dblCDDur = .Fields("PercSeasonC").Value / 100
                dblEDur = .Fields("PercSeasonD").Value / 100
                dblKcA_B = .Fields("KcAB").Value
                dblKcC_D = .Fields("KcCD").Value
                dblKcE = .Fields("KcE").Value
            Else : .Close()
                Exit Function
            End If
        End With
        RsCust.Close()
        Select Case iPhase
            Case GrowthPhases.AB
                ' The percentages are cumulative. For a 100-day season with B=20, C=50 and D=80,
                ' the phases get 20, 30, 30 and 20 days. Assigning a fractional product to a Short
                ' rounds it to the nearest whole number.
                Days = dblABDur * GetDaysofPhase(iPhase)
            Case GrowthPhases.BC
                Days = (dblCDDur - dblABDur) * GetDaysofPhase(iPhase)
            Case GrowthPhases.CD
                Days = (dblEDur - dblCDDur) * GetDaysofPhase(iPhase)
            Case GrowthPhases.DE
                Days = (1 - dblEDur) * GetDaysofPhase(iPhase)
            Case Else
                Days = 0
        End Select
        Return Days
    End Function

    Private Function GetDaysofMonth(ByVal dDate As Date) As Short
        If IsDate(dDate) Then
            ' Counts the days to the same date one month later: 15 January gives 31.
            Dim dDate2 = DateAdd(DateInterval.Month, 1, dDate)
            GetDaysofMonth = DateDiff(DateInterval.Day, dDate, dDate2)
        End If
    End Function

    Private Function Month2Days(ByVal iMonth As Short) As Short
        Select Case iMonth
            ' Month numbers in this list count as 30 days.
            Case 2, 4, 6, 9, 11
                '#18825 Assume 30 days for April.
                Month2Days = 30
            Case 1, 3, 5, 7, 8, 10, 12
                Month2Days = 31
            ' A month outside 1 to 12 gives 0, so the division in CalcPPTeff yields Infinity or
            ' NaN.
            Case Else
                Month2Days = 0
        End Select
    End Function

End Class
