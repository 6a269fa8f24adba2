Namespace EngageEngine
Public Class EngageProgress

 Friend engine As EngageEngine

 Public Sub New()
  MyBase.New()
  InitializeComponent()
 End Sub

 Private Sub EngageProgress_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
  If Me.Visible = True Then
   Timer1.Start()
  End If
 End Sub

 Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

  ' Checked first, so the final tick stops polling and closes the dialog with a result (under Mono
  ' only that enables the forms ShowDialog disabled).
  If engine.MsrAnalysisComplete() Then
   Timer1.Stop()
   Me.DialogResult = DialogResult.OK
   Exit Sub
  End If

  ' Must stay within the bar's default 0-100 range or assignment throws.
  ProgressBar1.Value = engine.Progress.iPercentComplete
  txtStatus.Text = engine.Progress.sCurrentStep

 End Sub

 Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
  cmdCancel.Enabled = False
  txtStatus.Text = "Cancelling..." & vbCrLf

  ' Repaints the button and status before the cancel call holds this thread.
  Application.DoEvents()

  Me.Cursor = Cursors.WaitCursor
  engine.CancelMsrAnalysis()
  Me.Cursor = Cursors.Default

 End Sub

 Private Sub EngageProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
  Utils2.SetFormColors(Me)
 End Sub

End Class
End Namespace
