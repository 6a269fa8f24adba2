Imports System.IO
Imports Xunit
Imports CALRENEX

Public Class Issue18Tests
    <Fact>
    Public Sub EmailLandsInTheOutboxWithItsAttachment()
        TestDatabases.Start()
        Dim sBox As String = "/tmp/CALRENEX.Tests/Outbox18"
        If Directory.Exists(sBox) Then Directory.Delete(sBox, True)
        Environment.SetEnvironmentVariable("CALRENEX_OUTBOX", sBox)
        File.WriteAllText("/tmp/CALRENEX.Tests/att18.txt", "attached")
        Dim f As frmAppEmail = frmAppEmail.DefInstance
        f.Show()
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
End Class
