Partial Friend Class frmProcessChiller1
	Inherits System.Windows.Forms.Form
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
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents _lblSerialNumber1_7 As System.Windows.Forms.Label
	Public WithEvents _LblModelNumber_0 As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents lblManfacturer As System.Windows.Forms.Label
	Public WithEvents LblModelNumber As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblNumofClgUnits As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblSerialNumber1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblSizeTons As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lbldfsfsda As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblYearRebuilt1 As System.Windows.Forms.Label
	Public WithEvents lblYearBuilt As System.Windows.Forms.Label
	Public WithEvents lblYearRebuilt As System.Windows.Forms.Label
	Public WithEvents lblYearBuilt1 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents txtExAnnualUsage As System.Windows.Forms.TextBox
	Public WithEvents txtPrAnnualUsage As System.Windows.Forms.TextBox
	Public WithEvents cmbPrCompType As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtExSerialNumber As System.Windows.Forms.TextBox
	Public WithEvents txtExModelNumber As System.Windows.Forms.TextBox
	Public WithEvents txtExManufacturer As System.Windows.Forms.TextBox
	Public WithEvents txtPrPeakKW As System.Windows.Forms.TextBox
	Public WithEvents txtExPeakKW As System.Windows.Forms.TextBox
	Public WithEvents txtPrSerialNumber As System.Windows.Forms.TextBox
	Public WithEvents txtPrModelNumber As System.Windows.Forms.TextBox
	Public WithEvents txtPrManufacturer As System.Windows.Forms.TextBox
	Public WithEvents lblExCompressorType As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtExSerialNumber = New System.Windows.Forms.TextBox
        Me.txtExModelNumber = New System.Windows.Forms.TextBox
        Me.txtExManufacturer = New System.Windows.Forms.TextBox
        Me.txtPrSerialNumber = New System.Windows.Forms.TextBox
        Me.txtPrModelNumber = New System.Windows.Forms.TextBox
        Me.txtPrManufacturer = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblExCompressorType = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me._lblSerialNumber1_7 = New System.Windows.Forms.Label
        Me._LblModelNumber_0 = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblManfacturer = New System.Windows.Forms.Label
        Me.lblYearRebuilt1 = New System.Windows.Forms.Label
        Me.lblYearBuilt = New System.Windows.Forms.Label
        Me.lblYearRebuilt = New System.Windows.Forms.Label
        Me.lblYearBuilt1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me.txtExAnnualUsage = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPrAnnualUsage = New System.Windows.Forms.TextBox
        Me.cmbPrCompType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPrPeakKW = New System.Windows.Forms.TextBox
        Me.txtExPeakKW = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtExSerialNumber
        '
        Me.txtExSerialNumber.AcceptsReturn = True
        Me.txtExSerialNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtExSerialNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExSerialNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExSerialNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExSerialNumber.Location = New System.Drawing.Point(184, 240)
        Me.txtExSerialNumber.MaxLength = 48
        Me.txtExSerialNumber.Name = "txtExSerialNumber"
        Me.txtExSerialNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExSerialNumber.Size = New System.Drawing.Size(160, 19)
        Me.txtExSerialNumber.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtExSerialNumber, "Enter the serial number(s) of the cooling units.")
        '
        'txtExModelNumber
        '
        Me.txtExModelNumber.AcceptsReturn = True
        Me.txtExModelNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtExModelNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExModelNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExModelNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExModelNumber.Location = New System.Drawing.Point(184, 216)
        Me.txtExModelNumber.MaxLength = 48
        Me.txtExModelNumber.Name = "txtExModelNumber"
        Me.txtExModelNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExModelNumber.Size = New System.Drawing.Size(160, 19)
        Me.txtExModelNumber.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtExModelNumber, "Enter the model number of the cooling units.")
        '
        'txtExManufacturer
        '
        Me.txtExManufacturer.AcceptsReturn = True
        Me.txtExManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtExManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExManufacturer.Location = New System.Drawing.Point(184, 192)
        Me.txtExManufacturer.MaxLength = 48
        Me.txtExManufacturer.Name = "txtExManufacturer"
        Me.txtExManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExManufacturer.Size = New System.Drawing.Size(160, 19)
        Me.txtExManufacturer.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtExManufacturer, "Enter the manufacturer of the cooling units.")
        '
        'txtPrSerialNumber
        '
        Me.txtPrSerialNumber.AcceptsReturn = True
        Me.txtPrSerialNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrSerialNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrSerialNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrSerialNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrSerialNumber.Location = New System.Drawing.Point(360, 240)
        Me.txtPrSerialNumber.MaxLength = 48
        Me.txtPrSerialNumber.Name = "txtPrSerialNumber"
        Me.txtPrSerialNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrSerialNumber.Size = New System.Drawing.Size(160, 19)
        Me.txtPrSerialNumber.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtPrSerialNumber, "Enter the serial number(s) of the cooling units.")
        '
        'txtPrModelNumber
        '
        Me.txtPrModelNumber.AcceptsReturn = True
        Me.txtPrModelNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrModelNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrModelNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrModelNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrModelNumber.Location = New System.Drawing.Point(360, 216)
        Me.txtPrModelNumber.MaxLength = 48
        Me.txtPrModelNumber.Name = "txtPrModelNumber"
        Me.txtPrModelNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrModelNumber.Size = New System.Drawing.Size(160, 19)
        Me.txtPrModelNumber.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtPrModelNumber, "Enter the model number of the cooling units.")
        '
        'txtPrManufacturer
        '
        Me.txtPrManufacturer.AcceptsReturn = True
        Me.txtPrManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrManufacturer.Location = New System.Drawing.Point(360, 192)
        Me.txtPrManufacturer.MaxLength = 48
        Me.txtPrManufacturer.Name = "txtPrManufacturer"
        Me.txtPrManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrManufacturer.Size = New System.Drawing.Size(160, 19)
        Me.txtPrManufacturer.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtPrManufacturer, "Enter the manufacturer of the cooling units.")
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSheetID)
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
        Me.fraHeader.TabIndex = 18
        Me.fraHeader.TabStop = False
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
        Me.lblFormTitle.TabIndex = 37
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSheetID.TabIndex = 36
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
        Me.lblSubmitLevel.TabIndex = 21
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
        Me.lblProjSponsor.TabIndex = 20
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
        Me.lblProjName.TabIndex = 19
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExCompressorType
        '
        Me.lblExCompressorType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblExCompressorType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExCompressorType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExCompressorType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExCompressorType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExCompressorType.Location = New System.Drawing.Point(184, 264)
        Me.lblExCompressorType.Name = "lblExCompressorType"
        Me.lblExCompressorType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExCompressorType.Size = New System.Drawing.Size(160, 17)
        Me.lblExCompressorType.TabIndex = 41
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
        Me.lblMeasure.TabIndex = 38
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
        Me.lblSiteName.TabIndex = 16
        '
        '_lblSerialNumber1_7
        '
        Me._lblSerialNumber1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblSerialNumber1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSerialNumber1_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSerialNumber1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSerialNumber1_7.Location = New System.Drawing.Point(32, 240)
        Me._lblSerialNumber1_7.Name = "_lblSerialNumber1_7"
        Me._lblSerialNumber1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSerialNumber1_7.Size = New System.Drawing.Size(144, 17)
        Me._lblSerialNumber1_7.TabIndex = 31
        Me._lblSerialNumber1_7.Text = "Serial Numbers:"
        '
        '_LblModelNumber_0
        '
        Me._LblModelNumber_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LblModelNumber_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblModelNumber_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LblModelNumber_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblModelNumber_0.Location = New System.Drawing.Point(32, 216)
        Me._LblModelNumber_0.Name = "_LblModelNumber_0"
        Me._LblModelNumber_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblModelNumber_0.Size = New System.Drawing.Size(144, 17)
        Me._LblModelNumber_0.TabIndex = 30
        Me._LblModelNumber_0.Text = "Model Number:"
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
        Me.lblMeasureName.TabIndex = 29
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
        Me.lblSite.TabIndex = 27
        Me.lblSite.Text = "Site Name"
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
        Me.lblEquipDescp.TabIndex = 26
        Me.lblEquipDescp.Text = "New Equipment Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblManfacturer
        '
        Me.lblManfacturer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblManfacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblManfacturer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManfacturer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblManfacturer.Location = New System.Drawing.Point(32, 192)
        Me.lblManfacturer.Name = "lblManfacturer"
        Me.lblManfacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblManfacturer.Size = New System.Drawing.Size(144, 17)
        Me.lblManfacturer.TabIndex = 25
        Me.lblManfacturer.Text = "Manufacturer:"
        '
        'lblYearRebuilt1
        '
        Me.lblYearRebuilt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblYearRebuilt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYearRebuilt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYearRebuilt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYearRebuilt1.Location = New System.Drawing.Point(312, 72)
        Me.lblYearRebuilt1.Name = "lblYearRebuilt1"
        Me.lblYearRebuilt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYearRebuilt1.Size = New System.Drawing.Size(129, 17)
        Me.lblYearRebuilt1.TabIndex = 49
        Me.lblYearRebuilt1.Text = "Year Overhauled"
        '
        'lblYearBuilt
        '
        Me.lblYearBuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblYearBuilt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYearBuilt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYearBuilt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYearBuilt.Location = New System.Drawing.Point(128, 72)
        Me.lblYearBuilt.Name = "lblYearBuilt"
        Me.lblYearBuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYearBuilt.Size = New System.Drawing.Size(169, 17)
        Me.lblYearBuilt.TabIndex = 48
        '
        'lblYearRebuilt
        '
        Me.lblYearRebuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblYearRebuilt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYearRebuilt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYearRebuilt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYearRebuilt.Location = New System.Drawing.Point(448, 72)
        Me.lblYearRebuilt.Name = "lblYearRebuilt"
        Me.lblYearRebuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYearRebuilt.Size = New System.Drawing.Size(169, 17)
        Me.lblYearRebuilt.TabIndex = 47
        '
        'lblYearBuilt1
        '
        Me.lblYearBuilt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblYearBuilt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYearBuilt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYearBuilt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYearBuilt1.Location = New System.Drawing.Point(8, 72)
        Me.lblYearBuilt1.Name = "lblYearBuilt1"
        Me.lblYearBuilt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYearBuilt1.Size = New System.Drawing.Size(113, 17)
        Me.lblYearBuilt1.TabIndex = 46
        Me.lblYearBuilt1.Text = "Year Manufactured"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(280, 17)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Chiller Information"
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_7.Location = New System.Drawing.Point(32, 264)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(144, 17)
        Me._Label1_7.TabIndex = 53
        Me._Label1_7.Text = "Compressor Type"
        '
        'txtExAnnualUsage
        '
        Me.txtExAnnualUsage.AcceptsReturn = True
        Me.txtExAnnualUsage.BackColor = System.Drawing.SystemColors.Window
        Me.txtExAnnualUsage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExAnnualUsage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExAnnualUsage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExAnnualUsage.Location = New System.Drawing.Point(184, 288)
        Me.txtExAnnualUsage.MaxLength = 48
        Me.txtExAnnualUsage.Name = "txtExAnnualUsage"
        Me.txtExAnnualUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExAnnualUsage.Size = New System.Drawing.Size(160, 19)
        Me.txtExAnnualUsage.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(32, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(144, 17)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Annual Usage kWh"
        '
        'txtPrAnnualUsage
        '
        Me.txtPrAnnualUsage.AcceptsReturn = True
        Me.txtPrAnnualUsage.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrAnnualUsage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrAnnualUsage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrAnnualUsage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrAnnualUsage.Location = New System.Drawing.Point(360, 288)
        Me.txtPrAnnualUsage.MaxLength = 48
        Me.txtPrAnnualUsage.Name = "txtPrAnnualUsage"
        Me.txtPrAnnualUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrAnnualUsage.Size = New System.Drawing.Size(160, 19)
        Me.txtPrAnnualUsage.TabIndex = 9
        '
        'cmbPrCompType
        '
        Me.cmbPrCompType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPrCompType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPrCompType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrCompType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrCompType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrCompType.Items.AddRange(New Object() {"Centrifugal", "Reciprocating", "Rotary Screw", "Scroll"})
        Me.cmbPrCompType.Location = New System.Drawing.Point(360, 264)
        Me.cmbPrCompType.Name = "cmbPrCompType"
        Me.cmbPrCompType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPrCompType.Size = New System.Drawing.Size(160, 22)
        Me.cmbPrCompType.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(360, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(160, 17)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Proposed"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(184, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(160, 17)
        Me.Label7.TabIndex = 103
        Me.Label7.Text = "Existing"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPrPeakKW
        '
        Me.txtPrPeakKW.AcceptsReturn = True
        Me.txtPrPeakKW.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrPeakKW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrPeakKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrPeakKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrPeakKW.Location = New System.Drawing.Point(360, 312)
        Me.txtPrPeakKW.MaxLength = 48
        Me.txtPrPeakKW.Name = "txtPrPeakKW"
        Me.txtPrPeakKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrPeakKW.Size = New System.Drawing.Size(160, 19)
        Me.txtPrPeakKW.TabIndex = 10
        '
        'txtExPeakKW
        '
        Me.txtExPeakKW.AcceptsReturn = True
        Me.txtExPeakKW.BackColor = System.Drawing.SystemColors.Window
        Me.txtExPeakKW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExPeakKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExPeakKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExPeakKW.Location = New System.Drawing.Point(184, 312)
        Me.txtExPeakKW.MaxLength = 48
        Me.txtExPeakKW.Name = "txtExPeakKW"
        Me.txtExPeakKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExPeakKW.Size = New System.Drawing.Size(160, 19)
        Me.txtExPeakKW.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(144, 17)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Peak kW"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleTextOnly
        Me.ScaleLayout1.IsSPCForm = True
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
        Me.SpcNavBar1.TabIndex = 108
        '
        'frmProcessChiller1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtPrSerialNumber)
        Me.Controls.Add(Me.txtPrModelNumber)
        Me.Controls.Add(Me.txtPrManufacturer)
        Me.Controls.Add(Me.txtPrPeakKW)
        Me.Controls.Add(Me.txtExPeakKW)
        Me.Controls.Add(Me.txtPrAnnualUsage)
        Me.Controls.Add(Me.txtExAnnualUsage)
        Me.Controls.Add(Me.txtExSerialNumber)
        Me.Controls.Add(Me.txtExModelNumber)
        Me.Controls.Add(Me.txtExManufacturer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbPrCompType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me._Label1_7)
        Me.Controls.Add(Me.lblYearRebuilt1)
        Me.Controls.Add(Me.lblYearBuilt)
        Me.Controls.Add(Me.lblYearRebuilt)
        Me.Controls.Add(Me.lblYearBuilt1)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblExCompressorType)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me._lblSerialNumber1_7)
        Me.Controls.Add(Me._LblModelNumber_0)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblManfacturer)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmProcessChiller1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
