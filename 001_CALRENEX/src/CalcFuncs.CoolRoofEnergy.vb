''' <summary>
''' Estimates annual energy use of a building before and after a roof change, from roof thermal
''' resistance, solar reflectance and infrared emittance. InitialCoolRoofData fills per-zone weather
''' tables and four coefficient arrays. InnerCalc turns one group of four coefficients per array
''' into one curve value. CoolRoofEnergySavings reloads those tables, evaluates six curves for the
''' existing roof and six for the proposed roof, combines them with the zone's weather values, and
''' writes kWh and therms into a CALC_RESULTS. LoadCoolRoofDetail and SaveCoolRoofDetail move a
''' CoolRoofInfo to and from the CoolRoofMeasure table row keyed by ID.
''' </summary>
Module CoolRoofFuncs
    ''' <summary>
    ''' Inputs for one cool roof measure; the Ex fields describe the existing roof and the Pr fields
    ''' the proposed roof, and CoolRoofEnergySavings uses them only when every field it checks is
    ''' positive.
    ''' </summary>
    Structure CoolRoofInfo
        Public City As Short
        Public RValue As Double
        Public SolarReflectanceEx As Double
        Public SolarReflectancePr As Double
        Public InfraredEmittanceEx As Double
        Public InfraredEmittancePr As Double
        Public CoolingUnits As Short
        Public CoolingCOP As Double
        Public HeatingSource As Short '1=Electric; 0=NaturalGas/Other
        Public HeatingEfficiency As Double
        Public BldgSize As Integer
        Public TotalBldgSize As Integer

    End Structure

    ''' <summary>
    ''' Coefficient arrays read only by InnerCalc; slots 1 to 24 hold six groups of four, so curve k
    ''' uses slots 4k-3 to 4k, and slot 0 is never set or read.
    ''' </summary>
    Private g(24) As Double
    Private h(24) As Double
    Private i(24) As Double
    Private j(24) As Double

    ''' <summary>
    ''' Weather tables indexed by zone 1 to 16; slot 0 is never assigned and stays 0.
    ''' </summary>
    Private HeatDD(16) As Double
    Private CoolDD(16) As Double
    Private SolarLoad(16) As Double

    ''' <summary>
    ''' Writes constant values only, so calling it again gives the same tables;
    ''' CoolRoofEnergySavings calls it first, and InnerCalc returns 0 if it has never run because
    ''' the arrays are still zero.
    ''' </summary>
    Public Sub InitialCoolRoofData()
        HeatDD(1) = 5195.5
        CoolDD(1) = 3.5
        SolarLoad(1) = 1245.4
        HeatDD(2) = 3716.0
        CoolDD(2) = 781.0
        SolarLoad(2) = 1358.0
        HeatDD(3) = 3238.5
        CoolDD(3) = 68.5
        SolarLoad(3) = 1509.3
        HeatDD(4) = 2794.0
        CoolDD(4) = 565.0
        SolarLoad(4) = 1534.0
        HeatDD(5) = 3158.5
        CoolDD(5) = 59.0
        SolarLoad(5) = 1644.4
        HeatDD(6) = 1308.5
        CoolDD(6) = 942.5
        SolarLoad(6) = 1578.8
        HeatDD(7) = 1075.5
        CoolDD(7) = 766.0
        SolarLoad(7) = 1612.1
        HeatDD(8) = 1675.0
        CoolDD(8) = 972.0
        SolarLoad(8) = 1593.0
        HeatDD(9) = 1800.0
        CoolDD(9) = 1310.0
        SolarLoad(9) = 1626.0
        HeatDD(10) = 2052.0
        CoolDD(10) = 1459.0
        SolarLoad(10) = 1734.0
        HeatDD(11) = 2830.0
        CoolDD(11) = 1536.0
        SolarLoad(11) = 1586.0
        HeatDD(12) = 2793.5
        CoolDD(12) = 1144.0
        SolarLoad(12) = 1557.5
        HeatDD(13) = 2100.0
        CoolDD(13) = 2367.0
        SolarLoad(13) = 1663.0
        HeatDD(14) = 1739.5
        CoolDD(14) = 2983.0
        SolarLoad(14) = 1856.8
        HeatDD(15) = 1270.0
        CoolDD(15) = 3812.0
        SolarLoad(15) = 1834.0
        HeatDD(16) = 5581.0
        CoolDD(16) = 307.0
        SolarLoad(16) = 1467.0
        ' Each block of four assignments per array belongs to one curve, e.g. slots 5 to 8 here
        ' feed curve 2.
        g(1) = 6.166349
        g(2) = -0.04067531
        g(3) = -0.00004038664
        g(4) = -0.01901489
        h(1) = -0.6149114
        h(2) = 0.004050719
        h(3) = 0.000005071835
        h(4) = 0.001827197
        i(1) = 0.02421292
        i(2) = -0.0001594409
        i(3) = -0.0000002208129
        i(4) = -0.00007086481
        j(1) = -0.0003242013
        j(2) = 0.000002132209
        j(3) = 0.000000003121782
        j(4) = 0.0000009417621
        g(5) = -17.15558
        g(6) = 0.10838
        g(7) = 0.0001086734
        g(8) = 0.06871741
        h(5) = 1.721291
        h(6) = -0.01090608
        h(7) = -0.00001505764
        h(8) = -0.006648131
        i(5) = -0.06827492
        i(6) = 0.0004328992
        i(7) = 0.000000681989
        i(8) = 0.0002590283
        j(5) = 0.000918483
        j(6) = -0.000005817554
        j(7) = -0.000000009847479
        j(8) = -0.000003450568

        g(9) = 18.43792
        g(10) = -0.1122777
        g(11) = -0.00008646863
        g(12) = -0.08252233
        h(9) = -1.849797
        h(10) = 0.01129477
        h(11) = 0.00001372025
        h(12) = 0.007998026
        i(9) = 0.0734148
        i(10) = -0.0004483983
        i(11) = -0.0000006489757
        i(12) = -0.0003117334
        j(9) = -0.0009875173
        j(10) = 0.000006022056
        j(11) = 0.000000009580065
        j(12) = 0.000004150482

        g(13) = 1.020846
        g(14) = 0.004592476
        g(15) = 0.000004849194
        g(16) = 0.01224311
        h(13) = -0.08905603
        h(14) = -0.0003957861
        h(15) = -0.000001189679
        h(16) = -0.001278288
        i(13) = 0.003355879
        i(14) = 0.00001213616
        i(15) = 0.0000000828964
        i(16) = 0.00005099679
        j(13) = -0.00004480762
        j(14) = -0.00000009878549
        j(15) = -0.000000001744763
        j(16) = -0.0000006843651
        g(17) = -0.2694653
        g(18) = -0.002706463
        g(19) = -0.000001476107
        g(20) = -0.01876501
        h(17) = 0.007774995
        h(18) = -0.00002985072
        h(19) = 0.00000309554
        h(20) = 0.001956051
        i(17) = -0.0003089922
        i(18) = 0.00001780932
        i(19) = -0.0000002882777
        i(20) = -0.00007789254
        j(17) = 0.000008742061
        j(18) = -0.0000005367452
        j(19) = 0.000000006828094
        j(20) = 0.00000104294

        g(21) = 0.1675949
        g(22) = 0.00006686345
        g(23) = 0.000003307784
        g(24) = 0.00980728
        h(21) = -0.007956414
        h(22) = 0.0002768591
        h(23) = -0.000003066733
        h(24) = -0.001022154
        i(21) = 0.0004658325
        i(22) = -0.00002691367
        i(23) = 0.0000002795741
        i(24) = 0.00004063014
        j(21) = -0.00001160538
        j(22) = 0.0000006472895
        j(23) = -0.000000006593542
        j(24) = -0.0000005426564
    End Sub

    ''' <summary>
    ''' Picks the four slots for curve iIndex, builds four coefficients that are cubic polynomials
    ''' in fRV, then combines them as c1 + c2*fSR + c3*fSR^2 + c4*fIE. Valid iIndex is 1 to 6; a
    ''' larger value reads past slot 24 and throws. The ByRef parameters are never assigned.
    ''' </summary>
    Public Function InnerCalc(ByRef fRV As Double, ByRef fSR As Double, ByRef fIE As Double, ByRef iIndex As Short) As Double
        '共通計算ファンク
        Dim cCoe(4) As Double
        Dim n As Short
        Dim iLast As Short
        Dim k As Short
        k = 0
        ' For iIndex = 3, iLast = 12, so the loop reads slots 9, 10, 11 and 12 into cCoe(1) to
        ' cCoe(4).
        iLast = iIndex * 4
        For n = iLast - 3 To iLast
            k = k + 1
            ' cCoe(0) is never used; k runs 1 to 4 to match the Return expression.
            cCoe(k) = g(n) + h(n) * fRV + i(n) * fRV * fRV + j(n) * fRV * fRV * fRV
        Next
        ' The result is quadratic in solar reflectance and linear in emittance, with every
        ' coefficient set by the R-value.
        Return cCoe(1) + cCoe(2) * fSR + cCoe(3) * fSR * fSR + cCoe(4) * fIE
    End Function

    ''' <summary>
    ''' Fills CurData from the row with the given ID. When no row exists it returns with CurData
    ''' unchanged, so the caller keeps whatever values it passed in.
    ''' </summary>
    Public Sub LoadCoolRoofDetail(ByRef iID As Short, ByRef CurData As CoolRoofInfo)
        'Routine to load input variables from Database
        Dim SQL As String
        Dim RS As New ADODB.Recordset
        SQL = "SELECT * FROM CoolRoofMeasure WHERE ID =" & iID
        RS.Open(SQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockPessimistic)
        With RS
            If .EOF Then .Close() : Exit Sub
            CurData.City = .Fields("City").Value
            CurData.RValue = .Fields("RValue").Value
            CurData.SolarReflectanceEx = .Fields("SolarReflectanceEx").Value
            CurData.SolarReflectancePr = .Fields("SolarReflectancePr").Value
            CurData.InfraredEmittanceEx = .Fields("InfraredEmittanceEx").Value
            CurData.InfraredEmittancePr = .Fields("InfraredEmittancePr").Value
            CurData.CoolingUnits = .Fields("AirCondEfficiencyUnits").Value
            CurData.CoolingCOP = .Fields("AirCondEfficiency").Value
            CurData.HeatingSource = .Fields("HeatingSystemEfficiencySource").Value
            CurData.HeatingEfficiency = .Fields("HeatingSystemEfficiency").Value
            ' The two size fields go through Utils.SafeCInt; the other fields are assigned
            ' straight from the field values.
            CurData.BldgSize = Utils.SafeCInt(.Fields("BldgSize"))
            CurData.TotalBldgSize = Utils.SafeCInt(.Fields("TotalBldgSize"))
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Overwrites the row with this ID, or adds one with that ID if none exists, so saving twice
    ''' never creates a duplicate row.
    ''' </summary>
    Public Sub SaveCoolRoofDetail(ByRef iID As Short, ByRef CurData As CoolRoofInfo)
        Dim SQL As String
        Dim RS As New ADODB.Recordset
        SQL = "SELECT * FROM CoolRoofMeasure WHERE ID =" & iID
        RS.Open(SQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockPessimistic)
        With RS
            If .EOF Then
                ' A new row gets its ID set here because the rest of the method writes only the
                ' data columns.
                .AddNew()
                .Fields("ID").Value = iID
            End If
            .Fields("City").Value = CurData.City
            .Fields("RValue").Value = CurData.RValue
            .Fields("SolarReflectanceEx").Value = CurData.SolarReflectanceEx
            .Fields("SolarReflectancePr").Value = CurData.SolarReflectancePr
            .Fields("InfraredEmittanceEx").Value = CurData.InfraredEmittanceEx
            .Fields("InfraredEmittancePr").Value = CurData.InfraredEmittancePr
            .Fields("AirCondEfficiencyUnits").Value = CurData.CoolingUnits
            .Fields("AirCondEfficiency").Value = CurData.CoolingCOP
            .Fields("HeatingSystemEfficiencySource").Value = CurData.HeatingSource
            .Fields("HeatingSystemEfficiency").Value = CurData.HeatingEfficiency
            .Fields("BldgSize").Value = CurData.BldgSize
            .Fields("TotalBldgSize").Value = CurData.TotalBldgSize
            ' Without Update the new or changed values are not written to the table before Close.
            .Update()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Results are filled even when inputs fail the check, with zero kWh and therms, because the
    ''' totals are locals that start at 0.
    ''' </summary>
    Public Sub CoolRoofEnergySavings(ByRef CurInfo As CoolRoofInfo, ByRef Results As CalcResults.CALC_RESULTS)
        'Purpose: calculates energy consumption/savings after user
        '         enters information in CoolRoof dialog form.

        Dim bElec As Double 'KW/period
        Dim pElec As Double 'KW/period
        Dim Zone As Short
        Dim BaseLL(6) As Double
        Dim Proposed(6) As Double

        ' Reloads all tables on every call, so the calculation does not depend on anything having
        ' called InitialCoolRoofData earlier.
        Call InitialCoolRoofData()

        Dim dCoolDD As Double
        Dim dHeatDD As Double
        Dim dSolarLoad As Double
        Dim bTherms As Double
        Dim pTherms As Double
        Dim fo As Double
        Dim RV As Double
        Dim SR As Double
        Dim SRp As Double
        Dim IE As Double
        Dim IEp As Double
        Dim Hr1 As Double
        Dim Hr1p As Double
        Dim Hr2 As Double
        Dim Hr2p As Double
        Dim Hr3 As Double
        Dim Hr3p As Double
        Dim Hr4 As Double
        Dim Hr4p As Double
        Dim Hr5 As Double
        Dim Hr5p As Double
        Dim Hr6 As Double
        Dim Hr6p As Double
        Dim Hr As Double
        Dim Hrp As Double
        Dim bHTR As Double
        Dim pHTR As Double
        Dim HVAC As Double
        Dim HVACp As Double
        Dim Sys As Short '1=Electric; 0=NaturalGas/Other
        Dim hEff As Double
        Dim BldgSize As Integer
        Dim iCurve As Short

        ' One is added because the weather tables hold their data at indices 1 to 16.
        Zone = DatabaseFuncs.LookupWeatherIDZone(CurInfo.City) + 1
        ' Every listed input must be positive; HeatingSource must therefore be above 0, so with
        ' the shown checks only a nonzero source reaches the calculation.
        If CurInfo.RValue > 0.0 And CurInfo.SolarReflectanceEx > 0.0 And CurInfo.SolarReflectancePr > 0.0 And _
        CurInfo.InfraredEmittanceEx > 0.0 And CurInfo.InfraredEmittancePr > 0.0 And _
        CurInfo.CoolingUnits > 0 And CurInfo.CoolingCOP > 0.0 And _
        CurInfo.HeatingSource > 0 And CurInfo.HeatingEfficiency > 0.0 And _
         CurInfo.BldgSize > 0 Then
            dCoolDD = CoolDD(Zone)    'CDD value from the table
            dHeatDD = HeatDD(Zone)
            dSolarLoad = SolarLoad(Zone)    'Kbtu per ft2 per yr from the table
            RV = CurInfo.RValue
            SR = CurInfo.SolarReflectanceEx
            SRp = CurInfo.SolarReflectancePr
            IE = CurInfo.InfraredEmittanceEx
            IEp = CurInfo.InfraredEmittancePr
            ' Cooling efficiency is first converted by Utils.Convert2COP according to its units
            ' code, and all electric cooling terms are divided by the result.
            fo = Utils.Convert2COP(CurInfo.CoolingCOP, CurInfo.CoolingUnits)   'Cooling COP 
            Sys = CurInfo.HeatingSource
            ' The efficiency is entered as a percent, e.g. 80 becomes 0.8.
            hEff = CurInfo.HeatingEfficiency / 100
            BldgSize = CurInfo.BldgSize
            ' Both roofs share the same R-value; only reflectance and emittance differ, so any
            ' difference between baseline and proposed comes from those two inputs.
            For iCurve = 1 To 6
                BaseLL(iCurve) = InnerCalc(RV, SR, IE, iCurve)
                Proposed(iCurve) = InnerCalc(RV, SRp, IEp, iCurve)
            Next
            Hr1 = BaseLL(1)
            Hr2 = BaseLL(2)
            Hr3 = BaseLL(3)
            Hr4 = BaseLL(4)
            Hr5 = BaseLL(5)
            Hr6 = BaseLL(6)
            Hr1p = Proposed(1)
            Hr2p = Proposed(2)
            Hr3p = Proposed(3)
            Hr4p = Proposed(4)
            Hr5p = Proposed(5)
            Hr6p = Proposed(6)
            ' For zone 1: 3.5 / 5000 * 1245.4 / 24 / 100 is about 0.000363.
            Hr = dCoolDD / 5000 * dSolarLoad / 24 / 100 'The solar heat load
            ' For zone 1: 5195.5 / 10000 = 0.51955.
            Hrp = dHeatDD / 10000
            ' Curves 1 to 3 are cubic in Hr and give the cooling load; curves 4 to 6 are cubic in
            ' Hrp and give the heating load. The b/p pair uses the existing roof values and the
            ' HVAC pair uses the proposed roof values.
            bHTR = 60000 * (Hr1 * Hr + Hr2 * Hr * Hr + Hr3 * Hr * Hr * Hr)
            pHTR = 60000 * (Hr4 * Hrp + Hr5 * Hrp * Hrp + Hr6 * Hrp * Hrp * Hrp)
            HVAC = 60000 * (Hr1p * Hr + Hr2p * Hr * Hr + Hr3p * Hr * Hr * Hr)
            HVACp = 60000 * (Hr4p * Hrp + Hr5p * Hrp * Hrp + Hr6p * Hrp * Hrp * Hrp)
            ' Each load per unit of size is divided by 3412 and by the cooling COP, multiplied by
            ' BldgSize, and then rounded to a whole number.
            bElec = System.Math.Round((bHTR / 3412) / fo * BldgSize)
            pElec = System.Math.Round((HVAC / 3412) / fo * BldgSize)
            ' Source 1 adds electric heating to kWh; any other positive source puts heating into
            ' therms instead, so only one of these two totals gets a heating part.
            If Sys = 1 Then
                bElec = bElec + System.Math.Round((pHTR / 3412) / hEff * BldgSize)
                pElec = pElec + System.Math.Round((HVACp / 3412) / hEff * BldgSize)
            Else
                bTherms = System.Math.Round((pHTR / 100000) / hEff * BldgSize)
                pTherms = System.Math.Round((HVACp / 100000) / hEff * BldgSize)
            End If
        End If

        ' Hours and kW are always reported as zero here; only annual kWh and therms carry results.
        With Results
            .dBaselineHourFL = 0.0
            .dBaselineHourMod = 0.0
            .dBaselineKW = 0.0
            .dBaselineKWH = bElec
            .dBaselineTherms = bTherms
            .dProposedHourFL = 0.0
            .dProposedHourMod = 0.0
            .dProposedKW = 0.0
            .dProposedKWH = pElec
            .dProposedTherms = pTherms
        End With
    End Sub
End Module
