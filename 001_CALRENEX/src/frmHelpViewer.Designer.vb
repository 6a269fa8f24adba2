<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmHelpViewer
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()>  Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHelpViewer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Pdf1 = New AxPdfLib.AxPdf
        Me.fraFooter3 = New System.Windows.Forms.GroupBox
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdNextPage = New System.Windows.Forms.Button
        Me.cmdPreviousPage = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.fraFooter2 = New System.Windows.Forms.GroupBox
        Me.cmdMainPage = New System.Windows.Forms.Button
        Me.fraFooter1 = New System.Windows.Forms.GroupBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        CType(Me.Pdf1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFooter3.SuspendLayout()
        Me.fraFooter2.SuspendLayout()
        Me.fraFooter1.SuspendLayout()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pdf1
        '
        Me.Pdf1.Enabled = True
        Me.Pdf1.Location = New System.Drawing.Point(0, 0)
        Me.Pdf1.Name = "Pdf1"
        Me.Pdf1.OcxState = CType(resources.GetObject("Pdf1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ScaleLayout1.SetScaleMode(Me.Pdf1, CType(0, AESC_LayoutEngine.ItemScaleMode))
        Me.Pdf1.Size = New System.Drawing.Size(628, 384)
        Me.Pdf1.TabIndex = 16
        '
        'fraFooter3
        '
        Me.fraFooter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter3.Controls.Add(Me.cmdOk)
        Me.fraFooter3.Controls.Add(Me.cmdNextPage)
        Me.fraFooter3.Controls.Add(Me.cmdPreviousPage)
        Me.ScaleLayout1.SetEnabled(Me.fraFooter3, True)
        Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter3.Location = New System.Drawing.Point(312, 384)
        Me.fraFooter3.Name = "fraFooter3"
        Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter3.Size = New System.Drawing.Size(318, 41)
        Me.fraFooter3.TabIndex = 0
        Me.fraFooter3.TabStop = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(224, 16)
        Me.cmdOk.Name = "cmdOK"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(80, 17)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "&Finish"
        '
        'cmdNextPage
        '
        Me.cmdNextPage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNextPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNextPage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNextPage.Location = New System.Drawing.Point(120, 16)
        Me.cmdNextPage.Name = "cmdNextPage"
        Me.cmdNextPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNextPage.Size = New System.Drawing.Size(96, 17)
        Me.cmdNextPage.TabIndex = 1
        Me.cmdNextPage.Text = "&Next Page >>"
        '
        'cmdPreviousPage
        '
        Me.cmdPreviousPage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreviousPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPreviousPage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviousPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreviousPage.Location = New System.Drawing.Point(8, 16)
        Me.cmdPreviousPage.Name = "cmdPreviousPage"
        Me.cmdPreviousPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPreviousPage.Size = New System.Drawing.Size(104, 17)
        Me.cmdPreviousPage.TabIndex = 2
        Me.cmdPreviousPage.Text = "<< &Previous Page"
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(120, 16)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(96, 17)
        Me.cmdPrint.TabIndex = 0
        Me.cmdPrint.Text = "&Print"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(104, 16)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(16, 17)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.Visible = False
        '
        'fraFooter2
        '
        Me.fraFooter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter2.Controls.Add(Me.cmdMainPage)
        Me.fraFooter2.Controls.Add(Me.cmdPrint)
        Me.fraFooter2.Controls.Add(Me.cmdSave)
        Me.ScaleLayout1.SetEnabled(Me.fraFooter2, True)
        Me.fraFooter2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter2.Location = New System.Drawing.Point(88, 384)
        Me.fraFooter2.Name = "fraFooter2"
        Me.fraFooter2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter2.Size = New System.Drawing.Size(224, 41)
        Me.fraFooter2.TabIndex = 1
        Me.fraFooter2.TabStop = False
        '
        'cmdMainPage
        '
        Me.cmdMainPage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMainPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainPage.Enabled = False
        Me.cmdMainPage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMainPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainPage.Location = New System.Drawing.Point(8, 16)
        Me.cmdMainPage.Name = "cmdMainPage"
        Me.cmdMainPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainPage.Size = New System.Drawing.Size(96, 17)
        Me.cmdMainPage.TabIndex = 1
        Me.cmdMainPage.Text = "&Main Page"
        '
        'fraFooter1
        '
        Me.fraFooter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter1.Controls.Add(Me.cmdHelp)
        Me.ScaleLayout1.SetEnabled(Me.fraFooter1, True)
        Me.fraFooter1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter1.Location = New System.Drawing.Point(0, 384)
        Me.fraFooter1.Name = "fraFooter1"
        Me.fraFooter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter1.Size = New System.Drawing.Size(89, 41)
        Me.fraFooter1.TabIndex = 2
        Me.fraFooter1.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(8, 16)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(73, 17)
        Me.cmdHelp.TabIndex = 6
        Me.cmdHelp.Text = "&Help"
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(628, 41)
        Me.fraHeader.TabIndex = 7
        Me.fraHeader.TabStop = False
        Me.fraHeader.Visible = False
        '
        'lblSheetID
        '
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(136, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(48, 16)
        Me.lblSheetID.TabIndex = 12
        Me.lblSheetID.Text = "Sheet ID"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFormTitle
        '
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(136, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(345, 17)
        Me.lblFormTitle.TabIndex = 11
        Me.lblFormTitle.Text = "Help"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSubmitLevel.Size = New System.Drawing.Size(82, 16)
        Me.lblSubmitLevel.TabIndex = 10
        Me.lblSubmitLevel.Text = "Submittal Level"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(546, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(85, 16)
        Me.lblProjSponsor.TabIndex = 9
        Me.lblProjSponsor.Text = "Project Sponsor"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjName
        '
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(560, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(73, 16)
        Me.lblProjName.TabIndex = 8
        Me.lblProjName.Text = "Project Name"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleMetric
        Me.ScaleLayout1.IsSPCForm = True
        '
        'frmHelpViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 427)
        Me.Controls.Add(Me.Pdf1)
        Me.Controls.Add(Me.fraFooter3)
        Me.Controls.Add(Me.fraFooter2)
        Me.Controls.Add(Me.fraFooter1)
        Me.Controls.Add(Me.fraHeader)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmHelpViewer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Statewide Customized Offering"
        CType(Me.Pdf1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFooter3.ResumeLayout(False)
        Me.fraFooter2.ResumeLayout(False)
        Me.fraFooter1.ResumeLayout(False)
        Me.fraHeader.ResumeLayout(False)
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public Pdf1 As AxPdfLib.AxPdf
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdPreviousPage As System.Windows.Forms.Button
	Public WithEvents cmdNextPage As System.Windows.Forms.Button
	Public WithEvents cmdMainPage As System.Windows.Forms.Button
	Public WithEvents fraFooter2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
End Class
