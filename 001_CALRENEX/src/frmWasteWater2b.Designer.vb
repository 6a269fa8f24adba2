Partial Friend Class frmWasteWater2b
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

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPrDescription = New System.Windows.Forms.TextBox
        Me.txtPrOxygenLevel = New System.Windows.Forms.TextBox
        Me.txtExFlowrate = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbExAerationType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtExDescription = New System.Windows.Forms.TextBox
        Me.txtExOxygenLevel = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAerationType = New System.Windows.Forms.Label
        Me.lblInfluentBOD = New System.Windows.Forms.Label
        Me.lblEffluentBOD = New System.Windows.Forms.Label
        Me.txtExInfluentBOD = New System.Windows.Forms.TextBox
        Me.txtExEffluentBOD = New System.Windows.Forms.TextBox
        Me.lblExFlowrate = New System.Windows.Forms.Label
        Me.cmbPrFanType = New System.Windows.Forms.ComboBox
        Me.cmbExFanType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtInfluentTKN = New System.Windows.Forms.TextBox
        Me.lblInfluentTKN = New System.Windows.Forms.Label
        Me.txtCapacity = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblCapacity = New System.Windows.Forms.Label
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
        Me.fraHeader.TabIndex = 16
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
        Me.lblSheetID.TabIndex = 21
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
        Me.lblFormTitle.TabIndex = 20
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
        Me.lblSubmitLevel.TabIndex = 19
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
        Me.lblProjSponsor.TabIndex = 18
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
        Me.lblProjName.TabIndex = 17
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(249, 17)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Aeration Controls Information"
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
        Me.lblEquipDescp.TabIndex = 29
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
        Me.lblSite.TabIndex = 28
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
        Me.lblMeasureName.TabIndex = 27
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
        Me.lblSiteName.TabIndex = 26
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
        Me.lblMeasure.TabIndex = 25
        Me.lblMeasure.Text = "Measure Name"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(408, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(208, 17)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Proposed"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(160, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(232, 17)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Existing"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPrDescription
        '
        Me.txtPrDescription.AcceptsReturn = True
        Me.txtPrDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrDescription.Location = New System.Drawing.Point(408, 184)
        Me.txtPrDescription.MaxLength = 250
        Me.txtPrDescription.Multiline = True
        Me.txtPrDescription.Name = "txtPrDescription"
        Me.txtPrDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrDescription.Size = New System.Drawing.Size(208, 38)
        Me.txtPrDescription.TabIndex = 5
        '
        'txtPrOxygenLevel
        '
        Me.txtPrOxygenLevel.AcceptsReturn = True
        Me.txtPrOxygenLevel.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrOxygenLevel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrOxygenLevel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrOxygenLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrOxygenLevel.Location = New System.Drawing.Point(408, 248)
        Me.txtPrOxygenLevel.MaxLength = 0
        Me.txtPrOxygenLevel.Name = "txtPrOxygenLevel"
        Me.txtPrOxygenLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrOxygenLevel.Size = New System.Drawing.Size(80, 20)
        Me.txtPrOxygenLevel.TabIndex = 7
        '
        'txtExFlowrate
        '
        Me.txtExFlowrate.AcceptsReturn = True
        Me.txtExFlowrate.BackColor = System.Drawing.SystemColors.Window
        Me.txtExFlowrate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExFlowrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExFlowrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExFlowrate.Location = New System.Drawing.Point(560, 136)
        Me.txtExFlowrate.MaxLength = 0
        Me.txtExFlowrate.Name = "txtExFlowrate"
        Me.txtExFlowrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExFlowrate.Size = New System.Drawing.Size(56, 20)
        Me.txtExFlowrate.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(408, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(144, 17)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Average Flowrate (MGD)"
        '
        'cmbExAerationType
        '
        Me.cmbExAerationType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExAerationType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExAerationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExAerationType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExAerationType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExAerationType.Location = New System.Drawing.Point(160, 136)
        Me.cmbExAerationType.Name = "cmbExAerationType"
        Me.cmbExAerationType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExAerationType.Size = New System.Drawing.Size(232, 22)
        Me.cmbExAerationType.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(136, 17)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Aeration Type"
        '
        'txtExDescription
        '
        Me.txtExDescription.AcceptsReturn = True
        Me.txtExDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtExDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExDescription.Location = New System.Drawing.Point(160, 184)
        Me.txtExDescription.MaxLength = 250
        Me.txtExDescription.Multiline = True
        Me.txtExDescription.Name = "txtExDescription"
        Me.txtExDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExDescription.Size = New System.Drawing.Size(232, 38)
        Me.txtExDescription.TabIndex = 2
        '
        'txtExOxygenLevel
        '
        Me.txtExOxygenLevel.AcceptsReturn = True
        Me.txtExOxygenLevel.BackColor = System.Drawing.SystemColors.Window
        Me.txtExOxygenLevel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExOxygenLevel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExOxygenLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExOxygenLevel.Location = New System.Drawing.Point(312, 248)
        Me.txtExOxygenLevel.MaxLength = 0
        Me.txtExOxygenLevel.Name = "txtExOxygenLevel"
        Me.txtExOxygenLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExOxygenLevel.Size = New System.Drawing.Size(80, 20)
        Me.txtExOxygenLevel.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(136, 17)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Control Description"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 248)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(288, 17)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Avg. Measured Dissolved Oxygen Level (mg/L)"
        '
        'lblAerationType
        '
        Me.lblAerationType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAerationType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAerationType.Location = New System.Drawing.Point(160, 136)
        Me.lblAerationType.Name = "lblAerationType"
        Me.lblAerationType.Size = New System.Drawing.Size(232, 20)
        Me.lblAerationType.TabIndex = 0
        '
        'lblInfluentBOD
        '
        Me.lblInfluentBOD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfluentBOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfluentBOD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfluentBOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfluentBOD.Location = New System.Drawing.Point(16, 296)
        Me.lblInfluentBOD.Name = "lblInfluentBOD"
        Me.lblInfluentBOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfluentBOD.Size = New System.Drawing.Size(288, 17)
        Me.lblInfluentBOD.TabIndex = 82
        Me.lblInfluentBOD.Text = "Influent Biochemical Oxygen Demand (mg BOD5/L)"
        '
        'lblEffluentBOD
        '
        Me.lblEffluentBOD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEffluentBOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEffluentBOD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffluentBOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEffluentBOD.Location = New System.Drawing.Point(16, 320)
        Me.lblEffluentBOD.Name = "lblEffluentBOD"
        Me.lblEffluentBOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEffluentBOD.Size = New System.Drawing.Size(288, 17)
        Me.lblEffluentBOD.TabIndex = 81
        Me.lblEffluentBOD.Text = "Effluent Biochemical Oxygen Demand (mg BOD5/L)"
        '
        'txtExInfluentBOD
        '
        Me.txtExInfluentBOD.AcceptsReturn = True
        Me.txtExInfluentBOD.BackColor = System.Drawing.SystemColors.Window
        Me.txtExInfluentBOD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExInfluentBOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExInfluentBOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExInfluentBOD.Location = New System.Drawing.Point(312, 296)
        Me.txtExInfluentBOD.MaxLength = 0
        Me.txtExInfluentBOD.Name = "txtExInfluentBOD"
        Me.txtExInfluentBOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExInfluentBOD.Size = New System.Drawing.Size(80, 20)
        Me.txtExInfluentBOD.TabIndex = 9
        '
        'txtExEffluentBOD
        '
        Me.txtExEffluentBOD.AcceptsReturn = True
        Me.txtExEffluentBOD.BackColor = System.Drawing.SystemColors.Window
        Me.txtExEffluentBOD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExEffluentBOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExEffluentBOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExEffluentBOD.Location = New System.Drawing.Point(312, 320)
        Me.txtExEffluentBOD.MaxLength = 0
        Me.txtExEffluentBOD.Name = "txtExEffluentBOD"
        Me.txtExEffluentBOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExEffluentBOD.Size = New System.Drawing.Size(80, 20)
        Me.txtExEffluentBOD.TabIndex = 10
        '
        'lblExFlowrate
        '
        Me.lblExFlowrate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblExFlowrate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExFlowrate.Location = New System.Drawing.Point(560, 136)
        Me.lblExFlowrate.Name = "lblExFlowrate"
        Me.lblExFlowrate.Size = New System.Drawing.Size(56, 20)
        Me.lblExFlowrate.TabIndex = 4
        '
        'cmbPrFanType
        '
        Me.cmbPrFanType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPrFanType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPrFanType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrFanType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrFanType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrFanType.Items.AddRange(New Object() {"Replace Process Boiler(s)", "Add Process Boiler Economizer", "Replace Space Heating Boiler(s)"})
        Me.cmbPrFanType.Location = New System.Drawing.Point(408, 224)
        Me.cmbPrFanType.Name = "cmbPrFanType"
        Me.cmbPrFanType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPrFanType.Size = New System.Drawing.Size(208, 22)
        Me.cmbPrFanType.TabIndex = 6
        '
        'cmbExFanType
        '
        Me.cmbExFanType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExFanType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExFanType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExFanType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExFanType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExFanType.Items.AddRange(New Object() {"Replace Process Boiler(s)", "Add Process Boiler Economizer", "Replace Space Heating Boiler(s)"})
        Me.cmbExFanType.Location = New System.Drawing.Point(160, 224)
        Me.cmbExFanType.Name = "cmbExFanType"
        Me.cmbExFanType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExFanType.Size = New System.Drawing.Size(232, 22)
        Me.cmbExFanType.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(136, 17)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "Fan Type"
        '
        'txtInfluentTKN
        '
        Me.txtInfluentTKN.AcceptsReturn = True
        Me.txtInfluentTKN.BackColor = System.Drawing.SystemColors.Window
        Me.txtInfluentTKN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInfluentTKN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfluentTKN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInfluentTKN.Location = New System.Drawing.Point(312, 344)
        Me.txtInfluentTKN.MaxLength = 0
        Me.txtInfluentTKN.Name = "txtInfluentTKN"
        Me.txtInfluentTKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInfluentTKN.Size = New System.Drawing.Size(80, 20)
        Me.txtInfluentTKN.TabIndex = 11
        '
        'lblInfluentTKN
        '
        Me.lblInfluentTKN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfluentTKN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfluentTKN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfluentTKN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfluentTKN.Location = New System.Drawing.Point(16, 344)
        Me.lblInfluentTKN.Name = "lblInfluentTKN"
        Me.lblInfluentTKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfluentTKN.Size = New System.Drawing.Size(288, 17)
        Me.lblInfluentTKN.TabIndex = 90
        Me.lblInfluentTKN.Text = "Nitrification Demand (mg N/L)"
        '
        'txtCapacity
        '
        Me.txtCapacity.AcceptsReturn = True
        Me.txtCapacity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCapacity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCapacity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCapacity.Location = New System.Drawing.Point(312, 272)
        Me.txtCapacity.MaxLength = 0
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCapacity.Size = New System.Drawing.Size(80, 20)
        Me.txtCapacity.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 272)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(288, 17)
        Me.Label9.TabIndex = 136
        Me.Label9.Text = "Aerator Capacity (hp)"
        '
        'lblCapacity
        '
        Me.lblCapacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCapacity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCapacity.Location = New System.Drawing.Point(312, 272)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.Size = New System.Drawing.Size(80, 20)
        Me.lblCapacity.TabIndex = 137
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleNothing
        Me.ScaleLayout1.IsSPCForm = True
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
        Me.SpcNavBar1.TabIndex = 138
        '
        'frmWasteWater2b
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 422)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblCapacity)
        Me.Controls.Add(Me.txtCapacity)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtInfluentTKN)
        Me.Controls.Add(Me.lblInfluentTKN)
        Me.Controls.Add(Me.cmbPrFanType)
        Me.Controls.Add(Me.cmbExFanType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblExFlowrate)
        Me.Controls.Add(Me.txtExInfluentBOD)
        Me.Controls.Add(Me.txtExEffluentBOD)
        Me.Controls.Add(Me.txtPrDescription)
        Me.Controls.Add(Me.txtPrOxygenLevel)
        Me.Controls.Add(Me.txtExFlowrate)
        Me.Controls.Add(Me.txtExDescription)
        Me.Controls.Add(Me.txtExOxygenLevel)
        Me.Controls.Add(Me.lblInfluentBOD)
        Me.Controls.Add(Me.lblEffluentBOD)
        Me.Controls.Add(Me.lblAerationType)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbExAerationType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 456)
        Me.Name = "frmWasteWater2b"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
	
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtExFlowrate As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmbExAerationType As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtPrDescription As System.Windows.Forms.TextBox
    Public WithEvents txtExDescription As System.Windows.Forms.TextBox
    Public WithEvents txtPrOxygenLevel As System.Windows.Forms.TextBox
    Public WithEvents txtExOxygenLevel As System.Windows.Forms.TextBox
    Friend WithEvents lblAerationType As System.Windows.Forms.Label
    Public WithEvents txtExInfluentBOD As System.Windows.Forms.TextBox
    Public WithEvents txtExEffluentBOD As System.Windows.Forms.TextBox
    Public WithEvents lblInfluentBOD As System.Windows.Forms.Label
    Public WithEvents lblEffluentBOD As System.Windows.Forms.Label
    Friend WithEvents lblExFlowrate As System.Windows.Forms.Label
    Public WithEvents cmbPrFanType As System.Windows.Forms.ComboBox
    Public WithEvents cmbExFanType As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtInfluentTKN As System.Windows.Forms.TextBox
    Public WithEvents lblInfluentTKN As System.Windows.Forms.Label
    Public WithEvents txtCapacity As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCapacity As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
End Class
