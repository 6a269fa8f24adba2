' Stand-in for CALRENEXUpdate.exe, the installer the update job downloads and starts on exit: records that it ran,
' with its arguments, in CALRENEXUpdate.log beside itself.
Imports System.IO

Module CALRENEXUpdate
    Sub Main(ByVal args As String())
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CALRENEXUpdate.log"), DateTime.Now.ToString("s") & " " & String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
