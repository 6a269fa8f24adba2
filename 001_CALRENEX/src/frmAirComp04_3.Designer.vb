Partial Class frmAirComp04_3
#Region "Windows Form Designer generated code "
	Public Sub New()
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
	Public WithEvents txtModel As System.Windows.Forms.TextBox
	Public WithEvents txtManufacturer As System.Windows.Forms.TextBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents lblInputHeader As System.Windows.Forms.Label
	Public WithEvents txtEfficiency As System.Windows.Forms.TextBox
	Public WithEvents cmbEnclosureType As System.Windows.Forms.ComboBox
	Public WithEvents cmbServiceFactor As System.Windows.Forms.ComboBox
	Public WithEvents cmbSpeed As System.Windows.Forms.ComboBox
	Public WithEvents cmbHP As System.Windows.Forms.ComboBox
	Public WithEvents _Label1_30 As System.Windows.Forms.Label
	Public WithEvents lblEPACT As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents txtAirEfficiency As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblAirEPACT As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents txtAirModel As System.Windows.Forms.TextBox
	Public WithEvents txtAirManufacturer As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents pnlAirCooler As System.Windows.Forms.Panel
	Public WithEvents cmbAirEnclosureType As System.Windows.Forms.ComboBox
	Public WithEvents cmbAirServiceFactor As System.Windows.Forms.ComboBox
	Public WithEvents cmbAirSpeed As System.Windows.Forms.ComboBox
	Public WithEvents cmbAirHP As System.Windows.Forms.ComboBox
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSite = New System.Windows.Forms.Label()
        Me.lblMeasure = New System.Windows.Forms.Label()
        Me.lblSiteName = New System.Windows.Forms.Label()
        Me.lblMeasureName = New System.Windows.Forms.Label()
        Me.lblEquipDescp = New System.Windows.Forms.Label()
        Me.lblInputHeader = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.txtManufacturer = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtEfficiency = New System.Windows.Forms.TextBox()
        Me.cmbEnclosureType = New System.Windows.Forms.ComboBox()
        Me.cmbServiceFactor = New System.Windows.Forms.ComboBox()
        Me.cmbSpeed = New System.Windows.Forms.ComboBox()
        Me.cmbHP = New System.Windows.Forms.ComboBox()
        Me._Label1_30 = New System.Windows.Forms.Label()
        Me.lblEPACT = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.txtAirEfficiency = New System.Windows.Forms.TextBox()
        Me.cmbAirEnclosureType = New System.Windows.Forms.ComboBox()
        Me.cmbAirServiceFactor = New System.Windows.Forms.ComboBox()
        Me.cmbAirSpeed = New System.Windows.Forms.ComboBox()
        Me.cmbAirHP = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAirEPACT = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAirModel = New System.Windows.Forms.TextBox()
        Me.txtAirManufacturer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlAirCooler = New System.Windows.Forms.Panel()
        Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        Me.fraHeader.SuspendLayout()
        Me.pnlAirCooler.SuspendLayout()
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
        'lblInputHeader
        '
        Me.lblInputHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInputHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputHeader.Location = New System.Drawing.Point(8, 112)
        Me.lblInputHeader.Name = "lblInputHeader"
        Me.lblInputHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputHeader.Size = New System.Drawing.Size(385, 17)
        Me.lblInputHeader.TabIndex = 60
        Me.lblInputHeader.Text = "Compressor Drive Motor"
        '
        'txtModel
        '
        Me.txtModel.AcceptsReturn = True
        Me.txtModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModel.Location = New System.Drawing.Point(408, 136)
        Me.txtModel.MaxLength = 48
        Me.txtModel.Name = "txtModel"
        Me.txtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModel.Size = New System.Drawing.Size(168, 19)
        Me.txtModel.TabIndex = 1
        '
        'txtManufacturer
        '
        Me.txtManufacturer.AcceptsReturn = True
        Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtManufacturer.Location = New System.Drawing.Point(112, 136)
        Me.txtManufacturer.MaxLength = 48
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtManufacturer.Size = New System.Drawing.Size(184, 19)
        Me.txtManufacturer.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(304, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(96, 17)
        Me.Label19.TabIndex = 120
        Me.Label19.Text = "Model"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(8, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(96, 17)
        Me.Label18.TabIndex = 119
        Me.Label18.Text = "Manufacturer "
        '
        'txtEfficiency
        '
        Me.txtEfficiency.AcceptsReturn = True
        Me.txtEfficiency.BackColor = System.Drawing.SystemColors.Window
        Me.txtEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEfficiency.Location = New System.Drawing.Point(200, 208)
        Me.txtEfficiency.MaxLength = 0
        Me.txtEfficiency.Name = "txtEfficiency"
        Me.txtEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEfficiency.Size = New System.Drawing.Size(97, 19)
        Me.txtEfficiency.TabIndex = 6
        '
        'cmbEnclosureType
        '
        Me.cmbEnclosureType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEnclosureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEnclosureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnclosureType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnclosureType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEnclosureType.Items.AddRange(New Object() {"ODP", "TEFC / TXPL"})
        Me.cmbEnclosureType.Location = New System.Drawing.Point(408, 184)
        Me.cmbEnclosureType.Name = "cmbEnclosureType"
        Me.cmbEnclosureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEnclosureType.Size = New System.Drawing.Size(137, 22)
        Me.cmbEnclosureType.TabIndex = 5
        '
        'cmbServiceFactor
        '
        Me.cmbServiceFactor.BackColor = System.Drawing.SystemColors.Window
        Me.cmbServiceFactor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbServiceFactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbServiceFactor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbServiceFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbServiceFactor.Items.AddRange(New Object() {"1.15", "1.25"})
        Me.cmbServiceFactor.Location = New System.Drawing.Point(112, 184)
        Me.cmbServiceFactor.Name = "cmbServiceFactor"
        Me.cmbServiceFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbServiceFactor.Size = New System.Drawing.Size(137, 22)
        Me.cmbServiceFactor.TabIndex = 4
        '
        'cmbSpeed
        '
        Me.cmbSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSpeed.Items.AddRange(New Object() {"1200", "1800", "3600"})
        Me.cmbSpeed.Location = New System.Drawing.Point(408, 160)
        Me.cmbSpeed.Name = "cmbSpeed"
        Me.cmbSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSpeed.Size = New System.Drawing.Size(137, 22)
        Me.cmbSpeed.TabIndex = 3
        '
        'cmbHP
        '
        Me.cmbHP.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHP.Items.AddRange(New Object() {"3", "5", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200"})
        Me.cmbHP.Location = New System.Drawing.Point(112, 160)
        Me.cmbHP.Name = "cmbHP"
        Me.cmbHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHP.Size = New System.Drawing.Size(137, 22)
        Me.cmbHP.TabIndex = 2
        '
        '_Label1_30
        '
        Me._Label1_30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_30.Location = New System.Drawing.Point(304, 208)
        Me._Label1_30.Name = "_Label1_30"
        Me._Label1_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_30.Size = New System.Drawing.Size(96, 17)
        Me._Label1_30.TabIndex = 161
        Me._Label1_30.Text = "EPACT Min Effcy"
        '
        'lblEPACT
        '
        Me.lblEPACT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEPACT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEPACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEPACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEPACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEPACT.Location = New System.Drawing.Point(408, 208)
        Me.lblEPACT.Name = "lblEPACT"
        Me.lblEPACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEPACT.Size = New System.Drawing.Size(73, 17)
        Me.lblEPACT.TabIndex = 160
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(8, 208)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(185, 17)
        Me._Label1_6.TabIndex = 159
        Me._Label1_6.Text = "NEMA Nominal Effcy (full load)"
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(304, 184)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(96, 17)
        Me._Label1_5.TabIndex = 158
        Me._Label1_5.Text = "Enclosure Type"
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(8, 184)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(96, 17)
        Me._Label1_4.TabIndex = 157
        Me._Label1_4.Text = "Service Factor"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(304, 160)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(96, 17)
        Me._Label1_3.TabIndex = 156
        Me._Label1_3.Text = "Speed (RPM)"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(8, 160)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(96, 17)
        Me._Label1_1.TabIndex = 155
        Me._Label1_1.Text = "Size (HP)"
        '
        'txtAirEfficiency
        '
        Me.txtAirEfficiency.AcceptsReturn = True
        Me.txtAirEfficiency.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirEfficiency.Location = New System.Drawing.Point(200, 104)
        Me.txtAirEfficiency.MaxLength = 0
        Me.txtAirEfficiency.Name = "txtAirEfficiency"
        Me.txtAirEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirEfficiency.Size = New System.Drawing.Size(97, 19)
        Me.txtAirEfficiency.TabIndex = 6
        '
        'cmbAirEnclosureType
        '
        Me.cmbAirEnclosureType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAirEnclosureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAirEnclosureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAirEnclosureType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAirEnclosureType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAirEnclosureType.Items.AddRange(New Object() {"ODP", "TEFC / TXPL"})
        Me.cmbAirEnclosureType.Location = New System.Drawing.Point(408, 80)
        Me.cmbAirEnclosureType.Name = "cmbAirEnclosureType"
        Me.cmbAirEnclosureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAirEnclosureType.Size = New System.Drawing.Size(137, 22)
        Me.cmbAirEnclosureType.TabIndex = 5
        '
        'cmbAirServiceFactor
        '
        Me.cmbAirServiceFactor.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAirServiceFactor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAirServiceFactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAirServiceFactor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAirServiceFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAirServiceFactor.Items.AddRange(New Object() {"1.15", "1.25"})
        Me.cmbAirServiceFactor.Location = New System.Drawing.Point(112, 80)
        Me.cmbAirServiceFactor.Name = "cmbAirServiceFactor"
        Me.cmbAirServiceFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAirServiceFactor.Size = New System.Drawing.Size(137, 22)
        Me.cmbAirServiceFactor.TabIndex = 4
        '
        'cmbAirSpeed
        '
        Me.cmbAirSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAirSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAirSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAirSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAirSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAirSpeed.Items.AddRange(New Object() {"1200", "1800", "3600"})
        Me.cmbAirSpeed.Location = New System.Drawing.Point(408, 56)
        Me.cmbAirSpeed.Name = "cmbAirSpeed"
        Me.cmbAirSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAirSpeed.Size = New System.Drawing.Size(137, 22)
        Me.cmbAirSpeed.TabIndex = 3
        '
        'cmbAirHP
        '
        Me.cmbAirHP.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAirHP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAirHP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAirHP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAirHP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAirHP.Items.AddRange(New Object() {"1", "1.5", "2", "3", "5", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200"})
        Me.cmbAirHP.Location = New System.Drawing.Point(112, 56)
        Me.cmbAirHP.Name = "cmbAirHP"
        Me.cmbAirHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAirHP.Size = New System.Drawing.Size(137, 22)
        Me.cmbAirHP.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(304, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(96, 17)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "EPACT Min Effcy"
        '
        'lblAirEPACT
        '
        Me.lblAirEPACT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAirEPACT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAirEPACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirEPACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirEPACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAirEPACT.Location = New System.Drawing.Point(408, 104)
        Me.lblAirEPACT.Name = "lblAirEPACT"
        Me.lblAirEPACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirEPACT.Size = New System.Drawing.Size(73, 17)
        Me.lblAirEPACT.TabIndex = 177
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(185, 17)
        Me.Label3.TabIndex = 176
        Me.Label3.Text = "NEMA Nominal Effcy (full load)"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(304, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(96, 17)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Enclosure Type"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(96, 17)
        Me.Label5.TabIndex = 174
        Me.Label5.Text = "Service Factor"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(304, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(96, 17)
        Me.Label6.TabIndex = 173
        Me.Label6.Text = "Speed (RPM)"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(96, 17)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Size (HP)"
        '
        'txtAirModel
        '
        Me.txtAirModel.AcceptsReturn = True
        Me.txtAirModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirModel.Location = New System.Drawing.Point(408, 32)
        Me.txtAirModel.MaxLength = 48
        Me.txtAirModel.Name = "txtAirModel"
        Me.txtAirModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirModel.Size = New System.Drawing.Size(168, 19)
        Me.txtAirModel.TabIndex = 1
        '
        'txtAirManufacturer
        '
        Me.txtAirManufacturer.AcceptsReturn = True
        Me.txtAirManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirManufacturer.Location = New System.Drawing.Point(112, 32)
        Me.txtAirManufacturer.MaxLength = 48
        Me.txtAirManufacturer.Name = "txtAirManufacturer"
        Me.txtAirManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirManufacturer.Size = New System.Drawing.Size(184, 19)
        Me.txtAirManufacturer.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(304, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(96, 17)
        Me.Label8.TabIndex = 166
        Me.Label8.Text = "Model"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(96, 17)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "Manufacturer "
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(385, 17)
        Me.Label10.TabIndex = 162
        Me.Label10.Text = "Air-cooler Fan Drive Motor"
        '
        'pnlAirCooler
        '
        Me.pnlAirCooler.Controls.Add(Me.cmbAirEnclosureType)
        Me.pnlAirCooler.Controls.Add(Me.Label4)
        Me.pnlAirCooler.Controls.Add(Me.Label8)
        Me.pnlAirCooler.Controls.Add(Me.lblAirEPACT)
        Me.pnlAirCooler.Controls.Add(Me.Label3)
        Me.pnlAirCooler.Controls.Add(Me.Label10)
        Me.pnlAirCooler.Controls.Add(Me.Label9)
        Me.pnlAirCooler.Controls.Add(Me.cmbAirSpeed)
        Me.pnlAirCooler.Controls.Add(Me.Label1)
        Me.pnlAirCooler.Controls.Add(Me.cmbAirServiceFactor)
        Me.pnlAirCooler.Controls.Add(Me.Label5)
        Me.pnlAirCooler.Controls.Add(Me.Label6)
        Me.pnlAirCooler.Controls.Add(Me.Label7)
        Me.pnlAirCooler.Controls.Add(Me.txtAirModel)
        Me.pnlAirCooler.Controls.Add(Me.cmbAirHP)
        Me.pnlAirCooler.Controls.Add(Me.txtAirManufacturer)
        Me.pnlAirCooler.Controls.Add(Me.txtAirEfficiency)
        Me.ScaleLayout1.SetEnabled(Me.pnlAirCooler, True)
        Me.pnlAirCooler.Location = New System.Drawing.Point(0, 232)
        Me.pnlAirCooler.Name = "pnlAirCooler"
        Me.pnlAirCooler.Size = New System.Drawing.Size(624, 136)
        Me.pnlAirCooler.TabIndex = 7
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.ScaleBestFit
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
        Me.SpcNavBar1.TabIndex = 162
        '
        'frmAirComp04_3
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.pnlAirCooler)
        Me.Controls.Add(Me.txtEfficiency)
        Me.Controls.Add(Me.cmbEnclosureType)
        Me.Controls.Add(Me.cmbServiceFactor)
        Me.Controls.Add(Me.cmbSpeed)
        Me.Controls.Add(Me.cmbHP)
        Me.Controls.Add(Me._Label1_30)
        Me.Controls.Add(Me.lblEPACT)
        Me.Controls.Add(Me._Label1_6)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblInputHeader)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmAirComp04_3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Template"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.pnlAirCooler.ResumeLayout(False)
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

End Sub
#End Region 
End Class
