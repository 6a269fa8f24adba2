Partial Class frmImport
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picMessage = New System.Windows.Forms.Panel
        Me.lblPercent = New System.Windows.Forms.Label
        Me.imgPercent = New System.Windows.Forms.PictureBox
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lstImport = New System.Windows.Forms.ListBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CD = New System.Windows.Forms.OpenFileDialog
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.picMessage.SuspendLayout()
        CType(Me.imgPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picMessage
        '
        Me.picMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.picMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMessage.Controls.Add(Me.lblPercent)
        Me.picMessage.Controls.Add(Me.imgPercent)
        Me.picMessage.Controls.Add(Me.lblMessage)
        Me.picMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picMessage.Location = New System.Drawing.Point(192, 168)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMessage.Size = New System.Drawing.Size(265, 73)
        Me.picMessage.TabIndex = 16
        Me.picMessage.TabStop = True
        Me.picMessage.Visible = False
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPercent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPercent.Location = New System.Drawing.Point(238, 48)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPercent.Size = New System.Drawing.Size(22, 14)
        Me.lblPercent.TabIndex = 20
        Me.lblPercent.Text = "0%"
        Me.lblPercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgPercent
        '
        Me.imgPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPercent.Image = CType(resources.GetObject("imgPercent.Image"), System.Drawing.Image)
        Me.imgPercent.Location = New System.Drawing.Point(16, 48)
        Me.imgPercent.Name = "imgPercent"
        Me.imgPercent.Size = New System.Drawing.Size(200, 17)
        Me.imgPercent.TabIndex = 21
        Me.imgPercent.TabStop = False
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
        Me.lblMessage.Size = New System.Drawing.Size(248, 16)
        Me.lblMessage.TabIndex = 17
        Me.lblMessage.Text = "Label5"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lstImport
        '
        Me.lstImport.BackColor = System.Drawing.SystemColors.Window
        Me.lstImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstImport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstImport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstImport.ItemHeight = 14
        Me.lstImport.Location = New System.Drawing.Point(152, 96)
        Me.lstImport.Name = "lstImport"
        Me.lstImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstImport.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstImport.Size = New System.Drawing.Size(345, 130)
        Me.lstImport.TabIndex = 18
        '
        'fraHeader
        '
        Me.fraHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(628, 42)
        Me.fraHeader.TabIndex = 0
        Me.fraHeader.TabStop = False
        '
        'lblProjName
        '
        Me.lblProjName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(608, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 5
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 4
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblSubmitLevel.TabIndex = 3
        Me.lblSubmitLevel.Text = "**"
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSheetID
        '
        Me.lblSheetID.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 1
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(144, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(360, 25)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Select the project(s) you would like to import, and click 'Next'."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CD
        '
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleLocationAndSize
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 376)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(628, 44)
        Me.SpcNavBar1.TabIndex = 20
        '
        'frmImport
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(628, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.picMessage)
        Me.Controls.Add(Me.lstImport)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MinimumSize = New System.Drawing.Size(636, 454)
        Me.Name = "frmImport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMessage.ResumeLayout(False)
        Me.picMessage.PerformLayout()
        CType(Me.imgPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblPercent As System.Windows.Forms.Label
	Public WithEvents imgPercent As System.Windows.Forms.PictureBox
	Public WithEvents lblMessage As System.Windows.Forms.Label
	Public WithEvents picMessage As System.Windows.Forms.Panel
    Public WithEvents lstImport As System.Windows.Forms.ListBox
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region 
End Class
