Namespace EngageEngine
Partial Class EngageProgress
 Inherits System.Windows.Forms.Form

 'Form overrides dispose to clean up the component list.
 Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
  If disposing Then
   If Not (components Is Nothing) Then
    components.Dispose()
   End If
  End If
  MyBase.Dispose(disposing)
 End Sub

 'Required by the Windows Form Designer
 Private components As System.ComponentModel.IContainer

 Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
 Friend WithEvents cmdCancel As System.Windows.Forms.Button
 Friend WithEvents txtStatus As System.Windows.Forms.TextBox
 Friend WithEvents Timer1 As System.Windows.Forms.Timer
 'NOTE: The following procedure is required by the Windows Form Designer
 'It can be modified using the Windows Form Designer.  
 'Do not modify it using the code editor.
 <System.Diagnostics.DebuggerStepThrough()> _
 Private Sub InitializeComponent()
  Me.components = New System.ComponentModel.Container
  Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
  Me.cmdCancel = New System.Windows.Forms.Button
  Me.txtStatus = New System.Windows.Forms.TextBox
  Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
  Me.SuspendLayout()
  '
  'ProgressBar1
  '
  Me.ProgressBar1.Location = New System.Drawing.Point(8, 56)
  Me.ProgressBar1.Name = "ProgressBar1"
  Me.ProgressBar1.Size = New System.Drawing.Size(272, 23)
  Me.ProgressBar1.TabIndex = 0
  '
  'cmdCancel
  '
  Me.cmdCancel.Location = New System.Drawing.Point(104, 88)
  Me.cmdCancel.Name = "cmdCancel"
  Me.cmdCancel.TabIndex = 1
  Me.cmdCancel.Text = "Cancel"
  '
  'txtStatus
  '
  Me.txtStatus.Location = New System.Drawing.Point(8, 8)
  Me.txtStatus.Multiline = True
  Me.txtStatus.Name = "txtStatus"
  Me.txtStatus.ReadOnly = True
  Me.txtStatus.Size = New System.Drawing.Size(272, 40)
  Me.txtStatus.TabIndex = 2
  Me.txtStatus.Text = ""
  '
  'EngageProgress
  '
  Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
  Me.ClientSize = New System.Drawing.Size(292, 122)
  Me.ControlBox = False
  Me.Controls.Add(Me.txtStatus)
  Me.Controls.Add(Me.cmdCancel)
  Me.Controls.Add(Me.ProgressBar1)
  Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
  Me.MaximizeBox = False
  Me.MinimizeBox = False
  Me.Name = "EngageProgress"
  Me.ShowInTaskbar = False
  Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
  Me.ResumeLayout(False)

 End Sub

End Class
End Namespace
