Imports System.IO
Imports Xunit
Imports CALRENEX

Public Class Issue18Tests
    <Fact>
    Public Sub PeakWorksheetTakesThePumpMeasuresCity()
        TestProject.Make("Pk18", 5000, 700)
        Dim iMeas As Short = CShort(GlobalVars.WorkingDatabase.Execute("SELECT MAX(ID) FROM Measure").Fields(0).Value)
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET MeasureTypeID=37 WHERE ID=" & iMeas)
        GlobalVars.WorkingDatabase.Execute("INSERT INTO PumpSystemMeasure (ID, City) VALUES (" & iMeas & ", 2)")
        Dim iYear As Short = GlobalVars.iProjectYear
        GlobalVars.iProjectYear = 2012
        Dim f As frmPeak = frmPeak.DefInstance
        f.DoFormDisplay(iMeas)
        GlobalVars.iProjectYear = iYear
        Assert.Equal("Fresno 93721", f.cmbCity.SelectedItem)
        f.Close()
    End Sub

    <Fact>
    Public Sub EmailLandsInTheOutboxWithItsAttachment()
        TestDatabases.Start()
        Dim sBox As String = "/tmp/CALRENEX.Tests/Outbox18"
        If Directory.Exists(sBox) Then Directory.Delete(sBox, True)
        Environment.SetEnvironmentVariable("CALRENEX_OUTBOX", sBox)
        File.WriteAllText("/tmp/CALRENEX.Tests/att18.txt", "attached")
        Dim f As frmAppEmail = frmAppEmail.DefInstance
        f.Show()
        ' An empty To is refused with a message box (closed here as the user would) and nothing is sent.
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If o.Modal Then o.Close()
                               Next
                           End Sub
        f.txtTo.Text = " "
        f.cmdOK.PerformClick()
        t.Dispose()
        Assert.False(Directory.Exists(sBox))
        f.txtTo.Text = "someone@example.com"
        f.txtSubject.Text = "Submittal 18"
        f.txtBody.Text = "Body 18"
        f.txtAttachment.Text = "/tmp/CALRENEX.Tests/att18.txt;"
        f.cmdOK.PerformClick()
        Dim sDir As String = Directory.GetDirectories(sBox).Single()
        Dim sMsg As String = File.ReadAllText(sDir & "/message.txt")
        Assert.Contains("To: someone@example.com", sMsg)
        Assert.Contains("Subject: Submittal 18", sMsg)
        Assert.Contains("Body 18", sMsg)
        Assert.Equal("attached", File.ReadAllText(sDir & "/att18.txt"))
    End Sub

    <Fact>
    Public Sub ExportSavesTheProjectIntoACopyOfTheBlankDatabase()
        Dim iProj As Short = TestProject.Make("Exp18", 5000, 700)
        Dim sFile As String = "/tmp/CALRENEX.Tests/Exp18.mdb"
        If File.Exists(sFile) Then File.Delete(sFile)
        Dim f As New frmAppExport
        f.iProjID = iProj
        f.Show()
        f.optSaveToFile.Checked = True
        f.txtSaveToFile.Text = sFile
        f.cmdOK.PerformClick()
        Dim cn As New ADODB.Connection
        DatabaseFuncs.OpenDatabase(cn, sFile)
        Assert.Equal(5700.0, CDbl(cn.Execute("SELECT SUM(SavedKWh) FROM Measure").Fields(0).Value))
        Assert.Equal("Exp18", CStr(cn.Execute("SELECT Name FROM Project").Fields(0).Value))
        cn.Close()
    End Sub

    <Fact>
    Public Sub InstallReportShowsTheMeasuresIncentiveAndSavesIt()
        Dim iProj As Short = TestProject.Make("Ins18", 5000, 700)
        Dim f As frmInstallScope = frmInstallScope.DefInstance
        f.Show()
        f.cmdMeasure.PerformClick()
        Assert.True(frmInstallMeasure.DefInstance.Visible)
        frmInstallMeasure.DefInstance.Close()
        f.Show()
        f.cmdCalc.PerformClick()
        Dim r As frmInstallReport = frmInstallReport.DefInstance
        r.LoadData() ' as its Activated does
        Assert.Equal("$456.00", r.lblIncentive.Text)
        r.SaveData()
        Assert.Equal(456.0, CDbl(GlobalVars.WorkingDatabase.Execute("SELECT Incentive FROM InstallReport WHERE ID=" & iProj).Fields(0).Value))
        r.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub Year1ReportTotalsTheMeasuresIncentive()
        Dim iProj As Short = TestProject.Make("Yr18", 5000, 700)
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
        Assert.Equal(CDbl(r.lblTotal.Text), CDbl(GlobalVars.WorkingDatabase.Execute("SELECT TotalDue FROM Year1Report WHERE ID=" & iProj).Fields(0).Value))
        r.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub RecalcAllRunsEachMeasuresFormAndCheckListsTheMissingSections()
        Dim iProj As Short = TestProject.Make("Chk18", 5000, 700)
        Dim iMeas As Short = CShort(GlobalVars.WorkingDatabase.Execute("SELECT MAX(ID) FROM Measure").Fields(0).Value)
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET CalcMethodID=3, BaselineKWh=0, Incentive=0, SavedKWh=0 WHERE ID=" & iMeas)
        GlobalVars.WorkingDatabase.Execute("INSERT INTO GeneralMeasure (ID, LoadType, LoadUnits, BaseLoad, BaseHour, PropLoad, PropHour) VALUES (" & iMeas & ", " & GenMeasureFuncs.LoadTypeEnum.CONSTANT & ", " & GenMeasureFuncs.LoadUnitEnum.KW & ", 10, 1000, 4, 1000)")
        GenMeasureFuncs.UpdateAllSavings(iProj)
        Assert.Equal(6000.0, CDbl(GlobalVars.WorkingDatabase.Execute("SELECT SavedKWh FROM Measure WHERE ID=" & iMeas).Fields(0).Value))
        GlobalVars.WorkingDatabase.Execute("UPDATE Measure SET MissingData='x' WHERE ID=" & iMeas)
        Dim sShown As String = ""
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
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
        Assert.Contains("Measure #2 Information", sShown)
    End Sub
End Class
