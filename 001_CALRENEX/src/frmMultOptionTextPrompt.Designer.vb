Partial Class frmMultOptionTextPrompt
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtProjectName As System.Windows.Forms.TextBox
	Public WithEvents txtMeasureName As System.Windows.Forms.TextBox
	Public WithEvents optUserInput2 As System.Windows.Forms.RadioButton
	Public WithEvents optUserInput1 As System.Windows.Forms.RadioButton
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblPrompt As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMultOptionTextPrompt))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.txtProjectName = New System.Windows.Forms.TextBox
		Me.txtMeasureName = New System.Windows.Forms.TextBox
		Me.optUserInput2 = New System.Windows.Forms.RadioButton
		Me.optUserInput1 = New System.Windows.Forms.RadioButton
		Me.fraFooter1 = New System.Windows.Forms.GroupBox
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.fraFooter3 = New System.Windows.Forms.GroupBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblPrompt = New System.Windows.Forms.Label
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "CALRENEX"
		Me.ClientSize = New System.Drawing.Size(304, 189)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmMultOptionTextPrompt"
		Me.txtProjectName.AutoSize = False
		Me.txtProjectName.BackColor = System.Drawing.SystemColors.Control
		Me.txtProjectName.Enabled = False
		Me.txtProjectName.Size = New System.Drawing.Size(209, 19)
		Me.txtProjectName.Location = New System.Drawing.Point(88, 120)
		Me.txtProjectName.TabIndex = 9
		Me.txtProjectName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProjectName.AcceptsReturn = True
		Me.txtProjectName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtProjectName.CausesValidation = True
		Me.txtProjectName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtProjectName.HideSelection = True
		Me.txtProjectName.ReadOnly = False
		Me.txtProjectName.Maxlength = 0
		Me.txtProjectName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtProjectName.MultiLine = False
		Me.txtProjectName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtProjectName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtProjectName.TabStop = True
		Me.txtProjectName.Visible = True
		Me.txtProjectName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtProjectName.Name = "txtProjectName"
		Me.txtMeasureName.AutoSize = False
		Me.txtMeasureName.Size = New System.Drawing.Size(209, 19)
		Me.txtMeasureName.Location = New System.Drawing.Point(88, 96)
		Me.txtMeasureName.TabIndex = 8
		Me.txtMeasureName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMeasureName.AcceptsReturn = True
		Me.txtMeasureName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMeasureName.BackColor = System.Drawing.SystemColors.Window
		Me.txtMeasureName.CausesValidation = True
		Me.txtMeasureName.Enabled = True
		Me.txtMeasureName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMeasureName.HideSelection = True
		Me.txtMeasureName.ReadOnly = False
		Me.txtMeasureName.Maxlength = 0
		Me.txtMeasureName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMeasureName.MultiLine = False
		Me.txtMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMeasureName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtMeasureName.TabStop = True
		Me.txtMeasureName.Visible = True
		Me.txtMeasureName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMeasureName.Name = "txtMeasureName"
		Me.optUserInput2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optUserInput2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.optUserInput2.Text = "optUserInput2"
		Me.optUserInput2.Size = New System.Drawing.Size(201, 17)
		Me.optUserInput2.Location = New System.Drawing.Point(88, 64)
		Me.optUserInput2.TabIndex = 7
		Me.optUserInput2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUserInput2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optUserInput2.CausesValidation = True
		Me.optUserInput2.Enabled = True
		Me.optUserInput2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUserInput2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUserInput2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUserInput2.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optUserInput2.TabStop = True
		Me.optUserInput2.Checked = False
		Me.optUserInput2.Visible = True
		Me.optUserInput2.Name = "optUserInput2"
		Me.optUserInput1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optUserInput1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.optUserInput1.Text = "optUserInput1"
		Me.optUserInput1.Size = New System.Drawing.Size(201, 17)
		Me.optUserInput1.Location = New System.Drawing.Point(88, 48)
		Me.optUserInput1.TabIndex = 6
		Me.optUserInput1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUserInput1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optUserInput1.CausesValidation = True
		Me.optUserInput1.Enabled = True
		Me.optUserInput1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUserInput1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUserInput1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUserInput1.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optUserInput1.TabStop = True
		Me.optUserInput1.Checked = False
		Me.optUserInput1.Visible = True
		Me.optUserInput1.Name = "optUserInput1"
		Me.fraFooter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraFooter1.Size = New System.Drawing.Size(105, 41)
		Me.fraFooter1.Location = New System.Drawing.Point(0, 152)
		Me.fraFooter1.TabIndex = 3
		Me.fraFooter1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraFooter1.Enabled = True
		Me.fraFooter1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFooter1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFooter1.Visible = True
		Me.fraFooter1.Name = "fraFooter1"
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdHelp.Text = "&Help"
		Me.cmdHelp.Size = New System.Drawing.Size(73, 17)
		Me.cmdHelp.Location = New System.Drawing.Point(16, 16)
		Me.cmdHelp.TabIndex = 4
		Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHelp.CausesValidation = True
		Me.cmdHelp.Enabled = True
		Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdHelp.TabStop = True
		Me.cmdHelp.Name = "cmdHelp"
		Me.fraFooter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraFooter3.Size = New System.Drawing.Size(208, 41)
		Me.fraFooter3.Location = New System.Drawing.Point(104, 152)
		Me.fraFooter3.TabIndex = 0
		Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraFooter3.Enabled = True
		Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFooter3.Visible = True
		Me.fraFooter3.Name = "fraFooter3"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = cmdCancel
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(73, 17)
		Me.cmdCancel.Location = New System.Drawing.Point(16, 16)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.CausesValidation = True
		Me.cmdCancel.Enabled = True
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.TabStop = True
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "&OK"
		Me.AcceptButton = cmdOK
		Me.cmdOK.Size = New System.Drawing.Size(73, 17)
		Me.cmdOK.Location = New System.Drawing.Point(112, 16)
		Me.cmdOK.TabIndex = 1
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.CausesValidation = True
		Me.cmdOK.Enabled = True
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.TabStop = True
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label2.Text = "Project Name"
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.Location = New System.Drawing.Point(0, 120)
		Me.Label2.TabIndex = 11
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label1.Text = "Measure Name"
		Me.Label1.Size = New System.Drawing.Size(81, 17)
		Me.Label1.Location = New System.Drawing.Point(0, 96)
		Me.Label1.TabIndex = 10
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.lblPrompt.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPrompt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPrompt.Text = "Sample field label"
		Me.lblPrompt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrompt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblPrompt.Size = New System.Drawing.Size(305, 33)
		Me.lblPrompt.Location = New System.Drawing.Point(0, 0)
		Me.lblPrompt.TabIndex = 5
		Me.lblPrompt.Enabled = True
		Me.lblPrompt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrompt.UseMnemonic = True
		Me.lblPrompt.Visible = True
		Me.lblPrompt.AutoSize = False
		Me.lblPrompt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPrompt.Name = "lblPrompt"
		Me.Controls.Add(txtProjectName)
		Me.Controls.Add(txtMeasureName)
		Me.Controls.Add(optUserInput2)
		Me.Controls.Add(optUserInput1)
		Me.Controls.Add(fraFooter1)
		Me.Controls.Add(fraFooter3)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Controls.Add(lblPrompt)
		Me.fraFooter1.Controls.Add(cmdHelp)
		Me.fraFooter3.Controls.Add(cmdCancel)
		Me.fraFooter3.Controls.Add(cmdOK)
	End Sub
#End Region 
End Class
