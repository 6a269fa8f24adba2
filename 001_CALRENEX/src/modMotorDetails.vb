' Calculates brake horsepower, load fraction and input kilowatts for existing and proposed
' electric motors, then annual energy use. It also loads and saves the motor, measurement,
' operating-hour and percentage records through ADO queries on GlobalVars.WorkingDatabase.
' CalMotorLoad checks the nameplate and field data and picks a path: measured or estimated kW goes
' to CalMotorLoad1, and voltage and current alone go to CalMotorLoad2, while CalMotorLoad3 works
' from a BHP already placed in the results. Each path rounds RPM to a standard speed, looks up an
' EPACT efficiency and quadratic curve coefficients, iterates efficiency against load, and
' converts BHP back to kW. Each path calls GetEPQuantity first because it fills the module-level
' existing and proposed quantities used to scale proposed BHP, and TotOperHrs and MotorEgySavings
' then turn per-motor kW into baseline and proposed totals.
Option Strict Off
Option Explicit On

Module modMotorDetails

    Public iMethod3 As Short
    ''' <summary>
    ''' Nameplate data for one motor. Efficiency and full-load power factor are percentages, since
    ''' the calculations divide them by 100. An iRewound of 1 costs one efficiency point.
    ''' CheckMotorInfo rejects a negative iRewound or iEnclosure, or a non-positive HP, RPM or
    ''' efficiency.
    ''' </summary>
    Public Structure MotorInfo
        Dim iRewound As Short
        Dim fHPSize As Single
        Dim fRPM As Single
        Dim fSerfactor As Single
        Dim fVolts As Single
        Dim fAmps As Single
        Dim fFLPwFactor As Single
        Dim fEffcy As Single
        Dim strLetterCode As String
        Dim strManufacturer As String
        Dim strModelNum As String
        Dim strSerialNum As String
        Dim iNEMAClass As Short
        Dim iEnclosure As Short
        Dim strFrame As String
    End Structure
    ''' <summary>
    ''' One set of field readings. fPwFactor is a percentage. When fKW is positive, CalMotorLoad
    ''' uses it directly and ignores the voltages and currents.
    ''' </summary>
    Public Structure MotorMeasureInfo
        Dim strDate As String
        Dim strTime As String
        Dim iNormalLoad As Short
        Dim fKW As Single
        Dim fPwFactor As Single
        Dim fVoltsAB As Single
        Dim fVoltsBC As Single
        Dim fVoltsCA As Single
        Dim fAmpsA As Single
        Dim fAmpsB As Single
        Dim fAmpsC As Single
    End Structure
    ''' <summary>
    ''' Operating schedule. fTotalsHrs is derived by TotOperHrs and is not stored by
    ''' SaveMotorOpHours.
    ''' </summary>
    Public Structure MotorOpHours
        Dim fDuty As Single
        Dim fHours As Single
        Dim fDays As Single
        Dim fWeeks As Single
        Dim fTotalsHrs As Single
    End Structure
    ''' <summary>
    ''' Calculation output. fLoad is BHP over the nameplate HP of the motor passed as MotorDef, so
    ''' 1.0 means full load, and fKW is input power. CalMotorLoad3 also reads fBHP from here as its
    ''' input.
    ''' </summary>
    Public Structure MotorResults
        Dim fLoad As Single
        Dim fBHP As Single
        Dim fKW As Single
    End Structure


    ''' <summary>
    ''' Existing and proposed motor counts for the current measurement. GetEPQuantity writes them
    ''' and the three CalMotorLoad paths read them. Because they are module-wide, the fetch and the
    ''' scaling must happen in the same call, with no other GetEPQuantity call in between.
    ''' </summary>
    Dim iQuantE As Short, iQuantP As Short

    ''' <summary>
    ''' Reads QuantityE and Quantityp from the MotorMeasure row with this ID, which is not the
    ''' MotorFieldMeasurement table used for readings. With no row both counts become 0, so the
    ''' proposed-BHP scaling falls back to the unscaled value.
    ''' </summary>
    Public Sub GetEPQuantity(ByRef iCurMeasureID As Short)
        Dim LoadSet As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute("SELECT * FROM MotorMeasure WHERE ID=" & iCurMeasureID)
        If Not LoadSet.EOF Then
            iQuantE = LoadSet.Fields("QuantityE").Value
            iQuantP = LoadSet.Fields("Quantityp").Value
        Else
            iQuantE = 0
            iQuantP = 0
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Returns the EPACT reference efficiency in percent for a motor size, enclosure, speed and
    ''' NEMA class, or -1 when no row matches. Callers compare their full-load efficiency with it.
    ''' Since a positive efficiency is never below -1, a failed lookup sends them to coefficient set
    ''' 1.
    ''' </summary>
    Public Function GetEpactEff(ByRef fHP As Single, ByRef iEnclosure As Short, ByRef fRPM As Single, Optional ByVal iYearBuilt As Short = -1, Optional ByRef iNEMAClass As Short = 0) As Single
        Dim strEpactEffcyField As String
        Dim fEpactEffcy As Single
        ' The year picks the column: before 1985 uses Efficiency1980, 1985 to 2000 uses
        ' Efficiency1985, and 2001 on uses Efficiency. No year (the default -1, or 0) also uses
        ' Efficiency.
        If iYearBuilt > 0 Then
            If iYearBuilt < 1985 Then
                strEpactEffcyField = "Efficiency1980"
            Else
                If iYearBuilt < 2001 Then
                    strEpactEffcyField = "Efficiency1985"
                Else
                    strEpactEffcyField = "Efficiency"
                End If
            End If
        Else
            strEpactEffcyField = "Efficiency"
        End If
        ' HP is formatted with the invariant culture so a fractional size such as 7.5 keeps its
        ' dot in the SQL text whatever the machine locale.
        Dim Epactsql As String = "SELECT " & strEpactEffcyField & " FROM EPACTEfficiency WHERE (HP = " & fHP.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")   AND (RPM = "
        Dim dStdRPM As Double
        ' The lookup uses standard speeds only, so RPM is rounded up to 900, 1200, 1800 or 3600.
        ' For example 1750 becomes 1800 and 1150 becomes 1200, and anything above 3600 is also
        ' treated as 3600.
        If fRPM <= 900 Then
            dStdRPM = 900
        Else
            If fRPM <= 1200 Then
                dStdRPM = 1200
            Else
                If fRPM <= 1800 Then
                    dStdRPM = 1800
                Else
                    If fRPM <= 3600 Then
                        dStdRPM = 3600
                    Else
                        dStdRPM = 3600
                    End If
                End If
            End If
        End If
        ' NEMA classes 0 and 1 map to column value 0, and every other class maps to 1.
        ' CalMotorLoad1, 2 and 3 omit the class, so their queries use NEMA = 0.
        Dim EpactLoadSet As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute(Epactsql & dStdRPM & ")   AND (Enclosure = " & iEnclosure & ")   AND (NEMA = " & CInt(IIf(iNEMAClass = 0 Or iNEMAClass = 1, 0, 1)) & ")")
        If Not EpactLoadSet.EOF Then
            fEpactEffcy = EpactLoadSet.Fields(strEpactEffcyField).Value
        Else
            fEpactEffcy = -1
        End If
        EpactLoadSet.Close()
        Return fEpactEffcy
    End Function

    ''' <summary>
    ''' Fills indexes 1 to 3 of fPrimaryCoef with the A, B and C terms of the curve for a standard
    ''' speed and CoeffType; index 0 is not used. In this module, type 0 or 1 serves as the
    ''' efficiency curve and type 2 as the power-factor curve. With no matching row the array is
    ''' left as it was. For the callers' freshly declared arrays that means zeros, so the curve
    ''' evaluates to 0.
    ''' </summary>
    Private Sub GetMotorCoef(ByRef fHP As Single, ByRef iEnclosure As Short, ByRef fRPM As Single, ByRef iType As Short, ByRef fPrimaryCoef() As Single)
        Dim LoadSet As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute("SELECT * FROM MotorCoefficients WHERE (HP = " & fHP.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") AND (RPM = " & fRPM & ") AND (Enclosure = " & iEnclosure & ") AND (CoeffType = " & iType & ")")
        If Not LoadSet.EOF Then
            fPrimaryCoef(1) = LoadSet.Fields("CoeffA").Value
            fPrimaryCoef(2) = LoadSet.Fields("CoeffB").Value
            fPrimaryCoef(3) = LoadSet.Fields("CoeffC").Value
        End If
        LoadSet.Close()
    End Sub

    Private Function DoQuadratic(ByRef fCoeff() As Single, ByRef X As Single) As Single
        ' Evaluates A + B*X + C*X^2 at a load fraction X. Example: coefficients 0.8, 0.4 and -0.2
        ' at X = 0.5 give 0.8 + 0.2 - 0.05 = 0.95, which callers use as a multiplier on full-load
        ' efficiency or power factor.
        Return fCoeff(1) + (fCoeff(2) * X) + (fCoeff(3) * X ^ 2)
    End Function

    ''' <summary>
    ''' First load guess from measured kW. Full-load input kW is HP times 0.7457 divided by the
    ''' efficiency fraction, and load is measured kW over that. Example: 10 HP at 90 percent gives
    ''' 8.286 kW, so 6 kW measured is a load of 0.724. A zero or negative efficiency returns 0.
    ''' </summary>
    Private Function CalcLoadEstimate1(ByRef fHP As Single, ByRef fEff As Single, ByRef fKW As Single) As Single
        Dim fHPinKW As Single
        Dim fVirtEst As Single
        Dim fHPEst As Single
        fHPinKW = (0.7457) ' #Define KWToHP 0.7457
        fVirtEst = 0
        If fEff > 0 Then
            fHPEst = (fHPinKW * fHP) / (fEff / 100)
            If fHPEst > 0 Then
                fVirtEst = fKW / fHPEst
            End If
        End If
        Return fVirtEst
    End Function

    ''' <summary>
    ''' Load guess when no kW is known: average measured line voltage over nameplate volts, times
    ''' average phase current over nameplate amps. Example: 450 V and 15 A against 460 V and 20 A
    ''' gives 0.978 * 0.75 = 0.734. Returns 0 when either nameplate value is not positive.
    ''' </summary>
    Private Function CalcLoadEstimate2(ByRef ExistMotor As MotorInfo, ByRef MeasInfo As MotorMeasureInfo) As Single
        Dim fNameVolts As Double
        Dim fNameAmps As Double
        Dim fMeasVolts As Double
        Dim fMeasAmps As Double
        Dim fVirtEst As Single
        fNameVolts = ExistMotor.fVolts
        fMeasVolts = (MeasInfo.fVoltsAB + MeasInfo.fVoltsBC + MeasInfo.fVoltsCA) / 3.0
        fNameAmps = ExistMotor.fAmps
        fMeasAmps = (MeasInfo.fAmpsA + MeasInfo.fAmpsB + MeasInfo.fAmpsC) / 3.0
        fVirtEst = 0
        If fNameVolts > 0 And fNameAmps > 0 Then
            fVirtEst = (fMeasVolts / fNameVolts) * (fMeasAmps / fNameAmps)
        End If
        Return fVirtEst
    End Function

    ''' <summary>
    ''' Three-phase input power in kW from the averaged voltage and current: V * I * PF * sqrt(3) /
    ''' 1000, with fPF a percentage. Example: 460 V, 20 A and 85 percent give about 13.54 kW.
    ''' </summary>
    Private Function CalcKwEstimate(ByRef MeasInfo As MotorMeasureInfo, ByRef fPF As Single) As Single
        Dim fMeasVolts As Double
        Dim fMeasAmps As Double
        fMeasVolts = (MeasInfo.fVoltsAB + MeasInfo.fVoltsBC + MeasInfo.fVoltsCA) / 3.0
        fMeasAmps = (MeasInfo.fAmpsA + MeasInfo.fAmpsB + MeasInfo.fAmpsC) / 3.0
        CalcKwEstimate = (fMeasVolts * fMeasAmps * (fPF / 100) * System.Math.Sqrt(3)) / 1000
    End Function

    ''' <summary>
    ''' Refines load by fixed-point iteration, writing back through fEff, fBHP and fLoad. Each pass
    ''' takes efficiency as the curve value at the current load times full-load efficiency, converts
    ''' input kW to shaft horsepower, and sets the next load from that BHP. Example: full-load 90
    ''' percent, curve 1.0, 6 kW and 10 HP give BHP 0.9*6/0.7457 = 7.24 and load 0.724. A zero BHP
    ''' keeps the previous load instead of setting it to 0.
    ''' </summary>
    Private Sub DoBHPIteration(ByRef iNumIter As Short, ByRef fFLEff As Single, ByRef fPiKW As Single, ByRef fHPSize As Single, ByRef fCoef() As Single, ByRef fEff As Single, ByRef fBHP As Single, ByRef fLoad As Single)
        Dim iIteration As Short
        For iIteration = 1 To iNumIter
            fEff = DoQuadratic(fCoef, fLoad) * fFLEff
            fBHP = (fEff / 100) * fPiKW / 0.7457
            If Not fBHP = 0 Then
                fLoad = fBHP / fHPSize
            End If
        Next iIteration
    End Sub

    ''' <summary>
    ''' True only when efficiency, HP and RPM are positive and the enclosure and rewound codes are
    ''' not negative. Every check runs, and any failure makes the result False.
    ''' </summary>
    Private Function CheckMotorInfo(ByRef MotInfo As MotorInfo) As Boolean
        CheckMotorInfo = True
        If MotInfo.fEffcy <= 0 Then CheckMotorInfo = False
        If MotInfo.fHPSize <= 0 Then CheckMotorInfo = False
        If MotInfo.fRPM <= 0 Then CheckMotorInfo = False
        If MotInfo.iEnclosure < 0 Then CheckMotorInfo = False
        If MotInfo.iRewound < 0 Then CheckMotorInfo = False
    End Function

    ''' <summary>
    ''' In effect the readings pass when kW is positive, or when all three line voltages and all
    ''' three phase currents are positive, whatever the power factor. CalMotorLoad then uses the
    ''' power factor to decide which path to take.
    ''' </summary>
    Private Function CheckMeasureInfo(ByRef MeasInfo As MotorMeasureInfo) As Boolean
        CheckMeasureInfo = False
        If MeasInfo.fKW > 0 Then
            CheckMeasureInfo = True
        Else
            If MeasInfo.fPwFactor > 0 And MeasInfo.fAmpsA > 0 And MeasInfo.fAmpsB > 0 And MeasInfo.fAmpsC > 0 And MeasInfo.fVoltsAB > 0 And MeasInfo.fVoltsBC > 0 And MeasInfo.fVoltsCA > 0 Then
                CheckMeasureInfo = True
            Else
                If MeasInfo.fAmpsA > 0 And MeasInfo.fAmpsB > 0 And MeasInfo.fAmpsC > 0 And MeasInfo.fVoltsAB > 0 And MeasInfo.fVoltsBC > 0 And MeasInfo.fVoltsCA > 0 Then
                    CheckMeasureInfo = True
                Else
                    'do nothing
                End If
            End If
        End If
    End Function


    'Regular Motors
    Public Sub CalMotorLoad(ByRef MotorDef As MotorInfo, ByRef ExistDef As MotorInfo, ByRef MeasureDef As MotorMeasureInfo, ByRef bExisting As Boolean, ByRef Results As MotorResults, ByRef imeasID As Short, Optional ByRef iYearBuilt As Short = -1)

        ' Entry point for measured motors. The proposed (MotorDef) and existing (ExistDef)
        ' nameplates must pass CheckMotorInfo and the readings must pass CheckMeasureInfo,
        ' otherwise all three results are zeroed. A run-time error in the checks or in the chosen
        ' path also ends with zeroed results.
        On Error GoTo RoutineError

        If Not (CheckMotorInfo(MotorDef)) Or Not (CheckMotorInfo(ExistDef)) Or Not (CheckMeasureInfo(MeasureDef)) Then
            Results.fBHP = 0
            Results.fKW = 0
            Results.fLoad = 0
            Exit Sub
        Else
            ' Measured kW takes priority. A positive power factor with full voltage and current
            ' readings is turned into kW by CalcKwEstimate. With voltage and current only,
            ' CalMotorLoad2 estimates the power factor from the curve.
            If MeasureDef.fKW > 0 Then
                CalMotorLoad1(MotorDef, ExistDef, MeasureDef.fKW, bExisting, Results, imeasID, iYearBuilt)
            Else
                If MeasureDef.fPwFactor > 0 And MeasureDef.fAmpsA > 0 And MeasureDef.fAmpsB > 0 And MeasureDef.fAmpsC > 0 And MeasureDef.fVoltsAB > 0 And MeasureDef.fVoltsBC > 0 And MeasureDef.fVoltsCA > 0 Then
                    Dim fEstKW As Single
                    fEstKW = CalcKwEstimate(MeasureDef, MeasureDef.fPwFactor)
                    CalMotorLoad1(MotorDef, ExistDef, fEstKW, bExisting, Results, imeasID, iYearBuilt)
                Else
                    CalMotorLoad2(MotorDef, ExistDef, MeasureDef, bExisting, Results, imeasID, iYearBuilt)
                End If
            End If
        End If

        Exit Sub

RoutineError:
        Results.fLoad = 0
        Results.fBHP = 0
        Results.fKW = 0
    End Sub

    ''' <summary>
    ''' Computes results from a known input kW, fPiKW. Every curve lookup uses the existing motor's
    ''' size, enclosure and speed. bExisting picks the curve and efficiency used for the final kW,
    ''' and whether BHP is scaled by quantity. Errors zero the results.
    ''' </summary>
    Public Sub CalMotorLoad1(ByRef MotorDef As MotorInfo, ByRef ExistDef As MotorInfo, ByRef fPiKW As Single, ByRef bExisting As Boolean, ByRef Results As MotorResults, ByVal imeasID As Short, Optional ByRef iYearBuilt As Short = -1)


        Dim fExistRPM As Single
        Dim fExistFLEff As Single
        Dim fExistEff As Single
        Dim fExistBHP As Single
        Dim fExistFLEffPrimCoef(3) As Single
        Dim fExistStdEff As Single
        Dim fExistStdEffPrimCoef(3) As Single
        Dim fExistPrimCoef(3) As Single
        Dim fExistEstLoad As Single
        Dim fVirtLoad As Single

        On Error GoTo RoutineError

        ' Must run before the quantity scaling below, since it sets the module-level counts.
        Call GetEPQuantity(imeasID)

        ' Same rounding up to a standard speed as in GetEpactEff, so GetMotorCoef receives a speed
        ' the coefficient table holds.
        If ExistDef.fRPM <= 900 Then
            fExistRPM = 900
        Else
            If ExistDef.fRPM <= 1200 Then
                fExistRPM = 1200
            Else
                If ExistDef.fRPM <= 1800 Then
                    fExistRPM = 1800
                Else
                    If ExistDef.fRPM <= 3600 Then
                        fExistRPM = 3600
                    Else
                        fExistRPM = 3600
                    End If
                End If
            End If
        End If
        ' A rewound motor is treated as one efficiency point below nameplate; for example 91
        ' becomes 90.
        If ExistDef.iRewound = 1 Then
            fExistFLEff = ExistDef.fEffcy - 1
        Else
            fExistFLEff = ExistDef.fEffcy
        End If
        ' For an existing motor with a known year, the motor's own efficiency stands as the
        ' standard, so the comparison below selects coefficient set 1. Otherwise the EPACT lookup
        ' runs without year or NEMA class, which means the Efficiency column and NEMA 0.
        If bExisting And iYearBuilt > -1 Then
            fExistStdEff = fExistFLEff
        Else
            fExistStdEff = GetEpactEff(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM)
            If bExisting And iYearBuilt > -1 And ExistDef.iRewound = 1 Then
                fExistStdEff = fExistStdEff - 1
            End If
        End If
        Dim fAdjustedSE As Short
        ' A below-standard motor uses coefficient set 0 and any other uses set 1. For example, 88
        ' against a standard of 91 picks set 0.
        If fExistFLEff < fExistStdEff Then
            fAdjustedSE = 0
        Else
            fAdjustedSE = 1
        End If
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, fAdjustedSE, fExistStdEffPrimCoef)
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, 1, fExistFLEffPrimCoef)
        ' fExistPrimCoef is the curve for the final kW. An existing motor gets the full-load set.
        ' A proposed motor gets the set chosen above when its efficiency is below standard,
        ' otherwise the full-load set.
        If bExisting Then
            fExistPrimCoef(1) = fExistFLEffPrimCoef(1)
            fExistPrimCoef(2) = fExistFLEffPrimCoef(2)
            fExistPrimCoef(3) = fExistFLEffPrimCoef(3)
        Else
            If MotorDef.fEffcy < fExistStdEff Then
                fExistPrimCoef(1) = fExistStdEffPrimCoef(1)
                fExistPrimCoef(2) = fExistStdEffPrimCoef(2)
                fExistPrimCoef(3) = fExistStdEffPrimCoef(3)
            Else
                fExistPrimCoef(1) = fExistFLEffPrimCoef(1)
                fExistPrimCoef(2) = fExistFLEffPrimCoef(2)
                fExistPrimCoef(3) = fExistFLEffPrimCoef(3)
            End If
        End If
        fExistEff = 0
        fExistBHP = 0
        ' The load iteration uses the set chosen by fAdjustedSE for four passes, starting from the
        ' CalcLoadEstimate1 guess. fExistEstLoad is updated in place and feeds the final
        ' efficiency below.
        fExistEstLoad = CalcLoadEstimate1(ExistDef.fHPSize, fExistFLEff, fPiKW)
        DoBHPIteration(4, fExistFLEff, fPiKW, ExistDef.fHPSize, fExistStdEffPrimCoef, fExistEff, fExistBHP, fExistEstLoad)
        If bExisting Then
            Results.fBHP = fExistBHP
        Else
            ' BHP is scaled by existing/proposed counts from GetEPQuantity. Example: 10 BHP with
            ' QuantityE 4 and QuantityP 2 gives 20 BHP per proposed motor. When no MotorMeasure
            ' row matched, iQuantE and iQuantP are 0 and BHP is not scaled.
            Results.fBHP = IIf(iQuantP > 0, fExistBHP * iQuantE / iQuantP, fExistBHP)
        End If
        ' Load is taken against MotorDef's nameplate HP. Input kW is BHP over the efficiency
        ' fraction at the iterated load, times 0.7457; for example 7.24 BHP at 0.90 gives 6.0 kW.
        ' A zero BHP zeroes both load and kW.
        If Not Results.fBHP = 0 Then
            Results.fLoad = Results.fBHP / MotorDef.fHPSize
            If bExisting Then
                fVirtLoad = (DoQuadratic(fExistPrimCoef, fExistEstLoad) * fExistFLEff) / 100
            Else
                fVirtLoad = (DoQuadratic(fExistPrimCoef, fExistEstLoad) * MotorDef.fEffcy) / 100
            End If
            Results.fKW = (Results.fBHP / fVirtLoad) * 0.7457
        Else
            Results.fLoad = 0
            Results.fKW = 0
        End If

        Exit Sub

RoutineError:
        Results.fLoad = 0
        Results.fBHP = 0
        Results.fKW = 0
    End Sub


    'Regular Motors
    Public Sub CalMotorLoad2(ByRef MotorDef As MotorInfo, ByRef ExistDef As MotorInfo, ByRef MeasureDef As MotorMeasureInfo, ByRef bExisting As Boolean, ByRef Results As MotorResults, ByVal imeasID As Short, Optional ByRef iYearBuilt As Short = -1)

        ' Used when neither kW nor power factor was measured. Load starts from voltage and current
        ' ratios, power factor comes from the type 2 curve, and kW, efficiency and load are
        ' refined together. Unlike CalMotorLoad1, this path passes iYearBuilt to GetEpactEff, so
        ' older motors use the older efficiency columns and the existing motor is always compared
        ' with the table value.
        Dim fExistRPM As Single
        Dim fExistFLEff As Single
        Dim fExistEff As Single
        Dim fExistBHP As Single
        Dim fExistFLEffPrimCoef(3) As Single
        Dim fExistStdEffPrimCoef(3) As Single
        Dim fExistStdEff As Single
        Dim fExistPowFacPrimCoef(3) As Single
        Dim fExistPrimCoef(3) As Single
        Dim fExistEstLoad As Single
        Dim fVirtLoad As Single
        Dim iNumIter As Short
        Dim fExistKw As Single
        Dim fExistPowFac As Single

        On Error GoTo RoutineError
        Call GetEPQuantity(imeasID)

        If ExistDef.fRPM <= 900 Then
            fExistRPM = 900
        Else
            If ExistDef.fRPM <= 1200 Then
                fExistRPM = 1200
            Else
                If ExistDef.fRPM <= 1800 Then
                    fExistRPM = 1800
                Else
                    If ExistDef.fRPM <= 3600 Then
                        fExistRPM = 3600
                    Else
                        fExistRPM = 3600
                    End If
                End If
            End If
        End If
        If ExistDef.iRewound = 1 Then
            fExistFLEff = ExistDef.fEffcy - 1
        Else
            fExistFLEff = ExistDef.fEffcy
        End If

        fExistStdEff = GetEpactEff(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, iYearBuilt)

        Dim fAdjustedSE As Short
        If fExistFLEff < fExistStdEff Then
            fAdjustedSE = 0
        Else
            fAdjustedSE = 1
        End If
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, fAdjustedSE, fExistStdEffPrimCoef)
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, 1, fExistFLEffPrimCoef)
        ' Type 2 coefficients give the power-factor multiplier at a given load.
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, 2, fExistPowFacPrimCoef)
        If bExisting Then
            fExistPrimCoef(1) = fExistFLEffPrimCoef(1)
            fExistPrimCoef(2) = fExistFLEffPrimCoef(2)
            fExistPrimCoef(3) = fExistFLEffPrimCoef(3)
        Else
            If MotorDef.fEffcy < fExistStdEff Then
                fExistPrimCoef(1) = fExistStdEffPrimCoef(1)
                fExistPrimCoef(2) = fExistStdEffPrimCoef(2)
                fExistPrimCoef(3) = fExistStdEffPrimCoef(3)
            Else
                fExistPrimCoef(1) = fExistFLEffPrimCoef(1)
                fExistPrimCoef(2) = fExistFLEffPrimCoef(2)
                fExistPrimCoef(3) = fExistFLEffPrimCoef(3)
            End If
        End If

        fExistEff = 0
        fExistBHP = 0
        ' The starting load comes from voltage and current ratios because no kW is available yet.
        fExistEstLoad = CalcLoadEstimate2(ExistDef, MeasureDef)

        'iterate
        fExistBHP = ExistDef.fHPSize * fExistEstLoad
        ' Four outer passes, each with three inner efficiency passes. Power factor is re-estimated
        ' as the curve at the latest load times the nameplate full-load power factor in percent,
        ' then turned into kW from the averaged readings and fed to DoBHPIteration, which updates
        ' load for the next pass. Example: a curve value of 0.95 with an 85 percent nameplate
        ' gives 80.75 percent.
        For iNumIter = 1 To 4
            fExistPowFac = DoQuadratic(fExistPowFacPrimCoef, fExistEstLoad) * ExistDef.fFLPwFactor
            fExistKw = CalcKwEstimate(MeasureDef, fExistPowFac)
            DoBHPIteration(3, fExistFLEff, fExistKw, ExistDef.fHPSize, fExistStdEffPrimCoef, fExistEff, fExistBHP, fExistEstLoad)
        Next iNumIter

        If bExisting Then
            Results.fBHP = fExistBHP
        Else
            Results.fBHP = IIf(iQuantP > 0, fExistBHP * iQuantE / iQuantP, fExistBHP)
        End If
        ' Final load and kW follow the same rules as in CalMotorLoad1, using the curve at the last
        ' iterated load.
        If Not Results.fBHP = 0 Then
            Results.fLoad = Results.fBHP / MotorDef.fHPSize 'so load is relative to nameplate size
            If bExisting Then
                fVirtLoad = (DoQuadratic(fExistPrimCoef, fExistEstLoad) * fExistFLEff) / 100
            Else
                fVirtLoad = (DoQuadratic(fExistPrimCoef, fExistEstLoad) * MotorDef.fEffcy) / 100
            End If
            Results.fKW = (Results.fBHP / fVirtLoad) * 0.7457
        Else
            Results.fLoad = 0
            Results.fKW = 0
        End If

        Exit Sub

RoutineError:
        Results.fLoad = 0
        Results.fBHP = 0
        Results.fKW = 0
    End Sub

    ''' <summary>
    ''' Computes kW from a BHP the caller has already placed in Results.fBHP, with no field
    ''' readings, so Results is both input and output. iInstallType decides whether proposed BHP is
    ''' scaled by quantity and whether the curve load is capped.
    ''' </summary>
    Public Sub CalMotorLoad3(ByRef MotorDef As MotorInfo, ByRef ExistDef As MotorInfo, ByRef bExisting As Boolean, ByRef iMotorID As Integer, ByRef Results As MotorResults, ByVal iInstallType As GlobalVars.InstallType, ByRef imeasID As Short, Optional ByRef iYearBuilt As Short = -1)

        Dim fExistRPM As Single
        Dim fExistFLEff As Single
        Dim fExistEff As Single
        Dim fExistBHP As Single
        Dim fExistFLEffPrimCoef(3) As Single
        Dim fExistStdEffPrimCoef(3) As Single
        Dim fExistStdEff As Single
        Dim fExistPowFacPrimCoef(3) As Single
        Dim fExistPrimCoef(3) As Single
        Dim fExistEstLoad As Single
        Dim fVirtLoad As Single

        On Error GoTo RoutineError
        Call GetEPQuantity(imeasID)

        ' Only the nameplates are checked here. The quantities have already been fetched, so they
        ' are set even when the results are zeroed.
        If Not (CheckMotorInfo(MotorDef)) Or Not (CheckMotorInfo(ExistDef)) Then
            Results.fBHP = 0
            Results.fKW = 0
            Results.fLoad = 0
            Exit Sub
        End If

        If ExistDef.fRPM <= 900 Then
            fExistRPM = 900
        Else
            If ExistDef.fRPM <= 1200 Then
                fExistRPM = 1200
            Else
                If ExistDef.fRPM <= 1800 Then
                    fExistRPM = 1800
                Else
                    If ExistDef.fRPM <= 3600 Then
                        fExistRPM = 3600
                    Else
                        fExistRPM = 3600
                    End If
                End If
            End If
        End If
        If ExistDef.iRewound = 1 Then
            fExistFLEff = ExistDef.fEffcy - 1
        Else
            fExistFLEff = ExistDef.fEffcy
        End If

        fExistStdEff = GetEpactEff(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, iYearBuilt)

        Dim fAdjustedSE As Short
        If fExistFLEff < fExistStdEff Then
            fAdjustedSE = 0
        Else
            fAdjustedSE = 1
        End If
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, fAdjustedSE, fExistStdEffPrimCoef)
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, 1, fExistFLEffPrimCoef)
        Call GetMotorCoef(ExistDef.fHPSize, ExistDef.iEnclosure, fExistRPM, 2, fExistPowFacPrimCoef)
        If bExisting Then
            fExistPrimCoef(1) = fExistFLEffPrimCoef(1)
            fExistPrimCoef(2) = fExistFLEffPrimCoef(2)
            fExistPrimCoef(3) = fExistFLEffPrimCoef(3)
        Else
            If MotorDef.fEffcy < fExistStdEff Then
                fExistPrimCoef(1) = fExistStdEffPrimCoef(1)
                fExistPrimCoef(2) = fExistStdEffPrimCoef(2)
                fExistPrimCoef(3) = fExistStdEffPrimCoef(3)
            Else
                fExistPrimCoef(1) = fExistFLEffPrimCoef(1)
                fExistPrimCoef(2) = fExistFLEffPrimCoef(2)
                fExistPrimCoef(3) = fExistFLEffPrimCoef(3)
            End If
        End If

        fExistEff = 0
        fExistBHP = 0
        fExistEstLoad = 0

        ' This is the incoming BHP; zeroing fExistBHP above does not touch Results.
        fExistBHP = Results.fBHP

        If bExisting Then
            Results.fBHP = fExistBHP
        Else
            ' A new installation keeps the given BHP unscaled; other proposed cases are scaled by
            ' the quantities.
            If iInstallType = GlobalVars.InstallType.NEW_INSTALL Then
                Results.fBHP = fExistBHP
            Else
                'Depends on the item quantities
                'if no action applied to the motor then BHP depends on the number of the motor and item quantity
                Results.fBHP = IIf(iQuantP > 0, fExistBHP * iQuantE / iQuantP, fExistBHP)
            End If

        End If
        If Not Results.fBHP = 0 Then
            Results.fLoad = Results.fBHP / MotorDef.fHPSize 'so load is relative to nameplate size
            ' For an increased-load retrofit, the curve is read at no more than full load while
            ' the reported load keeps the true ratio. For example, 12 BHP on a 10 HP motor reports
            ' 1.2 but evaluates efficiency at 1.0.
            If iInstallType = GlobalVars.InstallType.RETROFIT_INCREASED_LOAD Then
                fExistEstLoad = Math.Min(Results.fLoad, 1)
            Else
                fExistEstLoad = Results.fLoad
            End If
            If bExisting Then
                fVirtLoad = (DoQuadratic(fExistPrimCoef, fExistEstLoad) * fExistFLEff) / 100
            Else
                fVirtLoad = (DoQuadratic(fExistPrimCoef, fExistEstLoad) * MotorDef.fEffcy) / 100
            End If
            Results.fKW = (Results.fBHP / fVirtLoad) * 0.7457
        Else
            Results.fLoad = 0
            Results.fKW = 0
        End If

        Exit Sub

RoutineError:
        Results.fLoad = 0
        Results.fBHP = 0
        Results.fKW = 0
    End Sub

    ''' <summary>
    ''' Annual hours are hours per day * days per week * weeks per year * duty, scaled by the fixed
    ''' factor 1.0027473. Duty is multiplied as stored, so it acts as a fraction: 8 h, 5 days and 50
    ''' weeks at 0.5 give 1000 * 1.0027473 = 1002.7 hours. A total above 8760 raises a warning box
    ''' but is still kept.
    ''' </summary>
    Public Sub TotOperHrs(ByRef CurHrs As MotorOpHours)
        With CurHrs
            Dim fTmpHrs As Single
            Dim fWeekHrs As Single
            fWeekHrs = 1.0027473
            fTmpHrs = (.fHours * .fDays * .fWeeks)
            .fTotalsHrs = fTmpHrs * .fDuty * fWeekHrs
            If .fTotalsHrs > 8760 Then
                MsgBox("Please check input!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills the baseline side from the existing results and the proposed side from the proposed
    ''' ones. Demand is per-motor kW times count, and energy is that times annual hours; for example
    ''' 6 kW * 3 motors * 2000 h = 36000 kWh. Modulated hours and therms are set to 0, and no
    ''' difference is computed here.
    ''' </summary>
    Public Sub MotorEgySavings(ByRef ResE As MotorResults, ByRef NumE As Short, ByRef OpE As MotorOpHours, ByRef ResP As MotorResults, ByRef NumP As Short, ByRef OpP As MotorOpHours, ByRef Results As CalcResults.CALC_RESULTS)
        With Results
            .dBaselineHourFL = OpE.fTotalsHrs
            .dBaselineHourMod = 0
            .dBaselineKW = ResE.fKW * NumE
            .dBaselineKWH = (ResE.fKW * NumE) * OpE.fTotalsHrs
            .dBaselineTherms = 0

            .dProposedHourFL = OpP.fTotalsHrs
            .dProposedHourMod = 0
            .dProposedKW = ResP.fKW * NumP
            .dProposedKWH = (ResP.fKW * NumP) * OpP.fTotalsHrs
            .dProposedTherms = 0

        End With
    End Sub

    ''' <summary>
    ''' Reads the nameplate from the MotorDetails row with this ID; with no row, MotorDef is left
    ''' unchanged. Numeric fields are assigned straight from the field values, while text fields are
    ''' trimmed and code fields converted through the Utils helpers.
    ''' </summary>
    Public Sub LoadMotorInfo(ByRef MotorDef As MotorInfo, ByRef iID As Short)
        Dim LoadSet As ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorDetails WHERE ID=" & iID
        LoadSet = GlobalVars.WorkingDatabase.Execute(strSQL)
        If Not LoadSet.EOF Then
            MotorDef.fHPSize = LoadSet.Fields("HP").Value
            MotorDef.fRPM = LoadSet.Fields("RPM").Value
            MotorDef.fSerfactor = LoadSet.Fields("ServiceFactor").Value
            MotorDef.fVolts = LoadSet.Fields("Volts").Value
            MotorDef.fAmps = LoadSet.Fields("Amps").Value
            MotorDef.fFLPwFactor = LoadSet.Fields("PowerFactor").Value
            MotorDef.fEffcy = LoadSet.Fields("Efficiency").Value
            MotorDef.strLetterCode = Trim(Utils.SafeCStr(LoadSet.Fields("EffLetterCode")))
            MotorDef.strManufacturer = Trim(Utils.SafeCStr(LoadSet.Fields("Manufacturer")))
            MotorDef.strModelNum = Trim(Utils.SafeCStr(LoadSet.Fields("ModelNum")))
            MotorDef.strSerialNum = Trim(Utils.SafeCStr(LoadSet.Fields("SerialNum")))
            MotorDef.strFrame = Trim(Utils.SafeCStr(LoadSet.Fields("Frame")))
            MotorDef.iRewound = CShort(Utils.SafeCInt(LoadSet.Fields("Rewound")))
            MotorDef.iNEMAClass = CShort(Utils.SafeCInt(LoadSet.Fields("NEMAClass")))
            MotorDef.iEnclosure = CShort(Utils.SafeCInt(LoadSet.Fields("Enclosure")))
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Reads one field-measurement row; with no row, MeasureDef is left unchanged.
    ''' </summary>
    Public Sub LoadMotorMeasureInfo(ByRef MeasureDef As MotorMeasureInfo, ByRef iID As Short)
        Dim LoadSet As ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorFieldMeasurement WHERE ID=" & iID
        LoadSet = GlobalVars.WorkingDatabase.Execute(strSQL)
        If Not LoadSet.EOF Then
            MeasureDef.strDate = Trim(Utils.SafeCStr(LoadSet.Fields("CurDate")))
            MeasureDef.strTime = Trim(Utils.SafeCStr(LoadSet.Fields("CurTime")))
            MeasureDef.iNormalLoad = CShort(Utils.SafeCInt(LoadSet.Fields("NormalLoad")))
            MeasureDef.fKW = LoadSet.Fields("KW").Value
            MeasureDef.fPwFactor = LoadSet.Fields("PowerFactor").Value
            MeasureDef.fVoltsAB = LoadSet.Fields("VoltsAB").Value
            MeasureDef.fVoltsBC = LoadSet.Fields("VoltsBC").Value
            MeasureDef.fVoltsCA = LoadSet.Fields("VoltsCA").Value
            MeasureDef.fAmpsA = LoadSet.Fields("AmpsA").Value
            MeasureDef.fAmpsB = LoadSet.Fields("AmpsB").Value
            MeasureDef.fAmpsC = LoadSet.Fields("AmpsC").Value
        End If
        LoadSet.Close()
    End Sub


    ''' <summary>
    ''' Schedule values share the MotorDetails row with the nameplate. The total is recomputed here,
    ''' so TotOperHrs may show its warning during loading. With no row nothing is set, including the
    ''' total.
    ''' </summary>
    Public Sub LoadMotorOpHours(ByRef MotorHrs As MotorOpHours, ByRef iID As Short)
        Dim LoadSet As ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorDetails WHERE ID=" & iID
        LoadSet = GlobalVars.WorkingDatabase.Execute(strSQL)
        If Not LoadSet.EOF Then
            MotorHrs.fDays = LoadSet.Fields("DaysPerWeek").Value
            MotorHrs.fDuty = LoadSet.Fields("DutyCycle").Value
            MotorHrs.fHours = LoadSet.Fields("HoursPerDay").Value
            MotorHrs.fWeeks = LoadSet.Fields("WeeksPerYear").Value
            Call TotOperHrs(MotorHrs)
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Reads the stored BHP, load and kW from the same MotorDetails row.
    ''' </summary>
    Public Sub LoadMotorResultInfo(ByRef MotorRes As MotorResults, ByRef iID As Short)
        Dim LoadSet As ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorDetails WHERE ID=" & iID
        LoadSet = GlobalVars.WorkingDatabase.Execute(strSQL)
        If Not LoadSet.EOF Then
            MotorRes.fBHP = LoadSet.Fields("BHP").Value
            MotorRes.fLoad = LoadSet.Fields("Load").Value
            MotorRes.fKW = LoadSet.Fields("KW").Value
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Reads twenty percentages from columns named 5, 10 and so on up to 100 into indexes 1 to 20,
    ''' so the array needs an upper bound of at least 20. For example, index 3 comes from column 15.
    ''' A missing row zeroes all twenty.
    ''' </summary>
    Public Sub LoadPercentages(ByRef fPct() As Single, ByRef iPctID As Short)
        Dim LoadSet As ADODB.Recordset
        Dim strSQL As String
        Dim iPct As Short
        Dim Tmp As String
        strSQL = "SELECT * FROM OperatingPercentages WHERE ID =" & iPctID
        LoadSet = GlobalVars.WorkingDatabase.Execute(strSQL)
        If Not LoadSet.EOF Then
            For iPct = 1 To 20
                ' The product is converted to a string, so the column is looked up by name rather
                ' than by position.
                Tmp = iPct * 5
                fPct(iPct) = LoadSet.Fields(Tmp).Value
            Next iPct
        Else
            For iPct = 1 To 20
                fPct(iPct) = 0
            Next iPct
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Same twenty-column layout as LoadPercentages, selected by strategy. If several rows share
    ''' the strategy, only the first is read.
    ''' </summary>
    Public Sub LoadPVSDEffcy(ByRef fEffcy() As Single, ByRef iStrategy As Short)
        Dim LoadSet As ADODB.Recordset
        Dim strSQL As String
        Dim iTmp As Short
        Dim Tmp As String
        strSQL = "SELECT * FROM PVSDEfficiency WHERE (Strategy = " & iStrategy & " )"
        LoadSet = GlobalVars.WorkingDatabase.Execute(strSQL)
        If Not LoadSet.EOF Then
            For iTmp = 1 To 20
                Tmp = iTmp * 5
                fEffcy(iTmp) = LoadSet.Fields(Tmp).Value
            Next iTmp
        Else
            For iTmp = 1 To 20
                fEffcy(iTmp) = 0
            Next iTmp
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Inserts or updates the MotorDetails row for this ID. After AddNew the new record is current,
    ''' so EOF is false and the field block below runs for new and existing rows alike. Update
    ''' commits it.
    ''' </summary>
    Public Sub SaveMotorInfo(ByRef MotorDef As MotorInfo, ByRef iID As Short)
        Dim LoadSet As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorDetails WHERE ID=" & iID
        LoadSet.Open(strSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If LoadSet.EOF Then
            LoadSet.AddNew()
            LoadSet.Fields("ID").Value = iID
        End If
        If Not LoadSet.EOF Then
            LoadSet.Fields("HP").Value = MotorDef.fHPSize
            LoadSet.Fields("RPM").Value = MotorDef.fRPM
            LoadSet.Fields("ServiceFactor").Value = MotorDef.fSerfactor
            LoadSet.Fields("Volts").Value = MotorDef.fVolts
            LoadSet.Fields("Amps").Value = MotorDef.fAmps
            LoadSet.Fields("PowerFactor").Value = MotorDef.fFLPwFactor
            LoadSet.Fields("Efficiency").Value = MotorDef.fEffcy
            LoadSet.Fields("EffLetterCode").Value = Utils.NonEmptyString(MotorDef.strLetterCode)
            LoadSet.Fields("Manufacturer").Value = Utils.NonEmptyString(MotorDef.strManufacturer)
            LoadSet.Fields("ModelNum").Value = Utils.NonEmptyString(MotorDef.strModelNum)
            LoadSet.Fields("SerialNum").Value = Utils.NonEmptyString(MotorDef.strSerialNum)
            LoadSet.Fields("Frame").Value = Utils.NonEmptyString(MotorDef.strFrame)
            LoadSet.Fields("Rewound").Value = MotorDef.iRewound
            LoadSet.Fields("NEMAClass").Value = MotorDef.iNEMAClass
            LoadSet.Fields("Enclosure").Value = MotorDef.iEnclosure
            LoadSet.Update()
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Inserts or updates the measurement row the same way as SaveMotorInfo.
    ''' </summary>
    Public Sub SaveMotorMeasureInfo(ByRef MeasureDef As MotorMeasureInfo, ByRef iID As Short)
        Dim LoadSet As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorFieldMeasurement WHERE ID=" & iID
        LoadSet.Open(strSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If LoadSet.EOF Then
            LoadSet.AddNew()
            LoadSet.Fields("ID").Value = iID
        End If
        If Not LoadSet.EOF Then
            LoadSet.Fields("CurDate").Value = Utils.NonEmptyString(MeasureDef.strDate)
            LoadSet.Fields("CurTime").Value = Utils.NonEmptyString(MeasureDef.strTime)
            LoadSet.Fields("NormalLoad").Value = MeasureDef.iNormalLoad
            LoadSet.Fields("KW").Value = MeasureDef.fKW
            LoadSet.Fields("PowerFactor").Value = MeasureDef.fPwFactor
            LoadSet.Fields("VoltsAB").Value = MeasureDef.fVoltsAB
            LoadSet.Fields("VoltsBC").Value = MeasureDef.fVoltsBC
            LoadSet.Fields("VoltsCA").Value = MeasureDef.fVoltsCA
            LoadSet.Fields("AmpsA").Value = MeasureDef.fAmpsA
            LoadSet.Fields("AmpsB").Value = MeasureDef.fAmpsB
            LoadSet.Fields("AmpsC").Value = MeasureDef.fAmpsC
            LoadSet.Update()
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Only updates an existing MotorDetails row and never adds one, so the nameplate or results
    ''' must be saved first for the schedule to be kept. The derived total hours are not stored.
    ''' </summary>
    Public Sub SaveMotorOpHours(ByRef MotorHrs As MotorOpHours, ByRef iID As Short)
        Dim LoadSet As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorDetails WHERE ID=" & iID
        LoadSet.Open(strSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If Not LoadSet.EOF Then
            LoadSet.Fields("DaysPerWeek").Value = MotorHrs.fDays
            LoadSet.Fields("DutyCycle").Value = MotorHrs.fDuty
            LoadSet.Fields("HoursPerDay").Value = MotorHrs.fHours
            LoadSet.Fields("WeeksPerYear").Value = MotorHrs.fWeeks
            LoadSet.Update()
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Inserts or updates BHP, load and kW in the MotorDetails row, which can create the row that
    ''' SaveMotorOpHours needs.
    ''' </summary>
    Public Sub SaveMotorResultInfo(ByRef MotorRes As MotorResults, ByRef iID As Short)
        Dim LoadSet As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM MotorDetails WHERE ID=" & iID
        LoadSet.Open(strSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If LoadSet.EOF Then
            LoadSet.AddNew()
            LoadSet.Fields("ID").Value = iID
        End If
        If Not LoadSet.EOF Then
            LoadSet.Fields("BHP").Value = MotorRes.fBHP
            LoadSet.Fields("Load").Value = MotorRes.fLoad
            LoadSet.Fields("KW").Value = MotorRes.fKW
            LoadSet.Update()
        End If
        LoadSet.Close()
    End Sub

    ''' <summary>
    ''' Writes indexes 1 to 20 of fPct into columns 5 through 100, adding the row first when it does
    ''' not exist.
    ''' </summary>
    Public Sub SavePercentages(ByRef fPct() As Single, ByRef iPctID As Short)
        Dim LoadSet As New ADODB.Recordset
        Dim iPct As Short
        Dim Tmp As String
        LoadSet.Open("SELECT * FROM OperatingPercentages WHERE ID =" & iPctID, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If LoadSet.EOF Then
            LoadSet.AddNew()
            LoadSet.Fields("ID").Value = iPctID
        End If

        For iPct = 1 To 20
            Tmp = iPct * 5
            LoadSet.Fields(Tmp).Value = fPct(iPct)
        Next iPct

        LoadSet.Update()
        LoadSet.Close()
    End Sub

End Module
