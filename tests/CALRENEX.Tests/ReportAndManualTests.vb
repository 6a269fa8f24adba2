Imports System.IO
Imports Xunit
Imports CALRENEX

''' <summary>A project with a sponsor, a customer, a site and two measures, made as the wizard makes them.</summary>
Friend Module TestProject
    ''' <summary>
    ''' Returns the project id; each measure stores its dKWh as savings, twice that as baseline and
    ''' 0.08 per kWh as incentive.
    ''' </summary>
    Public Function Make(ByVal sName As String, ByVal dKWh1 As Double, ByVal dKWh2 As Double) As Short
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject(sName, sName & " Sponsor", 0, "PGE Customized Offering", GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.CreateNewEmptyCustomer(iProj)
        Dim iSite As Short = DatabaseFuncs.CreateNewEmptySite(iProj)
        For Each dKWh As Double In New Double() {dKWh1, dKWh2}
            DatabaseFuncs.CreateNewEmptyMeasure(iProj)
            Dim rs As New ADODB.Recordset
            ' Ordered by ID, the last row is taken as the measure just created, so this relies on
            ' new IDs being the largest.
            rs.Open("SELECT * FROM Measure ORDER BY ID", GlobalVars.FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.MoveLast()
            rs.Fields("Name").Value = sName & " measure " & dKWh
            rs.Fields("MeasureTypeID").Value = GlobalVars.MeasureType.TYPE_MOTOR
            rs.Fields("CalcMethodID").Value = GlobalVars.CalcMethod.METHOD_CALC_SAVINGS
            rs.Fields("SiteID").Value = iSite
            rs.Fields("SavedKWh").Value = dKWh
            rs.Fields("BaselineKWh").Value = dKWh * 2
            rs.Fields("Incentive").Value = dKWh * 0.08
            rs.Update()
            rs.Close()
        Next
        ' The rows were written to the final database, so the working copy is rebuilt only after
        ' both measures exist.
        DatabaseFuncs.ClearWorkingDB()
        DatabaseFuncs.CopyToWorkingDB(sName)
        Return iProj
    End Function
End Module

Public Class ReportAndManualTests
    <Fact>
    Public Sub ReportHoldsTheMeasuresFigures()
        Dim iProj As Short = TestProject.Make("Reported", 12345, 6789)
        Dim sFile As String = "/tmp/CALRENEX.Tests/Reported.html"
        ReportFuncs.GenerateReport(sFile, iProj)
        Dim sHtml As String = File.ReadAllText(sFile)
        Assert.Contains("Reported Sponsor", sHtml)
        Assert.Contains("12,345", sHtml)
        Assert.Contains("6,789", sHtml)
        ' 12345 × 0.08 = 987.60, the first measure's incentive.
        Assert.Contains("$987.60", sHtml)
        ' 12345 + 6789 = 19134, the summed savings.
        Assert.Contains("19,134", sHtml)
    End Sub

    <Fact>
    Public Sub EachManualSectionOpensAnExistingFileInTheViewer()
        TestDatabases.Start()
        Dim uWas As GlobalVars.Utility = GlobalVars.iDefaultUtility
        Dim pdf As Object = frmHelpViewer.DefInstance.Pdf1
        ' The viewer control keeps the loaded path in private m_File, read here by reflection.
        Dim fFile As Reflection.FieldInfo = pdf.GetType().GetField("m_File", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each u As GlobalVars.Utility In New GlobalVars.Utility() {GlobalVars.Utility.PGE, GlobalVars.Utility.SDGE, GlobalVars.Utility.BELRAVEL}
            GlobalVars.iDefaultUtility = u
            ' The sections come from the manual list for each utility in turn, with S1. Policy
            ' added.
            Dim sections As New List(Of String)(Utils.ManualSectionToStrArr(0))
            sections.Add("S1. Policy")
            For Each sName As String In sections
                ' Cleared before each section, so a path left by the previous section cannot pass
                ' File.Exists.
                fFile.SetValue(pdf, "")
                Utils.getManualSection(sName, frmStartScreen.DefInstance, 0, 1)
                Assert.True(File.Exists(CStr(fFile.GetValue(pdf))), u.ToString() & ": " & sName)
            Next
        Next
        ' The default utility is restored, so later tests see the one they started with.
        GlobalVars.iDefaultUtility = uWas
        frmHelpViewer.DefInstance.Close()
    End Sub
End Class
