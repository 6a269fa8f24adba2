Imports Xunit
Imports CALRENEX

Public Class MotorsAndDrivesTests
    <Fact>
    Public Sub ProcessVSDEfficiencyCurvesLoadByStrategy()
        TestDatabases.Start()
        Dim eff(20) As Single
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
        info.PrProdRate = 100 : info.PrOpHours = 4000 : info.PrQuanity = 1
        Dim res As CalcResults.CALC_RESULTS, incent As Double
        modCMInjMolder.InjectionEnergySavings(info, 0.1, 0, incent, GlobalVars.InstallType.NEW_INSTALL, res)
        ' 400,000 lbs/yr: 0.93 against 0.2 kWh per 2.205 lbs at 90% gives 151,837 - 32,653 kWh.
        Assert.Equal(151837, res.dBaselineKWH, 0)
        Assert.Equal(119184, res.dBaselineKWH - res.dProposedKWH, 0)
    End Sub

    <Fact>
    Public Sub MotorsUseTheEpactEfficiencyAndYearlyHours()
        TestDatabases.Start()
        Assert.Equal(89.2F, modMotorDetails.GetEpactEff(10, 0, 1100))
        Assert.Equal(84.7F, modMotorDetails.GetEpactEff(10, 0, 1100, 1980))
        Dim e As New modMotorDetails.MotorResults, p As New modMotorDetails.MotorResults
        Dim h As New modMotorDetails.MotorOpHours
        e.fKW = 8.4 : p.fKW = 8.1 : h.fTotalsHrs = 4000
        Dim res As CalcResults.CALC_RESULTS
        modMotorDetails.MotorEgySavings(e, 2, h, p, 2, h, res)
        Assert.Equal(2400, res.dBaselineKWH - res.dProposedKWH, 1)
    End Sub

    <Fact>
    Public Sub PumpOffControllerCutsTheRuntimeEnergy()
        Dim kw As Double = PumpOffControllerFuncs.GetAveragePowerDemand(10)
        Assert.Equal(1.989, kw, 3)
        Dim baseKWh As Double = PumpOffControllerFuncs.GetBaselineEnergyConsumption(kw, 8760)
        Assert.Equal(0.71675, PumpOffControllerFuncs.GetPostEnergyConsumption(56.136, baseKWh) / baseKWh, 4)
    End Sub
End Class
