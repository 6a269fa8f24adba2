Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub StartUpOpensTheDatabasesAndMakesTheFinalOne()
        ' Start does its work only on the first call in a run, so this test holds whichever test
        ' starts the program first.
        TestDatabases.Start()
        ' Start copies only the blank and working databases, so calrenex.mdb appearing beside them
        ' shows that the program made the final database there itself.
        Assert.True(IO.File.Exists("/tmp/CALRENEX.Tests/DB/calrenex.mdb"))
        Assert.Equal(ADODB.ObjectStateEnum.adStateOpen, CALRENEX.GlobalVars.FinalDatabase.State)
        Assert.Equal("2012", CALRENEX.DatabaseFuncs.LookupStringField("Message", "Messages", "Code='Year'", "", CALRENEX.GlobalVars.FinalDatabase))
        ' The calculator's project 0 is made in a new final database.
        Assert.Equal(0, CInt(CALRENEX.DatabaseFuncs.LookupIntegerField("ID", "Project", "ID=0", -1, CALRENEX.GlobalVars.FinalDatabase)))
    End Sub

    ' The program runs from its Main in a process of its own, on fresh databases; its start prompt is cancelled as
    ' soon as it shows.
    <Fact>
    Public Sub CancelAtTheStartPromptEndsTheProgramQuietly()
        Dim sDir As String = TestDatabases.OutDir, sDocs As String = "/tmp/CALRENEX.Tests/CancelStart/"
        IO.Directory.CreateDirectory(sDocs & "DB")
        For Each sDb As String In {"Blank2012.MDB", "working2012.mdb"}
            IO.File.Copy(sDir & "CCT2012/DB/" & sDb, sDocs & "DB/" & sDb, True)
        Next
        ' A file named after the exe plus .config is that exe's application configuration, so the
        ' program started below reads DocumentDirectory as sDocs and leaves the shared test
        ' databases alone.
        IO.File.WriteAllText(sDir & "CancelStart.exe.config", "<configuration><appSettings><add key=""DocumentDirectory"" value=""" & sDocs & """/></appSettings></configuration>")
        ' On each Idle the harness sets DialogResult to Cancel on the open StartScreenMenu, which
        ' closes that modal form; it then calls CALRENEX's entry point inside its own process.
        IO.File.WriteAllText(sDir & "CancelStart.cs", "using System.Windows.Forms; static class P { static void Main() { Application.Idle += delegate { Form f = Application.OpenForms[""StartScreenMenu""]; if (f != null) f.DialogResult = DialogResult.Cancel; }; typeof(CALRENEX.StartScreenMenu).Assembly.EntryPoint.Invoke(null, null); } }")
        Process.Start(New ProcessStartInfo("mcs", "-r:System.Windows.Forms -r:" & sDir & "CALRENEX.exe -out:" & sDir & "CancelStart.exe " & sDir & "CancelStart.cs") With {.UseShellExecute = False}).WaitForExit()
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", sDir & "CancelStart.exe") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' If the prompt is never cancelled the process does not end, and WaitForExit returns False
        ' after 60 seconds rather than blocking the run.
        Assert.True(p.WaitForExit(60000))
        Assert.DoesNotContain("Exception", p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd())
        Assert.Equal(0, p.ExitCode)
    End Sub
End Class
