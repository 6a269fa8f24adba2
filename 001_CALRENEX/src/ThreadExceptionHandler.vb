' Handles exceptions that escape the application, from either the Windows Forms thread event or
' the app domain event, through one shared routine. That routine builds a report with the message,
' type and stack trace. With no log file set, it shows the report in an Abort/Retry/Ignore dialog;
' otherwise it appends the report to the file and returns Abort. Abort closes the application, and
' an exception during handling shows a fatal error box and exits.
#Region "Imports"

Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Imports System.Text.RegularExpressions.Regex
Imports Engage
Imports SPC_Wizards

#End Region

Friend Class ThreadExceptionHandler
   ''' <summary>
   ''' Empty means no logging, so ProcessException shows the full report in a dialog instead.
   ''' </summary>
   Private sLogFile As String = ""

   Public Property LogFile() As String
      Get
         Return sLogFile
      End Get
      Set(ByVal Value As String)
         sLogFile = Value
      End Set
   End Property
   Public Sub Application_ThreadException(ByVal sender As Object, ByVal args As System.Threading.ThreadExceptionEventArgs)

      Dim oException As Exception = args.Exception

      Try
         Dim oResult As DialogResult = ProcessException(oException)

         If oResult = DialogResult.Abort Then
            Application.Exit()
         End If
      Catch
         Try
            MessageBox.Show("Fatal Error", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
         Finally
            Application.Exit()
         End Try
      End Try
   End Sub
   Public Sub AppDomain_UnhandledException(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)

      ' ExceptionObject is typed Object, so it is cast to reach Message and StackTrace.
      Dim oException As Exception = CType(args.ExceptionObject, Exception)

      Try
         Dim oResult As DialogResult = ProcessException(oException)

         If oResult = DialogResult.Abort Then
            Application.Exit()
         End If
      Catch
         Try
            MessageBox.Show("Fatal Error", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
         Finally
            Application.Exit()
         End Try
      End Try
   End Sub
   Private Function ProcessException(ByVal ex As Exception) As DialogResult

      Dim msg As String = ("Unhandled Exception:" & ControlChars.CrLf & ControlChars.CrLf) + ex.Message & ControlChars.CrLf & ControlChars.CrLf & ex.GetType().ToString & ControlChars.CrLf & ControlChars.CrLf & "Stack Trace:" & ControlChars.CrLf & ex.StackTrace

      If sLogFile = "" Then
         Return MessageBox.Show(msg, "Application Error", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Stop)
      Else

         ' True opens the file in append mode, so earlier reports are kept.
         Dim sw As New StreamWriter(sLogFile, True)
         sw.WriteLine(Now.ToLongDateString & " " & Now.ToLongTimeString & ControlChars.CrLf)
         sw.WriteLine(msg)
         sw.WriteLine()
         sw.Flush()
         sw.Close()

         MessageBox.Show("An unexpected exception (" & ex.GetType().ToString & ") has occurred.  Details have been written to file " & sLogFile & "." & ControlChars.CrLf & "Please forward to Custom Calculation Tool Support, Thank you.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
         ' The logging path always returns Abort, so Retry and Ignore are offered only when no log
         ' file is set.
         Return DialogResult.Abort
      End If
   End Function

End Class
