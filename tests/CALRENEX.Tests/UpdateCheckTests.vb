Imports System.Diagnostics
Imports Xunit

Public Class UpdateCheckTests
    ' The start screen's version request (CheckForNewVersion -> UpdateCheckExt) against the stand-in service:
    ' a newer version is offered, the same version is not.
    <Fact>
    Public Sub UpdateCheckAnswersNewerAndSameVersion()
        ' The start screen compares the answer with its own version (12.1.0, its vbproj) through
        ' Utils.NewerVersion, which reads the running program's version: the test host has another.
        Assert.Equal("12.2.0", AskService("12.2.0"))
        Assert.Equal("12.1.0", AskService("12.1.0"))
    End Sub

    Private Function AskService(ByVal newest As String) As String
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim exe As String = TestDatabases.OutDir & "UpdateService.exe"
        Dim svc As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & newest & " " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            svc.StandardOutput.ReadLine()
            Dim upd As Object = Activator.CreateInstance(GetType(CALRENEX.Utils).Assembly.GetType("CALRENEX.spc_beldera.SPCUpdSvc"))
            upd.Url = "http://127.0.0.1:" & port & "/SPCUpdSvc.asmx"
            upd.Timeout = 10000
            Return upd.UpdateCheckExt(2012, "", "12.1.0", "Unix", 1280, 1024, 800, 600)
        Finally
            svc.Kill()
        End Try
    End Function
End Class
