<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCheckInputPrompt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents chkUserInput As System.Windows.Forms.CheckBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
	Public WithEvents lblPrompt As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCheckInputPrompt))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.chkUserInput = New System.Windows.Forms.CheckBox
		Me.fraFooter3 = New System.Windows.Forms.GroupBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.fraFooter1 = New System.Windows.Forms.GroupBox
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.lblPrompt = New System.Windows.Forms.Label
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.BackColor = System.Drawing.Color.FromARGB(192, 255, 255)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "CALRENEX"
		Me.ClientSize = New System.Drawing.Size(309, 154)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmCheckInputPrompt"
		Me.chkUserInput.BackColor = System.Drawing.Color.FromARGB(192, 255, 255)
		Me.chkUserInput.Text = "chkUserInput"
		Me.chkUserInput.Size = New System.Drawing.Size(233, 33)
		Me.chkUserInput.Location = New System.Drawing.Point(48, 72)
		Me.chkUserInput.TabIndex = 0
		Me.chkUserInput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUserInput.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkUserInput.CausesValidation = True
		Me.chkUserInput.Enabled = True
		Me.chkUserInput.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUserInput.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUserInput.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUserInput.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkUserInput.TabStop = True
		Me.chkUserInput.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkUserInput.Visible = True
		Me.chkUserInput.Name = "chkUserInput"
		Me.fraFooter3.BackColor = System.Drawing.Color.FromARGB(0, 192, 192)
		Me.fraFooter3.Size = New System.Drawing.Size(204, 41)
		Me.fraFooter3.Location = New System.Drawing.Point(104, 112)
		Me.fraFooter3.TabIndex = 5
		Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraFooter3.Enabled = True
		Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFooter3.Visible = True
		Me.fraFooter3.Name = "fraFooter3"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "&OK"
		Me.AcceptButton = Me.cmdOK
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
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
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
		Me.fraFooter1.BackColor = System.Drawing.Color.FromARGB(0, 192, 192)
		Me.fraFooter1.Size = New System.Drawing.Size(105, 41)
		Me.fraFooter1.Location = New System.Drawing.Point(0, 112)
		Me.fraFooter1.TabIndex = 4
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
		Me.cmdHelp.TabIndex = 3
		Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHelp.CausesValidation = True
		Me.cmdHelp.Enabled = True
		Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdHelp.TabStop = True
		Me.cmdHelp.Name = "cmdHelp"
		Me.lblPrompt.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPrompt.BackColor = System.Drawing.Color.FromARGB(255, 224, 192)
		Me.lblPrompt.Text = "Sample field label"
		Me.lblPrompt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrompt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblPrompt.Size = New System.Drawing.Size(305, 65)
		Me.lblPrompt.Location = New System.Drawing.Point(2, 0)
		Me.lblPrompt.TabIndex = 6
		Me.lblPrompt.Enabled = True
		Me.lblPrompt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrompt.UseMnemonic = True
		Me.lblPrompt.Visible = True
		Me.lblPrompt.AutoSize = False
		Me.lblPrompt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPrompt.Name = "lblPrompt"
		Me.Controls.Add(chkUserInput)
		Me.Controls.Add(fraFooter3)
		Me.Controls.Add(fraFooter1)
		Me.Controls.Add(lblPrompt)
		Me.fraFooter3.Controls.Add(cmdOK)
		Me.fraFooter3.Controls.Add(cmdCancel)
		Me.fraFooter1.Controls.Add(cmdHelp)
	End Sub
#End Region
End Class
