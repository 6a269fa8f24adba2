Partial Class frmPCD1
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
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPCD1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.txtIMSerial = New System.Windows.Forms.TextBox
        Me.txtIMModel = New System.Windows.Forms.TextBox
        Me.txtIMManufacturer = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbPumpInputUnit = New System.Windows.Forms.ComboBox
        Me.cmbThermType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtThermAnnualOpHours = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtIMCapacity = New System.Windows.Forms.TextBox
        Me.txtIMUnits = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPumpUnits = New System.Windows.Forms.TextBox
        Me.txtThermUnits = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtThermSerial = New System.Windows.Forms.TextBox
        Me.txtThermModel = New System.Windows.Forms.TextBox
        Me.txtThermManufacturer = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbPumpEstMethod = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbThermEstMethod = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPumpInputPower = New System.Windows.Forms.TextBox
        Me.txtThermInputPower = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.lblPumpEstMethod = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblSheetID.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblSheetID, AESC_LayoutEngine.ItemScaleMode.DoNotScale)
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 30
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSubmitLevel.TabIndex = 17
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
        Me.lblProjSponsor.TabIndex = 16
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.ScaleLayout1.SetScaleMode(Me.lblProjName, AESC_LayoutEngine.ItemScaleMode.DoNotScale)
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 15
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblFormTitle.TabIndex = 31
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSite.TabIndex = 35
        Me.lblSite.Text = "Site Name"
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
        Me.lblMeasure.TabIndex = 32
        Me.lblMeasure.Text = "Measure Name"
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
        Me.lblSiteName.TabIndex = 28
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
        Me.lblMeasureName.TabIndex = 23
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(96, 80)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 21
        Me.lblEquipDescp.Text = "Equipment Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtIMSerial
        '
        Me.txtIMSerial.AcceptsReturn = True
        Me.txtIMSerial.BackColor = System.Drawing.SystemColors.Window
        Me.txtIMSerial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIMSerial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIMSerial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIMSerial.Location = New System.Drawing.Point(480, 136)
        Me.txtIMSerial.MaxLength = 48
        Me.txtIMSerial.Name = "txtIMSerial"
        Me.txtIMSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIMSerial.Size = New System.Drawing.Size(144, 19)
        Me.txtIMSerial.TabIndex = 2
        '
        'txtIMModel
        '
        Me.txtIMModel.AcceptsReturn = True
        Me.txtIMModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtIMModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIMModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIMModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIMModel.Location = New System.Drawing.Point(312, 136)
        Me.txtIMModel.MaxLength = 48
        Me.txtIMModel.Name = "txtIMModel"
        Me.txtIMModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIMModel.Size = New System.Drawing.Size(104, 19)
        Me.txtIMModel.TabIndex = 1
        '
        'txtIMManufacturer
        '
        Me.txtIMManufacturer.AcceptsReturn = True
        Me.txtIMManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtIMManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIMManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIMManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIMManufacturer.Location = New System.Drawing.Point(112, 136)
        Me.txtIMManufacturer.MaxLength = 48
        Me.txtIMManufacturer.Name = "txtIMManufacturer"
        Me.txtIMManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIMManufacturer.Size = New System.Drawing.Size(128, 19)
        Me.txtIMManufacturer.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(96, 17)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "Manufacturer"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(248, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Model #"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(424, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 17)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Serial #"
        '
        'cmbPumpInputUnit
        '
        Me.cmbPumpInputUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPumpInputUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPumpInputUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPumpInputUnit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPumpInputUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPumpInputUnit.Items.AddRange(New Object() {"HP", "kW"})
        Me.cmbPumpInputUnit.Location = New System.Drawing.Point(560, 280)
        Me.cmbPumpInputUnit.Name = "cmbPumpInputUnit"
        Me.cmbPumpInputUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPumpInputUnit.Size = New System.Drawing.Size(64, 22)
        Me.cmbPumpInputUnit.TabIndex = 15
        '
        'cmbThermType
        '
        Me.cmbThermType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbThermType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbThermType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThermType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbThermType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbThermType.Items.AddRange(New Object() {"Oil", "Water"})
        Me.cmbThermType.Location = New System.Drawing.Point(168, 280)
        Me.cmbThermType.Name = "cmbThermType"
        Me.cmbThermType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbThermType.Size = New System.Drawing.Size(72, 22)
        Me.cmbThermType.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(320, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(152, 17)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Input Power per Unit"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 280)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(152, 17)
        Me.Label12.TabIndex = 105
        Me.Label12.Text = "Type"
        '
        'txtThermAnnualOpHours
        '
        Me.txtThermAnnualOpHours.AcceptsReturn = True
        Me.txtThermAnnualOpHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtThermAnnualOpHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThermAnnualOpHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermAnnualOpHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThermAnnualOpHours.Location = New System.Drawing.Point(168, 352)
        Me.txtThermAnnualOpHours.MaxLength = 0
        Me.txtThermAnnualOpHours.Name = "txtThermAnnualOpHours"
        Me.txtThermAnnualOpHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThermAnnualOpHours.Size = New System.Drawing.Size(72, 19)
        Me.txtThermAnnualOpHours.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 352)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(152, 17)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Annual Op. Hours"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(400, 17)
        Me.Label7.TabIndex = 116
        Me.Label7.Text = "Existing Thermolators to be removed"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(400, 17)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "Injection Molders from which thermolators are to be removed"
        '
        'txtIMCapacity
        '
        Me.txtIMCapacity.AcceptsReturn = True
        Me.txtIMCapacity.BackColor = System.Drawing.SystemColors.Window
        Me.txtIMCapacity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIMCapacity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIMCapacity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIMCapacity.Location = New System.Drawing.Point(352, 160)
        Me.txtIMCapacity.MaxLength = 48
        Me.txtIMCapacity.Name = "txtIMCapacity"
        Me.txtIMCapacity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIMCapacity.Size = New System.Drawing.Size(64, 19)
        Me.txtIMCapacity.TabIndex = 4
        '
        'txtIMUnits
        '
        Me.txtIMUnits.AcceptsReturn = True
        Me.txtIMUnits.BackColor = System.Drawing.SystemColors.Window
        Me.txtIMUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIMUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIMUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIMUnits.Location = New System.Drawing.Point(112, 160)
        Me.txtIMUnits.MaxLength = 48
        Me.txtIMUnits.Name = "txtIMUnits"
        Me.txtIMUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIMUnits.Size = New System.Drawing.Size(64, 19)
        Me.txtIMUnits.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(96, 17)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "No. of Machines"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(184, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(160, 17)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "Capacity per Machine (Tons)"
        '
        'txtPumpUnits
        '
        Me.txtPumpUnits.AcceptsReturn = True
        Me.txtPumpUnits.BackColor = System.Drawing.SystemColors.Window
        Me.txtPumpUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPumpUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPumpUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPumpUnits.Location = New System.Drawing.Point(480, 256)
        Me.txtPumpUnits.MaxLength = 48
        Me.txtPumpUnits.Name = "txtPumpUnits"
        Me.txtPumpUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPumpUnits.Size = New System.Drawing.Size(72, 19)
        Me.txtPumpUnits.TabIndex = 13
        '
        'txtThermUnits
        '
        Me.txtThermUnits.AcceptsReturn = True
        Me.txtThermUnits.BackColor = System.Drawing.SystemColors.Window
        Me.txtThermUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThermUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThermUnits.Location = New System.Drawing.Point(168, 256)
        Me.txtThermUnits.MaxLength = 48
        Me.txtThermUnits.Name = "txtThermUnits"
        Me.txtThermUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThermUnits.Size = New System.Drawing.Size(64, 19)
        Me.txtThermUnits.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(152, 17)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "No. of Thermolators"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(320, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(152, 17)
        Me.Label11.TabIndex = 129
        Me.Label11.Text = "No. of Units"
        '
        'txtThermSerial
        '
        Me.txtThermSerial.AcceptsReturn = True
        Me.txtThermSerial.BackColor = System.Drawing.SystemColors.Window
        Me.txtThermSerial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThermSerial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermSerial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThermSerial.Location = New System.Drawing.Point(480, 208)
        Me.txtThermSerial.MaxLength = 48
        Me.txtThermSerial.Name = "txtThermSerial"
        Me.txtThermSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThermSerial.Size = New System.Drawing.Size(144, 19)
        Me.txtThermSerial.TabIndex = 7
        '
        'txtThermModel
        '
        Me.txtThermModel.AcceptsReturn = True
        Me.txtThermModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtThermModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThermModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThermModel.Location = New System.Drawing.Point(312, 208)
        Me.txtThermModel.MaxLength = 48
        Me.txtThermModel.Name = "txtThermModel"
        Me.txtThermModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThermModel.Size = New System.Drawing.Size(104, 19)
        Me.txtThermModel.TabIndex = 6
        '
        'txtThermManufacturer
        '
        Me.txtThermManufacturer.AcceptsReturn = True
        Me.txtThermManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtThermManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThermManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThermManufacturer.Location = New System.Drawing.Point(96, 208)
        Me.txtThermManufacturer.MaxLength = 48
        Me.txtThermManufacturer.Name = "txtThermManufacturer"
        Me.txtThermManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThermManufacturer.Size = New System.Drawing.Size(144, 19)
        Me.txtThermManufacturer.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 208)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(80, 17)
        Me.Label13.TabIndex = 126
        Me.Label13.Text = "Manufacturer"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(248, 208)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(56, 17)
        Me.Label14.TabIndex = 125
        Me.Label14.Text = "Model #"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(424, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(48, 17)
        Me.Label15.TabIndex = 124
        Me.Label15.Text = "Serial #"
        '
        'cmbPumpEstMethod
        '
        Me.cmbPumpEstMethod.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPumpEstMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPumpEstMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPumpEstMethod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPumpEstMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPumpEstMethod.Items.AddRange(New Object() {"Nameplate rating", "Measured with power meter"})
        Me.cmbPumpEstMethod.Location = New System.Drawing.Point(472, 336)
        Me.cmbPumpEstMethod.Name = "cmbPumpEstMethod"
        Me.cmbPumpEstMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPumpEstMethod.Size = New System.Drawing.Size(144, 22)
        Me.cmbPumpEstMethod.TabIndex = 16
        Me.cmbPumpEstMethod.Visible = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(320, 304)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(152, 17)
        Me.Label16.TabIndex = 132
        Me.Label16.Text = "Power Estimation Method"
        '
        'cmbThermEstMethod
        '
        Me.cmbThermEstMethod.BackColor = System.Drawing.SystemColors.Window
        Me.cmbThermEstMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbThermEstMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThermEstMethod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbThermEstMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbThermEstMethod.Items.AddRange(New Object() {"Nameplate rating", "Measured with power meter"})
        Me.cmbThermEstMethod.Location = New System.Drawing.Point(168, 328)
        Me.cmbThermEstMethod.Name = "cmbThermEstMethod"
        Me.cmbThermEstMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbThermEstMethod.Size = New System.Drawing.Size(144, 22)
        Me.cmbThermEstMethod.TabIndex = 11
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 328)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(152, 17)
        Me.Label17.TabIndex = 134
        Me.Label17.Text = "Power Estimation Method"
        '
        'txtPumpInputPower
        '
        Me.txtPumpInputPower.AcceptsReturn = True
        Me.txtPumpInputPower.BackColor = System.Drawing.SystemColors.Window
        Me.txtPumpInputPower.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPumpInputPower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPumpInputPower.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPumpInputPower.Location = New System.Drawing.Point(480, 280)
        Me.txtPumpInputPower.MaxLength = 0
        Me.txtPumpInputPower.Name = "txtPumpInputPower"
        Me.txtPumpInputPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPumpInputPower.Size = New System.Drawing.Size(72, 19)
        Me.txtPumpInputPower.TabIndex = 14
        '
        'txtThermInputPower
        '
        Me.txtThermInputPower.AcceptsReturn = True
        Me.txtThermInputPower.BackColor = System.Drawing.SystemColors.Window
        Me.txtThermInputPower.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThermInputPower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermInputPower.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThermInputPower.Location = New System.Drawing.Point(168, 304)
        Me.txtThermInputPower.MaxLength = 48
        Me.txtThermInputPower.Name = "txtThermInputPower"
        Me.txtThermInputPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThermInputPower.Size = New System.Drawing.Size(72, 19)
        Me.txtThermInputPower.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(8, 304)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(152, 17)
        Me.Label18.TabIndex = 137
        Me.Label18.Text = "Input Power per Unit (kW)"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(168, 232)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(144, 17)
        Me._Label1_1.TabIndex = 139
        Me._Label1_1.Text = "Thermolator"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(480, 232)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(144, 17)
        Me._Label1_0.TabIndex = 138
        Me._Label1_0.Text = "Circulation Pump"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPumpEstMethod
        '
        Me.lblPumpEstMethod.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPumpEstMethod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPumpEstMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPumpEstMethod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPumpEstMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPumpEstMethod.Location = New System.Drawing.Point(480, 304)
        Me.lblPumpEstMethod.Name = "lblPumpEstMethod"
        Me.lblPumpEstMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPumpEstMethod.Size = New System.Drawing.Size(144, 17)
        Me.lblPumpEstMethod.TabIndex = 141
        Me.lblPumpEstMethod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleWidthHeight
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 377)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 142
        '
        'frmPCD1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblPumpEstMethod)
        Me.Controls.Add(Me.txtThermInputPower)
        Me.Controls.Add(Me.txtPumpInputPower)
        Me.Controls.Add(Me.txtPumpUnits)
        Me.Controls.Add(Me.txtThermUnits)
        Me.Controls.Add(Me.txtThermSerial)
        Me.Controls.Add(Me.txtThermModel)
        Me.Controls.Add(Me.txtThermManufacturer)
        Me.Controls.Add(Me.txtIMCapacity)
        Me.Controls.Add(Me.txtIMUnits)
        Me.Controls.Add(Me.txtThermAnnualOpHours)
        Me.Controls.Add(Me.txtIMSerial)
        Me.Controls.Add(Me.txtIMModel)
        Me.Controls.Add(Me.txtIMManufacturer)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmbThermEstMethod)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbPumpEstMethod)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbPumpInputUnit)
        Me.Controls.Add(Me.cmbThermType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmPCD1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pulse Cooling for Injection Molders"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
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
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents txtIMSerial As System.Windows.Forms.TextBox
    Public WithEvents txtIMModel As System.Windows.Forms.TextBox
    Public WithEvents txtIMManufacturer As System.Windows.Forms.TextBox
    Public WithEvents cmbThermType As System.Windows.Forms.ComboBox
    Public WithEvents txtThermAnnualOpHours As System.Windows.Forms.TextBox
    Public WithEvents txtIMCapacity As System.Windows.Forms.TextBox
    Public WithEvents txtIMUnits As System.Windows.Forms.TextBox
    Public WithEvents txtPumpUnits As System.Windows.Forms.TextBox
    Public WithEvents txtThermUnits As System.Windows.Forms.TextBox
    Public WithEvents txtThermSerial As System.Windows.Forms.TextBox
    Public WithEvents txtThermModel As System.Windows.Forms.TextBox
    Public WithEvents txtThermManufacturer As System.Windows.Forms.TextBox
    Public WithEvents cmbPumpEstMethod As System.Windows.Forms.ComboBox
    Public WithEvents cmbThermEstMethod As System.Windows.Forms.ComboBox
    Public WithEvents txtPumpInputPower As System.Windows.Forms.TextBox
    Public WithEvents txtThermInputPower As System.Windows.Forms.TextBox
    Public WithEvents cmbPumpInputUnit As System.Windows.Forms.ComboBox
    Public WithEvents lblPumpEstMethod As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
