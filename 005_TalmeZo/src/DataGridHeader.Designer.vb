Partial Class DataGridHeader
	Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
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

	Friend WithEvents lblCorner As DataGridHeaderCell

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblCorner = New TalmeZo.DataGridHeader.DataGridHeaderCell
		Me.SuspendLayout()
		'
		'lblCorner
		'
		Me.lblCorner.Left = 0
		Me.lblCorner.Width = 32
		Me.lblCorner.ColSpan = 1
		Me.lblCorner.Parent = Me
		'
		'DataGridHeader
		'
		Me.Name = "DataGridHeader"
		Me.Size = New System.Drawing.Size(150, 24)
		Me.ResumeLayout(False)

	End Sub

End Class
