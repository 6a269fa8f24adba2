' Shows an HTML submittal report in a web browser control and lets the user print it, save it,
' open help or go back to the main page. ShowFile stores the report path in sReportFile and
' navigates to it, while ShowHTML only sets the page text; the print and save fallbacks read
' sReportFile, so they need ShowFile to have been called. DefInstance builds a shared default form
' on demand, and the constructor registers itself as that instance when DefInstance is creating it
' or when this form is the program's entry type.
Option Strict Off
Option Explicit On
Friend Class frmSubmitViewer
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' Only the first instance fills the default slot; later instances leave it alone.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmSubmitViewer
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmSubmitViewer
        Get
            ' cmdOK disposes the form, so the next DefInstance access builds a fresh one instead
            ' of returning the dead form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag tells the constructor to store itself as the default instance.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSubmitViewer
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmSubmitViewer)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMainPage.Click
        ' Saves the window position before leaving, so PositionForm can restore it on the next
        ' load.
        Call SavePosition(Me, False)
        Call FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        ' Resume Next lets a failed browser print reach the Err check below instead of throwing.
        On Error Resume Next
        WB.Print()
        ' Mono's WebBrowser cannot print: print the report file's text on the default printer.
        If Err.Number <> 0 Then PrintReportText()
        Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        On Error Resume Next
        WB.ShowSaveAsDialog()
        ' Mono's WebBrowser has no Save As: copy the report file where the user chooses.
        If Err.Number <> 0 Then
            ' Suggests the report's own file name in the dialog.
            Dim dlg As New SaveFileDialog With {.Filter = "HTML (*.html)|*.html", .FileName = IO.Path.GetFileName(sReportFile)}
            ' Copies only when the user confirms, overwriting any existing file.
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then IO.File.Copy(sReportFile, dlg.FileName, True)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
    End Sub

    Private Sub frmSubmitViewer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call SetFormColors(Me)

        Call PositionForm(Me, False)

        Me.Icon = frmStartScreen.DefInstance.Icon
        Me.Text = "CALRENEX Submittal"

    End Sub

    Public Sub ShowHTML(ByVal sHTML As String)
        WB.DocumentText = sHTML

    End Sub

    Public Sub ShowFile(ByVal sHTMLFile As String)
        sReportFile = sHTMLFile
        WB.Navigate(sHTMLFile)

    End Sub

    Private sReportFile As String

    Private Sub PrintReportText()
        ' Each tag becomes a space, then entities are decoded, so "&amp;" prints as "&".
        Dim sText As String = Net.WebUtility.HtmlDecode(System.Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(sReportFile), "<[^>]*>", " "))
        ' Collapses line breaks together with nearby spaces, tabs and blank lines into one LF; "a
        ' \r\n\r\n  b" becomes "a" + LF + "b".
        sText = System.Text.RegularExpressions.Regex.Replace(sText, "[ \t]*(\r?\n[ \t]*)+", vbLf).Trim()
        Dim doc As New Printing.PrintDocument
        AddHandler doc.PrintPage, Sub(sender As Object, e As Printing.PrintPageEventArgs)
                                      Dim n, l As Integer
                                      ' n receives how many characters fit inside the page
                                      ' margins.
                                      e.Graphics.MeasureString(sText, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, n, l)
                                      e.Graphics.DrawString(sText, Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
                                      ' Drops the characters printed on this page, so the next
                                      ' PrintPage call continues from there.
                                      sText = sText.Substring(n)
                                      ' Stops when nothing fits (n = 0), which would otherwise
                                      ' request pages forever, or when the text is used up.
                                      e.HasMorePages = n > 0 And sText <> ""
                                  End Sub
        doc.Print()
    End Sub

    Private Sub fraFooter1_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles fraFooter1.Layout
        ' The browser fills the full width and all the space above the footer.
        WB.Width = Me.ClientRectangle.Width
        WB.Height = fraFooter1.Top

    End Sub

End Class
