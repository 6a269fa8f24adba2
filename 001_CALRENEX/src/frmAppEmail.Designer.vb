<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppEmail
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents lblPrompt As System.Windows.Forms.Label
	Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtTo As System.Windows.Forms.TextBox
	Friend WithEvents txtSubject As System.Windows.Forms.TextBox
	Friend WithEvents txtBody As System.Windows.Forms.RichTextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtAttachment As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.lblPrompt = New System.Windows.Forms.Label
		Me.fraFooter3 = New System.Windows.Forms.GroupBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.fraFooter1 = New System.Windows.Forms.GroupBox
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtTo = New System.Windows.Forms.TextBox
		Me.txtSubject = New System.Windows.Forms.TextBox
		Me.txtBody = New System.Windows.Forms.RichTextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtAttachment = New System.Windows.Forms.TextBox
		Me.fraFooter3.SuspendLayout()
		Me.fraFooter1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblPrompt
		'
		Me.lblPrompt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPrompt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPrompt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrompt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrompt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblPrompt.Location = New System.Drawing.Point(0, 0)
		Me.lblPrompt.Name = "lblPrompt"
		Me.lblPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrompt.Size = New System.Drawing.Size(305, 32)
		Me.lblPrompt.TabIndex = 11
		Me.lblPrompt.Text = "Application E-Mail Dialog"
		Me.lblPrompt.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'fraFooter3
		'
		Me.fraFooter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraFooter3.Controls.Add(Me.cmdOK)
		Me.fraFooter3.Controls.Add(Me.cmdCancel)
		Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFooter3.Location = New System.Drawing.Point(104, 304)
		Me.fraFooter3.Name = "fraFooter3"
		Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFooter3.Size = New System.Drawing.Size(204, 41)
		Me.fraFooter3.TabIndex = 13
		Me.fraFooter3.TabStop = False
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(112, 16)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(73, 17)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "&OK"
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(16, 16)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(73, 17)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "&Cancel"
		'
		'fraFooter1
		'
		Me.fraFooter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraFooter1.Controls.Add(Me.cmdHelp)
		Me.fraFooter1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraFooter1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFooter1.Location = New System.Drawing.Point(0, 304)
		Me.fraFooter1.Name = "fraFooter1"
		Me.fraFooter1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFooter1.Size = New System.Drawing.Size(105, 41)
		Me.fraFooter1.TabIndex = 12
		Me.fraFooter1.TabStop = False
		'
		'cmdHelp
		'
		Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHelp.Location = New System.Drawing.Point(16, 16)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdHelp.Size = New System.Drawing.Size(73, 17)
		Me.cmdHelp.TabIndex = 0
		Me.cmdHelp.Text = "&Help"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(0, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(40, 16)
		Me.Label2.TabIndex = 15
		Me.Label2.Text = "To:"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(0, 64)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(48, 16)
		Me.Label3.TabIndex = 16
		Me.Label3.Text = "Subject:"
		'
		'txtTo
		'
		Me.txtTo.Location = New System.Drawing.Point(48, 40)
		Me.txtTo.Name = "txtTo"
		Me.txtTo.Size = New System.Drawing.Size(248, 20)
		Me.txtTo.TabIndex = 18
		Me.txtTo.Text = ""
		'
		'txtSubject
		'
		Me.txtSubject.Location = New System.Drawing.Point(48, 64)
		Me.txtSubject.Name = "txtSubject"
		Me.txtSubject.Size = New System.Drawing.Size(248, 20)
		Me.txtSubject.TabIndex = 0
		Me.txtSubject.Text = ""
		'
		'txtBody
		'
		Me.txtBody.Location = New System.Drawing.Point(8, 112)
		Me.txtBody.Name = "txtBody"
		Me.txtBody.Size = New System.Drawing.Size(288, 184)
		Me.txtBody.TabIndex = 1
		Me.txtBody.Text = ""
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(0, 88)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 16)
		Me.Label1.TabIndex = 21
		Me.Label1.Text = "Attch:"
		'
		'txtAttachment
		'
		Me.txtAttachment.BackColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.txtAttachment.ForeColor = System.Drawing.SystemColors.InactiveCaption
		Me.txtAttachment.Location = New System.Drawing.Point(48, 88)
		Me.txtAttachment.Name = "txtAttachment"
		Me.txtAttachment.ReadOnly = True
		Me.txtAttachment.Size = New System.Drawing.Size(248, 20)
		Me.txtAttachment.TabIndex = 22
		Me.txtAttachment.Text = ""
		'
		'frmAppEmail
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(305, 345)
		Me.Controls.Add(Me.txtAttachment)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtBody)
		Me.Controls.Add(Me.txtSubject)
		Me.Controls.Add(Me.txtTo)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.fraFooter3)
		Me.Controls.Add(Me.fraFooter1)
		Me.Controls.Add(Me.lblPrompt)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAppEmail"
		Me.Text = "AppEmail"
		Me.fraFooter3.ResumeLayout(False)
		Me.fraFooter1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
