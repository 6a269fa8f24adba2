Imports CALRENEX.Engage.Framework
Imports CALRENEX.Engage.API
Imports System.Drawing.Drawing2D

Partial Public Class SplashScreen
    Private m_BackColor As Color
    Private m_VerBmp As Bitmap

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub SplashScreen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim VerString As String = System.Windows.Forms.Application.ProductVersion
        VerString = VerString.Substring(0, VerString.LastIndexOf("."))

        VerString = "Version " & VerString & "   "

        lblVersion.Text = VerString

        lblBeta.Text = ""

    End Sub

    Public Sub StartTimer()
        ' The timer fires once, 500 ms later, and closes the form.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        ' Disposed: Mono ignores Close while the update prompt, a modal box shown at start-up, holds this form disabled.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Dispose))
    End Sub

End Class
