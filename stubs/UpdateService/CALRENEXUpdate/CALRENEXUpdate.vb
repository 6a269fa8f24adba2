' Stand-in for CALRENEXUpdate.exe, the installer the update job downloads and starts on exit: records that it ran,
' with its arguments, in CALRENEXUpdate.log in the folder it is started in (the program starts it in the Updates folder,
' beside itself; Mono takes the folder of a path given with backslashes wrongly).
Imports System.IO

Module CALRENEXUpdate
    Sub Main(ByVal args As String())
        File.AppendAllText("CALRENEXUpdate.log", DateTime.Now.ToString("s") & " " & String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
