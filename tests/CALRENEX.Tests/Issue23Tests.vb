Imports Xunit
Imports CALRENEX

Public Class Issue23Tests
    <Fact>
    Public Sub SteamTrapSavingsComeFromTheSteamPropertiesOfFlash67()
        TestDatabases.Start()
        Dim item As New SteamTrapMeasureFuncs.SteamTrapItem
        ' As SteamTrap2's Calculate button: saturated steam at 100 psig, makeup water at 60 F.
        Dim steam() As Double = item.flash67(0, 100, 100, 0, 0)
        Dim water() As Double = item.flash67(60, 14.7, 100, 0, 0)
        Assert.InRange(steam(0), 337, 339)
        Assert.InRange(steam(4), 1186, 1192)
        Assert.InRange(water(4), 27, 29)
        With item
            .SteamEnthalpy = steam(4) : .MakeupWaterEnthalpy = water(4) : .SteamPressure = 100 : .SteamTemperature = steam(0)
            .NumOfTraps = 10 : .LeakageRate = 20 : .OrificeSize = 0.25 : .BoilerEfficiency = 0.8 : .SteamSysAnnOps = 8760 : .CondensateRecovered = 1
        End With
        ' 200 lb/h leaking 8760 h at about 1161 Btu/lb, boiler 80 %: about 25,400 therms.
        Assert.InRange(item.AnnualThermsSavings(), 25300, 25500)
    End Sub

    <Fact>
    Public Sub PulseCoolingSavesTheThermolatorsPowerAsStored()
        TestDatabases.Start()
        Dim m As New PCDMeasure
        m.PumpInputUnit = PCDMeasure.PumpInputTypes.HP
        m.Site.ThermUnits = 4 : m.Site.ThermInputPower = 10 : m.Site.ThermAnnualOpHours = 2000
        m.Site.PumpUnits = 2 : m.Site.PumpInputPower = 2
        m.SaveToDatabase(2317, GlobalVars.WorkingDatabase)
        Dim loaded As New PCDMeasure
        loaded.LoadFromDatabase(2317, GlobalVars.WorkingDatabase)
        loaded.CalcSavings()
        ' 40 kW of thermolators go; the 2 x 2 hp pumps (2.98 kW) stay.
        Assert.Equal(40 + 4 * 0.7457, loaded.Results.dBaselineKW, 6)
        Assert.Equal(80000, loaded.Results.dBaselineKWH - loaded.Results.dProposedKWH, 6)
    End Sub

    <Fact>
    Public Sub ProcessChillerSavesTheStoredUsageDifference()
        TestDatabases.Start()
        Dim m As New ProcessChillerMeasure
        Dim info As New ProcessChillerMeasure.ProcessChillerInfo
        info.Initialize()
        info.AnnualUsage(1) = 120000 : info.PeakKW(1) = 50 : info.AnnualUsage(2) = 90000 : info.PeakKW(2) = 38
        m.SaveToDatabase(2322, info)
        m.IncentiveRate = 0.08
        m.CalcSavings(2322)
        Assert.Equal(30000, m.Results.SavedKWH, 6)
        Assert.Equal(12, m.Results.SavedKW, 6)
        Assert.Equal(2400, m.Results.Incentive, 6)
    End Sub
End Class
