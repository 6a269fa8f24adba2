<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class RCDoors2
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbEff = New System.Windows.Forms.ComboBox
        Me.cmbExteriorEff = New System.Windows.Forms.ComboBox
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
        Me.txtNumDoors = New System.Windows.Forms.TextBox
        Me.cmbLineItem = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbOpensTo = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtInsulation = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtThickness = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUFactor = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtRefrigerationEff = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblExistingProposed = New System.Windows.Forms.Label
        Me.txtOpenCloseTime2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbDoorDevice = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbOpenDoorDevice = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtBuildingID = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtVisHeaterKW = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtUFactor2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbCondenserType = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbHeadType = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtExteriorEff = New System.Windows.Forms.TextBox
        Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
        Me.txtOpenCloseTime1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbEff
        '
        Me.cmbEff.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEff.Items.AddRange(New Object() {"COP", "EER", "SEER", "kW/Ton"})
        Me.cmbEff.Location = New System.Drawing.Point(390, 184)
        Me.cmbEff.Name = "cmbEff"
        Me.cmbEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEff.Size = New System.Drawing.Size(60, 22)
        Me.cmbEff.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbEff, "Select the efficiency units.")
        '
        'cmbExteriorEff
        '
        Me.cmbExteriorEff.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExteriorEff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExteriorEff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExteriorEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExteriorEff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExteriorEff.Items.AddRange(New Object() {"COP", "EER", "SEER", "kW/Ton"})
        Me.cmbExteriorEff.Location = New System.Drawing.Point(564, 184)
        Me.cmbExteriorEff.Name = "cmbExteriorEff"
        Me.cmbExteriorEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExteriorEff.Size = New System.Drawing.Size(60, 22)
        Me.cmbExteriorEff.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmbExteriorEff, "Select the efficiency units.")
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
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        'txtNumDoors
        '
        Me.txtNumDoors.AcceptsReturn = True
        Me.txtNumDoors.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumDoors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumDoors.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDoors.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumDoors.Location = New System.Drawing.Point(144, 160)
        Me.txtNumDoors.MaxLength = 0
        Me.txtNumDoors.Name = "txtNumDoors"
        Me.txtNumDoors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumDoors.Size = New System.Drawing.Size(98, 20)
        Me.txtNumDoors.TabIndex = 2
        '
        'cmbLineItem
        '
        Me.cmbLineItem.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLineItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLineItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLineItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLineItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLineItem.Location = New System.Drawing.Point(144, 136)
        Me.cmbLineItem.Name = "cmbLineItem"
        Me.cmbLineItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLineItem.Size = New System.Drawing.Size(98, 22)
        Me.cmbLineItem.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(128, 17)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Doorway Type No."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(128, 17)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Number of Doorways"
        '
        'txtHeight
        '
        Me.txtHeight.AcceptsReturn = True
        Me.txtHeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeight.Location = New System.Drawing.Point(524, 160)
        Me.txtHeight.MaxLength = 0
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHeight.Size = New System.Drawing.Size(100, 20)
        Me.txtHeight.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(454, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Height (ft)"
        '
        'txtWidth
        '
        Me.txtWidth.AcceptsReturn = True
        Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidth.Location = New System.Drawing.Point(350, 160)
        Me.txtWidth.MaxLength = 0
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWidth.Size = New System.Drawing.Size(100, 20)
        Me.txtWidth.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(282, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 105
        Me.Label4.Text = "Width (ft)"
        '
        'cmbOpensTo
        '
        Me.cmbOpensTo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOpensTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOpensTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpensTo.DropDownWidth = 220
        Me.cmbOpensTo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOpensTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOpensTo.Items.AddRange(New Object() {"Exterior Door Opening", "Cooler to Loading Dock Door", "Freezer to Cooler Door"})
        Me.cmbOpensTo.Location = New System.Drawing.Point(144, 184)
        Me.cmbOpensTo.Name = "cmbOpensTo"
        Me.cmbOpensTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOpensTo.Size = New System.Drawing.Size(136, 22)
        Me.cmbOpensTo.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(128, 17)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "Opens to"
        '
        'txtInsulation
        '
        Me.txtInsulation.AcceptsReturn = True
        Me.txtInsulation.BackColor = System.Drawing.SystemColors.Window
        Me.txtInsulation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInsulation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsulation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInsulation.Location = New System.Drawing.Point(208, 270)
        Me.txtInsulation.MaxLength = 0
        Me.txtInsulation.Name = "txtInsulation"
        Me.txtInsulation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInsulation.Size = New System.Drawing.Size(138, 20)
        Me.txtInsulation.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 270)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(128, 17)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Door Insulation"
        '
        'txtThickness
        '
        Me.txtThickness.AcceptsReturn = True
        Me.txtThickness.BackColor = System.Drawing.SystemColors.Window
        Me.txtThickness.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThickness.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThickness.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThickness.Location = New System.Drawing.Point(524, 270)
        Me.txtThickness.MaxLength = 0
        Me.txtThickness.Name = "txtThickness"
        Me.txtThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThickness.Size = New System.Drawing.Size(100, 20)
        Me.txtThickness.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(348, 270)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(150, 17)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Insulation Thickness (in)"
        '
        'txtUFactor
        '
        Me.txtUFactor.AcceptsReturn = True
        Me.txtUFactor.BackColor = System.Drawing.SystemColors.Window
        Me.txtUFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUFactor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUFactor.Location = New System.Drawing.Point(208, 294)
        Me.txtUFactor.MaxLength = 0
        Me.txtUFactor.Name = "txtUFactor"
        Me.txtUFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUFactor.Size = New System.Drawing.Size(138, 20)
        Me.txtUFactor.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 296)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(156, 17)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "U-Factor (BTU/hr sqft degF)"
        '
        'txtRefrigerationEff
        '
        Me.txtRefrigerationEff.AcceptsReturn = True
        Me.txtRefrigerationEff.BackColor = System.Drawing.SystemColors.Window
        Me.txtRefrigerationEff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRefrigerationEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefrigerationEff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRefrigerationEff.Location = New System.Drawing.Point(350, 184)
        Me.txtRefrigerationEff.MaxLength = 0
        Me.txtRefrigerationEff.Name = "txtRefrigerationEff"
        Me.txtRefrigerationEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRefrigerationEff.Size = New System.Drawing.Size(40, 20)
        Me.txtRefrigerationEff.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(282, 184)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(68, 17)
        Me.Label11.TabIndex = 119
        Me.Label11.Text = "Interior Eff"
        '
        'lblExistingProposed
        '
        Me.lblExistingProposed.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblExistingProposed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExistingProposed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistingProposed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExistingProposed.Location = New System.Drawing.Point(8, 112)
        Me.lblExistingProposed.Name = "lblExistingProposed"
        Me.lblExistingProposed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExistingProposed.Size = New System.Drawing.Size(313, 17)
        Me.lblExistingProposed.TabIndex = 121
        Me.lblExistingProposed.Text = "Existing Doorway Characteristics"
        Me.lblExistingProposed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOpenCloseTime2
        '
        Me.txtOpenCloseTime2.AcceptsReturn = True
        Me.txtOpenCloseTime2.BackColor = System.Drawing.SystemColors.Window
        Me.txtOpenCloseTime2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOpenCloseTime2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOpenCloseTime2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOpenCloseTime2.Location = New System.Drawing.Point(524, 382)
        Me.txtOpenCloseTime2.MaxLength = 0
        Me.txtOpenCloseTime2.Name = "txtOpenCloseTime2"
        Me.txtOpenCloseTime2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOpenCloseTime2.Size = New System.Drawing.Size(100, 20)
        Me.txtOpenCloseTime2.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(346, 382)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(150, 17)
        Me.Label12.TabIndex = 123
        Me.Label12.Text = "Open-Close Time (sec)"
        '
        'cmbDoorDevice
        '
        Me.cmbDoorDevice.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDoorDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDoorDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoorDevice.DropDownWidth = 250
        Me.cmbDoorDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDoorDevice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDoorDevice.Items.AddRange(New Object() {"Exterior Door Opening", "Cooler to Loading Dock Door", "Freezer to Cooler Door"})
        Me.cmbDoorDevice.Location = New System.Drawing.Point(208, 244)
        Me.cmbDoorDevice.Name = "cmbDoorDevice"
        Me.cmbDoorDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDoorDevice.Size = New System.Drawing.Size(416, 22)
        Me.cmbDoorDevice.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 246)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(160, 17)
        Me.Label13.TabIndex = 125
        Me.Label13.Text = "Doorway Protective Device"
        '
        'cmbOpenDoorDevice
        '
        Me.cmbOpenDoorDevice.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOpenDoorDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOpenDoorDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpenDoorDevice.DropDownWidth = 250
        Me.cmbOpenDoorDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOpenDoorDevice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOpenDoorDevice.Items.AddRange(New Object() {"Exterior Door Opening", "Cooler to Loading Dock Door", "Freezer to Cooler Door"})
        Me.cmbOpenDoorDevice.Location = New System.Drawing.Point(208, 358)
        Me.cmbOpenDoorDevice.Name = "cmbOpenDoorDevice"
        Me.cmbOpenDoorDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOpenDoorDevice.Size = New System.Drawing.Size(416, 22)
        Me.cmbOpenDoorDevice.TabIndex = 18
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 358)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(192, 17)
        Me.Label14.TabIndex = 127
        Me.Label14.Text = "Open Doorway Protective Device"
        '
        'txtBuildingID
        '
        Me.txtBuildingID.AcceptsReturn = True
        Me.txtBuildingID.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuildingID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuildingID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuildingID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuildingID.Location = New System.Drawing.Point(350, 136)
        Me.txtBuildingID.MaxLength = 0
        Me.txtBuildingID.Name = "txtBuildingID"
        Me.txtBuildingID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuildingID.Size = New System.Drawing.Size(274, 20)
        Me.txtBuildingID.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(282, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(72, 17)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "Building ID"
        '
        'GroupBox2
        '
        Me.ScaleLayout1.SetEnabled(Me.GroupBox2, True)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 234)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(624, 110)
        Me.GroupBox2.TabIndex = 133
        Me.GroupBox2.TabStop = False
        '
        'txtVisHeaterKW
        '
        Me.txtVisHeaterKW.AcceptsReturn = True
        Me.txtVisHeaterKW.BackColor = System.Drawing.SystemColors.Window
        Me.txtVisHeaterKW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVisHeaterKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVisHeaterKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVisHeaterKW.Location = New System.Drawing.Point(524, 294)
        Me.txtVisHeaterKW.MaxLength = 0
        Me.txtVisHeaterKW.Name = "txtVisHeaterKW"
        Me.txtVisHeaterKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVisHeaterKW.Size = New System.Drawing.Size(100, 20)
        Me.txtVisHeaterKW.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(348, 294)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(150, 17)
        Me.Label18.TabIndex = 115
        Me.Label18.Text = "Doorway Heater (kW)"
        '
        'GroupBox3
        '
        Me.ScaleLayout1.SetEnabled(Me.GroupBox3, True)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 350)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(624, 58)
        Me.GroupBox3.TabIndex = 134
        Me.GroupBox3.TabStop = False
        '
        'txtUFactor2
        '
        Me.txtUFactor2.AcceptsReturn = True
        Me.txtUFactor2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUFactor2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUFactor2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUFactor2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUFactor2.Location = New System.Drawing.Point(208, 382)
        Me.txtUFactor2.MaxLength = 0
        Me.txtUFactor2.Name = "txtUFactor2"
        Me.txtUFactor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUFactor2.Size = New System.Drawing.Size(138, 20)
        Me.txtUFactor2.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 382)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(192, 17)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "U-Factor (BTU/hr sqft degF)"
        '
        'cmbCondenserType
        '
        Me.cmbCondenserType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCondenserType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCondenserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCondenserType.DropDownWidth = 150
        Me.cmbCondenserType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCondenserType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCondenserType.Items.AddRange(New Object() {"Exterior Door Opening", "Cooler to Loading Dock Door", "Freezer to Cooler Door"})
        Me.cmbCondenserType.Location = New System.Drawing.Point(144, 208)
        Me.cmbCondenserType.Name = "cmbCondenserType"
        Me.cmbCondenserType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCondenserType.Size = New System.Drawing.Size(136, 22)
        Me.cmbCondenserType.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(128, 17)
        Me.Label10.TabIndex = 136
        Me.Label10.Text = "Condenser Type"
        '
        'cmbHeadType
        '
        Me.cmbHeadType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHeadType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHeadType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHeadType.DropDownWidth = 150
        Me.cmbHeadType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHeadType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHeadType.Items.AddRange(New Object() {"Exterior Door Opening", "Cooler to Loading Dock Door", "Freezer to Cooler Door"})
        Me.cmbHeadType.Location = New System.Drawing.Point(350, 208)
        Me.cmbHeadType.Name = "cmbHeadType"
        Me.cmbHeadType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHeadType.Size = New System.Drawing.Size(274, 22)
        Me.cmbHeadType.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(282, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(62, 17)
        Me.Label15.TabIndex = 138
        Me.Label15.Text = "Controls"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(454, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(68, 17)
        Me.Label17.TabIndex = 141
        Me.Label17.Text = "Exterior Eff"
        '
        'txtExteriorEff
        '
        Me.txtExteriorEff.AcceptsReturn = True
        Me.txtExteriorEff.BackColor = System.Drawing.SystemColors.Window
        Me.txtExteriorEff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExteriorEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExteriorEff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExteriorEff.Location = New System.Drawing.Point(524, 184)
        Me.txtExteriorEff.MaxLength = 0
        Me.txtExteriorEff.Name = "txtExteriorEff"
        Me.txtExteriorEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExteriorEff.Size = New System.Drawing.Size(40, 20)
        Me.txtExteriorEff.TabIndex = 8
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.Both
        Me.ScaleLayout1.IsSPCForm = True
        '
        'txtOpenCloseTime1
        '
        Me.txtOpenCloseTime1.AcceptsReturn = True
        Me.txtOpenCloseTime1.BackColor = System.Drawing.SystemColors.Window
        Me.txtOpenCloseTime1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOpenCloseTime1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOpenCloseTime1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOpenCloseTime1.Location = New System.Drawing.Point(524, 318)
        Me.txtOpenCloseTime1.MaxLength = 0
        Me.txtOpenCloseTime1.Name = "txtOpenCloseTime1"
        Me.txtOpenCloseTime1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOpenCloseTime1.Size = New System.Drawing.Size(100, 20)
        Me.txtOpenCloseTime1.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(348, 320)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(150, 17)
        Me.Label19.TabIndex = 144
        Me.Label19.Text = "Open-Close Time (sec)"
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 408)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 64)
        Me.SpcNavBar1.TabIndex = 142
        '
        'RCDoors2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 472)
        Me.Controls.Add(Me.txtOpenCloseTime1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtVisHeaterKW)
        Me.Controls.Add(Me.txtUFactor2)
        Me.Controls.Add(Me.txtExteriorEff)
        Me.Controls.Add(Me.txtBuildingID)
        Me.Controls.Add(Me.txtOpenCloseTime2)
        Me.Controls.Add(Me.txtUFactor)
        Me.Controls.Add(Me.txtThickness)
        Me.Controls.Add(Me.txtInsulation)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.txtNumDoors)
        Me.Controls.Add(Me.txtRefrigerationEff)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbExteriorEff)
        Me.Controls.Add(Me.cmbHeadType)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbCondenserType)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbOpenDoorDevice)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbDoorDevice)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblExistingProposed)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbOpensTo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbLineItem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbEff)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "RCDoors2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RCDoors2"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Public WithEvents cmbLineItem As System.Windows.Forms.ComboBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents cmbEff As System.Windows.Forms.ComboBox
	Public WithEvents lblExistingProposed As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents txtNumDoors As System.Windows.Forms.TextBox
	Public WithEvents txtHeight As System.Windows.Forms.TextBox
	Public WithEvents txtWidth As System.Windows.Forms.TextBox
    Public WithEvents cmbOpensTo As System.Windows.Forms.ComboBox
	Public WithEvents txtInsulation As System.Windows.Forms.TextBox
	Public WithEvents txtThickness As System.Windows.Forms.TextBox
	Public WithEvents txtRefrigerationEff As System.Windows.Forms.TextBox
	Public WithEvents txtOpenCloseTime2 As System.Windows.Forms.TextBox
	Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents cmbDoorDevice As System.Windows.Forms.ComboBox
    Public WithEvents cmbOpenDoorDevice As System.Windows.Forms.ComboBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents txtUFactor As System.Windows.Forms.TextBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Public WithEvents txtBuildingID As System.Windows.Forms.TextBox
    Public WithEvents cmbCondenserType As System.Windows.Forms.ComboBox
	Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents cmbHeadType As System.Windows.Forms.ComboBox
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents txtUFactor2 As System.Windows.Forms.TextBox
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents txtExteriorEff As System.Windows.Forms.TextBox
    Public WithEvents cmbExteriorEff As System.Windows.Forms.ComboBox
	Public WithEvents txtVisHeaterKW As System.Windows.Forms.TextBox
	Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents txtOpenCloseTime1 As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
#End Region 
End Class
