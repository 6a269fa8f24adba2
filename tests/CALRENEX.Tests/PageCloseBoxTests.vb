Imports System.Windows.Forms
Imports Xunit
Imports CALRENEX

Public Class PageCloseBoxTests
    ' A page's close box (WM_SYSCOMMAND, SC_CLOSE) answered OK: Utils.HandleQueryUnload goes back to the start screen
    ' and closes it. The page must not pass the close on to itself, closed by then: under Mono that throws, and the
    ' error box then takes the quit message that was to end the program.
    <Fact>
    Public Sub CloseBoxClosesThePageAndTheStartScreen()
        TestDatabases.Start()
        GlobalVars.bModified = False
        FormStack.InitFormStack() ' as the start screen's Load does
        ' Going back shows the start screen for the first time here: its Load asks neither for the utility nor the service.
        GlobalVars.bRestarting = True
        DatabaseFuncs.SetStringField("Message", "Messages", "Code='LastVersionCheck'", Format(Now, "MM/dd/yy"), GlobalVars.Final2012)
        Dim s As frmStartScreen = frmStartScreen.DefInstance, iClosing As Integer
        Dim keep As New System.ComponentModel.CancelEventHandler(Sub(o, e)
                                                                     iClosing += 1
                                                                     e.Cancel = True ' the other tests go on with this start screen
                                                                 End Sub)
        AddHandler s.Closing, keep
        Dim f As New frmMeasure
        f.Show()
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler t.Tick, Sub()
                               For Each b As Button In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Modal).SelectMany(Function(x) x.Controls.OfType(Of Button)).Where(Function(x) x.Text.Replace("&", "") = "OK").ToList()
                                   b.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                               Next
                           End Sub
        Try
            Dim wndProc As Reflection.MethodInfo = GetType(Form).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            wndProc.Invoke(f, New Object() {Message.Create(f.Handle, &H112, New IntPtr(&HF060), IntPtr.Zero)})
        Finally
            t.Dispose()
            RemoveHandler s.Closing, keep
            s.Hide()
        End Try
        Assert.True(f.IsDisposed)
        Assert.Equal(1, iClosing)
    End Sub

    ' Cancel keeps the page open. Under Mono the window manager's close comes as SC_CLOSE and then, from the message
    ' loop, WM_CLOSE: the loop runs the message filters on it and, unless one takes it, hands it to the page.
    <Fact>
    Public Sub CloseBoxCancelledKeepsThePageOpen()
        TestDatabases.Start()
        GlobalVars.bModified = False
        Dim f As New frmMeasure
        f.Show()
        Dim wndProc As Reflection.MethodInfo = GetType(Form).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Try
            Using CalculatorTests.Answer(Nothing, "Cancel")
                wndProc.Invoke(f, New Object() {Message.Create(f.Handle, &H112, New IntPtr(&HF060), IntPtr.Zero)})
            End Using
            Dim m As Message = Message.Create(f.Handle, &H10, IntPtr.Zero, IntPtr.Zero)
            If Not Application.FilterMessage(m) Then wndProc.Invoke(f, New Object() {m})
            Assert.False(f.IsDisposed)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
