Imports Xunit
Imports CALRENEX

Public Class MotorPumpGeneralTests
    <Fact>
    Public Sub MotorDetailsKeepTheStoredHorsepowerWhenSmallSizesLeaveTheList()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Motor Details", "", GlobalVars.MeasureType.TYPE_MOTOR, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        DatabaseFuncs.CreateMotorEntry(iMeas)
        ' CreateMotorEntry made an existing-motor detail row and a measurement row; their IDs are
        ' needed to open the details page on them.
        Dim iDet As Short = DatabaseFuncs.LookupIntegerField("DetailIDE", "MotorMeasure", "ID=" & iMeas, 0, GlobalVars.WorkingDatabase)
        Dim iMsr As Short = DatabaseFuncs.LookupIntegerField("MeasurementID", "MotorMeasure", "ID=" & iMeas, 0, GlobalVars.WorkingDatabase)
        ' 25 hp is above the 10 hp cap, so this size is not among those the page lists.
        GlobalVars.WorkingDatabase.Execute("UPDATE MotorDetails SET HP=25 WHERE ID=" & iDet)
        Dim f As frmMotorDetails = frmMotorDetails.DefInstance
        f.Show()
        ' Sizes up to the programme's 10 hp cap leave the list as the page is shown.
        f.DoFormDisplay(1, 1, iMeas, iDet, iDet, iMsr, True, "Motors", "Sheet 2", frmCMMotors1.DefInstance)
        ' SaveData writes the page back to the detail row. The assertion checks that a size list
        ' without 25 hp did not replace the stored value.
        f.SaveData()
        f.Close()
        Assert.Equal(25.0, DatabaseFuncs.LookupFloatField("HP", "MotorDetails", "ID=" & iDet, 0, GlobalVars.WorkingDatabase))
    End Sub

    <Fact>
    Public Sub DairyPumpInputsGoToTheProjectAndLeaveTheWorkingDatabase()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Dairy Pump", "", GlobalVars.MeasureType.TYPE_DAIRY_PUMP, GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
        DatabaseFuncs.CreateDairyPumpEntry(iMeas)
        ' As the measure list does when a measure's type or method changes: the working database holds one project.
        DatabaseFuncs.ClearWorkingDB()
        ' Loads the project "Dairy Pump" into the cleared working database.
        DatabaseFuncs.CopyToWorkingDB("Dairy Pump")
        GlobalVars.WorkingDatabase.Execute("UPDATE DairyPumpMeasure SET PrimPumpSizeE=15 WHERE ID=" & iMeas)
        ' The change is written back to the project before the working database is cleared, so it
        ' survives only if CopyFromWorkingDB stored it.
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        DatabaseFuncs.ClearWorkingDB()
        ' After clearing, no row of this measure remains in the working database.
        Assert.Equal(0, DatabaseFuncs.LookupIntegerField("COUNT(*)", "DairyPumpMeasure", "ID=" & iMeas, -1, GlobalVars.WorkingDatabase))
        DatabaseFuncs.CopyToWorkingDB("Dairy Pump")
        ' Copying the project in again brings back the 15 that was set before the round trip.
        Assert.Equal(15, DatabaseFuncs.LookupIntegerField("PrimPumpSizeE", "DairyPumpMeasure", "ID=" & iMeas, 0, GlobalVars.WorkingDatabase))
    End Sub

    <Fact>
    Public Sub PumpSystemWithTheSuggestedDriveEfficiencyUsesLessThanBaseline()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Pump System", "", GlobalVars.MeasureType.TYPE_PUMPING_SYSTEM, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        ' A throttled pump with a drive, from the shared fixture; its minimum speed and a single
        ' operating mode of 600 flow units for 4000 h are then set on it.
        Dim m As PumpSystemMeasure = PumpAndFanSystemTests.ThrottledPumpWithADrive()
        m.VSDInfo.MinOperatingSpeed = 20
        m.NumOperModes = 1
        m.OperModes(0).AvgFlowRate = 600 : m.OperModes(0).HoursPerYear = 4000
        ' Saved first, so that the drive page opens on this system and suggests an efficiency for
        ' it.
        m.SaveToDB(iMeas, GlobalVars.WorkingDatabase)
        ' The user takes the typical full-load efficiency the drive page suggests.
        PumpSystem6.DefInstance.DoFormDisplay(1, 1, 1, iMeas)
        Dim sTypical As String = PumpSystem6.DefInstance.lblFullLoadEfficiency.Text
        PumpSystem6.DefInstance.Close()
        ' The label's text is expected to begin with a number followed by "%". Only the part
        ' before the "%" is parsed and stored as the drive's full-load efficiency.
        m.VSDInfo.FullLoadEfficiency = CDbl(sTypical.Substring(0, sTypical.IndexOf("%")))
        m.SaveToDB(iMeas, GlobalVars.WorkingDatabase)
        ' A fresh object loaded from the database makes the calculation use what was saved, not
        ' the values still held in m.
        Dim l As New PumpSystemMeasure
        l.LoadFromDB(iMeas, GlobalVars.WorkingDatabase)
        l.CalcSavings()
        Assert.True(l.Results.dProposedKWH > 0 And l.Results.dProposedKWH < l.Results.dBaselineKWH)
    End Sub

    ' A pump-off controller measure with one well of the given daily production, saved and shown on the results sheet.
    Private Function PumpOffSheetOnOneWell(ByVal fDailyProd As Double, ByRef iMeas As Short) As frmPumpOffController2
        iMeas = ResultSheetTests.NewMeasure("Pump Off Controller", "", GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        DatabaseFuncs.CreateMeasureEntry(iMeas, "PumpOffControllerMeasure", GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim d As PumpOffControllerFuncs.PumpOffControllerMeasure
        ' The stored record is loaded and then reset by Initialize before one well is filled in
        ' and saved.
        PumpOffControllerFuncs.LoadPOCMeasure(iMeas, d)
        d.Initialize()
        d.WellsPerField = 1
        ' Line items are indexed from 1 here; this is the field's only well, pumping all 8760
        ' hours of the year.
        With d.LineItems(1)
            .ProdWellID = "W1" : .AvgDailyProd = fDailyProd : .AnnualHours = 8760 : .Diameter = 2 : .StrokeLength = 100 : .StrokesPerMinute = 10 : .MotorHP = 10
        End With
        PumpOffControllerFuncs.SavePOCMeasure(iMeas, d)
        Dim f As frmPumpOffController2 = frmPumpOffController2.DefInstance
        f.Show()
        ' The page is shown before DoFormDisplay, and the form is returned still open; each caller
        ' closes it.
        f.DoFormDisplay(1, 1, 1, iMeas)
        Return f
    End Function

    <Fact>
    Public Sub PumpOffControllerResultsKeepTheirCaptionRows()
        Dim iMeas As Short
        Dim f As frmPumpOffController2 = PumpOffSheetOnOneWell(50, iMeas)
        Dim g As AxMSFlexGridLib.AxMSFlexGrid = f.gridSummary
        ' The cells are read before Close. Row 1 holds the column captions (column 7 is "kWh
        ' Saved"), row 2 holds well 1, and row 3 holds the total, giving 4 rows.
        Dim s() As String = {g.TextMatrix(1, 7), g.TextMatrix(2, 0), g.TextMatrix(3, 0), CStr(g.Rows)}
        f.Close()
        Assert.Equal(New String() {"kWh Saved", "1", "Total", "4"}, s)
    End Sub

    ' 1000 barrels a day is over 100 % runtime: the well's proposed kWh is its baseline, so its proposed kW is 1.062 x baseline kW.
    <Fact>
    Public Sub PumpOffControllerStoresTheProposedKWOfAWellAtItsRuntimeLimit()
        Dim iMeas As Short
        Dim f As frmPumpOffController2 = PumpOffSheetOnOneWell(1000, iMeas)
        f.Close()
        ' The expected value is the well's 10 hp motor at 0.746 kW per hp times the test's other
        ' factors, scaled by 1.062; it is compared to 6 decimal places.
        Assert.Equal(1.062 * 0.746 * 10 * 0.2 / 0.75, Stored("ProposedKW", iMeas), 6)
    End Sub

    <Fact>
    Public Sub GeneralMeasureStoresItsResultWhenShown()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("General Measure", "", GlobalVars.MeasureType.TYPE_GENERAL, GlobalVars.CalcMethod.METHOD_GENERAL)
        DatabaseFuncs.CreateGeneralMeasure(iMeas)
        Dim d As GenMeasureFuncs.GeneralMeasure
        GenMeasureFuncs.LoadGenMeasure(iMeas, d)
        d.EndUseId = GlobalVars.EndUseType.LIGHTING
        d.LoadUnits = LoadUnitEnum.KW : d.LoadType = LoadTypeEnum.CONSTANT
        ' A constant load of 10 kW for 1000 h falls to 6 kW for 1000 h, which saves 10,000 − 6,000
        ' = 4,000 kWh.
        d.BaseLoadValue = 10 : d.BaseHourValue = 1000 : d.PropLoadValue = 6 : d.PropHourValue = 1000
        GenMeasureFuncs.SaveGenMeasure(iMeas, d, 2)
        ' Displaying the results page computes the result and stores it; the shown incentive is
        ' read before the page closes.
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmGeneral3.DefInstance)
        Dim sShown As String = frmGeneral3.DefInstance.lblIncentive.Text
        frmGeneral3.DefInstance.Close()
        ' The expected incentive is the 4000 saved kWh times the lighting end use's rate for this
        ' measure.
        Dim dIncentive As Double = 4000 * GenMeasureFuncs.getGenMeasureIncentiveRate(iMeas, d.EndUseId)
        Assert.Equal(4000.0, Stored("SavedKWh", iMeas))
        Assert.Equal(dIncentive, Stored("Incentive", iMeas), 6)
        Assert.Equal(Format(dIncentive, "$#,##0.00"), sShown)
    End Sub

    <Fact>
    Public Sub MarketTransformationMeasureIsCompleteOnceItsPageIsSaved()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Market Transformation", "", GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING, GlobalVars.CalcMethod.METHOD_GENERAL)
        DatabaseFuncs.CreateMarketTransformationMeasure(iMeas)
        Dim f As frmMarketTransformation = frmMarketTransformation.DefInstance
        f.Show()
        f.DoFormDisplay(1, 1, 1, iMeas)
        f.SaveData()
        f.Close()
        ' Only the measure list's own page, which the wizard completes, is left.
        Assert.Equal("frmMeasureData1,", Trim(DatabaseFuncs.LookupStringField("MissingData", "Measure", "ID=" & iMeas, "x", GlobalVars.WorkingDatabase)))
    End Sub
End Class
