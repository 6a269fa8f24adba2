Partial Class CoolingTowerVSD2
#Region "Windows Form Designer generated code "
'Form overrides dispose to clean up the component list.
<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
	If Disposing Then
		If Not components Is Nothing Then
			components.Dispose()
		End If
	End If
	MyBase.Dispose(Disposing)
End Sub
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
    Public WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Public WithEvents txtModelNumber As System.Windows.Forms.TextBox
    Public WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Public WithEvents _lblNumofClgUnits_0 As System.Windows.Forms.Label
    Public WithEvents _lblSerialNumber1_7 As System.Windows.Forms.Label
    Public WithEvents _LblModelNumber_0 As System.Windows.Forms.Label
    Public WithEvents _lblSizeTons_0 As System.Windows.Forms.Label
    Public WithEvents lblManfacturer As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblModOnOff As System.Windows.Forms.Label
    Public WithEvents txtNumTowers As System.Windows.Forms.TextBox
    Public WithEvents txtCellsPerTower As System.Windows.Forms.TextBox
    Public WithEvents txtFansPerTower As System.Windows.Forms.TextBox
    Public WithEvents cmbTowerControlExist As System.Windows.Forms.ComboBox
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents cmbEnclosureType As System.Windows.Forms.ComboBox
    Public WithEvents cmbSpeed As System.Windows.Forms.ComboBox
    Public WithEvents cmbHP As System.Windows.Forms.ComboBox
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_30 As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblEPACT As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '    'WARNING: The following procedure is required by the Windows Form Designer
    '    'It can be modified using the Windows Form Designer.
    '    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtNumTowers = New System.Windows.Forms.TextBox
        Me.txtCellsPerTower = New System.Windows.Forms.TextBox
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.txtModelNumber = New System.Windows.Forms.TextBox
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.txtFansPerTower = New System.Windows.Forms.TextBox
        Me.cmbTowerControlExist = New System.Windows.Forms.ComboBox
        Me.lblModOnOff = New System.Windows.Forms.Label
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
        Me._lblNumofClgUnits_0 = New System.Windows.Forms.Label
        Me._lblSerialNumber1_7 = New System.Windows.Forms.Label
        Me._LblModelNumber_0 = New System.Windows.Forms.Label
        Me._lblSizeTons_0 = New System.Windows.Forms.Label
        Me.lblManfacturer = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.cmbEnclosureType = New System.Windows.Forms.ComboBox
        Me.cmbSpeed = New System.Windows.Forms.ComboBox
        Me.cmbHP = New System.Windows.Forms.ComboBox
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_30 = New System.Windows.Forms.Label
        Me.lblEPACT = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNumTowers
        '
        Me.txtNumTowers.AcceptsReturn = True
        Me.txtNumTowers.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumTowers.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumTowers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumTowers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumTowers.Location = New System.Drawing.Point(176, 200)
        Me.txtNumTowers.MaxLength = 0
        Me.txtNumTowers.Name = "txtNumTowers"
        Me.txtNumTowers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumTowers.Size = New System.Drawing.Size(88, 19)
        Me.txtNumTowers.TabIndex = 3
        Me.txtNumTowers.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtNumTowers, "Enter the number of cooling towers.")
        '
        'txtCellsPerTower
        '
        Me.txtCellsPerTower.AcceptsReturn = True
        Me.txtCellsPerTower.BackColor = System.Drawing.SystemColors.Window
        Me.txtCellsPerTower.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCellsPerTower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellsPerTower.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCellsPerTower.Location = New System.Drawing.Point(456, 200)
        Me.txtCellsPerTower.MaxLength = 0
        Me.txtCellsPerTower.Name = "txtCellsPerTower"
        Me.txtCellsPerTower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCellsPerTower.Size = New System.Drawing.Size(88, 19)
        Me.txtCellsPerTower.TabIndex = 4
        Me.txtCellsPerTower.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtCellsPerTower, "Enter the number of cells per cooling tower.")
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.AcceptsReturn = True
        Me.txtSerialNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerialNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerialNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerialNumber.Location = New System.Drawing.Point(176, 176)
        Me.txtSerialNumber.MaxLength = 48
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerialNumber.Size = New System.Drawing.Size(297, 19)
        Me.txtSerialNumber.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtSerialNumber, "Enter the serial number(s) of the cooling tower.")
        '
        'txtModelNumber
        '
        Me.txtModelNumber.AcceptsReturn = True
        Me.txtModelNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtModelNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModelNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModelNumber.Location = New System.Drawing.Point(176, 152)
        Me.txtModelNumber.MaxLength = 48
        Me.txtModelNumber.Name = "txtModelNumber"
        Me.txtModelNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModelNumber.Size = New System.Drawing.Size(297, 19)
        Me.txtModelNumber.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtModelNumber, "Enter the model number of the cooling tower.")
        '
        'txtManufacturer
        '
        Me.txtManufacturer.AcceptsReturn = True
        Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtManufacturer.Location = New System.Drawing.Point(176, 128)
        Me.txtManufacturer.MaxLength = 48
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtManufacturer.Size = New System.Drawing.Size(297, 19)
        Me.txtManufacturer.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtManufacturer, "Enter the manufacturer of the cooling tower.")
        '
        'txtFansPerTower
        '
        Me.txtFansPerTower.AcceptsReturn = True
        Me.txtFansPerTower.BackColor = System.Drawing.SystemColors.Window
        Me.txtFansPerTower.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFansPerTower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFansPerTower.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFansPerTower.Location = New System.Drawing.Point(176, 224)
        Me.txtFansPerTower.MaxLength = 0
        Me.txtFansPerTower.Name = "txtFansPerTower"
        Me.txtFansPerTower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFansPerTower.Size = New System.Drawing.Size(88, 19)
        Me.txtFansPerTower.TabIndex = 5
        Me.txtFansPerTower.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtFansPerTower, "Enter the number of fans per cooling tower.")
        '
        'cmbTowerControlExist
        '
        Me.cmbTowerControlExist.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTowerControlExist.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTowerControlExist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTowerControlExist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTowerControlExist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTowerControlExist.Items.AddRange(New Object() {"One Speed", "Two Speed"})
        Me.cmbTowerControlExist.Location = New System.Drawing.Point(224, 272)
        Me.cmbTowerControlExist.Name = "cmbTowerControlExist"
        Me.cmbTowerControlExist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTowerControlExist.Size = New System.Drawing.Size(136, 22)
        Me.cmbTowerControlExist.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmbTowerControlExist, "Are the existing fan motors one speed or two speed?")
        '
        'lblModOnOff
        '
        Me.lblModOnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblModOnOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModOnOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModOnOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModOnOff.Location = New System.Drawing.Point(16, 272)
        Me.lblModOnOff.Name = "lblModOnOff"
        Me.lblModOnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModOnOff.Size = New System.Drawing.Size(200, 17)
        Me.lblModOnOff.TabIndex = 57
        Me.lblModOnOff.Text = "Cooling Tower Fan Motor Control:"
        Me.ToolTip1.SetToolTip(Me.lblModOnOff, "Modulating like Chillers or ON/OFF like Package Units")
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
        Me.fraHeader.TabIndex = 11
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
        Me.lblSheetID.TabIndex = 16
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
        Me.lblFormTitle.TabIndex = 15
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
        Me.lblSubmitLevel.TabIndex = 14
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
        Me.lblProjSponsor.TabIndex = 13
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
        Me.lblProjName.TabIndex = 12
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(80, 96)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 24
        Me.lblEquipDescp.Text = "Cooling Tower  Description for Savings Estimate"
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
        Me.lblSite.TabIndex = 23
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
        Me.lblMeasureName.TabIndex = 22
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
        Me.lblSiteName.TabIndex = 21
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
        Me.lblMeasure.TabIndex = 20
        Me.lblMeasure.Text = "Measure Name"
        '
        '_lblNumofClgUnits_0
        '
        Me._lblNumofClgUnits_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblNumofClgUnits_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNumofClgUnits_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNumofClgUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblNumofClgUnits_0.Location = New System.Drawing.Point(16, 200)
        Me._lblNumofClgUnits_0.Name = "_lblNumofClgUnits_0"
        Me._lblNumofClgUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNumofClgUnits_0.Size = New System.Drawing.Size(152, 17)
        Me._lblNumofClgUnits_0.TabIndex = 51
        Me._lblNumofClgUnits_0.Text = "Number of Towers:"
        '
        '_lblSerialNumber1_7
        '
        Me._lblSerialNumber1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblSerialNumber1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSerialNumber1_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSerialNumber1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSerialNumber1_7.Location = New System.Drawing.Point(16, 176)
        Me._lblSerialNumber1_7.Name = "_lblSerialNumber1_7"
        Me._lblSerialNumber1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSerialNumber1_7.Size = New System.Drawing.Size(152, 17)
        Me._lblSerialNumber1_7.TabIndex = 50
        Me._lblSerialNumber1_7.Text = "Serial Numbers:"
        '
        '_LblModelNumber_0
        '
        Me._LblModelNumber_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LblModelNumber_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblModelNumber_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LblModelNumber_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblModelNumber_0.Location = New System.Drawing.Point(16, 152)
        Me._LblModelNumber_0.Name = "_LblModelNumber_0"
        Me._LblModelNumber_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblModelNumber_0.Size = New System.Drawing.Size(152, 17)
        Me._LblModelNumber_0.TabIndex = 49
        Me._LblModelNumber_0.Text = "Model Number:"
        '
        '_lblSizeTons_0
        '
        Me._lblSizeTons_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblSizeTons_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSizeTons_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSizeTons_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSizeTons_0.Location = New System.Drawing.Point(304, 200)
        Me._lblSizeTons_0.Name = "_lblSizeTons_0"
        Me._lblSizeTons_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSizeTons_0.Size = New System.Drawing.Size(144, 17)
        Me._lblSizeTons_0.TabIndex = 48
        Me._lblSizeTons_0.Text = "Number of Cells/Tower:"
        '
        'lblManfacturer
        '
        Me.lblManfacturer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblManfacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblManfacturer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManfacturer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblManfacturer.Location = New System.Drawing.Point(16, 128)
        Me.lblManfacturer.Name = "lblManfacturer"
        Me.lblManfacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblManfacturer.Size = New System.Drawing.Size(152, 17)
        Me.lblManfacturer.TabIndex = 47
        Me.lblManfacturer.Text = "Manufacturer:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(152, 17)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Number of Fans/Tower:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(304, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(144, 17)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Size per Fan Motor (HP):"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Percentage
        Me.ScaleLayout1.IsSPCForm = True
        '
        'cmbEnclosureType
        '
        Me.cmbEnclosureType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEnclosureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEnclosureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnclosureType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnclosureType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEnclosureType.Items.AddRange(New Object() {"ODP", "TEFC / TXPL"})
        Me.cmbEnclosureType.Location = New System.Drawing.Point(456, 248)
        Me.cmbEnclosureType.Name = "cmbEnclosureType"
        Me.cmbEnclosureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEnclosureType.Size = New System.Drawing.Size(88, 22)
        Me.cmbEnclosureType.TabIndex = 8
        '
        'cmbSpeed
        '
        Me.cmbSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSpeed.Items.AddRange(New Object() {"900", "1200", "1800", "3600"})
        Me.cmbSpeed.Location = New System.Drawing.Point(176, 248)
        Me.cmbSpeed.Name = "cmbSpeed"
        Me.cmbSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSpeed.Size = New System.Drawing.Size(88, 22)
        Me.cmbSpeed.TabIndex = 7
        '
        'cmbHP
        '
        Me.cmbHP.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHP.Items.AddRange(New Object() {"3", "5", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200"})
        Me.cmbHP.Location = New System.Drawing.Point(456, 224)
        Me.cmbHP.Name = "cmbHP"
        Me.cmbHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHP.Size = New System.Drawing.Size(88, 22)
        Me.cmbHP.TabIndex = 6
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(304, 248)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(144, 17)
        Me._Label1_5.TabIndex = 166
        Me._Label1_5.Text = "Enclosure Type"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(16, 248)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(152, 17)
        Me._Label1_3.TabIndex = 164
        Me._Label1_3.Text = "Speed (RPM)"
        '
        '_Label1_30
        '
        Me._Label1_30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_30.Location = New System.Drawing.Point(368, 272)
        Me._Label1_30.Name = "_Label1_30"
        Me._Label1_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_30.Size = New System.Drawing.Size(96, 17)
        Me._Label1_30.TabIndex = 168
        Me._Label1_30.Text = "EPACT Min Effcy"
        Me._Label1_30.Visible = False
        '
        'lblEPACT
        '
        Me.lblEPACT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEPACT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEPACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEPACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEPACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEPACT.Location = New System.Drawing.Point(472, 272)
        Me.lblEPACT.Name = "lblEPACT"
        Me.lblEPACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEPACT.Size = New System.Drawing.Size(73, 17)
        Me.lblEPACT.TabIndex = 167
        Me.lblEPACT.Visible = False
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 366)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 169
        '
        'CoolingTowerVSD2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me._Label1_30)
        Me.Controls.Add(Me.lblEPACT)
        Me.Controls.Add(Me.cmbEnclosureType)
        Me.Controls.Add(Me.cmbSpeed)
        Me.Controls.Add(Me.cmbHP)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me.cmbTowerControlExist)
        Me.Controls.Add(Me.lblModOnOff)
        Me.Controls.Add(Me.txtFansPerTower)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumTowers)
        Me.Controls.Add(Me.txtCellsPerTower)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.txtModelNumber)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me._lblNumofClgUnits_0)
        Me.Controls.Add(Me._lblSerialNumber1_7)
        Me.Controls.Add(Me._LblModelNumber_0)
        Me.Controls.Add(Me._lblSizeTons_0)
        Me.Controls.Add(Me.lblManfacturer)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "CoolingTowerVSD2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region 
End Class
