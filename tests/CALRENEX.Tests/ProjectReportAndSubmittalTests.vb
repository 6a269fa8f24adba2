Imports System.IO
Imports Xunit
Imports CALRENEX

''' <summary>
''' Tests of the peak worksheet, e-mail outbox, export, install and Year 1 reports, Recalc All, the
''' data check and submittals. Most tests build a project with TestProject.Make, whose two measures
''' save 5000 and 700 kWh, as the export sum of 5700 shows.
''' </summary>
Public Class ProjectReportAndSubmittalTests
    <Fact>
    Public Sub PeakWorksheetTakesThePumpMeasuresCity()
        TestProject.Make("Peak Sheet", 5000, 700)
        ' The highest measure ID is the last measure made.
        Dim iMeas As Short = CShort(GlobalVars.WorkingDatabase.Execute("SELECT MAX(ID) FROM Measure").Fields(0).Value)
        ' The measure is retyped and given a PumpSystemMeasure row with City 2; the worksheet must
        ' take its city from that row.
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET MeasureTypeID=37 WHERE ID=" & iMeas)
        GlobalVars.WorkingDatabase.Execute("INSERT INTO PumpSystemMeasure (ID, City) VALUES (" & iMeas & ", 2)")
        Dim iYear As Short = GlobalVars.iProjectYear
        GlobalVars.iProjectYear = 2012
        Dim f As frmPeak = frmPeak.DefInstance
        f.DoFormDisplay(iMeas)
        ' The year is restored before the assert, so a failing assert does not leave it at 2012
        ' for the other tests.
        GlobalVars.iProjectYear = iYear
        Assert.Equal("Fresno 93721", f.cmbCity.SelectedItem)
        f.Close()
    End Sub

    <Fact>
    Public Sub EmailLandsInTheOutboxWithItsAttachment()
        TestDatabases.Start()
        Dim sBox As String = "/tmp/CALRENEX.Tests/OutboxProject"
        If Directory.Exists(sBox) Then Directory.Delete(sBox, True)
        ' Sending goes into the directory named by CALRENEX_OUTBOX. It is deleted first, so its
        ' absence below shows the refused send wrote nothing.
        Environment.SetEnvironmentVariable("CALRENEX_OUTBOX", sBox)
        File.WriteAllText("/tmp/CALRENEX.Tests/attachment.txt", "attached")
        Dim f As frmAppEmail = frmAppEmail.DefInstance
        f.Show()
        ' An empty To is refused with a message box (closed here as the user would) and nothing is sent.
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        ' Every 300 ms, any modal form is closed; here that is the message box about the empty To.
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If o.Modal Then o.Close()
                               Next
                           End Sub
        ' A single space must count as an empty address.
        f.txtTo.Text = " "
        f.cmdOK.PerformClick()
        ' The timer is stopped before the real send, so nothing closes forms during it.
        t.Dispose()
        Assert.False(Directory.Exists(sBox))
        f.txtTo.Text = "someone@example.com"
        f.txtSubject.Text = "Mailed Submittal"
        f.txtBody.Text = "Mail Body"
        ' The list ends in a semicolon; the file must still arrive as attachment.txt.
        f.txtAttachment.Text = "/tmp/CALRENEX.Tests/attachment.txt;"
        f.cmdOK.PerformClick()
        ' Single fails unless exactly one message directory was written.
        Dim sDir As String = Directory.GetDirectories(sBox).Single()
        Dim sMsg As String = File.ReadAllText(sDir & "/message.txt")
        Assert.Contains("To: someone@example.com", sMsg)
        Assert.Contains("Subject: Mailed Submittal", sMsg)
        Assert.Contains("Mail Body", sMsg)
        Assert.Equal("attached", File.ReadAllText(sDir & "/attachment.txt"))
    End Sub

    <Fact>
    Public Sub ExportSavesTheProjectIntoACopyOfTheBlankDatabase()
        Dim iProj As Short = TestProject.Make("Exported", 5000, 700)
        Dim sFile As String = "/tmp/CALRENEX.Tests/Exported.mdb"
        ' Any file left from an earlier run is removed, so the queries read only this export.
        If File.Exists(sFile) Then File.Delete(sFile)
        Dim f As New frmAppExport
        f.iProjID = iProj
        f.Show()
        f.optSaveToFile.Checked = True
        f.txtSaveToFile.Text = sFile
        f.cmdOK.PerformClick()
        Dim cn As New ADODB.Connection
        DatabaseFuncs.OpenDatabase(cn, sFile)
        ' 5000 + 700 = 5700 kWh across both measures.
        Assert.Equal(5700.0, CDbl(cn.Execute("SELECT SUM(SavedKWh) FROM Measure").Fields(0).Value))
        Assert.Equal("Exported", CStr(cn.Execute("SELECT Name FROM Project").Fields(0).Value))
        cn.Close()
    End Sub

    ' Each approach the install scope page offers maps back to its approach, in the pre-2004 and the later wording.
    <Fact>
    Public Sub ApproachLabelsMapBackToTheirApproach()
        Dim iYear As Short = GlobalVars.iProjectYear
        Try
            ' 2003 and 2005 fall on either side of the 2004 change of wording, so each label set
            ' is checked. Each must map back in order: calculated, then measured.
            For Each iY As Short In New Short() {2003, 2005}
                GlobalVars.iProjectYear = iY
                Assert.Equal(New GlobalVars.Approach() {GlobalVars.Approach.APPROACH_CALCULATED, GlobalVars.Approach.APPROACH_MEASURED}, Utils.ApproachStrArr().Select(Function(s) Utils.ApproachName2ID(s)).ToArray())
            Next
        Finally
            GlobalVars.iProjectYear = iYear
        End Try
    End Sub

    <Fact>
    Public Sub InstallReportShowsTheMeasuresIncentiveAndSavesIt()
        Dim iProj As Short = TestProject.Make("Installation", 5000, 700)
        Dim f As frmInstallScope = frmInstallScope.DefInstance
        f.Show()
        ' The measure button must open the measure page; it is closed, and the scope page is shown
        ' again before Calc.
        f.cmdMeasure.PerformClick()
        Assert.True(frmInstallMeasure.DefInstance.Visible)
        frmInstallMeasure.DefInstance.Close()
        f.Show()
        f.cmdCalc.PerformClick()
        Dim r As frmInstallReport = frmInstallReport.DefInstance
        r.LoadData() ' as its Activated does
        ' The same $456 incentive appears in the Year 1 and submittal tests for projects made this
        ' way.
        Assert.Equal("$456.00", r.lblIncentive.Text)
        r.SaveData()
        ' SaveData writes the incentive to an InstallReport row keyed by the project ID.
        Assert.Equal(456.0, CDbl(GlobalVars.WorkingDatabase.Execute("SELECT Incentive FROM InstallReport WHERE ID=" & iProj).Fields(0).Value))
        r.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub Year1ReportTotalsTheMeasuresIncentive()
        Dim iProj As Short = TestProject.Make("Year One", 5000, 700)
        ' Every measure gets a cost before the report is figured; the test then requires a nonzero
        ' total equal to the stored TotalDue.
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET Cost=100000")
        Dim f As frmYear1Scope = frmYear1Scope.DefInstance
        f.Show()
        f.cmdMeasure.PerformClick()
        Assert.True(frmYear1Measure.DefInstance.Visible)
        frmYear1Measure.DefInstance.Close()
        f.Show()
        f.cmdCalc.PerformClick()
        Dim r As frmYear1Report = frmYear1Report.DefInstance
        r.LoadData() ' as its Activated does
        Assert.Equal("$456.00", r.lblIncentive.Text)
        r.SaveData()
        Assert.NotEqual("$0.00", r.lblTotal.Text)
        ' CDbl reads the currency-formatted label text, so the label and the stored value are
        ' compared as numbers.
        Assert.Equal(CDbl(r.lblTotal.Text), CDbl(GlobalVars.WorkingDatabase.Execute("SELECT TotalDue FROM Year1Report WHERE ID=" & iProj).Fields(0).Value))
        r.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub RecalcAllRunsEachMeasuresFormAndCheckListsTheMissingSections()
        Dim iProj As Short = TestProject.Make("Checked", 5000, 700)
        Dim iMeas As Short = CShort(GlobalVars.WorkingDatabase.Execute("SELECT MAX(ID) FROM Measure").Fields(0).Value)
        ' The saved figures are zeroed, so the 6000 below can come only from UpdateAllSavings.
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET CalcMethodID=3, BaselineKWh=0, Incentive=0, SavedKWh=0 WHERE ID=" & iMeas)
        ' A constant kW load of 10 for 1000 hours, cut to 4 for 1000 hours, gives (10 − 4) × 1000
        ' = 6000 kWh.
        GlobalVars.WorkingDatabase.Execute("INSERT INTO GeneralMeasure (ID, LoadType, LoadUnits, BaseLoad, BaseHour, PropLoad, PropHour) VALUES (" & iMeas & ", " & GenMeasureFuncs.LoadTypeEnum.CONSTANT & ", " & GenMeasureFuncs.LoadUnitEnum.KW & ", 10, 1000, 4, 1000)")
        GenMeasureFuncs.UpdateAllSavings(iProj)
        Assert.Equal(6000.0, Stored("SavedKWh", iMeas))
        ' Marking the measure as having missing data makes CheckAllProjectData name it in its
        ' prompt.
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET MissingData='x' WHERE ID=" & iMeas)
        Dim sShown As String = ""
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        ' Each tick reads every string field of each open modal form through reflection, adds it
        ' to sShown, then closes the form so the check can go on.
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not o.Modal Then Continue For
                                   ' The prompt's text is held in a field of the message box form.
                                   For Each fi As Reflection.FieldInfo In o.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If fi.FieldType Is GetType(String) Then sShown &= CStr(fi.GetValue(o))
                                   Next
                                   o.Close()
                               Next
                           End Sub
        GenMeasureFuncs.CheckAllProjectData(iProj)
        t.Dispose()
        ' The measure with the highest ID is the project's second one, hence "Measure #2".
        Assert.Contains("Measure #2 Information", sShown)
    End Sub

    <Fact>
    Public Sub RecalcAllSavesTheSavingsOfEachCalculatorsResultForm()
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject("Recalculated", "Recalculated Sponsor", 0, "PGE Customized Offering", GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        ' types and tables are parallel: index i pairs a measure type with the detail table its
        ' calculator saves to.
        Dim types() As GlobalVars.MeasureType = {GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR, GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION, GlobalVars.MeasureType.TYPE_PULSE_COOLING, GlobalVars.MeasureType.TYPE_PROCESS_CHILLER, GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO, GlobalVars.MeasureType.TYPE_WET_CLEANING, GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER, GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT}
        Dim tables() As String = {"COSensorMeasure", "DripIrrigationMeasure", "PCDMeasure", "ProcessChillerMeasure", "WastewaterMeasure", "WetCleaningMeasure", "ThermalOxidizerMeasure", "DCVMeasure"}
        Dim ids(types.Length - 1) As Short
        For i As Integer = 0 To types.Length - 1 : ids(i) = DatabaseFuncs.CreateNewEmptyMeasure(iProj) : Next
        ' The measures are created first and then copied into the working file, where their type,
        ' method and detail row are set.
        DatabaseFuncs.CopyToWorkingDB("Recalculated")
        For i As Integer = 0 To types.Length - 1
            DatabaseFuncs.SetMeasureType(ids(i), types(i))
            DatabaseFuncs.SetMeasureCalcMethod(ids(i), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
            ' The detail row must exist before each calculator's SaveToDatabase below writes its
            ' inputs.
            DatabaseFuncs.CreateMeasureEntry(ids(i), tables(i), types(i), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Next
        ' Each calculator's input, as its input sheets save it (see CompressedAirAndProcessTests and ResultSheetTests).
        Dim co As New COSensorMeasure
        co.Site = New COSensorData("Maker", "M1", 2, 10, 0.9, 4000)
        co.SaveToDatabase(ids(0), GlobalVars.WorkingDatabase)
        Dim drip As New DripIrrigationMeasure
        drip.Site.ETZone = 1 : drip.Site.WellDepth = 100 : drip.Site.PumpLift = 50 : drip.Site.Flow = 500 : drip.Site.PressureHead = 30 : drip.Site.OverallPumpEff = 70
        drip.Site.PipeDiameter = 6 : drip.Site.DistanceWellPump = 100
        drip.SaveDripMeasureInfo(ids(1), GlobalVars.WorkingDatabase)
        Dim crop As DripIrrigationMeasure.CropMeasure
        crop.Initialize()
        With crop.LineItems(1)
            .CropType = 1 : .CropName = 1 : .CropArea = 40 : .SoilType = 2 : .PlantingDate = #3/1/2024# : .HarvestDate = #8/1/2024#
            .ExABMethod = 1 : .ExBCMethod = 1 : .ExCDMethod = 1 : .ExDEMethod = 1 : .PrABMethod = 3 : .PrBCMethod = 3 : .PrCDMethod = 3 : .PrDEMethod = 3
        End With
        drip.SaveCropDetailInfo(ids(1), crop)
        Dim pcd As New PCDMeasure
        pcd.PumpInputUnit = PCDMeasure.PumpInputTypes.HP
        pcd.Site.ThermUnits = 4 : pcd.Site.ThermInputPower = 10 : pcd.Site.ThermAnnualOpHours = 2000 : pcd.Site.PumpUnits = 2 : pcd.Site.PumpInputPower = 2
        pcd.SaveToDatabase(ids(2), GlobalVars.WorkingDatabase)
        Dim chiller As New ProcessChillerMeasure.ProcessChillerInfo
        chiller.Initialize()
        chiller.AnnualUsage(1) = 120000 : chiller.PeakKW(1) = 50 : chiller.AnnualUsage(2) = 90000 : chiller.PeakKW(2) = 38
        Call New ProcessChillerMeasure().SaveToDatabase(ids(3), chiller)
        Dim ww As New WasteWaterMeasure, wwd As WasteWaterMeasure.WasteWaterInfo
        ' The wastewater row is loaded first and then only the pump fields are set. Pump 1 gets 75
        ' % pump and 90 % motor efficiency; pump 2 gets 85 % and 95 %.
        ww.LoadFromDatabase(ids(4), wwd)
        wwd.PEChecked = True : wwd.PEAnnualHours(1) = 1000 : wwd.PECapacity(1) = 100
        For k As Integer = 1 To 2
            wwd.PESystemHeadFT(k) = 100 : wwd.PEFlowrate(k) = 1000 : wwd.PEFluidGravity(k) = 1 : wwd.PEPumpEffcy(k) = 65 + 10 * k : wwd.PEMotorEffcy(k) = 85 + 5 * k
        Next
        ww.SaveToDatabase(ids(4), wwd)
        Dim wet As New WetCleaningMeasure
        wet.MonthlyKWh = 1000 : wet.MonthlyKW = 10
        wet.SaveToDatabase(ids(5), GlobalVars.WorkingDatabase)
        Dim ox As New ThermalOxidizerMeasure
        ox.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.HEAT_EXCHANGER_ADDITION
        ox.Site.WasteGasFlow = 10000 : ox.Site.WasteGasTemp = 100 : ox.Site.AverageAmbientTemp = 60 : ox.Site.AnnualOpHoursFull = 4000
        ox.HeatExchanger.CombustionChamberTemp = 1500 : ox.HeatExchanger.OxidizerExhaustTemp = 500 : ox.HeatExchanger.Effectiveness = 50
        ox.SaveToDatabase(ids(6), GlobalVars.WorkingDatabase)
        Dim dcv As New DCVMeasure
        dcv.Site.Manufacturer = "Maker" : dcv.Site.Model = "M1" : dcv.Site.City = 2 : dcv.Site.BldgType = 1 : dcv.Site.BldgArea = 20000
        dcv.SaveToDatabase(ids(7), GlobalVars.WorkingDatabase)
        ' All result fields are zeroed from the first new measure's ID on, so a positive stored
        ' value after UpdateAllSavings shows that recalculation ran.
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET BaselineKW=0, BaselineKWh=0, BaselineTherm=0, Incentive=0, SavedKWh=0, SavedTherm=0 WHERE ID>=" & ids(0))
        GenMeasureFuncs.UpdateAllSavings(iProj)
        For i As Integer = 0 To types.Length - 1
            ' The thermal oxidizer's savings are checked in therms and every other calculator's in
            ' kWh; the assert message names the failing type.
            Dim sField As String = If(types(i) = GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER, "SavedTherm", "SavedKWh")
            Assert.True(Stored(sField, ids(i)) > 0, types(i).ToString())
        Next
    End Sub

    <Fact>
    Public Sub SubmitRefusesAViolationAndOtherwiseWritesTheFileAndReport()
        Dim iProj As Short = TestProject.Make("Submitted", 5000, 700)
        ' A submittal writes this base name with .mdx and .htm extensions.
        Dim sFile As String = GlobalVars.sDocDir & "Submitted-Application"
        Dim iLevel As GlobalVars.SubmittalLevel = GlobalVars.iSubmitLevel
        Dim iYear As Short = GlobalVars.iProjectYear
        GlobalVars.iSubmitLevel = GlobalVars.SubmittalLevel.SUBMIT_APP
        ' The user answers No to a rule's warning and cancels the e-mail dialog.
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not o.Modal Then Continue For
                                   ' The e-mail dialog is cancelled, and every other modal form is
                                   ' answered No.
                                   If TypeOf o Is frmAppEmail Then CType(o, frmAppEmail).cmdCancel.PerformClick() : Continue For
                                   o.DialogResult = DialogResult.No
                               Next
                           End Sub
        Dim sWritten As String = ""
        Try
            ' The 2001 pass must refuse the submittal, and the pass with the project's own year
            ' must write both files.
            For Each iY As Short In New Short() {2001, iYear}
                ' In 2001 the incentive (456) counts against the capital cost (none here): a violation.
                File.Delete(sFile & ".mdx") : File.Delete(sFile & ".htm")
                GlobalVars.iProjectYear = iY
                Dim f As New frmAppExport
                f.iProjID = iProj
                f.Show()
                f.optSubmitToUtility.Checked = True
                f.cmdOK.PerformClick()
                ' Each pass appends "True " or "False ".
                sWritten &= (File.Exists(sFile & ".mdx") And File.Exists(sFile & ".htm")) & " "
            Next
        Finally
            ' A timer left running would answer the next tests' message boxes.
            t.Dispose()
            GlobalVars.iSubmitLevel = iLevel
            GlobalVars.iProjectYear = iYear
        End Try
        ' Refused in 2001 and written for the project's year.
        Assert.Equal("False True ", sWritten)
        Dim cn As New ADODB.Connection
        DatabaseFuncs.OpenDatabase(cn, sFile & ".mdx")
        ' The submitted file carries the 456 application incentive in its Project row.
        Assert.Equal(456.0, CDbl(cn.Execute("SELECT AppIncentive FROM Project").Fields(0).Value))
        cn.Close()
    End Sub

    <Fact>
    Public Sub Year1MeasureListShowsEachNamedMeasuresOwnFigures()
        TestProject.Make("Year One List", 5000, 700)
        ' The first measure is left unnamed, so only the second is listed.
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET Name='' WHERE ID=(SELECT MIN(ID) FROM Measure)")
        Dim f As New frmYear1Measure
        f.LoadData()
        Assert.Equal(1, f.cmbMeasures.Items.Count)
        ' Only the 700 kWh measure is left named, so its figure is the one shown.
        Assert.Equal("700", f.lblMeasEstKWh.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Year1SubmittalStampsTheProjectAndSavesTheReportUnderIt()
        Dim iProj As Short = TestProject.Make("Year One Submittal", 5000, 700)
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET Cost=100000")
        Dim iLevel As GlobalVars.SubmittalLevel = GlobalVars.iSubmitLevel
        GlobalVars.iSubmitLevel = GlobalVars.SubmittalLevel.SUBMIT_1YEAR
        ' The user goes on past the incomplete-data question and cancels the export dialog.
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not o.Modal Then Continue For
                                   If TypeOf o Is frmAppExport Then CType(o, frmAppExport).cmdCancel.PerformClick() : Continue For
                                   ' Every other modal form is answered Yes, which moves past the
                                   ' incomplete-data question.
                                   o.DialogResult = DialogResult.Yes
                               Next
                           End Sub
        Dim f As frmYear1Scope = frmYear1Scope.DefInstance
        Try
            f.Show()
            f.cmdGenSubmittal.PerformClick()
        Finally
            t.Dispose()
            GlobalVars.iSubmitLevel = iLevel
        End Try
        f.Close()
        ' The submittal stamps the Year 1 incentive on the project.
        Assert.Equal(456.0, CDbl(GlobalVars.WorkingDatabase.Execute("SELECT Year1Incentive FROM Project WHERE ID=" & iProj).Fields(0).Value))
        ' The report's total is saved under the project only, not under a project 0.
        Dim rs As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute("SELECT ID FROM Year1Report ORDER BY ID")
        Dim sIDs As String = ""
        ' The IDs are collected in order; exactly one row, under the project's ID, must exist.
        Do While Not rs.EOF
            sIDs &= CStr(rs.Fields("ID").Value) & " "
            rs.MoveNext()
        Loop
        rs.Close()
        Assert.Equal(iProj & " ", sIDs)
    End Sub

    <Fact>
    Public Sub InstallationReportHasTheLoadVerificationSection()
        Dim iProj As Short = TestProject.Make("Load Verified", 5000, 700)
        Dim sFile As String = "/tmp/CALRENEX.Tests/LoadVerified.html"
        Dim iLevel As GlobalVars.SubmittalLevel = GlobalVars.iSubmitLevel
        GlobalVars.iSubmitLevel = GlobalVars.SubmittalLevel.SUBMIT_INSTALL
        Try
            ' The report is generated at the install submittal level, which is restored in Finally
            ' even if generation throws.
            ReportFuncs.GenerateReport(sFile, iProj)
        Finally
            GlobalVars.iSubmitLevel = iLevel
        End Try
        Assert.Contains("<h3>Load Verification</h3>", File.ReadAllText(sFile))
    End Sub
End Class
