Imports Xunit
Imports CALRENEX

''' <summary>
''' Builds single-measure projects and checks that each measure type's calculation stores its
''' savings on the Measure row and shows them on its sheet.
''' </summary>
Public Class ResultSheetTests
    ' A project with one measure of the given type and method, and its detail row, as the wizard makes them.
    Friend Shared Function NewMeasure(ByVal sName As String, ByVal sTable As String, ByVal iType As GlobalVars.MeasureType, ByVal iMethod As GlobalVars.CalcMethod) As Short
        TestDatabases.Start()
        ' As the start-up menu commits the PG&E programme.
        GlobalVars.iDefaultProgramType = GlobalVars.ProgramType.PGE_SPC
        GlobalVars.iDefaultIncentiveProgram = GlobalVars.IncentiveProgram.PGE_SPC
        GlobalVars.iProjectYear = 2012
        Dim iProj As Short = DatabaseFuncs.CreateNewProject(sName, sName & " Sponsor", 0, "PGE Customized Offering", GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        Dim iMeas As Short = DatabaseFuncs.CreateNewEmptyMeasure(iProj)
        ' Type, method and program are set after the copy, using the id returned before it, so
        ' that id is expected to carry over into the working copy.
        DatabaseFuncs.CopyToWorkingDB(sName)
        DatabaseFuncs.SetMeasureType(iMeas, iType)
        DatabaseFuncs.SetMeasureCalcMethod(iMeas, iMethod)
        DatabaseFuncs.SetMeasureProgramType(iMeas, GlobalVars.iDefaultProgramType)
        ' An empty table name creates no detail row; callers then make their own entry, as the
        ' general and calculated-savings tests do.
        If sTable <> "" Then DatabaseFuncs.CreateMeasureEntry(iMeas, sTable, iType, iMethod)
        Return iMeas
    End Function

    <Fact>
    Public Sub COSensorSavingsFollowTheStoredFans()
        ' Passing the table name has NewMeasure create the detail row before the save.
        Dim iMeas As Short = NewMeasure("CO Sensor", "COSensorMeasure", GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New COSensorMeasure
        m.Site = New COSensorData("Maker", "M1", 2, 10, 0.9, 4000)
        m.SaveToDatabase(iMeas, GlobalVars.WorkingDatabase)
        Dim m2 As New COSensorMeasure
        ' A fresh object loads what was stored, so the savings come only from the stored fans.
        m2.LoadFromDatabase(iMeas, GlobalVars.WorkingDatabase)
        m2.CalcSavings()
        ' No precision is passed, so both Doubles must match exactly.
        Assert.Equal(29840.0, m2.Results.dBaselineKWH)
        Assert.Equal(3267.0, m2.Results.dProposedKWH)
    End Sub

    ' The CO sensor sheet opens on a stored measure with the measure's fans.
    <Fact>
    Public Sub COSensorSheetOpensTheStoredMeasure()
        Dim iMeas As Short = NewMeasure("CO Sensor Open", "COSensorMeasure", GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New COSensorMeasure
        m.Site = New COSensorData("Maker", "M1", 2, 10, 0.9, 4000)
        m.SaveToDatabase(iMeas, GlobalVars.WorkingDatabase)
        ' A New instance rather than DefInstance, so no earlier sheet state carries over.
        Dim f As New frmCOSensor1
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, f)
        ' Trim allows for padding around the stored manufacturer text.
        Assert.Equal("Maker", Trim(f.txtManufacturer.Text))
        f.Close()
    End Sub

    <Fact>
    Public Sub WetCleaningSavesItsSavingsToTheMeasure()
        Dim iMeas As Short = NewMeasure("Wet Cleaning", "WetCleaningMeasure", GlobalVars.MeasureType.TYPE_WET_CLEANING, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New WetCleaningMeasure
        m.MonthlyKWh = 1000 : m.MonthlyKW = 10 : m.IncentiveRate = 0.1
        m.SaveToDatabase(iMeas, GlobalVars.WorkingDatabase)
        Dim m2 As New WetCleaningMeasure
        m2.LoadFromDatabase(iMeas, GlobalVars.WorkingDatabase)
        ' The rate is set again after loading, so the check does not depend on the rate being
        ' stored.
        m2.IncentiveRate = 0.1
        m2.CalcSavings()
        ' Saving after CalcSavings is what puts the results on the Measure row read below.
        m2.SaveToDatabase(iMeas, GlobalVars.WorkingDatabase)
        Assert.Equal(2640.0, Stored("SavedKWh", iMeas))
        ' The incentive is the savings times the 0.1 rate: 2640 × 0.1 = 264.
        Assert.Equal(264.0, Stored("Incentive", iMeas), 3)
    End Sub

    <Fact>
    Public Sub GeneralIncentiveIsSavedUsageTimesRate()
        Dim iMeas As Short = NewMeasure("General", "", GlobalVars.MeasureType.TYPE_GENERAL, GlobalVars.CalcMethod.METHOD_GENERAL)
        DatabaseFuncs.CreateGeneralMeasure(iMeas)
        Dim d As GenMeasureFuncs.GeneralMeasure
        GenMeasureFuncs.LoadGenMeasure(iMeas, d)
        d.EndUseId = GlobalVars.EndUseType.LIGHTING
        ' The savings are 1000 − 600 = 400.
        d.BaseUsage = 1000 : d.PropUsage = 600
        GenMeasureFuncs.SaveGenMeasure(iMeas, d, 3)
        Dim dRate As Double = GenMeasureFuncs.getGenMeasureIncentiveRate(iMeas, d.EndUseId)
        ' A positive rate keeps the product check from passing on zero.
        Assert.True(dRate > 0)
        Assert.Equal(400 * dRate, GenMeasureFuncs.getGenMeasureIncentive(iMeas), 6)
    End Sub

    <Fact>
    Public Sub MarketTransformationIncentiveIsSavedUsageTimesRate()
        Dim iMeas As Short = NewMeasure("Market Transformed", "", GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING, GlobalVars.CalcMethod.METHOD_GENERAL)
        DatabaseFuncs.CreateMarketTransformationMeasure(iMeas)
        Dim d As MarketTransformationFuncs.MarketTransformationMeasure
        MarketTransformationFuncs.LoadMarketTransformationMeasure(iMeas, d)
        d.EndUseId = GlobalVars.EndUseType.LIGHTING
        ' The savings are 5000 − 3000 = 2000, priced with the general measures' incentive rate.
        d.BaseUsage = 5000 : d.PropUsage = 3000
        MarketTransformationFuncs.SaveMarketTransformationMeasure(iMeas, d)
        Dim dRate As Double = GenMeasureFuncs.getGenMeasureIncentiveRate(iMeas, d.EndUseId)
        Assert.True(dRate > 0)
        Assert.Equal(2000 * dRate, MarketTransformationFuncs.getMarketTransformationMeasureIncentive(iMeas), 6)
    End Sub

    <Fact>
    Public Sub PeakIncentiveIsTheDispatchableKWTimesTheRate()
        Dim iMeas As Short = NewMeasure("Demand Response", "", GlobalVars.MeasureType.TYPE_PGE_DEMAND_RESPONSE, GlobalVars.CalcMethod.METHOD_GENERAL)
        Dim f As PeakIncentive = PeakIncentive.DefInstance
        f.Show()
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, f)
        f.txtQualRed.Text = "12.5"
        ' cmdSave_Click is not public, so it is invoked by reflection with the form as sender, as
        ' a button click would call it.
        GetType(PeakIncentive).GetMethod("cmdSave_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {f, EventArgs.Empty})
        f.Close()
        ' 3125 is 12.5 × 250, so a rate of 250 per dispatchable kW is expected.
        Assert.Equal(3125.0, DatabaseFuncs.LookupFloatField("Incentive", "MeasureDemandReduction", "ID=" & iMeas, 0, GlobalVars.WorkingDatabase))
    End Sub

    <Fact>
    Public Sub DripSheetsShowTheCropAndSaveTheSavings()
        Dim iMeas As Short = NewMeasure("Drip Sheets", "DripIrrigationMeasure", GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New DripIrrigationMeasure
        ' The site inputs for the well and pump are saved before the crop details.
        m.Site.ETZone = 1 : m.Site.WellDepth = 100 : m.Site.PumpLift = 50 : m.Site.Flow = 500 : m.Site.PressureHead = 30 : m.Site.OverallPumpEff = 70
        m.Site.PipeDiameter = 6 : m.Site.DistanceWellPump = 100
        m.SaveDripMeasureInfo(iMeas, GlobalVars.WorkingDatabase)
        Dim c As DripIrrigationMeasure.CropMeasure
        c.Initialize()
        With c.LineItems(1)
            .CropType = 1 : .CropName = 1 : .CropArea = 40 : .SoilType = 2
            .PlantingDate = #3/1/2024# : .HarvestDate = #8/1/2024#
            .ExABMethod = 1 : .ExBCMethod = 1 : .ExCDMethod = 1 : .ExDEMethod = 1
            .PrABMethod = 3 : .PrBCMethod = 3 : .PrCDMethod = 3 : .PrDEMethod = 3
        End With
        m.SaveCropDetailInfo(iMeas, c)
        ' The sheet is handed the measure built above before it is displayed.
        frmDripIrrigation2.DefInstance.DripIrrigationMeas = m
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmDripIrrigation2.DefInstance)
        ' The crop's planting date is expected on the sheet's date picker.
        Assert.Equal(#3/1/2024#, frmDripIrrigation2.DefInstance.datPlantingDate.Value)
        frmDripIrrigation2.DefInstance.Close()
        ' The savings check follows displaying the third sheet, so that display is the step
        ' expected to store SavedKWh.
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmDripIrrigation3.DefInstance)
        frmDripIrrigation3.DefInstance.Close()
        ' Some 40 acre-feet less water pumped 220 ft at 70 %, about 320 kWh each: the reference ETo rows are daily.
        Assert.InRange(Stored("SavedKWh", iMeas), 10000, 25000)
    End Sub

    <Fact>
    Public Sub CalcSavingsStoresTheLineItemsSavings()
        Dim iMeas As Short = NewMeasure("Calculated Savings", "", GlobalVars.MeasureType.TYPE_LIGHTING, GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
        DatabaseFuncs.CreateCSEntry(iMeas)
        Dim d As CalcSavingsFuncs.CalcSavingsMeasure
        d.MeasType = GlobalVars.MeasureType.TYPE_LIGHTING
        CalcSavingsFuncs.LoadCSMeasure(iMeas, d)
        d.BldgType = 1
        d.LineItems(1).EquipCodeID(1) = 1 : d.LineItems(1).Quantity(1) = 10 : d.LineItems(1).Demand(1) = 0.1
        ' Existing 10 × 0.1 = 1.0 kW against proposed 10 × 0.06 = 0.6 kW saves 0.4 kW.
        d.LineItems(1).EquipCodeID(2) = 2 : d.LineItems(1).Quantity(2) = 10 : d.LineItems(1).Demand(2) = 0.06
        CalcSavingsFuncs.SaveCSMeasure(iMeas, d)
        ' Displaying the results sheet is the step expected to store the line items' savings.
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmCalcSavings2.DefInstance)
        frmCalcSavings2.DefInstance.Close()
        Assert.Equal(0.4, Stored("SavedKW", iMeas), 6)
        ' 0.4 kW over 3400 hours is 1360 kWh.
        Assert.Equal(0.4 * 3400, Stored("SavedKWh", iMeas), 6)
    End Sub

    <Fact>
    Public Sub WasteWaterFirstSaveStoresTheInputs()
        ' A measure with no WastewaterMeasure row yet: the first save adds it.
        Dim iMeas As Short = NewMeasure("Wastewater First", "", GlobalVars.MeasureType.WASTE_WATER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New WasteWaterMeasure, d As WasteWaterMeasure.WasteWaterInfo, d2 As WasteWaterMeasure.WasteWaterInfo
        m.LoadFromDatabase(iMeas, d)
        d.PEChecked = True : d.PEFlowrate(1) = 1000 : d.PEFlowrate(2) = 900
        ' This first save has to add the WastewaterMeasure row, since NewMeasure was given no
        ' table.
        m.SaveToDatabase(iMeas, d)
        m.LoadFromDatabase(iMeas, d2)
        Assert.True(d2.PEChecked)
        ' Index 2 is checked to show that the second slot survives, not only the first.
        Assert.Equal(900, d2.PEFlowrate(2))
    End Sub

    ' With the aeration device chosen, the aeration-controls sheet shows and selects the existing side's aeration type.
    <Fact>
    Public Sub WasteWaterControlsSheetShowsTheExistingAerationType()
        Dim iMeas As Short = NewMeasure("Wastewater Aeration", "WastewaterMeasure", GlobalVars.MeasureType.WASTE_WATER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New WasteWaterMeasure, d As WasteWaterMeasure.WasteWaterInfo
        m.LoadFromDatabase(iMeas, d)
        ' Existing aeration type 1 and proposed type 3, with both the ADChecked and ACChecked
        ' flags set.
        d.ADChecked = True : d.ACChecked = True : d.ADAerationType(1) = 1 : d.ADAerationType(2) = 3
        m.SaveToDatabase(iMeas, d)
        ' A fresh form stack lets the button open the controls sheet from this one.
        FormStack.InitFormStack()
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmWasteWater1.DefInstance)
        frmWasteWater1.DefInstance.cmdAerationControls.PerformClick()
        Dim s() As String = {frmWasteWater2b.DefInstance.lblAerationType.Text, CStr(frmWasteWater2b.DefInstance.cmbExAerationType.SelectedIndex)}
        frmWasteWater2b.DefInstance.Close()
        frmWasteWater1.DefInstance.Close()
        ' Existing type 1 is expected at combo index 0, with its name on the label.
        Assert.Equal(New String() {"Mechanical surface aerator", "0"}, s)
    End Sub

    ' Back from the pump sheet with a box cleared saves what was typed, the blank box as zero, as the sister sheets do.
    <Fact>
    Public Sub WasteWaterPumpSheetBackSavesWithABlankBox()
        Dim iMeas As Short = NewMeasure("Wastewater Back", "WastewaterMeasure", GlobalVars.MeasureType.WASTE_WATER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New WasteWaterMeasure, d As WasteWaterMeasure.WasteWaterInfo, d2 As WasteWaterMeasure.WasteWaterInfo
        m.LoadFromDatabase(iMeas, d)
        d.PEChecked = True : d.PEFlowrate(2) = 1000 : d.PEMotorEffcy(2) = 90
        m.SaveToDatabase(iMeas, d)
        FormStack.InitFormStack()
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmWasteWater1.DefInstance)
        frmWasteWater1.DefInstance.cmdPumpEfficiency.PerformClick()
        Dim f As frmWasteWater2d = frmWasteWater2d.DefInstance
        ' The flow box is blanked while the motor efficiency is changed to 95.
        f.txtPrFlowrate.Text = ""
        f.txtPrMotorEffcy.Text = "95"
        ' Back is the save path under test; neither Next nor Save is pressed.
        f.SpcNavBar1.cmdBack.PerformClick()
        frmWasteWater1.DefInstance.Close()
        m.LoadFromDatabase(iMeas, d2)
        ' The blank flow box is expected to be stored as 0, next to the typed 95.
        Assert.Equal(New Double() {0, 95}, New Double() {d2.PEFlowrate(2), d2.PEMotorEffcy(2)})
    End Sub

    <Fact>
    Public Sub WasteWaterSheetStoresAndShowsThePumpSavings()
        Dim iMeas As Short = NewMeasure("Wastewater", "WastewaterMeasure", GlobalVars.MeasureType.WASTE_WATER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New WasteWaterMeasure, d As WasteWaterMeasure.WasteWaterInfo
        m.LoadFromDatabase(iMeas, d)
        d.PEChecked = True
        ' Index 1 is the existing pump and index 2 the proposed one: same head and flow, with
        ' better pump and motor efficiencies.
        d.PESystemHeadFT(1) = 100 : d.PEFlowrate(1) = 1000 : d.PEFluidGravity(1) = 1 : d.PEPumpEffcy(1) = 75 : d.PEMotorEffcy(1) = 90
        d.PESystemHeadFT(2) = 100 : d.PEFlowrate(2) = 1000 : d.PEFluidGravity(2) = 1 : d.PEPumpEffcy(2) = 85 : d.PEMotorEffcy(2) = 95
        d.PEAnnualHours(1) = 1000 : d.PECapacity(1) = 100
        m.SaveToDatabase(iMeas, d)
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, frmWasteWater3.DefInstance)
        Dim sShown As String = frmWasteWater3.DefInstance.lblSaveKWh.Text
        frmWasteWater3.DefInstance.Close()
        ' Head × flow × hours = 100 × 1000 × 1000 = 1e8; baseline 1e8 / 3584.25 ≈ 27900 and
        ' proposed 1e8 / 4287.825 ≈ 23322, each rounded before subtracting, give 4578 kWh.
        Dim dSaved As Double = Math.Round(100000000.0 / (5310 * 0.75 * 0.9)) - Math.Round(100000000.0 / (5310 * 0.85 * 0.95))
        Assert.Equal(dSaved, Stored("SavedKWh", iMeas))
        ' The sheet is expected to show the same figure with a thousands separator, 4,578.
        Assert.Equal(Format(dSaved, "#,###,##0"), sShown)
    End Sub

    <Fact>
    Public Sub PrescribedSummaryStoresAndShowsTheLineItems()
        ' Measure type 2 is given by number, and the line item below uses the same type.
        Dim iMeas As Short = NewMeasure("Prescribed", "", CType(2, GlobalVars.MeasureType), GlobalVars.CalcMethod.METHOD_PRESCRIBED)
        Dim d As PrescribedMeasuresFuncs.PrescribedMeasure
        PrescribedMeasuresFuncs.LoadPMMeasure(iMeas, d)
        d.LineItems(1).MeasureTypeID = 2 : d.LineItems(1).MeasureIndex = 3 : d.LineItems(1).Quantity = 4 : d.LineItems(1).TotalCost = 1000
        PrescribedMeasuresFuncs.SavePMMeasure(iMeas, d)
        Dim f As frmPrescribedMeasures2 = frmPrescribedMeasures2.DefInstance
        f.Show()
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, f)
        ' Column 4 of the last summary row holds the incentive total.
        Dim sShown As String = f.gridSummary.TextMatrix(f.gridSummary.Rows - 1, 4)
        f.Close()
        ' For 4 units, these figures are 190 kWh, 0.12 kW and 50 of incentive per unit.
        Assert.Equal(760.0, Stored("SavedKWh", iMeas))
        Assert.Equal(0.48, Stored("SavedKW", iMeas), 6)
        Assert.Equal(200.0, Stored("Incentive", iMeas))
        ' Format with Currency uses the current culture, so the check does not depend on locale.
        Assert.Equal(Format(200, "Currency"), sShown)
    End Sub

    <Fact>
    Public Sub PrescribedLineItemsKeepTheirSlotsWhenSavedTwice()
        Dim iMeas As Short = NewMeasure("Prescribed Slots", "", CType(2, GlobalVars.MeasureType), GlobalVars.CalcMethod.METHOD_PRESCRIBED)
        Dim d As PrescribedMeasuresFuncs.PrescribedMeasure
        PrescribedMeasuresFuncs.LoadPMMeasure(iMeas, d)
        ' Slots 2 and 5 are filled and slots 1, 3 and 4 are left empty, so a save that packed the
        ' items together would move them.
        d.LineItems(2).MeasureTypeID = 1 : d.LineItems(2).MeasureIndex = 1 : d.LineItems(2).Quantity = 10
        d.LineItems(5).MeasureTypeID = 2 : d.LineItems(5).MeasureIndex = 3 : d.LineItems(5).Quantity = 4
        PrescribedMeasuresFuncs.SavePMMeasure(iMeas, d)
        ' Saving twice checks that a re-save over existing rows keeps each item in its slot.
        PrescribedMeasuresFuncs.SavePMMeasure(iMeas, d)
        Dim l As PrescribedMeasuresFuncs.PrescribedMeasure
        PrescribedMeasuresFuncs.LoadPMMeasure(iMeas, l)
        Assert.Equal(1, l.LineItems(2).MeasureIndex)
        Assert.Equal(10, l.LineItems(2).Quantity)
        Assert.Equal(3, l.LineItems(5).MeasureIndex)
        Assert.Equal(4, l.LineItems(5).Quantity)
    End Sub

    ' Two dock doors of one type, existing strip curtains against the proposed device, saved as RCDoors1-3 save them.
    Private Function NewDoorMeasure(ByVal sName As String) As Short
        Dim iMeas As Short = NewMeasure(sName, "RCDoorMeasure", GlobalVars.MeasureType.TYPE_RAPID_CLOSE_DOORS, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New RCDoorsMeasure.RapidCloseDoorMeasure
        m.City = "Fresno"
        m.DoorTypes(0).NumDoors = 2
        For Each d As RCDoorsMeasure.DoorDefinition In New RCDoorsMeasure.DoorDefinition() {m.DoorTypes(0).ExistingDoor, m.DoorTypes(0).ProposedDoor}
            d.OpensTo = RCDoorsMeasure.DoorDefinition.OpeningType.DOCK_FROM_COOLER
            d.Width = 8 : d.Height = 10 : d.RefrigerationEff = 1.5 : d.RefrigerationEffUnits = RCDoorsMeasure.DoorDefinition.EffUnits.KW_PER_TON
            ' Existing doors get device 1 and proposed doors device 3, the one difference between
            ' the two sides.
            d.DoorDevice = If(d Is m.DoorTypes(0).ExistingDoor, 1, 3)
            ' Twelve monthly entries, indexed 0 to 11, with the same operation each month.
            For i As Integer = 0 To 11
                d.Operation(i) = 70 : d.Operation.InsideTemp(i) = 35 : d.Operation.HoursPerDay(i) = 16
                d.Operation.OpeningsPerHour(i) = 10 : d.Operation.TimeDoorStandsOpen(i) = 20
            Next
        Next
        m.SaveToDB(iMeas, GlobalVars.WorkingDatabase)
        Return iMeas
    End Function

    <Fact>
    Public Sub RapidCloseDoorResultsStoreAndShowTheDoorSavings()
        Dim iMeas As Short = NewDoorMeasure("Rapid Doors")
        RCDoors4.DefInstance.Show()
        ' Displaying the results sheet is expected to calculate and store the savings read below.
        RCDoors4.DefInstance.DoFormDisplay(1, 1, 1, iMeas)
        Dim sShown As String = RCDoors4.DefInstance.lblSaveKWh.Text
        RCDoors4.DefInstance.Close()
        Dim dSaved As Double = Stored("SavedKWh", iMeas)
        Assert.True(dSaved > 0)
        ' The label shows the stored savings in whole kWh with separators.
        Assert.Equal(Format(dSaved, "#,##0"), sShown)
        ' The stored incentive is checked against the savings times the measure's rate, to 2
        ' places.
        Assert.Equal(dSaved * IncentiveFuncs.getMeasureIncentiveRate(iMeas), Stored("Incentive", iMeas), 2)
    End Sub

    <Fact>
    Public Sub ViewCalcsShowsTheMonthlySavingsThatMakeTheStoredTotal()
        Dim iMeas As Short = NewDoorMeasure("Rapid Doors Monthly")
        ' The results sheet is displayed first, so the total is stored before the monthly view is
        ' summed.
        Utils2.CallDoFormDisplay(1, 1, 1, iMeas, RCDoors4.DefInstance)
        RCDoors4.DefInstance.Close()
        RCDoors4a.DefInstance.Show()
        RCDoors4a.DefInstance.DoFormDisplay(1, 1, 1, iMeas)
        Dim dSum As Double
        For Each r As DataGridViewRow In RCDoors4a.DefInstance.grdCalcs.Rows
            ' Column 3 holds each month's savings.
            dSum += CDbl(r.Cells(3).Value)
        Next
        RCDoors4a.DefInstance.Close()
        Assert.True(dSum > 0)
        Assert.Equal(Stored("SavedKWh", iMeas), dSum, 6.0) ' twelve months, each rounded to the kWh
    End Sub

    <Fact>
    Public Sub ResavedEarlyRetirementResultsKeepTheirStoredTotals()
        Dim iMeas As Short = NewMeasure("ER Resave", "", GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
        ' Early retirement is flagged, with larger early-retirement totals beside the normal ones.
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET EarlyRetirement=1, SavedKWh=1000, EarlyRetirementKWh=1200, SavedTherm=10, EarlyRetirementTherm=30 WHERE ID=" & iMeas)
        Dim r As New CalcResults.CALC_RESULTS2
        r.LoadMeasureResults(iMeas, GlobalVars.WorkingDatabase)
        ' A load and immediate save is expected to keep the normal totals rather than put the
        ' early-retirement figures of 1200 and 30 in their place.
        r.SaveMeasureResults(iMeas, GlobalVars.WorkingDatabase)
        Assert.Equal(1000.0, Stored("SavedKWh", iMeas))
        ' SavedTherm is expected to stay 10 rather than take 30.
        Assert.Equal(10.0, Stored("SavedTherm", iMeas))
    End Sub
End Class
