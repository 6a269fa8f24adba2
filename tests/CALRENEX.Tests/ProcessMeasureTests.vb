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

    ' Home on the trap details page goes to the main page, as on the trap list and the savings sheet.
    <Fact>
    Public Sub HomeOnTheSteamTrapDetailsGoesToTheMainPage()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Trap Home", "SteamTrapMeasure", GlobalVars.MeasureType.TYPE_STEAM_TRAP, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        FormStack.InitFormStack()
        ' The start screen may be shown here for the first time: its Load asks neither for the utility nor the service.
        GlobalVars.bRestarting = True
        DatabaseFuncs.SetStringField("Message", "Messages", "Code='LastVersionCheck'", Format(Now, "MM/dd/yy"), GlobalVars.Final2012)
        Dim f As SteamTrap2 = SteamTrap2.DefInstance
        f.Show()
        f.DoFormDisplay(1, 1, iMeas, 1)
        Using CalculatorTests.Answer(Nothing, "No")
            f.SpcNavBar1.cmdHome.PerformClick()
        End Using
        Dim bShown As Boolean = frmStartScreen.DefInstance.Visible
        frmStartScreen.DefInstance.Hide()
        If Not f.IsDisposed Then f.Close()
        Assert.True(bShown)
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
