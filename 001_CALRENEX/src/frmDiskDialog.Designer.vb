<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDiskDialog
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
	Public WithEvents OKButton As System.Windows.Forms.Button
	Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
	Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDiskDialog))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1.Active = True
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.fraFooter1 = New System.Windows.Forms.GroupBox()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.fraFooter3 = New System.Windows.Forms.GroupBox()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.CancelButton_Renamed = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Select Drive"
        Me.ClientSize = New System.Drawing.Size(309, 154)
        Me.Location = New System.Drawing.Point(184, 247)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmDiskDialog"
        '
        'Drive1
        '
        Me.Drive1.Size = New System.Drawing.Size(217, 21)
        Me.Drive1.Location = New System.Drawing.Point(48, 80)
        Me.Drive1.TabIndex = 5
        Me.Drive1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Drive1.BackColor = System.Drawing.SystemColors.Window
        Me.Drive1.CausesValidation = True
        Me.Drive1.Enabled = True
        Me.Drive1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.TabStop = True
        Me.Drive1.Visible = True
        Me.Drive1.Name = "Drive1"
        '
        'fraFooter1
        '
        Me.fraFooter1.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.fraFooter1.Size = New System.Drawing.Size(105, 41)
        Me.fraFooter1.Location = New System.Drawing.Point(0, 112)
        Me.fraFooter1.TabIndex = 1
        Me.fraFooter1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter1.Enabled = True
        Me.fraFooter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter1.Visible = True
        Me.fraFooter1.Name = "fraFooter1"
        '
        'cmdHelp
        '
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Size = New System.Drawing.Size(73, 17)
        Me.cmdHelp.Location = New System.Drawing.Point(16, 16)
        Me.cmdHelp.TabIndex = 2
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.CausesValidation = True
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.TabStop = True
        Me.cmdHelp.Name = "cmdHelp"
        '
        'fraFooter3
        '
        Me.fraFooter3.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.fraFooter3.Size = New System.Drawing.Size(204, 41)
        Me.fraFooter3.Location = New System.Drawing.Point(104, 112)
        Me.fraFooter3.TabIndex = 0
        Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter3.Enabled = True
        Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter3.Visible = True
        Me.fraFooter3.Name = "fraFooter3"
        '
        'OKButton
        '
        Me.OKButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OKButton.Text = "&OK"
        Me.OKButton.Size = New System.Drawing.Size(73, 17)
        Me.OKButton.Location = New System.Drawing.Point(112, 16)
        Me.OKButton.TabIndex = 4
        Me.OKButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.CausesValidation = True
        Me.OKButton.Enabled = True
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.TabStop = True
        Me.OKButton.Name = "OKButton"
        '
        'CancelButton_Renamed
        '
        Me.CancelButton_Renamed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton_Renamed.Text = "&Cancel"
        Me.CancelButton_Renamed.Size = New System.Drawing.Size(73, 17)
        Me.CancelButton_Renamed.Location = New System.Drawing.Point(16, 16)
        Me.CancelButton_Renamed.TabIndex = 3
        Me.CancelButton_Renamed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton_Renamed.CausesValidation = True
        Me.CancelButton_Renamed.Enabled = True
        Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton_Renamed.TabStop = True
        Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label6.Text = "Insert a blank disk into your disk drive.  Select the disk drive from the list below."
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Size = New System.Drawing.Size(297, 57)
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.TabIndex = 6
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.Enabled = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.UseMnemonic = True
        Me.Label6.Visible = True
        Me.Label6.AutoSize = False
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.fraFooter1)
        Me.Controls.Add(Me.fraFooter3)
        Me.Controls.Add(Me.Label6)
        Me.fraFooter1.Controls.Add(Me.cmdHelp)
        Me.fraFooter3.Controls.Add(Me.OKButton)
        Me.fraFooter3.Controls.Add(Me.CancelButton_Renamed)
    End Sub
#End Region
End Class
