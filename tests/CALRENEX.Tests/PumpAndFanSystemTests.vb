Imports Xunit
Imports CALRENEX

''' <summary>
''' Checks pump, fan, process-cooling and dairy pump savings by round-tripping each measure through
''' the working database before calculating, so the results rest only on what was stored. Most tests
''' fill in inputs, save under a fixed measure id, load into a fresh object, calculate, and compare
''' against figures worked by hand from the inputs. ThrottledPumpWithADrive builds the single
''' throttled pump that two pump tests and the profile-table test start from. Five tests call
''' TestDatabases.Start first, and both pump-calculation tests fix the project year before building.
''' </summary>
Public Class PumpAndFanSystemTests
    ' One throttled 1000 gpm pump on a 40 hp motor, to get a drive; PumpSystem6 makes the proposed pump a copy of it.
    Friend Shared Function ThrottledPumpWithADrive() As PumpSystemMeasure
        Dim m As New PumpSystemMeasure
        m.Site.NumPumps = 1
        m.Site.City = 1
        m.Site.Flow = 1000 : m.Site.TotalDevelopedHead = 100 : m.Site.StaticHead = 40
        With m.BaselinePumps(0)
            .ControlType = PumpSystem.ControlTypes.THROTTLING
            .Flow = 1000 : .TotalDevelopedHead = 100 : .Efficiency = 75
            .DriveMotor.HP = 40 : .DriveMotor.Efficiency = 93 : .DriveMotor.Speed = 1780
        End With
        m.ProposedPumps(0) = CType(m(0).Clone, PumpSystem)
        m.HasVSD = True
        Return m
    End Function

    <Fact>
    Public Sub PumpSystemWithTwoOperatingModesSavesWithADrive()
        TestDatabases.Start()
        GlobalVars.iProjectYear = 2012
        Dim m As PumpSystemMeasure = ThrottledPumpWithADrive()
        m.VSDInfo.FullLoadEfficiency = 97 : m.VSDInfo.MinOperatingSpeed = 20 : m.VSDInfo.EfficiencyMinSpeed = 90
        ' Two modes: 3000 on-peak hours at 900 gpm and 2000 hours at 500 gpm, a 5000-hour year
        ' that dBaselineHourMod is expected to total.
        m.NumOperModes = 2
        m.OperModes(0).AvgFlowRate = 900 : m.OperModes(0).HoursPerYear = 3000 : m.OperModes(0).IsOnPeak = True
        m.OperModes(1).AvgFlowRate = 500 : m.OperModes(1).HoursPerYear = 2000
        m.SaveToDB(130001, GlobalVars.WorkingDatabase)
        Dim l As New PumpSystemMeasure
        l.LoadFromDB(130001, GlobalVars.WorkingDatabase)
        l.CalcSavings()
        Assert.Equal(5000, l.Results.dBaselineHourMod)
        ' And evaluates both sides; the drive must cut use yet leave the proposed kWh above zero.
        Assert.True(l.Results.dBaselineKWH > l.Results.dProposedKWH And l.Results.dProposedKWH > 0)
    End Sub

    <Fact>
    Public Sub FanSystemSavesWithADriveInsteadOfDampers()
        TestDatabases.Start()
        Dim m As New FanSystemMeasure
        m.NumOperatingModes = 2
        With m.ExistingFans(0)
            .ControlType = FanProperties.ControlTypes.CENTRIFUGAL_OUTLET_DAMPERS
            .Flow = 20000 : .TotalStaticPressure = 4 : .Efficiency = 70
        End With
        With m.ProposedFans(0)
            .ControlType = FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE
            .Flow = 20000 : .TotalStaticPressure = 4 : .Efficiency = 70
        End With
        ' Mode one runs the full 20000 on peak for 1000 hours; mode two runs at half flow for 3000
        ' hours.
        m.OperatingModes(0).AvgOperatingData = 20000 : m.OperatingModes(0).HoursPerYear = 1000 : m.OperatingModes(0).IsOnPeak = True
        m.OperatingModes(1).AvgOperatingData = 10000 : m.OperatingModes(1).HoursPerYear = 3000
        m.SaveToDB(130002, GlobalVars.WorkingDatabase)
        Dim l As New FanSystemMeasure
        l.LoadFromDB(130002, GlobalVars.WorkingDatabase)
        l.CalculateResults()
        ' At full flow both draw 20000 * 4 / 6356 / 0.7 hp; at half flow dampers 0.77, the drive 0.125 of it.
        Dim kw As Double = 20000 * 4 / (6356 * 0.7) * 0.7457
        ' Baseline: 13.41 × 1000 plus 13.41 × 0.77 × 3000, about 13408 + 30973 ≈ 44381 kWh.
        Assert.Equal(kw * 1000 + kw * 0.77 * 3000, l.Results.dBaselineKWH, 3)
        ' Proposed: 13408 + 13.41 × 0.125 × 3000, about 13408 + 5028 ≈ 18436 kWh.
        Assert.Equal(kw * 1000 + kw * 0.125 * 3000, l.Results.dProposedKWH, 3)
        Assert.Equal(kw, l.Results.dBaselineKW, 6)
    End Sub

    <Fact>
    Public Sub PCDMeasureSavesTheThermolatorsPower()
        TestDatabases.Start()
        Dim m As New PCDMeasure
        m.PumpInputUnit = PCDMeasure.PumpInputTypes.HP
        m.Site.ThermUnits = 3 : m.Site.ThermInputPower = 10 : m.Site.ThermAnnualOpHours = 6000
        m.Site.PumpUnits = 2 : m.Site.PumpInputPower = 5
        m.SaveToDatabase(130003, GlobalVars.WorkingDatabase)
        Dim l As New PCDMeasure
        l.LoadFromDatabase(130003, GlobalVars.WorkingDatabase)
        l.CalcSavings()
        ' Three thermolators at 10 kW give 30; two 5 hp pumps give 10 × 0.7457 = 7.457, so 37.457
        ' kW.
        Assert.Equal(30 + 10 * 0.7457, l.Results.dBaselineKW, 6)
        ' Only the thermolator load is saved, 30 kW × 6000 h = 180000 kWh, so the pump load is
        ' expected to cancel between the two sides.
        Assert.Equal(30 * 6000, l.Results.dBaselineKWH - l.Results.dProposedKWH, 6)
    End Sub

    <Fact>
    Public Sub DairyPumpDriveSavesDuringMilking()
        TestDatabases.Start()
        Dim info As New modCSDairyPumps.tDairyPumpInfo
        info.OpHourPerDayE = 10 : info.OpHourPerDayP = 10
        info.PrimPumpSizeE = 5 : info.PrimPumpSizeP = 5   ' 5 hp
        info.PrimTypeMotorE = 1 : info.PrimTypeMotorP = 1
        info.PrimASDInstalledP = 1
        modCSDairyPumps.SaveDairyPumpDetail(130004, info)
        Dim l As modCSDairyPumps.tDairyPumpInfo
        modCSDairyPumps.LoadDairyPumpDetail(130004, l)
        Dim res As CalcResults.CALC_RESULTS
        modCSDairyPumps.CalDairyPumpSavings(l, res)
        ' 5 hp × 0.7457 = 3.7285 kW, divided by 0.86 ≈ 4.336 kW.
        Dim kw As Double = 5 * 0.7457 / 0.86
        ' 10 hours a day over 365 days is 3650 hours, so the baseline is about 15825 kWh.
        Assert.Equal(kw * 3650, res.dBaselineKWH, 6)
        ' The drive factor is 0.5 × 0.75 + 0.25 = 0.625, so the proposed use is about 9890 kWh.
        Assert.Equal(kw * (0.5 * 0.75 + 0.25) * 3650, res.dProposedKWH, 6)
        Assert.Equal(kw / 2, l.MilkingDemandReduction, 6)
    End Sub

    <Fact>
    Public Sub PositiveDisplacementPumpInDailyUnitsTakesItsPeakFromTheDemandMonth()
        TestDatabases.Start()
        GlobalVars.iProjectYear = 2012
        Dim m As PumpSystemMeasure = ThrottledPumpWithADrive()
        m(0).ControlType = PumpSystem.ControlTypes.RECIRC : m(0).PumpDischargePressure = 50
        m.Units = PumpSystemMeasure.OperatingUnits.DAILY
        m.NumOperModes = 1
        m.OperModes(0).AvgFlowRate = 1000 : m.OperModes(0).HoursPerYear = 248 : m.OperModes(0).IsOnPeak = True
        m.OperModes(0).Profile(7) = 8 ' August only; the demand period starts in August
        m.PositiveDisplacement(m(0), True)
        Dim kw As Double = m.PositiveDisplacementKWBaseline(m(0), m.OperModes(0))
        Assert.True(kw > 0)
        ' With one mode, lying in the demand month, the peak kW is expected to equal that mode's
        ' baseline kW.
        Assert.Equal(kw, m.Results.dBaselineKW, 6)
    End Sub

    <Fact>
    Public Sub ClearingAnAnnualHoursCellSetsTheModeToNoHours()
        Dim m As PumpSystemMeasure = ThrottledPumpWithADrive()
        m.NumOperModes = 1
        m.OperModes(0).HoursPerYear = 3000
        Dim t As New PSProfileTable(m)
        ' Column 2 holds the annual hours; the table was built over m, so the edit must reach m's
        ' own mode for the assertion to see it.
        t.Rows(0)(2) = DBNull.Value
        Assert.Equal(0, m.OperModes(0).HoursPerYear)
    End Sub
End Class
