<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThermalOxidizers3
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
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents dsOxidizerTypes As System.Data.DataSet
	Friend WithEvents DataTable1 As System.Data.DataTable
	Friend WithEvents DataColumn1 As System.Data.DataColumn
	Friend WithEvents DataColumn2 As System.Data.DataColumn
	Public WithEvents txtHeatExchangerEff As System.Windows.Forms.TextBox
	Public WithEvents txtCombustionChamberTemp As System.Windows.Forms.TextBox
	Public WithEvents txtPressureDrop As System.Windows.Forms.TextBox
	Public WithEvents txtOxidationFanMotorEff As System.Windows.Forms.TextBox
	Public WithEvents txtCombustionBlowerMotorEff As System.Windows.Forms.TextBox
	Friend WithEvents cmbOxidizerType As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents txtCombustionBlowerAirFlow As System.Windows.Forms.TextBox
	Public WithEvents lblInputHeader As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents chkBlowerRunsAtIdle As System.Windows.Forms.CheckBox
	Friend WithEvents chkBlowerRunsAtFull As System.Windows.Forms.CheckBox
	Friend WithEvents chkBlowerDrawsFreshAir As System.Windows.Forms.CheckBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents cmbOxidationFanMotorLetterCode As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCombustionBlowerMotorLetterCode As System.Windows.Forms.ComboBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents txtModelNum As System.Windows.Forms.TextBox
	Public WithEvents txtManufacturer As System.Windows.Forms.TextBox
	Public WithEvents txtSerialNum As System.Windows.Forms.TextBox
	Friend WithEvents cmbOxidationFanHP As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCombustionBlowerHP As System.Windows.Forms.ComboBox
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThermalOxidizers3))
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
        Me.lblInputHeader = New System.Windows.Forms.Label
        Me._Label1_8 = New System.Windows.Forms.Label
        Me.txtHeatExchangerEff = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCombustionChamberTemp = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPressureDrop = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOxidationFanMotorEff = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCombustionBlowerMotorEff = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbOxidizerType = New System.Windows.Forms.ComboBox
        Me.dsOxidizerTypes = New System.Data.DataSet
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.txtCombustionBlowerAirFlow = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkBlowerRunsAtIdle = New System.Windows.Forms.CheckBox
        Me.chkBlowerRunsAtFull = New System.Windows.Forms.CheckBox
        Me.chkBlowerDrawsFreshAir = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbOxidationFanMotorLetterCode = New System.Windows.Forms.ComboBox
        Me.cmbCombustionBlowerMotorLetterCode = New System.Windows.Forms.ComboBox
        Me.cmbOxidationFanHP = New System.Windows.Forms.ComboBox
        Me.cmbCombustionBlowerHP = New System.Windows.Forms.ComboBox
        Me.txtModelNum = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSerialNum = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.dsOxidizerTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblSheetID.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblProjName.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblSite.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblMeasure.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblSiteName.BackColor = System.Drawing.Color.FromARGB(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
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
        Me.lblMeasureName.BackColor = System.Drawing.Color.FromARGB(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureName.Location = New System.Drawing.Point(448, 48)
        Me.lblMeasureName.Name = "lblMeasureName"
        Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
        Me.lblMeasureName.TabIndex = 23
        '
        'lblInputHeader
        '
        Me.lblInputHeader.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInputHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputHeader.Location = New System.Drawing.Point(8, 72)
        Me.lblInputHeader.Name = "lblInputHeader"
        Me.lblInputHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputHeader.Size = New System.Drawing.Size(385, 17)
        Me.lblInputHeader.TabIndex = 51
        Me.lblInputHeader.Text = "Oxidizer Characteristics"
        '
        '_Label1_8
        '
        Me._Label1_8.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_8.Location = New System.Drawing.Point(304, 120)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(112, 17)
        Me._Label1_8.TabIndex = 53
        Me._Label1_8.Text = "Oxidizer Type"
        '
        'txtHeatExchangerEff
        '
        Me.txtHeatExchangerEff.AcceptsReturn = True
        Me.txtHeatExchangerEff.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeatExchangerEff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeatExchangerEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeatExchangerEff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeatExchangerEff.Location = New System.Drawing.Point(216, 144)
        Me.txtHeatExchangerEff.MaxLength = 48
        Me.txtHeatExchangerEff.Name = "txtHeatExchangerEff"
        Me.txtHeatExchangerEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHeatExchangerEff.Size = New System.Drawing.Size(80, 19)
        Me.txtHeatExchangerEff.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(200, 17)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "Thermal Efficiency (%)"
        '
        'txtCombustionChamberTemp
        '
        Me.txtCombustionChamberTemp.AcceptsReturn = True
        Me.txtCombustionChamberTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtCombustionChamberTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCombustionChamberTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCombustionChamberTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCombustionChamberTemp.Location = New System.Drawing.Point(536, 144)
        Me.txtCombustionChamberTemp.MaxLength = 48
        Me.txtCombustionChamberTemp.Name = "txtCombustionChamberTemp"
        Me.txtCombustionChamberTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCombustionChamberTemp.Size = New System.Drawing.Size(80, 19)
        Me.txtCombustionChamberTemp.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(304, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(224, 17)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Combustion Chamber Air Temp (Deg F)"
        '
        'txtPressureDrop
        '
        Me.txtPressureDrop.AcceptsReturn = True
        Me.txtPressureDrop.BackColor = System.Drawing.SystemColors.Window
        Me.txtPressureDrop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPressureDrop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPressureDrop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPressureDrop.Location = New System.Drawing.Point(216, 192)
        Me.txtPressureDrop.MaxLength = 48
        Me.txtPressureDrop.Name = "txtPressureDrop"
        Me.txtPressureDrop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPressureDrop.Size = New System.Drawing.Size(64, 19)
        Me.txtPressureDrop.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(200, 40)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Oxidizer Air Flow Resistance - flange to flange pressure drop (Inches W.C.)"
        '
        'txtOxidationFanMotorEff
        '
        Me.txtOxidationFanMotorEff.AcceptsReturn = True
        Me.txtOxidationFanMotorEff.BackColor = System.Drawing.SystemColors.Window
        Me.txtOxidationFanMotorEff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOxidationFanMotorEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOxidationFanMotorEff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOxidationFanMotorEff.Location = New System.Drawing.Point(544, 192)
        Me.txtOxidationFanMotorEff.MaxLength = 48
        Me.txtOxidationFanMotorEff.Name = "txtOxidationFanMotorEff"
        Me.txtOxidationFanMotorEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOxidationFanMotorEff.Size = New System.Drawing.Size(32, 19)
        Me.txtOxidationFanMotorEff.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(440, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(96, 17)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Motor FL Eff (%)"
        '
        'txtCombustionBlowerMotorEff
        '
        Me.txtCombustionBlowerMotorEff.AcceptsReturn = True
        Me.txtCombustionBlowerMotorEff.BackColor = System.Drawing.SystemColors.Window
        Me.txtCombustionBlowerMotorEff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCombustionBlowerMotorEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCombustionBlowerMotorEff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCombustionBlowerMotorEff.Location = New System.Drawing.Point(544, 264)
        Me.txtCombustionBlowerMotorEff.MaxLength = 48
        Me.txtCombustionBlowerMotorEff.Name = "txtCombustionBlowerMotorEff"
        Me.txtCombustionBlowerMotorEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCombustionBlowerMotorEff.Size = New System.Drawing.Size(32, 19)
        Me.txtCombustionBlowerMotorEff.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(440, 264)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(96, 17)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Motor FL Eff (%)"
        '
        'cmbOxidizerType
        '
        Me.cmbOxidizerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOxidizerType.Items.AddRange(New Object() {"Thermal Oxidizer", "Catalytic Oxizider", "Recuperative Thermal Oxidizer", "Recuperative Catalytic Oxidizer", "Regenerative Thermal Oxidizer", "Regenerative Catalytic Oxidizer"})
        Me.cmbOxidizerType.Location = New System.Drawing.Point(424, 120)
        Me.cmbOxidizerType.Name = "cmbOxidizerType"
        Me.cmbOxidizerType.Size = New System.Drawing.Size(192, 22)
        Me.cmbOxidizerType.TabIndex = 3
        '
        'dsOxidizerTypes
        '
        Me.dsOxidizerTypes.DataSetName = "NewDataSet"
        Me.dsOxidizerTypes.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsOxidizerTypes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "OxidizerTypes"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "OxName"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "OxValue"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'txtCombustionBlowerAirFlow
        '
        Me.txtCombustionBlowerAirFlow.AcceptsReturn = True
        Me.txtCombustionBlowerAirFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtCombustionBlowerAirFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCombustionBlowerAirFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCombustionBlowerAirFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCombustionBlowerAirFlow.Location = New System.Drawing.Point(216, 264)
        Me.txtCombustionBlowerAirFlow.MaxLength = 48
        Me.txtCombustionBlowerAirFlow.Name = "txtCombustionBlowerAirFlow"
        Me.txtCombustionBlowerAirFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCombustionBlowerAirFlow.Size = New System.Drawing.Size(64, 19)
        Me.txtCombustionBlowerAirFlow.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(288, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(72, 17)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Motor HP"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 264)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(200, 17)
        Me.Label12.TabIndex = 86
        Me.Label12.Text = "Combustion Blower Air Flow (scfm)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(288, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Motor HP"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(320, 17)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "Combustion blower fan operates during idle"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 312)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(320, 17)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "Combustion blower fan operates during VOC destruction"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 336)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(320, 17)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "Combustion blower draws fresh air"
        '
        'chkBlowerRunsAtIdle
        '
        Me.chkBlowerRunsAtIdle.Location = New System.Drawing.Point(336, 288)
        Me.chkBlowerRunsAtIdle.Name = "chkBlowerRunsAtIdle"
        Me.chkBlowerRunsAtIdle.Size = New System.Drawing.Size(16, 24)
        Me.chkBlowerRunsAtIdle.TabIndex = 14
        '
        'chkBlowerRunsAtFull
        '
        Me.chkBlowerRunsAtFull.Location = New System.Drawing.Point(336, 312)
        Me.chkBlowerRunsAtFull.Name = "chkBlowerRunsAtFull"
        Me.chkBlowerRunsAtFull.Size = New System.Drawing.Size(16, 24)
        Me.chkBlowerRunsAtFull.TabIndex = 15
        '
        'chkBlowerDrawsFreshAir
        '
        Me.chkBlowerDrawsFreshAir.Location = New System.Drawing.Point(336, 336)
        Me.chkBlowerDrawsFreshAir.Name = "chkBlowerDrawsFreshAir"
        Me.chkBlowerDrawsFreshAir.Size = New System.Drawing.Size(16, 24)
        Me.chkBlowerDrawsFreshAir.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(385, 17)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "Oxidizer (System) Fan Characteristics"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 240)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(385, 17)
        Me.Label9.TabIndex = 98
        Me.Label9.Text = "Combustion Blower Characteristics"
        '
        'cmbOxidationFanMotorLetterCode
        '
        Me.cmbOxidationFanMotorLetterCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOxidationFanMotorLetterCode.Items.AddRange(New Object() {"N/A", "A", "B", "C", "D", "E", "F", "G", "H", "K", "L", "M", "N", "P", "R", "S", "T", "U", "V", "W"})
        Me.cmbOxidationFanMotorLetterCode.Location = New System.Drawing.Point(576, 192)
        Me.cmbOxidationFanMotorLetterCode.Name = "cmbOxidationFanMotorLetterCode"
        Me.cmbOxidationFanMotorLetterCode.Size = New System.Drawing.Size(48, 22)
        Me.cmbOxidationFanMotorLetterCode.TabIndex = 9
        '
        'cmbCombustionBlowerMotorLetterCode
        '
        Me.cmbCombustionBlowerMotorLetterCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCombustionBlowerMotorLetterCode.Items.AddRange(New Object() {"N/A", "A", "B", "C", "D", "E", "F", "G", "H", "K", "L", "M", "N", "P", "R", "S", "T", "U", "V", "W"})
        Me.cmbCombustionBlowerMotorLetterCode.Location = New System.Drawing.Point(576, 264)
        Me.cmbCombustionBlowerMotorLetterCode.Name = "cmbCombustionBlowerMotorLetterCode"
        Me.cmbCombustionBlowerMotorLetterCode.Size = New System.Drawing.Size(48, 22)
        Me.cmbCombustionBlowerMotorLetterCode.TabIndex = 13
        '
        'cmbOxidationFanHP
        '
        Me.cmbOxidationFanHP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOxidationFanHP.Items.AddRange(New Object() {"0", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200", "250", "300", "350", "400", "450", "500", "550", "600", "650", "700", "750"})
        Me.cmbOxidationFanHP.Location = New System.Drawing.Point(368, 192)
        Me.cmbOxidationFanHP.Name = "cmbOxidationFanHP"
        Me.cmbOxidationFanHP.Size = New System.Drawing.Size(64, 22)
        Me.cmbOxidationFanHP.TabIndex = 7
        '
        'cmbCombustionBlowerHP
        '
        Me.cmbCombustionBlowerHP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCombustionBlowerHP.Items.AddRange(New Object() {"0", "1", "1.5", "2", "3", "5", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200"})
        Me.cmbCombustionBlowerHP.Location = New System.Drawing.Point(368, 264)
        Me.cmbCombustionBlowerHP.Name = "cmbCombustionBlowerHP"
        Me.cmbCombustionBlowerHP.Size = New System.Drawing.Size(64, 22)
        Me.cmbCombustionBlowerHP.TabIndex = 11
        '
        'txtModelNum
        '
        Me.txtModelNum.AcceptsReturn = True
        Me.txtModelNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtModelNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModelNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModelNum.Location = New System.Drawing.Point(424, 96)
        Me.txtModelNum.MaxLength = 48
        Me.txtModelNum.Name = "txtModelNum"
        Me.txtModelNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModelNum.Size = New System.Drawing.Size(192, 19)
        Me.txtModelNum.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(304, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(112, 17)
        Me.Label14.TabIndex = 122
        Me.Label14.Text = "Model Number"
        '
        'txtManufacturer
        '
        Me.txtManufacturer.AcceptsReturn = True
        Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtManufacturer.Location = New System.Drawing.Point(128, 96)
        Me.txtManufacturer.MaxLength = 48
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtManufacturer.Size = New System.Drawing.Size(168, 19)
        Me.txtManufacturer.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(112, 17)
        Me.Label15.TabIndex = 120
        Me.Label15.Text = "Manufacturer"
        '
        'txtSerialNum
        '
        Me.txtSerialNum.AcceptsReturn = True
        Me.txtSerialNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerialNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerialNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerialNum.Location = New System.Drawing.Point(128, 120)
        Me.txtSerialNum.MaxLength = 48
        Me.txtSerialNum.Name = "txtSerialNum"
        Me.txtSerialNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerialNum.Size = New System.Drawing.Size(168, 19)
        Me.txtSerialNum.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(112, 17)
        Me.Label16.TabIndex = 124
        Me.Label16.Text = "Serial Number"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ImageAndSize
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
        Me.SpcNavBar1.TabIndex = 125
        '
        'frmThermalOxidizers3
        '
        Me.BackColor = System.Drawing.Color.FromARGB(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 422)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtSerialNum)
        Me.Controls.Add(Me.txtModelNum)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me.txtCombustionBlowerAirFlow)
        Me.Controls.Add(Me.txtCombustionBlowerMotorEff)
        Me.Controls.Add(Me.txtOxidationFanMotorEff)
        Me.Controls.Add(Me.txtPressureDrop)
        Me.Controls.Add(Me.txtCombustionChamberTemp)
        Me.Controls.Add(Me.txtHeatExchangerEff)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbCombustionBlowerHP)
        Me.Controls.Add(Me.cmbOxidationFanHP)
        Me.Controls.Add(Me.cmbCombustionBlowerMotorLetterCode)
        Me.Controls.Add(Me.cmbOxidationFanMotorLetterCode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkBlowerDrawsFreshAir)
        Me.Controls.Add(Me.chkBlowerRunsAtFull)
        Me.Controls.Add(Me.chkBlowerRunsAtIdle)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbOxidizerType)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me._Label1_8)
        Me.Controls.Add(Me.lblInputHeader)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 456)
        Me.Name = "frmThermalOxidizers3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thermal Oxidizers"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.dsOxidizerTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
