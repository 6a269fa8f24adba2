Imports Xunit
Imports CALRENEX

Public Class ProcessMeasureTests
    ' A project with one measure of the given type and method, and its detail row, as the measure list makes them.
    Friend Shared Function NewMeasure(ByVal sName As String, ByVal sTable As String, ByVal iType As GlobalVars.MeasureType, ByVal iMethod As GlobalVars.CalcMethod) As Short
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject(sName, sName, 0, "PGE Customized Offering", GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        NewMeasure = DatabaseFuncs.CreateNewEmptyMeasure(iProj)
        DatabaseFuncs.CopyToWorkingDB(sName)
        DatabaseFuncs.SetMeasureType(NewMeasure, iType)
        DatabaseFuncs.SetMeasureCalcMethod(NewMeasure, iMethod)
        If sTable <> "" Then DatabaseFuncs.CreateMeasureEntry(NewMeasure, sTable, iType, iMethod)
    End Function

    <Fact>
    Public Sub DripSavingsFollowTheDailyReferenceEvapotranspiration()
        Dim iMeas As Short = NewMeasure("Drip Tomatoes", "DripIrrigationMeasure", GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New DripIrrigationMeasure
        m.Site.ETZone = 2 : m.Site.WellDepth = 100 : m.Site.PumpLift = 50 : m.Site.Flow = 500 : m.Site.PressureHead = 30 : m.Site.OverallPumpEff = 70
        m.Site.PipeDiameter = 6 : m.Site.DistanceWellPump = 100
        m.SaveDripMeasureInfo(iMeas, GlobalVars.WorkingDatabase)
        Dim c As DripIrrigationMeasure.CropMeasure
        c.Initialize()
        With c.LineItems(1)
            .CropType = 1 : .CropName = 1 : .CropArea = 40 : .SoilType = 2
            .PlantingDate = #4/1/2024# : .HarvestDate = #8/15/2024#
            .ExABMethod = 1 : .ExBCMethod = 1 : .ExCDMethod = 1 : .ExDEMethod = 1
            .PrABMethod = 3 : .PrBCMethod = 3 : .PrCDMethod = 3 : .PrDEMethod = 3
        End With
        m.SaveCropDetailInfo(iMeas, c)
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmDripIrrigation3.DefInstance)
        frmDripIrrigation3.DefInstance.Close()
        ' Some 49 acre-feet less water pumped 220 ft at 70 %, about 320 kWh each; monthly ETo rows gave 30 times as much.
        Assert.InRange(Stored("SavedKWh", iMeas), 15000, 25000)
    End Sub

    <Fact>
    Public Sub SteamTrapResultMarksTheMeasureChanged()
        Dim iMeas As Short = NewMeasure("Steam Traps", "SteamTrapMeasure", GlobalVars.MeasureType.TYPE_STEAM_TRAP, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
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
