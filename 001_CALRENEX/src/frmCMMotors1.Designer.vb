Partial Class frmCMMotors1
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtDesignation As System.Windows.Forms.TextBox
	Public WithEvents txtFunction As System.Windows.Forms.TextBox
	Public WithEvents txtLocation As System.Windows.Forms.TextBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDesignation = New System.Windows.Forms.TextBox
        Me.txtFunction = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.fraExMotor = New System.Windows.Forms.Panel
        Me.ckRebuilt = New System.Windows.Forms.CheckBox
        Me.txtYearBuilt = New System.Windows.Forms.TextBox
        Me.txtYearRebuilt = New System.Windows.Forms.TextBox
        Me.lblYearRebuilt = New System.Windows.Forms.Label
        Me.lblRebuilt = New System.Windows.Forms.Label
        Me.lblYearBuilt = New System.Windows.Forms.Label
        Me.cboLoadTypeEx = New System.Windows.Forms.ComboBox
        Me.txtDutycycle = New System.Windows.Forms.TextBox
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.txtWeeks = New System.Windows.Forms.TextBox
        Me.cmdMotorE = New System.Windows.Forms.Button
        Me.txtQtyExist = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblTotHours = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.lblLoadE = New System.Windows.Forms.Label
        Me.lblBHPPerE = New System.Windows.Forms.Label
        Me.lblkWPerE = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblBHPTotalE = New System.Windows.Forms.Label
        Me.lblKWTotalE = New System.Windows.Forms.Label
        Me.fraPrMotor = New System.Windows.Forms.Panel
        Me.cboLoadTypePro = New System.Windows.Forms.ComboBox
        Me.txtDutycyclePro = New System.Windows.Forms.TextBox
        Me.txtHoursPro = New System.Windows.Forms.TextBox
        Me.txtDaysPro = New System.Windows.Forms.TextBox
        Me.txtWeeksPro = New System.Windows.Forms.TextBox
        Me.cmdMotorP = New System.Windows.Forms.Button
        Me.txtQtyProp = New System.Windows.Forms.TextBox
        Me.lblLoadTypePro = New System.Windows.Forms.Label
        Me.lblTotHoursPro = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblLoadP = New System.Windows.Forms.Label
        Me.lblBHPPerP = New System.Windows.Forms.Label
        Me.lblkWPerP = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblBHPTotalP = New System.Windows.Forms.Label
        Me.lblKWTotalP = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraExMotor.SuspendLayout()
        Me.fraPrMotor.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDesignation
        '
        Me.txtDesignation.AcceptsReturn = True
        Me.txtDesignation.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesignation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesignation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesignation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesignation.Location = New System.Drawing.Point(496, 80)
        Me.txtDesignation.MaxLength = 48
        Me.txtDesignation.Name = "txtDesignation"
        Me.txtDesignation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDesignation.Size = New System.Drawing.Size(89, 19)
        Me.txtDesignation.TabIndex = 2
        '
        'txtFunction
        '
        Me.txtFunction.AcceptsReturn = True
        Me.txtFunction.BackColor = System.Drawing.SystemColors.Window
        Me.txtFunction.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFunction.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFunction.Location = New System.Drawing.Point(320, 80)
        Me.txtFunction.MaxLength = 48
        Me.txtFunction.Name = "txtFunction"
        Me.txtFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFunction.Size = New System.Drawing.Size(81, 19)
        Me.txtFunction.TabIndex = 1
        '
        'txtLocation
        '
        Me.txtLocation.AcceptsReturn = True
        Me.txtLocation.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLocation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLocation.Location = New System.Drawing.Point(96, 80)
        Me.txtLocation.MaxLength = 48
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLocation.Size = New System.Drawing.Size(129, 19)
        Me.txtLocation.TabIndex = 0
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
        Me.fraHeader.TabIndex = 36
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
        Me.lblSheetID.TabIndex = 41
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
        Me.lblFormTitle.TabIndex = 40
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
        Me.lblSubmitLevel.TabIndex = 39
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
        Me.lblProjSponsor.TabIndex = 38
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
        Me.lblProjName.TabIndex = 37
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(80, 48)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 49
        Me.lblEquipDescp.Text = "Equipment  Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSite.TabIndex = 48
        Me.lblSite.Text = "Site Name"
        Me.lblSite.Visible = False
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
        Me.lblMeasureName.TabIndex = 47
        Me.lblMeasureName.Visible = False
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
        Me.lblSiteName.TabIndex = 46
        Me.lblSiteName.Visible = False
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
        Me.lblMeasure.TabIndex = 45
        Me.lblMeasure.Text = "Measure Name"
        Me.lblMeasure.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(408, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(81, 17)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Designation"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(232, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(81, 17)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Function"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 17)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Location"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ItemMinimum
        Me.ScaleLayout1.IsSPCForm = True
        '
        'fraExMotor
        '
        Me.fraExMotor.Controls.Add(Me.ckRebuilt)
        Me.fraExMotor.Controls.Add(Me.txtYearBuilt)
        Me.fraExMotor.Controls.Add(Me.txtYearRebuilt)
        Me.fraExMotor.Controls.Add(Me.lblYearRebuilt)
        Me.fraExMotor.Controls.Add(Me.lblRebuilt)
        Me.fraExMotor.Controls.Add(Me.lblYearBuilt)
        Me.fraExMotor.Controls.Add(Me.cboLoadTypeEx)
        Me.fraExMotor.Controls.Add(Me.txtDutycycle)
        Me.fraExMotor.Controls.Add(Me.txtHours)
        Me.fraExMotor.Controls.Add(Me.txtDays)
        Me.fraExMotor.Controls.Add(Me.txtWeeks)
        Me.fraExMotor.Controls.Add(Me.cmdMotorE)
        Me.fraExMotor.Controls.Add(Me.txtQtyExist)
        Me.fraExMotor.Controls.Add(Me.Label60)
        Me.fraExMotor.Controls.Add(Me.lblTotHours)
        Me.fraExMotor.Controls.Add(Me.Label53)
        Me.fraExMotor.Controls.Add(Me.Label54)
        Me.fraExMotor.Controls.Add(Me.Label55)
        Me.fraExMotor.Controls.Add(Me.Label56)
        Me.fraExMotor.Controls.Add(Me.Label57)
        Me.fraExMotor.Controls.Add(Me.Label34)
        Me.fraExMotor.Controls.Add(Me.Label30)
        Me.fraExMotor.Controls.Add(Me.Label29)
        Me.fraExMotor.Controls.Add(Me.lblLoadE)
        Me.fraExMotor.Controls.Add(Me.lblBHPPerE)
        Me.fraExMotor.Controls.Add(Me.lblkWPerE)
        Me.fraExMotor.Controls.Add(Me.Label10)
        Me.fraExMotor.Controls.Add(Me.Label9)
        Me.fraExMotor.Controls.Add(Me.Label2)
        Me.fraExMotor.Controls.Add(Me.Label1)
        Me.fraExMotor.Controls.Add(Me.lblBHPTotalE)
        Me.fraExMotor.Controls.Add(Me.lblKWTotalE)
        Me.ScaleLayout1.SetEnabled(Me.fraExMotor, True)
        Me.fraExMotor.Location = New System.Drawing.Point(0, 104)
        Me.fraExMotor.Name = "fraExMotor"
        Me.ScaleLayout1.SetScaleMode(Me.fraExMotor, AESC_LayoutEngine.ItemScaleMode.ItemPosition)
        Me.fraExMotor.Size = New System.Drawing.Size(632, 152)
        Me.fraExMotor.TabIndex = 79
        '
        'ckRebuilt
        '
        Me.ckRebuilt.Location = New System.Drawing.Point(296, 120)
        Me.ckRebuilt.Name = "ckRebuilt"
        Me.ckRebuilt.Size = New System.Drawing.Size(16, 24)
        Me.ckRebuilt.TabIndex = 107
        '
        'txtYearBuilt
        '
        Me.txtYearBuilt.AcceptsReturn = True
        Me.txtYearBuilt.BackColor = System.Drawing.SystemColors.Window
        Me.txtYearBuilt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYearBuilt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearBuilt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYearBuilt.Location = New System.Drawing.Point(136, 120)
        Me.txtYearBuilt.MaxLength = 4
        Me.txtYearBuilt.Name = "txtYearBuilt"
        Me.txtYearBuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYearBuilt.Size = New System.Drawing.Size(57, 19)
        Me.txtYearBuilt.TabIndex = 101
        Me.txtYearBuilt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYearRebuilt
        '
        Me.txtYearRebuilt.AcceptsReturn = True
        Me.txtYearRebuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtYearRebuilt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYearRebuilt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearRebuilt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYearRebuilt.Location = New System.Drawing.Point(456, 120)
        Me.txtYearRebuilt.MaxLength = 4
        Me.txtYearRebuilt.Name = "txtYearRebuilt"
        Me.txtYearRebuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYearRebuilt.Size = New System.Drawing.Size(57, 19)
        Me.txtYearRebuilt.TabIndex = 103
        Me.txtYearRebuilt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblYearRebuilt
        '
        Me.lblYearRebuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblYearRebuilt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYearRebuilt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYearRebuilt.ForeColor = System.Drawing.Color.Black
        Me.lblYearRebuilt.Location = New System.Drawing.Point(360, 120)
        Me.lblYearRebuilt.Name = "lblYearRebuilt"
        Me.lblYearRebuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYearRebuilt.Size = New System.Drawing.Size(89, 17)
        Me.lblYearRebuilt.TabIndex = 106
        Me.lblYearRebuilt.Text = "Year Rewound"
        '
        'lblRebuilt
        '
        Me.lblRebuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRebuilt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRebuilt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRebuilt.ForeColor = System.Drawing.Color.Black
        Me.lblRebuilt.Location = New System.Drawing.Point(200, 120)
        Me.lblRebuilt.Name = "lblRebuilt"
        Me.lblRebuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRebuilt.Size = New System.Drawing.Size(89, 17)
        Me.lblRebuilt.TabIndex = 105
        Me.lblRebuilt.Text = "Rewound?"
        '
        'lblYearBuilt
        '
        Me.lblYearBuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblYearBuilt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYearBuilt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYearBuilt.ForeColor = System.Drawing.Color.Black
        Me.lblYearBuilt.Location = New System.Drawing.Point(16, 120)
        Me.lblYearBuilt.Name = "lblYearBuilt"
        Me.lblYearBuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYearBuilt.Size = New System.Drawing.Size(112, 17)
        Me.lblYearBuilt.TabIndex = 104
        Me.lblYearBuilt.Text = "Year Manufactured"
        '
        'cboLoadTypeEx
        '
        Me.cboLoadTypeEx.BackColor = System.Drawing.SystemColors.Window
        Me.cboLoadTypeEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLoadTypeEx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoadTypeEx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLoadTypeEx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLoadTypeEx.Items.AddRange(New Object() {"Centrif. fan", "Centrif. pump", "Fan, Other", "Pump, Other", "Compressor", "Extruder", "Crush/mill", "Mix/blend", "General"})
        Me.cboLoadTypeEx.Location = New System.Drawing.Point(456, 48)
        Me.cboLoadTypeEx.Name = "cboLoadTypeEx"
        Me.cboLoadTypeEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLoadTypeEx.Size = New System.Drawing.Size(89, 22)
        Me.cboLoadTypeEx.TabIndex = 79
        '
        'txtDutycycle
        '
        Me.txtDutycycle.AcceptsReturn = True
        Me.txtDutycycle.BackColor = System.Drawing.SystemColors.Window
        Me.txtDutycycle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDutycycle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDutycycle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDutycycle.Location = New System.Drawing.Point(136, 24)
        Me.txtDutycycle.MaxLength = 3
        Me.txtDutycycle.Name = "txtDutycycle"
        Me.txtDutycycle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDutycycle.Size = New System.Drawing.Size(57, 19)
        Me.txtDutycycle.TabIndex = 75
        Me.txtDutycycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHours
        '
        Me.txtHours.AcceptsReturn = True
        Me.txtHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.Location = New System.Drawing.Point(296, 24)
        Me.txtHours.MaxLength = 4
        Me.txtHours.Name = "txtHours"
        Me.txtHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHours.Size = New System.Drawing.Size(57, 19)
        Me.txtHours.TabIndex = 76
        Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDays
        '
        Me.txtDays.AcceptsReturn = True
        Me.txtDays.BackColor = System.Drawing.SystemColors.Window
        Me.txtDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDays.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDays.Location = New System.Drawing.Point(456, 24)
        Me.txtDays.MaxLength = 1
        Me.txtDays.Name = "txtDays"
        Me.txtDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDays.Size = New System.Drawing.Size(57, 19)
        Me.txtDays.TabIndex = 77
        Me.txtDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWeeks
        '
        Me.txtWeeks.AcceptsReturn = True
        Me.txtWeeks.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeeks.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWeeks.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeks.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWeeks.Location = New System.Drawing.Point(136, 48)
        Me.txtWeeks.MaxLength = 2
        Me.txtWeeks.Name = "txtWeeks"
        Me.txtWeeks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWeeks.Size = New System.Drawing.Size(57, 19)
        Me.txtWeeks.TabIndex = 78
        Me.txtWeeks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdMotorE
        '
        Me.cmdMotorE.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMotorE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMotorE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotorE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMotorE.Location = New System.Drawing.Point(520, 72)
        Me.cmdMotorE.Name = "cmdMotorE"
        Me.cmdMotorE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMotorE.Size = New System.Drawing.Size(104, 17)
        Me.cmdMotorE.TabIndex = 80
        Me.cmdMotorE.Text = "Edit Motor Details"
        Me.cmdMotorE.UseVisualStyleBackColor = False
        '
        'txtQtyExist
        '
        Me.txtQtyExist.AcceptsReturn = True
        Me.txtQtyExist.BackColor = System.Drawing.SystemColors.Window
        Me.txtQtyExist.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQtyExist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtyExist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtyExist.Location = New System.Drawing.Point(136, 96)
        Me.txtQtyExist.MaxLength = 3
        Me.txtQtyExist.Name = "txtQtyExist"
        Me.txtQtyExist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQtyExist.Size = New System.Drawing.Size(57, 19)
        Me.txtQtyExist.TabIndex = 81
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(360, 48)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(89, 17)
        Me.Label60.TabIndex = 100
        Me.Label60.Text = "Load Type"
        '
        'lblTotHours
        '
        Me.lblTotHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTotHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotHours.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotHours.Location = New System.Drawing.Point(296, 48)
        Me.lblTotHours.Name = "lblTotHours"
        Me.lblTotHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotHours.Size = New System.Drawing.Size(57, 17)
        Me.lblTotHours.TabIndex = 82
        Me.lblTotHours.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(200, 48)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(89, 17)
        Me.Label53.TabIndex = 99
        Me.Label53.Text = "Total hrs/year"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(16, 48)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(112, 17)
        Me.Label54.TabIndex = 98
        Me.Label54.Text = "weeks/year"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(360, 24)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(89, 17)
        Me.Label55.TabIndex = 97
        Me.Label55.Text = "days/week "
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(200, 24)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(89, 17)
        Me.Label56.TabIndex = 96
        Me.Label56.Text = "hours/day"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(16, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(112, 17)
        Me.Label57.TabIndex = 95
        Me.Label57.Text = "Duty cycle (%)"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(16, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(112, 17)
        Me.Label34.TabIndex = 94
        Me.Label34.Text = "Load/Motor"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(200, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(89, 17)
        Me.Label30.TabIndex = 93
        Me.Label30.Text = "BHP/Motor"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(360, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(89, 17)
        Me.Label29.TabIndex = 92
        Me.Label29.Text = "kW/Motor"
        '
        'lblLoadE
        '
        Me.lblLoadE.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblLoadE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoadE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoadE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoadE.Location = New System.Drawing.Point(136, 72)
        Me.lblLoadE.Name = "lblLoadE"
        Me.lblLoadE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoadE.Size = New System.Drawing.Size(57, 17)
        Me.lblLoadE.TabIndex = 83
        Me.lblLoadE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBHPPerE
        '
        Me.lblBHPPerE.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBHPPerE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBHPPerE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBHPPerE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBHPPerE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBHPPerE.Location = New System.Drawing.Point(296, 72)
        Me.lblBHPPerE.Name = "lblBHPPerE"
        Me.lblBHPPerE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBHPPerE.Size = New System.Drawing.Size(57, 17)
        Me.lblBHPPerE.TabIndex = 84
        Me.lblBHPPerE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblkWPerE
        '
        Me.lblkWPerE.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblkWPerE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblkWPerE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWPerE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWPerE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWPerE.Location = New System.Drawing.Point(456, 72)
        Me.lblkWPerE.Name = "lblkWPerE"
        Me.lblkWPerE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWPerE.Size = New System.Drawing.Size(57, 17)
        Me.lblkWPerE.TabIndex = 85
        Me.lblkWPerE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(249, 17)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "Existing Motor Parameters"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(112, 17)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Quantity"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(200, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "BHP Total"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(360, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 17)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "kW Total"
        '
        'lblBHPTotalE
        '
        Me.lblBHPTotalE.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBHPTotalE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBHPTotalE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBHPTotalE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBHPTotalE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBHPTotalE.Location = New System.Drawing.Point(296, 96)
        Me.lblBHPTotalE.Name = "lblBHPTotalE"
        Me.lblBHPTotalE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBHPTotalE.Size = New System.Drawing.Size(57, 17)
        Me.lblBHPTotalE.TabIndex = 86
        Me.lblBHPTotalE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKWTotalE
        '
        Me.lblKWTotalE.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblKWTotalE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKWTotalE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKWTotalE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWTotalE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKWTotalE.Location = New System.Drawing.Point(456, 96)
        Me.lblKWTotalE.Name = "lblKWTotalE"
        Me.lblKWTotalE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKWTotalE.Size = New System.Drawing.Size(57, 17)
        Me.lblKWTotalE.TabIndex = 87
        Me.lblKWTotalE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fraPrMotor
        '
        Me.fraPrMotor.AllowDrop = True
        Me.fraPrMotor.Controls.Add(Me.cboLoadTypePro)
        Me.fraPrMotor.Controls.Add(Me.txtDutycyclePro)
        Me.fraPrMotor.Controls.Add(Me.txtHoursPro)
        Me.fraPrMotor.Controls.Add(Me.txtDaysPro)
        Me.fraPrMotor.Controls.Add(Me.txtWeeksPro)
        Me.fraPrMotor.Controls.Add(Me.cmdMotorP)
        Me.fraPrMotor.Controls.Add(Me.txtQtyProp)
        Me.fraPrMotor.Controls.Add(Me.lblLoadTypePro)
        Me.fraPrMotor.Controls.Add(Me.lblTotHoursPro)
        Me.fraPrMotor.Controls.Add(Me.Label12)
        Me.fraPrMotor.Controls.Add(Me.Label11)
        Me.fraPrMotor.Controls.Add(Me.Label8)
        Me.fraPrMotor.Controls.Add(Me.Label7)
        Me.fraPrMotor.Controls.Add(Me.Label3)
        Me.fraPrMotor.Controls.Add(Me.Label22)
        Me.fraPrMotor.Controls.Add(Me.Label21)
        Me.fraPrMotor.Controls.Add(Me.Label20)
        Me.fraPrMotor.Controls.Add(Me.lblLoadP)
        Me.fraPrMotor.Controls.Add(Me.lblBHPPerP)
        Me.fraPrMotor.Controls.Add(Me.lblkWPerP)
        Me.fraPrMotor.Controls.Add(Me.Label16)
        Me.fraPrMotor.Controls.Add(Me.Label15)
        Me.fraPrMotor.Controls.Add(Me.Label14)
        Me.fraPrMotor.Controls.Add(Me.Label13)
        Me.fraPrMotor.Controls.Add(Me.lblBHPTotalP)
        Me.fraPrMotor.Controls.Add(Me.lblKWTotalP)
        Me.ScaleLayout1.SetEnabled(Me.fraPrMotor, True)
        Me.fraPrMotor.Location = New System.Drawing.Point(0, 256)
        Me.fraPrMotor.Name = "fraPrMotor"
        Me.fraPrMotor.Size = New System.Drawing.Size(632, 120)
        Me.fraPrMotor.TabIndex = 80
        '
        'cboLoadTypePro
        '
        Me.cboLoadTypePro.BackColor = System.Drawing.SystemColors.Window
        Me.cboLoadTypePro.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLoadTypePro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoadTypePro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLoadTypePro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLoadTypePro.ItemHeight = 14
        Me.cboLoadTypePro.Items.AddRange(New Object() {"Centrif. fan", "Centrif. pump", "Fan, Other", "Pump, Other", "Compressor", "Extruder", "Crush/mill", "Mix/blend", "General"})
        Me.cboLoadTypePro.Location = New System.Drawing.Point(456, 51)
        Me.cboLoadTypePro.Name = "cboLoadTypePro"
        Me.cboLoadTypePro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLoadTypePro.Size = New System.Drawing.Size(89, 22)
        Me.cboLoadTypePro.TabIndex = 80
        Me.cboLoadTypePro.Visible = False
        '
        'txtDutycyclePro
        '
        Me.txtDutycyclePro.AcceptsReturn = True
        Me.txtDutycyclePro.BackColor = System.Drawing.SystemColors.Window
        Me.txtDutycyclePro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDutycyclePro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDutycyclePro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDutycyclePro.Location = New System.Drawing.Point(136, 27)
        Me.txtDutycyclePro.MaxLength = 3
        Me.txtDutycyclePro.Name = "txtDutycyclePro"
        Me.txtDutycyclePro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDutycyclePro.Size = New System.Drawing.Size(57, 19)
        Me.txtDutycyclePro.TabIndex = 76
        Me.txtDutycyclePro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHoursPro
        '
        Me.txtHoursPro.AcceptsReturn = True
        Me.txtHoursPro.BackColor = System.Drawing.SystemColors.Window
        Me.txtHoursPro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHoursPro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHoursPro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHoursPro.Location = New System.Drawing.Point(296, 27)
        Me.txtHoursPro.MaxLength = 4
        Me.txtHoursPro.Name = "txtHoursPro"
        Me.txtHoursPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHoursPro.Size = New System.Drawing.Size(57, 19)
        Me.txtHoursPro.TabIndex = 77
        Me.txtHoursPro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysPro
        '
        Me.txtDaysPro.AcceptsReturn = True
        Me.txtDaysPro.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysPro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysPro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysPro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysPro.Location = New System.Drawing.Point(456, 27)
        Me.txtDaysPro.MaxLength = 1
        Me.txtDaysPro.Name = "txtDaysPro"
        Me.txtDaysPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysPro.Size = New System.Drawing.Size(57, 19)
        Me.txtDaysPro.TabIndex = 78
        Me.txtDaysPro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWeeksPro
        '
        Me.txtWeeksPro.AcceptsReturn = True
        Me.txtWeeksPro.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeeksPro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWeeksPro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeksPro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWeeksPro.Location = New System.Drawing.Point(136, 51)
        Me.txtWeeksPro.MaxLength = 2
        Me.txtWeeksPro.Name = "txtWeeksPro"
        Me.txtWeeksPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWeeksPro.Size = New System.Drawing.Size(57, 19)
        Me.txtWeeksPro.TabIndex = 79
        Me.txtWeeksPro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdMotorP
        '
        Me.cmdMotorP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMotorP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMotorP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotorP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMotorP.Location = New System.Drawing.Point(520, 75)
        Me.cmdMotorP.Name = "cmdMotorP"
        Me.cmdMotorP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMotorP.Size = New System.Drawing.Size(104, 17)
        Me.cmdMotorP.TabIndex = 81
        Me.cmdMotorP.Text = "Edit Motor Details"
        Me.cmdMotorP.UseVisualStyleBackColor = False
        '
        'txtQtyProp
        '
        Me.txtQtyProp.AcceptsReturn = True
        Me.txtQtyProp.BackColor = System.Drawing.SystemColors.Window
        Me.txtQtyProp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQtyProp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtyProp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtyProp.Location = New System.Drawing.Point(136, 99)
        Me.txtQtyProp.MaxLength = 3
        Me.txtQtyProp.Name = "txtQtyProp"
        Me.txtQtyProp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQtyProp.Size = New System.Drawing.Size(57, 19)
        Me.txtQtyProp.TabIndex = 82
        '
        'lblLoadTypePro
        '
        Me.lblLoadTypePro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLoadTypePro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoadTypePro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadTypePro.ForeColor = System.Drawing.Color.Black
        Me.lblLoadTypePro.Location = New System.Drawing.Point(360, 51)
        Me.lblLoadTypePro.Name = "lblLoadTypePro"
        Me.lblLoadTypePro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoadTypePro.Size = New System.Drawing.Size(89, 17)
        Me.lblLoadTypePro.TabIndex = 101
        Me.lblLoadTypePro.Text = "Load Type"
        Me.lblLoadTypePro.Visible = False
        '
        'lblTotHoursPro
        '
        Me.lblTotHoursPro.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTotHoursPro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotHoursPro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotHoursPro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotHoursPro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotHoursPro.Location = New System.Drawing.Point(296, 51)
        Me.lblTotHoursPro.Name = "lblTotHoursPro"
        Me.lblTotHoursPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotHoursPro.Size = New System.Drawing.Size(57, 17)
        Me.lblTotHoursPro.TabIndex = 83
        Me.lblTotHoursPro.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(200, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(89, 17)
        Me.Label12.TabIndex = 100
        Me.Label12.Text = "Total hrs/year"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(112, 17)
        Me.Label11.TabIndex = 99
        Me.Label11.Text = "weeks/year"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(360, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 17)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "days/week "
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(200, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "hours/day"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(112, 17)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Duty cycle (%)"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 75)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(112, 17)
        Me.Label22.TabIndex = 95
        Me.Label22.Text = "Load/Motor"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(200, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(89, 17)
        Me.Label21.TabIndex = 94
        Me.Label21.Text = "BHP/Motor"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(360, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(89, 17)
        Me.Label20.TabIndex = 93
        Me.Label20.Text = "kW/Motor"
        '
        'lblLoadP
        '
        Me.lblLoadP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblLoadP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoadP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoadP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoadP.Location = New System.Drawing.Point(136, 75)
        Me.lblLoadP.Name = "lblLoadP"
        Me.lblLoadP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoadP.Size = New System.Drawing.Size(57, 17)
        Me.lblLoadP.TabIndex = 84
        Me.lblLoadP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBHPPerP
        '
        Me.lblBHPPerP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBHPPerP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBHPPerP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBHPPerP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBHPPerP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBHPPerP.Location = New System.Drawing.Point(296, 75)
        Me.lblBHPPerP.Name = "lblBHPPerP"
        Me.lblBHPPerP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBHPPerP.Size = New System.Drawing.Size(57, 17)
        Me.lblBHPPerP.TabIndex = 85
        Me.lblBHPPerP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblkWPerP
        '
        Me.lblkWPerP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblkWPerP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblkWPerP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWPerP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWPerP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWPerP.Location = New System.Drawing.Point(456, 75)
        Me.lblkWPerP.Name = "lblkWPerP"
        Me.lblkWPerP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWPerP.Size = New System.Drawing.Size(57, 17)
        Me.lblkWPerP.TabIndex = 86
        Me.lblkWPerP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(249, 17)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "Proposed Motor Parameters"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(16, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(112, 17)
        Me.Label15.TabIndex = 91
        Me.Label15.Text = "Quantity"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(200, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(89, 17)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "BHP Total"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(360, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "kW Total"
        '
        'lblBHPTotalP
        '
        Me.lblBHPTotalP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBHPTotalP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBHPTotalP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBHPTotalP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBHPTotalP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBHPTotalP.Location = New System.Drawing.Point(296, 99)
        Me.lblBHPTotalP.Name = "lblBHPTotalP"
        Me.lblBHPTotalP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBHPTotalP.Size = New System.Drawing.Size(57, 17)
        Me.lblBHPTotalP.TabIndex = 87
        Me.lblBHPTotalP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKWTotalP
        '
        Me.lblKWTotalP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblKWTotalP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKWTotalP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKWTotalP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWTotalP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKWTotalP.Location = New System.Drawing.Point(456, 99)
        Me.lblKWTotalP.Name = "lblKWTotalP"
        Me.lblKWTotalP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKWTotalP.Size = New System.Drawing.Size(57, 17)
        Me.lblKWTotalP.TabIndex = 88
        Me.lblKWTotalP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 380)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 81
        '
        'frmCMMotors1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.fraPrMotor)
        Me.Controls.Add(Me.fraExMotor)
        Me.Controls.Add(Me.txtDesignation)
        Me.Controls.Add(Me.txtFunction)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(636, 452)
        Me.Name = "frmCMMotors1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CMMotor_1"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraExMotor.ResumeLayout(False)
        Me.fraPrMotor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
    Public WithEvents cboLoadTypeEx As System.Windows.Forms.ComboBox
    Public WithEvents txtDutycycle As System.Windows.Forms.TextBox
    Public WithEvents txtHours As System.Windows.Forms.TextBox
    Public WithEvents txtDays As System.Windows.Forms.TextBox
    Public WithEvents txtWeeks As System.Windows.Forms.TextBox
    Public WithEvents cmdMotorE As System.Windows.Forms.Button
    Public WithEvents txtQtyExist As System.Windows.Forms.TextBox
    Public WithEvents Label60 As System.Windows.Forms.Label
    Public WithEvents lblTotHours As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents Label55 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Label57 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents lblLoadE As System.Windows.Forms.Label
    Public WithEvents lblBHPPerE As System.Windows.Forms.Label
    Public WithEvents lblkWPerE As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblBHPTotalE As System.Windows.Forms.Label
    Public WithEvents lblKWTotalE As System.Windows.Forms.Label
    Friend WithEvents fraExMotor As System.Windows.Forms.Panel
    Friend WithEvents fraPrMotor As System.Windows.Forms.Panel
    Public WithEvents cboLoadTypePro As System.Windows.Forms.ComboBox
    Public WithEvents txtDutycyclePro As System.Windows.Forms.TextBox
    Public WithEvents txtHoursPro As System.Windows.Forms.TextBox
    Public WithEvents txtDaysPro As System.Windows.Forms.TextBox
    Public WithEvents txtWeeksPro As System.Windows.Forms.TextBox
    Public WithEvents cmdMotorP As System.Windows.Forms.Button
    Public WithEvents txtQtyProp As System.Windows.Forms.TextBox
    Public WithEvents lblLoadTypePro As System.Windows.Forms.Label
    Public WithEvents lblTotHoursPro As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents lblLoadP As System.Windows.Forms.Label
    Public WithEvents lblBHPPerP As System.Windows.Forms.Label
    Public WithEvents lblkWPerP As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents lblBHPTotalP As System.Windows.Forms.Label
    Public WithEvents lblKWTotalP As System.Windows.Forms.Label
    Public WithEvents txtYearBuilt As System.Windows.Forms.TextBox
    Public WithEvents txtYearRebuilt As System.Windows.Forms.TextBox
    Friend WithEvents ckRebuilt As System.Windows.Forms.CheckBox
    Public WithEvents lblYearBuilt As System.Windows.Forms.Label
    Public WithEvents lblYearRebuilt As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblRebuilt As System.Windows.Forms.Label
End Class
