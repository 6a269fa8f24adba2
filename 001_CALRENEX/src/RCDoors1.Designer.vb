<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RCDoors1
#Region "Windows Form Designer generated code "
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSite = New System.Windows.Forms.Label
		Me.lblMeasure = New System.Windows.Forms.Label
		Me.lblSiteName = New System.Windows.Forms.Label
		Me.lblMeasureName = New System.Windows.Forms.Label
		Me.lblEquipDescp = New System.Windows.Forms.Label
		Me.txtNumTypes = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.cmdProposed = New System.Windows.Forms.Button
		Me.cmdExisting = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.DataGrid1 = New System.Windows.Forms.DataGrid
		Me.cmbCity = New System.Windows.Forms.ComboBox
		Me.DataGridHeader1 = New TalmeZo.DataGridHeader
		Me.cmdOperation = New System.Windows.Forms.Button
		Me.cmdViewCalcs = New System.Windows.Forms.Button
		Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraHeader
		'
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 14
		Me.fraHeader.TabStop = False
		'
		'lblSheetID
		'
		Me.lblSheetID.AutoSize = True
		Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
		Me.lblSheetID.TabIndex = 30
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSubmitLevel
		'
		Me.lblSubmitLevel.AutoSize = True
		Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.lblSubmitLevel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSubmitLevel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 8)
		Me.lblSubmitLevel.Name = "lblSubmitLevel"
		Me.lblSubmitLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
		Me.lblSubmitLevel.TabIndex = 17
		Me.lblSubmitLevel.Text = "**"
		'
		'lblProjSponsor
		'
		Me.lblProjSponsor.AutoSize = True
		Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
		Me.lblProjSponsor.Name = "lblProjSponsor"
		Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
		Me.lblProjSponsor.TabIndex = 16
		Me.lblProjSponsor.Text = "**"
		Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblProjName
		'
		Me.lblProjName.AutoSize = True
		Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjName.Location = New System.Drawing.Point(615, 24)
		Me.lblProjName.Name = "lblProjName"
		Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjName.Size = New System.Drawing.Size(15, 14)
		Me.lblProjName.TabIndex = 15
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblFormTitle
		'
		Me.lblFormTitle.AutoSize = True
		Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
		Me.lblFormTitle.Name = "lblFormTitle"
		Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
		Me.lblFormTitle.TabIndex = 31
		Me.lblFormTitle.Text = "**"
		Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSite
		'
		Me.lblSite.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblSite.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSite.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSite.Location = New System.Drawing.Point(8, 48)
		Me.lblSite.Name = "lblSite"
		Me.lblSite.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSite.Size = New System.Drawing.Size(113, 17)
		Me.lblSite.TabIndex = 35
		Me.lblSite.Text = "Site Name"
		'
		'lblMeasure
		'
		Me.lblMeasure.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblMeasure.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMeasure.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMeasure.Location = New System.Drawing.Point(312, 48)
		Me.lblMeasure.Name = "lblMeasure"
		Me.lblMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMeasure.Size = New System.Drawing.Size(129, 17)
		Me.lblMeasure.TabIndex = 32
		Me.lblMeasure.Text = "Measure Name"
		'
		'lblSiteName
		'
		Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSiteName.Location = New System.Drawing.Point(128, 48)
		Me.lblSiteName.Name = "lblSiteName"
		Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSiteName.Size = New System.Drawing.Size(169, 17)
		Me.lblSiteName.TabIndex = 28
		'
		'lblMeasureName
		'
		Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMeasureName.Location = New System.Drawing.Point(448, 48)
		Me.lblMeasureName.Name = "lblMeasureName"
		Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
		Me.lblMeasureName.TabIndex = 23
		'
		'lblEquipDescp
		'
		Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold _
			Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEquipDescp.Location = New System.Drawing.Point(96, 80)
		Me.lblEquipDescp.Name = "lblEquipDescp"
		Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
		Me.lblEquipDescp.TabIndex = 21
		Me.lblEquipDescp.Text = "Site Information"
		Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'txtNumTypes
		'
		Me.txtNumTypes.AcceptsReturn = True
		Me.txtNumTypes.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumTypes.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumTypes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumTypes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumTypes.Location = New System.Drawing.Point(296, 112)
		Me.txtNumTypes.MaxLength = 48
		Me.txtNumTypes.Name = "txtNumTypes"
		Me.txtNumTypes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumTypes.Size = New System.Drawing.Size(72, 19)
		Me.txtNumTypes.TabIndex = 0
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 112)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(280, 17)
		Me.Label4.TabIndex = 59
		Me.Label4.Text = "Number of Doorway Types"
		'
		'cmdProposed
		'
		Me.cmdProposed.BackColor = System.Drawing.SystemColors.Control
		Me.cmdProposed.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdProposed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdProposed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdProposed.Location = New System.Drawing.Point(520, 136)
		Me.cmdProposed.Name = "cmdProposed"
		Me.cmdProposed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdProposed.Size = New System.Drawing.Size(97, 17)
		Me.cmdProposed.TabIndex = 3
		Me.cmdProposed.Text = "Edit Proposed"
		Me.cmdProposed.UseVisualStyleBackColor = False
		'
		'cmdExisting
		'
		Me.cmdExisting.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExisting.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExisting.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExisting.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExisting.Location = New System.Drawing.Point(520, 112)
		Me.cmdExisting.Name = "cmdExisting"
		Me.cmdExisting.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExisting.Size = New System.Drawing.Size(97, 17)
		Me.cmdExisting.TabIndex = 2
		Me.cmdExisting.Text = "Edit Existing"
		Me.cmdExisting.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 136)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(280, 17)
		Me.Label1.TabIndex = 102
		Me.Label1.Text = "City"
		'
		'DataGrid1
		'
		Me.DataGrid1.AllowSorting = False
		Me.DataGrid1.BackgroundColor = System.Drawing.Color.White
		Me.DataGrid1.CaptionBackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.DataGrid1.CaptionForeColor = System.Drawing.SystemColors.WindowText
		Me.DataGrid1.CaptionVisible = False
		Me.DataGrid1.DataMember = ""
		Me.DataGrid1.HeaderBackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.DataGrid1.HeaderFont = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.DataGrid1.Location = New System.Drawing.Point(8, 216)
		Me.DataGrid1.Name = "DataGrid1"
		Me.DataGrid1.ParentRowsVisible = False
		Me.DataGrid1.ReadOnly = True
		Me.DataGrid1.Size = New System.Drawing.Size(616, 152)
		Me.DataGrid1.TabIndex = 105
		'
		'cmbCity
		'
		Me.cmbCity.BackColor = System.Drawing.SystemColors.Window
		Me.cmbCity.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbCity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbCity.Location = New System.Drawing.Point(296, 136)
		Me.cmbCity.Name = "cmbCity"
		Me.cmbCity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbCity.Size = New System.Drawing.Size(200, 22)
		Me.cmbCity.TabIndex = 1
		'
		'DataGridHeader1
		'
		Me.DataGridHeader1.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.DataGridHeader1.CellBorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
		Me.DataGridHeader1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DataGridHeader1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DataGridHeader1.Grid = Me.DataGrid1
		Me.DataGridHeader1.Location = New System.Drawing.Point(8, 192)
		Me.DataGridHeader1.Name = "DataGridHeader1"
		Me.DataGridHeader1.NumCells = 3
		Me.DataGridHeader1.Size = New System.Drawing.Size(616, 24)
		Me.DataGridHeader1.TabIndex = 107
		Me.DataGridHeader1.TabStop = False
		Me.DataGridHeader1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cmdOperation
		'
		Me.cmdOperation.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOperation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOperation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOperation.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOperation.Location = New System.Drawing.Point(520, 160)
		Me.cmdOperation.Name = "cmdOperation"
		Me.cmdOperation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOperation.Size = New System.Drawing.Size(97, 17)
		Me.cmdOperation.TabIndex = 4
		Me.cmdOperation.Text = "Edit Operation"
		Me.cmdOperation.UseVisualStyleBackColor = False
		'
		'cmdViewCalcs
		'
		Me.cmdViewCalcs.BackColor = System.Drawing.SystemColors.Control
		Me.cmdViewCalcs.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdViewCalcs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdViewCalcs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdViewCalcs.Location = New System.Drawing.Point(296, 168)
		Me.cmdViewCalcs.Name = "cmdViewCalcs"
		Me.cmdViewCalcs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdViewCalcs.Size = New System.Drawing.Size(97, 17)
		Me.cmdViewCalcs.TabIndex = 108
		Me.cmdViewCalcs.Text = "ViewCalcs"
		Me.cmdViewCalcs.UseVisualStyleBackColor = False
		Me.cmdViewCalcs.Visible = False
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.FontAndSize
		Me.ScaleLayout1.IsSPCForm = True
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 374)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 109
		'
		'RCDoors1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
		Me.ClientSize = New System.Drawing.Size(630, 420)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.cmdViewCalcs)
		Me.Controls.Add(Me.cmdOperation)
		Me.Controls.Add(Me.DataGridHeader1)
		Me.Controls.Add(Me.cmbCity)
		Me.Controls.Add(Me.DataGrid1)
		Me.Controls.Add(Me.txtNumTypes)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmdProposed)
		Me.Controls.Add(Me.cmdExisting)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.lblSite)
		Me.Controls.Add(Me.lblMeasure)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.lblEquipDescp)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "RCDoors1"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "RCDoors1"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents txtNumTypes As System.Windows.Forms.TextBox
	Public WithEvents cmdProposed As System.Windows.Forms.Button
	Public WithEvents cmdExisting As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
	Public WithEvents cmbCity As System.Windows.Forms.ComboBox
	Friend WithEvents DataGridHeader1 As TalmeZo.DataGridHeader
	Public WithEvents cmdOperation As System.Windows.Forms.Button
	Public WithEvents cmdViewCalcs As System.Windows.Forms.Button
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
#End Region
End Class
