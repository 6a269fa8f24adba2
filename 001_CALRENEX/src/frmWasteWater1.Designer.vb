<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmWasteWater1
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
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblBoilerEffRating As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents cmbMeasureType As System.Windows.Forms.ComboBox
	Public WithEvents cmdAerationDevice As System.Windows.Forms.Button
	Friend WithEvents ckAerationDevice As System.Windows.Forms.CheckBox
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Friend WithEvents pnlRetrofit As System.Windows.Forms.Panel
	Public WithEvents cmdPumpEfficiency As System.Windows.Forms.Button
	Public WithEvents cmdBlowerEfficiency As System.Windows.Forms.Button
	Public WithEvents cmdAerationControls As System.Windows.Forms.Button
	Friend WithEvents ckPumpEfficiency As System.Windows.Forms.CheckBox
	Friend WithEvents ckBlowerEfficiency As System.Windows.Forms.CheckBox
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ckAerationControls As System.Windows.Forms.CheckBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAerationDevice = New System.Windows.Forms.Button
        Me.cmdPumpEfficiency = New System.Windows.Forms.Button
        Me.cmdBlowerEfficiency = New System.Windows.Forms.Button
        Me.cmdAerationControls = New System.Windows.Forms.Button
        Me.cmbMeasureType = New System.Windows.Forms.ComboBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblBoilerEffRating = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.ckAerationDevice = New System.Windows.Forms.CheckBox
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.pnlRetrofit = New System.Windows.Forms.Panel
        Me.ckAerationControls = New System.Windows.Forms.CheckBox
        Me.ckPumpEfficiency = New System.Windows.Forms.CheckBox
        Me.ckBlowerEfficiency = New System.Windows.Forms.CheckBox
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRetrofit.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAerationDevice
        '
        Me.cmdAerationDevice.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAerationDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAerationDevice.Enabled = False
        Me.cmdAerationDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAerationDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAerationDevice.Location = New System.Drawing.Point(344, 136)
        Me.cmdAerationDevice.Name = "cmdAerationDevice"
        Me.cmdAerationDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAerationDevice.Size = New System.Drawing.Size(137, 21)
        Me.cmdAerationDevice.TabIndex = 1
        Me.cmdAerationDevice.Text = "Edit Aeration System"
        Me.ToolTip1.SetToolTip(Me.cmdAerationDevice, "View/Edit the measure data")
        Me.cmdAerationDevice.UseVisualStyleBackColor = False
        '
        'cmdPumpEfficiency
        '
        Me.cmdPumpEfficiency.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPumpEfficiency.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPumpEfficiency.Enabled = False
        Me.cmdPumpEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPumpEfficiency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPumpEfficiency.Location = New System.Drawing.Point(232, 72)
        Me.cmdPumpEfficiency.Name = "cmdPumpEfficiency"
        Me.cmdPumpEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPumpEfficiency.Size = New System.Drawing.Size(137, 21)
        Me.cmdPumpEfficiency.TabIndex = 5
        Me.cmdPumpEfficiency.Text = "Edit Pumping Efficiency"
        Me.ToolTip1.SetToolTip(Me.cmdPumpEfficiency, "View/Edit the measure data")
        Me.cmdPumpEfficiency.UseVisualStyleBackColor = False
        '
        'cmdBlowerEfficiency
        '
        Me.cmdBlowerEfficiency.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBlowerEfficiency.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBlowerEfficiency.Enabled = False
        Me.cmdBlowerEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBlowerEfficiency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBlowerEfficiency.Location = New System.Drawing.Point(232, 40)
        Me.cmdBlowerEfficiency.Name = "cmdBlowerEfficiency"
        Me.cmdBlowerEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBlowerEfficiency.Size = New System.Drawing.Size(137, 21)
        Me.cmdBlowerEfficiency.TabIndex = 3
        Me.cmdBlowerEfficiency.Text = "Edit Blower Efficiency"
        Me.ToolTip1.SetToolTip(Me.cmdBlowerEfficiency, "View/Edit the measure data")
        Me.cmdBlowerEfficiency.UseVisualStyleBackColor = False
        '
        'cmdAerationControls
        '
        Me.cmdAerationControls.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAerationControls.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAerationControls.Enabled = False
        Me.cmdAerationControls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAerationControls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAerationControls.Location = New System.Drawing.Point(232, 8)
        Me.cmdAerationControls.Name = "cmdAerationControls"
        Me.cmdAerationControls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAerationControls.Size = New System.Drawing.Size(137, 21)
        Me.cmdAerationControls.TabIndex = 1
        Me.cmdAerationControls.Text = "Edit Aeration Controls"
        Me.ToolTip1.SetToolTip(Me.cmdAerationControls, "View/Edit the measure data")
        Me.cmdAerationControls.UseVisualStyleBackColor = False
        '
        'cmbMeasureType
        '
        Me.cmbMeasureType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMeasureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMeasureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeasureType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMeasureType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMeasureType.Items.AddRange(New Object() {"Replace Process Boiler(s)", "Add Process Boiler Economizer", "Replace Space Heating Boiler(s)"})
        Me.cmbMeasureType.Location = New System.Drawing.Point(544, 344)
        Me.cmbMeasureType.Name = "cmbMeasureType"
        Me.cmbMeasureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMeasureType.Size = New System.Drawing.Size(80, 22)
        Me.cmbMeasureType.TabIndex = 0
        Me.cmbMeasureType.Visible = False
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
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 28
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
        Me.lblSheetID.TabIndex = 33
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
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 32
        Me.lblFormTitle.Text = "**"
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
        Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
        Me.lblSubmitLevel.TabIndex = 31
        Me.lblSubmitLevel.Text = "**"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 30
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjName
        '
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(615, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 29
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBoilerEffRating
        '
        Me.lblBoilerEffRating.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBoilerEffRating.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoilerEffRating.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoilerEffRating.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoilerEffRating.Location = New System.Drawing.Point(8, 112)
        Me.lblBoilerEffRating.Name = "lblBoilerEffRating"
        Me.lblBoilerEffRating.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoilerEffRating.Size = New System.Drawing.Size(249, 17)
        Me.lblBoilerEffRating.TabIndex = 45
        Me.lblBoilerEffRating.Text = "Equipment Specification"
        Me.lblBoilerEffRating.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(472, 344)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 17)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Measure Type"
        Me.Label1.Visible = False
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(88, 72)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 43
        Me.lblEquipDescp.Text = "Equipment  Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblEquipDescp.Visible = False
        '
        'lblSite
        '
        Me.lblSite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSite.Location = New System.Drawing.Point(8, 48)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSite.Size = New System.Drawing.Size(113, 17)
        Me.lblSite.TabIndex = 42
        Me.lblSite.Text = "Site Name"
        '
        'lblMeasureName
        '
        Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureName.Location = New System.Drawing.Point(448, 48)
        Me.lblMeasureName.Name = "lblMeasureName"
        Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
        Me.lblMeasureName.TabIndex = 41
        '
        'lblSiteName
        '
        Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteName.Location = New System.Drawing.Point(128, 48)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteName.Size = New System.Drawing.Size(169, 17)
        Me.lblSiteName.TabIndex = 40
        '
        'lblMeasure
        '
        Me.lblMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasure.Location = New System.Drawing.Point(312, 48)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasure.Size = New System.Drawing.Size(129, 17)
        Me.lblMeasure.TabIndex = 39
        Me.lblMeasure.Text = "Measure Name"
        '
        'ckAerationDevice
        '
        Me.ckAerationDevice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckAerationDevice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckAerationDevice.Location = New System.Drawing.Point(120, 136)
        Me.ckAerationDevice.Name = "ckAerationDevice"
        Me.ckAerationDevice.Size = New System.Drawing.Size(216, 21)
        Me.ckAerationDevice.TabIndex = 0
        Me.ckAerationDevice.Text = "Aeration System Replacement"
        Me.ckAerationDevice.UseVisualStyleBackColor = False
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.MinimumScale
        Me.ScaleLayout1.IsSPCForm = True
        '
        'pnlRetrofit
        '
        Me.pnlRetrofit.Controls.Add(Me.cmdPumpEfficiency)
        Me.pnlRetrofit.Controls.Add(Me.ckAerationControls)
        Me.pnlRetrofit.Controls.Add(Me.cmdAerationControls)
        Me.pnlRetrofit.Controls.Add(Me.ckPumpEfficiency)
        Me.pnlRetrofit.Controls.Add(Me.cmdBlowerEfficiency)
        Me.pnlRetrofit.Controls.Add(Me.ckBlowerEfficiency)
        Me.ScaleLayout1.SetEnabled(Me.pnlRetrofit, True)
        Me.pnlRetrofit.Location = New System.Drawing.Point(112, 160)
        Me.pnlRetrofit.Name = "pnlRetrofit"
        Me.pnlRetrofit.Size = New System.Drawing.Size(376, 104)
        Me.pnlRetrofit.TabIndex = 2
        '
        'ckAerationControls
        '
        Me.ckAerationControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckAerationControls.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckAerationControls.Location = New System.Drawing.Point(8, 8)
        Me.ckAerationControls.Name = "ckAerationControls"
        Me.ckAerationControls.Size = New System.Drawing.Size(216, 21)
        Me.ckAerationControls.TabIndex = 0
        Me.ckAerationControls.Text = "Aeration Controls Improvements"
        Me.ckAerationControls.UseVisualStyleBackColor = False
        '
        'ckPumpEfficiency
        '
        Me.ckPumpEfficiency.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckPumpEfficiency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckPumpEfficiency.Location = New System.Drawing.Point(8, 72)
        Me.ckPumpEfficiency.Name = "ckPumpEfficiency"
        Me.ckPumpEfficiency.Size = New System.Drawing.Size(216, 21)
        Me.ckPumpEfficiency.TabIndex = 4
        Me.ckPumpEfficiency.Text = "Pumping Efficiency Improvements"
        Me.ckPumpEfficiency.UseVisualStyleBackColor = False
        '
        'ckBlowerEfficiency
        '
        Me.ckBlowerEfficiency.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckBlowerEfficiency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckBlowerEfficiency.Location = New System.Drawing.Point(8, 40)
        Me.ckBlowerEfficiency.Name = "ckBlowerEfficiency"
        Me.ckBlowerEfficiency.Size = New System.Drawing.Size(216, 21)
        Me.ckBlowerEfficiency.TabIndex = 2
        Me.ckBlowerEfficiency.Text = "Blower Efficiency Improvements"
        Me.ckBlowerEfficiency.UseVisualStyleBackColor = False
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 368)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 46
        '
        'frmWasteWater1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 422)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.cmdAerationDevice)
        Me.Controls.Add(Me.ckAerationDevice)
        Me.Controls.Add(Me.cmbMeasureType)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblBoilerEffRating)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.pnlRetrofit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 456)
        Me.Name = "frmWasteWater1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRetrofit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
