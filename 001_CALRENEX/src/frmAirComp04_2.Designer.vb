<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAirComp04_2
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
	Private components As System.ComponentModel.IContainer
	'Windows Form Designer requires the following procedure
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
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
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtModel As System.Windows.Forms.TextBox
    Public WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtCompressorID As System.Windows.Forms.TextBox
    Public WithEvents txtSerialNum As System.Windows.Forms.TextBox
    Friend WithEvents cmbCompressorType As System.Windows.Forms.ComboBox
    Public WithEvents txtFullLoadPressure As System.Windows.Forms.TextBox
    Public WithEvents txtRatedCapacity As System.Windows.Forms.TextBox
    Public WithEvents lblInputHeader As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents lblDriveMotorHP As System.Windows.Forms.Label
    Public WithEvents lblAirCoolerMotorHP As System.Windows.Forms.Label
    Public WithEvents cmdMotorDetails As System.Windows.Forms.Button
    Friend WithEvents cmbAfterCoolingType As System.Windows.Forms.ComboBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblOperatingMode As System.Windows.Forms.Label
    Public WithEvents lblControlMethod As System.Windows.Forms.Label
    Public WithEvents cmdControlDetails As System.Windows.Forms.Button
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents txtFullLoadKW As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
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
        Me.lblInputHeader = New System.Windows.Forms.Label
        Me.txtCompressorID = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSerialNum = New System.Windows.Forms.TextBox
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbCompressorType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFullLoadPressure = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRatedCapacity = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdMotorDetails = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblDriveMotorHP = New System.Windows.Forms.Label
        Me.lblAirCoolerMotorHP = New System.Windows.Forms.Label
        Me.cmdControlDetails = New System.Windows.Forms.Button
        Me.cmbAfterCoolingType = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblOperatingMode = New System.Windows.Forms.Label
        Me.lblControlMethod = New System.Windows.Forms.Label
        Me.txtFullLoadKW = New System.Windows.Forms.TextBox
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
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
        Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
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
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(96, 80)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 21
        Me.lblEquipDescp.Text = "Equipment Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInputHeader
        '
        Me.lblInputHeader.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblInputHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputHeader.Location = New System.Drawing.Point(8, 112)
        Me.lblInputHeader.Name = "lblInputHeader"
        Me.lblInputHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputHeader.Size = New System.Drawing.Size(385, 17)
        Me.lblInputHeader.TabIndex = 60
        Me.lblInputHeader.Text = "Compressor Info"
        '
        'txtCompressorID
        '
        Me.txtCompressorID.AcceptsReturn = True
        Me.txtCompressorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompressorID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompressorID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompressorID.Location = New System.Drawing.Point(112, 136)
        Me.txtCompressorID.MaxLength = 48
        Me.txtCompressorID.Name = "txtCompressorID"
        Me.txtCompressorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompressorID.Size = New System.Drawing.Size(184, 19)
        Me.txtCompressorID.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(96, 17)
        Me.Label9.TabIndex = 97
        Me.Label9.Text = "Compressor ID"
        '
        'txtSerialNum
        '
        Me.txtSerialNum.AcceptsReturn = True
        Me.txtSerialNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerialNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerialNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerialNum.Location = New System.Drawing.Point(440, 160)
        Me.txtSerialNum.MaxLength = 48
        Me.txtSerialNum.Name = "txtSerialNum"
        Me.txtSerialNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerialNum.Size = New System.Drawing.Size(160, 19)
        Me.txtSerialNum.TabIndex = 3
        '
        'txtModel
        '
        Me.txtModel.AcceptsReturn = True
        Me.txtModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModel.Location = New System.Drawing.Point(112, 160)
        Me.txtModel.MaxLength = 48
        Me.txtModel.Name = "txtModel"
        Me.txtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModel.Size = New System.Drawing.Size(184, 19)
        Me.txtModel.TabIndex = 2
        '
        'txtManufacturer
        '
        Me.txtManufacturer.AcceptsReturn = True
        Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtManufacturer.Location = New System.Drawing.Point(440, 136)
        Me.txtManufacturer.MaxLength = 48
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtManufacturer.Size = New System.Drawing.Size(160, 19)
        Me.txtManufacturer.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(304, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(128, 17)
        Me.Label20.TabIndex = 121
        Me.Label20.Text = "Serial #"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(96, 17)
        Me.Label19.TabIndex = 120
        Me.Label19.Text = "Model"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(304, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(128, 17)
        Me.Label18.TabIndex = 119
        Me.Label18.Text = "Manufacturer "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(96, 17)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Type"
        '
        'cmbCompressorType
        '
        Me.cmbCompressorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompressorType.Items.AddRange(New Object() {"Reciprocating", "Rotary Screw (lubricant free)", "Rotary Screw (lubricant inj.)"})
        Me.cmbCompressorType.Location = New System.Drawing.Point(112, 184)
        Me.cmbCompressorType.Name = "cmbCompressorType"
        Me.cmbCompressorType.Size = New System.Drawing.Size(184, 22)
        Me.cmbCompressorType.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(264, 17)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "Full-load Package Power (kW)"
        '
        'txtFullLoadPressure
        '
        Me.txtFullLoadPressure.AcceptsReturn = True
        Me.txtFullLoadPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtFullLoadPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFullLoadPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullLoadPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFullLoadPressure.Location = New System.Drawing.Point(280, 232)
        Me.txtFullLoadPressure.MaxLength = 48
        Me.txtFullLoadPressure.Name = "txtFullLoadPressure"
        Me.txtFullLoadPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFullLoadPressure.Size = New System.Drawing.Size(81, 19)
        Me.txtFullLoadPressure.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(264, 17)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Full-load Op Pressure (psig)"
        '
        'txtRatedCapacity
        '
        Me.txtRatedCapacity.AcceptsReturn = True
        Me.txtRatedCapacity.BackColor = System.Drawing.SystemColors.Window
        Me.txtRatedCapacity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRatedCapacity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRatedCapacity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRatedCapacity.Location = New System.Drawing.Point(280, 256)
        Me.txtRatedCapacity.MaxLength = 48
        Me.txtRatedCapacity.Name = "txtRatedCapacity"
        Me.txtRatedCapacity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRatedCapacity.Size = New System.Drawing.Size(81, 19)
        Me.txtRatedCapacity.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(264, 17)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Rated Capacity @ Full-load Op Pressure (acfm)"
        '
        'cmdMotorDetails
        '
        Me.cmdMotorDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMotorDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMotorDetails.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotorDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMotorDetails.Location = New System.Drawing.Point(512, 344)
        Me.cmdMotorDetails.Name = "cmdMotorDetails"
        Me.cmdMotorDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMotorDetails.Size = New System.Drawing.Size(112, 17)
        Me.cmdMotorDetails.TabIndex = 10
        Me.cmdMotorDetails.Text = "Edit Motor Details"
        Me.cmdMotorDetails.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(168, 17)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "Compressor Drive Motor HP"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(248, 344)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(152, 17)
        Me.Label15.TabIndex = 147
        Me.Label15.Text = "Air-cooler Fan Motor HP"
        '
        'lblDriveMotorHP
        '
        Me.lblDriveMotorHP.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lblDriveMotorHP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDriveMotorHP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDriveMotorHP.ForeColor = System.Drawing.Color.Black
        Me.lblDriveMotorHP.Location = New System.Drawing.Point(184, 344)
        Me.lblDriveMotorHP.Name = "lblDriveMotorHP"
        Me.lblDriveMotorHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDriveMotorHP.Size = New System.Drawing.Size(56, 17)
        Me.lblDriveMotorHP.TabIndex = 148
        '
        'lblAirCoolerMotorHP
        '
        Me.lblAirCoolerMotorHP.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lblAirCoolerMotorHP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirCoolerMotorHP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirCoolerMotorHP.ForeColor = System.Drawing.Color.Black
        Me.lblAirCoolerMotorHP.Location = New System.Drawing.Point(408, 344)
        Me.lblAirCoolerMotorHP.Name = "lblAirCoolerMotorHP"
        Me.lblAirCoolerMotorHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirCoolerMotorHP.Size = New System.Drawing.Size(64, 17)
        Me.lblAirCoolerMotorHP.TabIndex = 149
        '
        'cmdControlDetails
        '
        Me.cmdControlDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdControlDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdControlDetails.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdControlDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdControlDetails.Location = New System.Drawing.Point(512, 304)
        Me.cmdControlDetails.Name = "cmdControlDetails"
        Me.cmdControlDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdControlDetails.Size = New System.Drawing.Size(112, 17)
        Me.cmdControlDetails.TabIndex = 9
        Me.cmdControlDetails.Text = "Edit Control Details"
        Me.cmdControlDetails.UseVisualStyleBackColor = False
        '
        'cmbAfterCoolingType
        '
        Me.cmbAfterCoolingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAfterCoolingType.Items.AddRange(New Object() {"Air (integral fan)", "Air (separate fan)", "Water"})
        Me.cmbAfterCoolingType.Location = New System.Drawing.Point(440, 184)
        Me.cmbAfterCoolingType.Name = "cmbAfterCoolingType"
        Me.cmbAfterCoolingType.Size = New System.Drawing.Size(160, 22)
        Me.cmbAfterCoolingType.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(304, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(128, 17)
        Me.Label14.TabIndex = 152
        Me.Label14.Text = "After-cooling Method"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(248, 304)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(56, 17)
        Me.Label8.TabIndex = 153
        Me.Label8.Text = "Control"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 304)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(96, 17)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = "Operating Mode"
        '
        'lblOperatingMode
        '
        Me.lblOperatingMode.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lblOperatingMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOperatingMode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperatingMode.ForeColor = System.Drawing.Color.Black
        Me.lblOperatingMode.Location = New System.Drawing.Point(112, 304)
        Me.lblOperatingMode.Name = "lblOperatingMode"
        Me.lblOperatingMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOperatingMode.Size = New System.Drawing.Size(128, 17)
        Me.lblOperatingMode.TabIndex = 155
        '
        'lblControlMethod
        '
        Me.lblControlMethod.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lblControlMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblControlMethod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblControlMethod.ForeColor = System.Drawing.Color.Black
        Me.lblControlMethod.Location = New System.Drawing.Point(312, 304)
        Me.lblControlMethod.Name = "lblControlMethod"
        Me.lblControlMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblControlMethod.Size = New System.Drawing.Size(192, 17)
        Me.lblControlMethod.TabIndex = 156
        '
        'txtFullLoadKW
        '
        Me.txtFullLoadKW.AcceptsReturn = True
        Me.txtFullLoadKW.BackColor = System.Drawing.SystemColors.Window
        Me.txtFullLoadKW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFullLoadKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullLoadKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFullLoadKW.Location = New System.Drawing.Point(280, 208)
        Me.txtFullLoadKW.MaxLength = 48
        Me.txtFullLoadKW.Name = "txtFullLoadKW"
        Me.txtFullLoadKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFullLoadKW.Size = New System.Drawing.Size(81, 19)
        Me.txtFullLoadKW.TabIndex = 6
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = CType(3, AESC_LayoutEngine.ItemScaleMode)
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
        Me.SpcNavBar1.TabIndex = 157
        '
        'frmAirComp04_2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtFullLoadKW)
        Me.Controls.Add(Me.txtRatedCapacity)
        Me.Controls.Add(Me.txtFullLoadPressure)
        Me.Controls.Add(Me.txtSerialNum)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me.txtCompressorID)
        Me.Controls.Add(Me.lblControlMethod)
        Me.Controls.Add(Me.lblOperatingMode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbAfterCoolingType)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdControlDetails)
        Me.Controls.Add(Me.lblAirCoolerMotorHP)
        Me.Controls.Add(Me.lblDriveMotorHP)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbCompressorType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblInputHeader)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.cmdMotorDetails)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(636, 452)
        Me.Name = "frmAirComp04_2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Template"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
