<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectSelection
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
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
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmdImport As System.Windows.Forms.Button
	Public WithEvents imgPercent As System.Windows.Forms.PictureBox
	Public WithEvents lblPercent As System.Windows.Forms.Label
	Public WithEvents lblMessage As System.Windows.Forms.Label
	Public WithEvents picMessage As System.Windows.Forms.Panel
	Public WithEvents lstProjects As System.Windows.Forms.ListBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjectSelection))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdImport = New System.Windows.Forms.Button
		Me.lstProjects = New System.Windows.Forms.ListBox
		Me.picMessage = New System.Windows.Forms.Panel
		Me.imgPercent = New System.Windows.Forms.PictureBox
		Me.lblPercent = New System.Windows.Forms.Label
		Me.lblMessage = New System.Windows.Forms.Label
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.picMessage.SuspendLayout()
		CType(Me.imgPercent, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraHeader.SuspendLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdImport
		'
		Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
		Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdImport.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdImport.Location = New System.Drawing.Point(368, 340)
		Me.cmdImport.Name = "cmdImport"
		Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdImport.Size = New System.Drawing.Size(73, 17)
		Me.cmdImport.TabIndex = 1
		Me.cmdImport.Text = "Import"
		Me.ToolTip1.SetToolTip(Me.cmdImport, "Imports a project from another file into the database")
		Me.cmdImport.UseVisualStyleBackColor = False
		Me.cmdImport.Visible = False
		'
		'lstProjects
		'
		Me.lstProjects.BackColor = System.Drawing.SystemColors.Window
		Me.lstProjects.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstProjects.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstProjects.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstProjects.ItemHeight = 14
		Me.lstProjects.Location = New System.Drawing.Point(155, 88)
		Me.lstProjects.Name = "lstProjects"
		Me.lstProjects.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstProjects.Size = New System.Drawing.Size(321, 172)
		Me.lstProjects.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.lstProjects, "To delete a project, select it and press the Delete key.")
		'
		'picMessage
		'
		Me.picMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picMessage.Controls.Add(Me.imgPercent)
		Me.picMessage.Controls.Add(Me.lblPercent)
		Me.picMessage.Controls.Add(Me.lblMessage)
		Me.picMessage.Cursor = System.Windows.Forms.Cursors.Default
		Me.picMessage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picMessage.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picMessage.Location = New System.Drawing.Point(183, 176)
		Me.picMessage.Name = "picMessage"
		Me.picMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picMessage.Size = New System.Drawing.Size(265, 73)
		Me.picMessage.TabIndex = 19
		Me.picMessage.TabStop = True
		Me.picMessage.Visible = False
		'
		'imgPercent
		'
		Me.imgPercent.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPercent.Image = CType(resources.GetObject("imgPercent.Image"), System.Drawing.Image)
		Me.imgPercent.Location = New System.Drawing.Point(16, 48)
		Me.imgPercent.Name = "imgPercent"
		Me.imgPercent.Size = New System.Drawing.Size(200, 17)
		Me.imgPercent.TabIndex = 0
		Me.imgPercent.TabStop = False
		'
		'lblPercent
		'
		Me.lblPercent.AutoSize = True
		Me.lblPercent.BackColor = System.Drawing.Color.Transparent
		Me.lblPercent.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPercent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPercent.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPercent.Location = New System.Drawing.Point(240, 48)
		Me.lblPercent.Name = "lblPercent"
		Me.lblPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPercent.Size = New System.Drawing.Size(22, 14)
		Me.lblPercent.TabIndex = 21
		Me.lblPercent.Text = "0%"
		Me.lblPercent.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblMessage
		'
		Me.lblMessage.BackColor = System.Drawing.Color.Transparent
		Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMessage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMessage.Location = New System.Drawing.Point(8, 24)
		Me.lblMessage.Name = "lblMessage"
		Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMessage.Size = New System.Drawing.Size(249, 17)
		Me.lblMessage.TabIndex = 20
		Me.lblMessage.Text = "Label5"
		Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'fraHeader
		'
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 9
		Me.fraHeader.TabStop = False
		'
		'lblSheetID
		'
		Me.lblSheetID.AutoSize = True
		Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
		Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
		Me.lblSheetID.TabIndex = 14
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblFormTitle
		'
		Me.lblFormTitle.AutoSize = True
		Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
		Me.lblFormTitle.Name = "lblFormTitle"
		Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
		Me.lblFormTitle.TabIndex = 13
		Me.lblFormTitle.Text = "**"
		Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSubmitLevel
		'
		Me.lblSubmitLevel.AutoSize = True
		Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSubmitLevel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSubmitLevel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 8)
		Me.lblSubmitLevel.Name = "lblSubmitLevel"
		Me.lblSubmitLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
		Me.lblSubmitLevel.TabIndex = 12
		Me.lblSubmitLevel.Text = "**"
		'
		'lblProjSponsor
		'
		Me.lblProjSponsor.AutoSize = True
		Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
		Me.lblProjSponsor.Name = "lblProjSponsor"
		Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
		Me.lblProjSponsor.TabIndex = 11
		Me.lblProjSponsor.Text = "**"
		Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblProjName
		'
		Me.lblProjName.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
		Me.lblProjName.AutoSize = True
		Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjName.Location = New System.Drawing.Point(608, 24)
		Me.lblProjName.Name = "lblProjName"
		Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjName.Size = New System.Drawing.Size(15, 14)
		Me.lblProjName.TabIndex = 10
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(155, 56)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(321, 17)
		Me.Label1.TabIndex = 18
		Me.Label1.Text = "Select the project you would like to edit, and click 'Next'."
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.ContentAndClient
		Me.ScaleLayout1.IsSPCForm = True
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 365)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 20
		'
		'frmProjectSelection
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 420)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.cmdImport)
		Me.Controls.Add(Me.picMessage)
		Me.Controls.Add(Me.lstProjects)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmProjectSelection"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.picMessage.ResumeLayout(False)
		Me.picMessage.PerformLayout()
		CType(Me.imgPercent, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
