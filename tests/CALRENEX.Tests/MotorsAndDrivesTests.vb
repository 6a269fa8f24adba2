Imports Xunit
Imports CALRENEX

''' <summary>
''' Tests of the motor, drive, injection-molder and pump-off calculators. Each test other than the
''' pump-off one first calls TestDatabases.Start, then checks figures that can be traced by hand
''' from the inputs it sets.
''' </summary>
Public Class MotorsAndDrivesTests
    <Fact>
    Public Sub ProcessVSDEfficiencyCurvesLoadByStrategy()
        TestDatabases.Start()
        ' VB sizes this array 0 to 20, giving 21 slots; the test reads only slots 1 and 20.
        Dim eff(20) As Single
        ' Fills eff with the curve for strategy code 6. The asserts pin its first point at 0.24
        ' and its last at 1.0.
        modMotorDetails.LoadPVSDEffcy(eff, 6)
        Assert.Equal(0.24F, eff(1))
        Assert.Equal(1.0F, eff(20))
    End Sub

    <Fact>
    Public Sub InjectionMolderSavesByMachineType()
        TestDatabases.Start()
        Dim info As New modCMInjMolder.tInjMolderInfo
        info.Type = modCMInjMolder.InjMolderType.STANDARD_HYDRAULIC_MACHINE
        info.PrType = modCMInjMolder.InjMolderType.ALL_ELECTRIC_MACHINE
        ' Production rate 100 × 4000 hours × quantity 1 gives the 400,000 lbs/yr that the comment
        ' below starts from.
        info.PrProdRate = 100 : info.PrOpHours = 4000 : info.PrQuantity = 1
        Dim res As CalcResults.CALC_RESULTS, incent As Double
        modCMInjMolder.InjectionEnergySavings(info, 0.1, 0, incent, GlobalVars.InstallType.NEW_INSTALL, res)
        ' 400,000 lbs/yr: 0.93 against 0.2 kWh per 2.205 lbs at 90% gives 151,837 - 32,653 kWh.
        Assert.Equal(151837, res.dBaselineKWH, 0)
        ' Asserting the difference checks the savings themselves: 151,837 − 32,653 = 119,184 kWh,
        ' compared to whole units.
        Assert.Equal(119184, res.dBaselineKWH - res.dProposedKWH, 0)
    End Sub

    <Fact>
    Public Sub MotorsUseTheEpactEfficiencyAndYearlyHours()
        TestDatabases.Start()
        ' With the fourth argument left out, 10 hp, enclosure 0 and 1100 rpm give 90.2.
        Assert.Equal(90.2F, modMotorDetails.GetEpactEff(10, 0, 1100))
        ' Passing 1980 as the fourth argument gives a lower figure, 85.7, for the same size,
        ' enclosure and speed.
        Assert.Equal(85.7F, modMotorDetails.GetEpactEff(10, 0, 1100, 1980))
        Dim e As New modMotorDetails.MotorResults, p As New modMotorDetails.MotorResults
        Dim h As New modMotorDetails.MotorOpHours
        ' Both sides share the same hours, so the savings rest only on the kW gap and the counts:
        ' (8.4 − 8.1) kW × 4000 h × 2 motors = 2400 kWh.
        e.fKW = 8.4 : p.fKW = 8.1 : h.fTotalsHrs = 4000
        Dim res As CalcResults.CALC_RESULTS
        modMotorDetails.MotorEgySavings(e, 2, h, p, 2, h, res)
        Assert.Equal(2400, res.dBaselineKWH - res.dProposedKWH, 1)
    End Sub

    <Fact>
    Public Sub VoltsAndAmpsWithTheNameplatePowerFactorGiveTheLoadAndKW()
        TestDatabases.Start()
        Dim m As New modMotorDetails.MotorInfo, v As New modMotorDetails.MotorMeasureInfo, r As New modMotorDetails.MotorResults
        ' Nameplate full-load amps are 60 and the measured amps below are 30 on each phase, so the
        ' motor runs near half of its nameplate current.
        m.fHPSize = 25 : m.fRPM = 1750 : m.fVolts = 460 : m.fAmps = 60 : m.fFLPwFactor = 85
        m.fEffcy = modMotorDetails.GetEpactEff(25, 0, 1750)
        v.fVoltsAB = 460 : v.fVoltsBC = 460 : v.fVoltsCA = 460 : v.fAmpsA = 30 : v.fAmpsB = 30 : v.fAmpsC = 30
        modMotorDetails.CalMotorLoad(m, m, v, True, r, 0)
        ' No kW or power factor measured: 460 V and 30 A are 23.9 kVA, at 95 % load nearly the nameplate 85 % power factor.
        Assert.Equal(0.95, r.fLoad, 2)
        ' 23.9 kVA × 0.85 ≈ 20.3 kW.
        Assert.Equal(20.3, r.fKW, 1)
    End Sub

    ' A proposed motor of a measure with no MotorMeasure row is not scaled by the counts of the measure before it.
    <Fact>
    Public Sub ProposedMotorWithoutCountsIsNotScaledByTheLastMeasures()
        TestDatabases.Start()
        ' A MotorMeasure row for ID 2341 with 4 existing and 2 proposed motors gives a scale of 4
        ' / 2 = 2.
        GlobalVars.WorkingDatabase.Execute("INSERT INTO MotorMeasure (ID, QuantityE, Quantityp) VALUES (2341, 4, 2)")
        Dim m As New modMotorDetails.MotorInfo, v As New modMotorDetails.MotorMeasureInfo, r As New modMotorDetails.MotorResults
        m.fHPSize = 25 : m.fRPM = 1750 : m.fVolts = 460 : m.fAmps = 60 : m.fFLPwFactor = 85
        m.fEffcy = modMotorDetails.GetEpactEff(25, 0, 1750)
        v.fVoltsAB = 460 : v.fVoltsBC = 460 : v.fVoltsCA = 460 : v.fAmpsA = 30 : v.fAmpsB = 30 : v.fAmpsC = 30
        ' This first call uses ID 2341, which has the row inserted above, so the proposed BHP
        ' comes out doubled.
        modMotorDetails.CalMotorLoad(m, m, v, False, r, 2341)
        ' Four existing motors' load on two proposed ones: twice the BHP each.
        Dim fScaled As Single = r.fBHP
        ' ID 2342 has no MotorMeasure row. If the 4 and 2 counts from the call before were kept,
        ' the BHP would again be twice the unscaled value; the assert requires exactly half of it.
        modMotorDetails.CalMotorLoad(m, m, v, False, r, 2342)
        Assert.Equal(fScaled / 2, r.fBHP, 3)
    End Sub

    <Fact>
    Public Sub EverySizeTheMotorPageOffersHasItsEfficiencyAndCurves()
        TestDatabases.Start()
        Dim missing As New List(Of String)
        Using f As New frmMotorDetails
            ' Each horsepower size in the form's size list is run at three speeds and both
            ' enclosure codes, 0 and 1.
            For Each o As Object In f.cboHPsize.Items
                For Each rpm As Single In {1150, 1750, 3550}
                    For enc As Short = 0 To 1
                        Dim m As New modMotorDetails.MotorInfo, v As New modMotorDetails.MotorMeasureInfo, r As New modMotorDetails.MotorResults
                        m.fHPSize = CSng(o) : m.fRPM = rpm : m.iEnclosure = enc : m.fVolts = 460 : m.fFLPwFactor = 85
                        ' Below the EPACT minimum: the load runs on the standard curve, the kW on the full-load one, the power factor on its own.
                        m.fEffcy = modMotorDetails.GetEpactEff(m.fHPSize, enc, rpm) - 1
                        ' The amps of half load at 0.85 of the nameplate power factor.
                        Dim a As Single = m.fHPSize * 745.7 / (m.fEffcy / 50) / (Math.Sqrt(3) * 460 * 0.7225)
                        ' The nameplate amps are twice the measured ones, so the measurement is
                        ' half load. For example, 10 hp at 90 % gives a = 7457 / 1.8 / (796.7 ×
                        ' 0.7225) ≈ 7.2 A, and a nameplate of 14.4 A.
                        m.fAmps = 2 * a
                        v.fVoltsAB = 460 : v.fVoltsBC = 460 : v.fVoltsCA = 460 : v.fAmpsA = a : v.fAmpsB = a : v.fAmpsC = a
                        modMotorDetails.CalMotorLoad(m, m, v, True, r, 0)
                        Dim kVA As Double = Math.Sqrt(3) * 460 * a / 1000
                        ' A combination passes only if three things hold: the figure from
                        ' GetEpactEff with the extra arguments −1 and 2 exceeds the lowered
                        ' efficiency; the load falls between 0.35 and 0.6 around the 0.5 aimed at;
                        ' and the kW lies between half and all of the measured kVA. Each failing
                        ' combination is recorded, not asserted at once, so one run lists every
                        ' failure.
                        If Not (modMotorDetails.GetEpactEff(m.fHPSize, enc, rpm, -1, 2) > m.fEffcy And r.fLoad > 0.35 And r.fLoad < 0.6 And r.fKW > 0.5 * kVA And r.fKW < kVA) Then missing.Add(o & " hp " & rpm & " rpm " & enc & ": " & r.fLoad & " " & r.fKW)
                    Next
                Next
            Next
        End Using
        ' Empty means every size, speed and enclosure passed.
        Assert.Empty(missing)
    End Sub

    <Fact>
    Public Sub PumpOffControllerCutsTheRuntimeEnergy()
        ' The average demand for an input of 10 is 1.989 kW.
        Dim kw As Double = PumpOffControllerFuncs.GetAveragePowerDemand(10)
        Assert.Equal(1.989, kw, 3)
        Dim baseKWh As Double = PumpOffControllerFuncs.GetBaselineEnergyConsumption(kw, 8760)
        ' The check is the post energy as a share of the baseline: 0.71675 to four places, about
        ' 28 % less.
        Assert.Equal(0.71675, PumpOffControllerFuncs.GetPostEnergyConsumption(56.136, baseKWh) / baseKWh, 4)
    End Sub
End Class
