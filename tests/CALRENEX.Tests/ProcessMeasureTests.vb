Imports Xunit
Imports CALRENEX

Public Class ProcessMeasureTests
    <Fact>
    Public Sub SteamTrapResultMarksTheMeasureChanged()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Steam Traps", "SteamTrapMeasure", GlobalVars.MeasureType.TYPE_STEAM_TRAP, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim item As New SteamTrapMeasureFuncs.SteamTrapItem
        With item
            .SteamTrapType = "Thermodynamic" : .SteamEnthalpy = 1189 : .MakeupWaterEnthalpy = 28 : .SteamPressure = 114.7
            .NumOfTraps = 10 : .LeakageRate = 20 : .OrificeSize = 0.25 : .BoilerEfficiency = 0.8 : .SteamSysAnnOps = 8760 : .CondensateRecovered = 1
        End With
        item.SaveToDatabase(iMeas, 1)
        GlobalVars.bModifiedInit = False : GlobalVars.bModified = False
        ' As SteamTrap1's Next shows the savings sheet; Finish then saves the measure only if it is marked changed.
        SteamTrap3.DefInstance.DoFormDisplay(1, 1, 1, iMeas)
        SteamTrap3.DefInstance.Close()
        Assert.True(GlobalVars.bModified)
        Assert.True(Stored("SavedTherm", iMeas) > 0)
    End Sub

    <Fact>
    Public Sub CalculatedAirCompressorHoursFollowEveryShiftCount()
        TestDatabases.Start()
        Dim f As frmCSAirComp1 = frmCSAirComp1.DefInstance
        f.cmbShifts.SelectedIndex = 4
        Assert.Equal(2085.7, CDbl(f.lblHours.Text), 1)
        f.cmbShifts.SelectedIndex = 20
        Assert.Equal(8760.0, CDbl(f.lblHours.Text), 1)
    End Sub
End Class
