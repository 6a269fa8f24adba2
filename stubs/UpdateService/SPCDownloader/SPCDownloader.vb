' Stand-in for SPCDownloader.exe: fetches the file at the URL it is given (first argument) into the file or folder
' it is given (the rest of the command line). Exit code 0 when the file arrived, 1 when not. A proxy comes from
' the environment (http_proxy), as for any web request.
Imports System.IO

Module SPCDownloader
    Function Main(ByVal args As String()) As Integer
        Try
            Dim target As String = String.Join(" ", args, 1, args.Length - 1).Replace("\"c, Path.DirectorySeparatorChar)
            If Directory.Exists(target) Then target = Path.Combine(target, Path.GetFileName(New Uri(args(0)).LocalPath))
            Using web As New System.Net.WebClient
                web.DownloadFile(args(0), target)
            End Using
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
    End Function
End Module
