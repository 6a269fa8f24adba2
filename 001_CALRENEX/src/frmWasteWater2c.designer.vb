<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmWasteWater2c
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
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents txtExFlowrate As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents txtPrBlowerEffcy As System.Windows.Forms.TextBox
	Public WithEvents txtPrTemperature As System.Windows.Forms.TextBox
	Public WithEvents txtExTemperature As System.Windows.Forms.TextBox
	Public WithEvents txtExBlowerEffcy As System.Windows.Forms.TextBox
	Public WithEvents txtPrOutletPressure As System.Windows.Forms.TextBox
	Public WithEvents txtPrInletPressure As System.Windows.Forms.TextBox
	Public WithEvents txtPrMotorEffcy As System.Windows.Forms.TextBox
	Public WithEvents txtExOutletPressure As System.Windows.Forms.TextBox
	Public WithEvents txtExInletPressure As System.Windows.Forms.TextBox
	Public WithEvents txtExMotorEffcy As System.Windows.Forms.TextBox
	Public WithEvents txtPrFlowrate As System.Windows.Forms.TextBox
	Public WithEvents txtDescription As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtCapacity As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents txtAnnualHours As System.Windows.Forms.TextBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPrBlowerEffcy = New System.Windows.Forms.TextBox
        Me.txtPrTemperature = New System.Windows.Forms.TextBox
        Me.txtExFlowrate = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtExTemperature = New System.Windows.Forms.TextBox
        Me.txtExBlowerEffcy = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPrOutletPressure = New System.Windows.Forms.TextBox
        Me.txtPrInletPressure = New System.Windows.Forms.TextBox
        Me.txtPrMotorEffcy = New System.Windows.Forms.TextBox
        Me.txtExOutletPressure = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtExInletPressure = New System.Windows.Forms.TextBox
        Me.txtExMotorEffcy = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPrFlowrate = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCapacity = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAnnualHours = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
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
        Me.fraHeader.TabIndex = 15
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
        Me.lblSheetID.TabIndex = 20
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
        Me.lblFormTitle.TabIndex = 19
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
        Me.lblSubmitLevel.TabIndex = 18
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
        Me.lblProjSponsor.TabIndex = 17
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
        Me.lblProjName.TabIndex = 16
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 112)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(249, 17)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Blower Efficiency Information"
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
        Me.lblEquipDescp.TabIndex = 28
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
        Me.lblSite.TabIndex = 27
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
        Me.lblMeasureName.TabIndex = 26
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
        Me.lblSiteName.TabIndex = 25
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
        Me.lblMeasure.TabIndex = 24
        Me.lblMeasure.Text = "Measure Name"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(456, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(136, 17)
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
        Me.Label7.Location = New System.Drawing.Point(304, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(136, 17)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Existing"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPrBlowerEffcy
        '
        Me.txtPrBlowerEffcy.AcceptsReturn = True
        Me.txtPrBlowerEffcy.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrBlowerEffcy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrBlowerEffcy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrBlowerEffcy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrBlowerEffcy.Location = New System.Drawing.Point(456, 184)
        Me.txtPrBlowerEffcy.MaxLength = 0
        Me.txtPrBlowerEffcy.Name = "txtPrBlowerEffcy"
        Me.txtPrBlowerEffcy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrBlowerEffcy.Size = New System.Drawing.Size(136, 20)
        Me.txtPrBlowerEffcy.TabIndex = 10
        '
        'txtPrTemperature
        '
        Me.txtPrTemperature.AcceptsReturn = True
        Me.txtPrTemperature.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrTemperature.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrTemperature.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrTemperature.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrTemperature.Location = New System.Drawing.Point(456, 160)
        Me.txtPrTemperature.MaxLength = 0
        Me.txtPrTemperature.Name = "txtPrTemperature"
        Me.txtPrTemperature.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrTemperature.Size = New System.Drawing.Size(136, 20)
        Me.txtPrTemperature.TabIndex = 9
        '
        'txtExFlowrate
        '
        Me.txtExFlowrate.AcceptsReturn = True
        Me.txtExFlowrate.BackColor = System.Drawing.SystemColors.Window
        Me.txtExFlowrate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExFlowrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExFlowrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExFlowrate.Location = New System.Drawing.Point(304, 136)
        Me.txtExFlowrate.MaxLength = 0
        Me.txtExFlowrate.Name = "txtExFlowrate"
        Me.txtExFlowrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExFlowrate.Size = New System.Drawing.Size(136, 20)
        Me.txtExFlowrate.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(280, 17)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Blower Efficiency (%)"
        '
        'txtExTemperature
        '
        Me.txtExTemperature.AcceptsReturn = True
        Me.txtExTemperature.BackColor = System.Drawing.SystemColors.Window
        Me.txtExTemperature.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExTemperature.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExTemperature.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExTemperature.Location = New System.Drawing.Point(304, 160)
        Me.txtExTemperature.MaxLength = 0
        Me.txtExTemperature.Name = "txtExTemperature"
        Me.txtExTemperature.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExTemperature.Size = New System.Drawing.Size(136, 20)
        Me.txtExTemperature.TabIndex = 1
        '
        'txtExBlowerEffcy
        '
        Me.txtExBlowerEffcy.AcceptsReturn = True
        Me.txtExBlowerEffcy.BackColor = System.Drawing.SystemColors.Window
        Me.txtExBlowerEffcy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExBlowerEffcy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExBlowerEffcy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExBlowerEffcy.Location = New System.Drawing.Point(304, 184)
        Me.txtExBlowerEffcy.MaxLength = 0
        Me.txtExBlowerEffcy.Name = "txtExBlowerEffcy"
        Me.txtExBlowerEffcy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExBlowerEffcy.Size = New System.Drawing.Size(136, 20)
        Me.txtExBlowerEffcy.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(280, 17)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Absolute Inlet Temperature (Deg F)"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(280, 17)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Mass Flowrate (lb/s)"
        '
        'txtPrOutletPressure
        '
        Me.txtPrOutletPressure.AcceptsReturn = True
        Me.txtPrOutletPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrOutletPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrOutletPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrOutletPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrOutletPressure.Location = New System.Drawing.Point(456, 256)
        Me.txtPrOutletPressure.MaxLength = 0
        Me.txtPrOutletPressure.Name = "txtPrOutletPressure"
        Me.txtPrOutletPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrOutletPressure.Size = New System.Drawing.Size(136, 20)
        Me.txtPrOutletPressure.TabIndex = 13
        '
        'txtPrInletPressure
        '
        Me.txtPrInletPressure.AcceptsReturn = True
        Me.txtPrInletPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrInletPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrInletPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrInletPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrInletPressure.Location = New System.Drawing.Point(456, 232)
        Me.txtPrInletPressure.MaxLength = 0
        Me.txtPrInletPressure.Name = "txtPrInletPressure"
        Me.txtPrInletPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrInletPressure.Size = New System.Drawing.Size(136, 20)
        Me.txtPrInletPressure.TabIndex = 12
        '
        'txtPrMotorEffcy
        '
        Me.txtPrMotorEffcy.AcceptsReturn = True
        Me.txtPrMotorEffcy.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrMotorEffcy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrMotorEffcy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrMotorEffcy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrMotorEffcy.Location = New System.Drawing.Point(456, 208)
        Me.txtPrMotorEffcy.MaxLength = 0
        Me.txtPrMotorEffcy.Name = "txtPrMotorEffcy"
        Me.txtPrMotorEffcy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrMotorEffcy.Size = New System.Drawing.Size(136, 20)
        Me.txtPrMotorEffcy.TabIndex = 11
        '
        'txtExOutletPressure
        '
        Me.txtExOutletPressure.AcceptsReturn = True
        Me.txtExOutletPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtExOutletPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExOutletPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExOutletPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExOutletPressure.Location = New System.Drawing.Point(304, 256)
        Me.txtExOutletPressure.MaxLength = 0
        Me.txtExOutletPressure.Name = "txtExOutletPressure"
        Me.txtExOutletPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExOutletPressure.Size = New System.Drawing.Size(136, 20)
        Me.txtExOutletPressure.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 256)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(280, 17)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "Absolute Outlet Pressure (lbf/in2)"
        '
        'txtExInletPressure
        '
        Me.txtExInletPressure.AcceptsReturn = True
        Me.txtExInletPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtExInletPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExInletPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExInletPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExInletPressure.Location = New System.Drawing.Point(304, 232)
        Me.txtExInletPressure.MaxLength = 0
        Me.txtExInletPressure.Name = "txtExInletPressure"
        Me.txtExInletPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExInletPressure.Size = New System.Drawing.Size(136, 20)
        Me.txtExInletPressure.TabIndex = 4
        '
        'txtExMotorEffcy
        '
        Me.txtExMotorEffcy.AcceptsReturn = True
        Me.txtExMotorEffcy.BackColor = System.Drawing.SystemColors.Window
        Me.txtExMotorEffcy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExMotorEffcy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExMotorEffcy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExMotorEffcy.Location = New System.Drawing.Point(304, 208)
        Me.txtExMotorEffcy.MaxLength = 0
        Me.txtExMotorEffcy.Name = "txtExMotorEffcy"
        Me.txtExMotorEffcy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExMotorEffcy.Size = New System.Drawing.Size(136, 20)
        Me.txtExMotorEffcy.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(280, 17)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "Absolute Inlet Presure (lbf/in2)"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(280, 17)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "Motor Efficiency (%)"
        '
        'txtPrFlowrate
        '
        Me.txtPrFlowrate.AcceptsReturn = True
        Me.txtPrFlowrate.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrFlowrate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrFlowrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrFlowrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrFlowrate.Location = New System.Drawing.Point(456, 136)
        Me.txtPrFlowrate.MaxLength = 0
        Me.txtPrFlowrate.Name = "txtPrFlowrate"
        Me.txtPrFlowrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrFlowrate.Size = New System.Drawing.Size(136, 20)
        Me.txtPrFlowrate.TabIndex = 8
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(104, 328)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.Size = New System.Drawing.Size(488, 36)
        Me.txtDescription.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Description"
        '
        'txtCapacity
        '
        Me.txtCapacity.AcceptsReturn = True
        Me.txtCapacity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCapacity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCapacity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCapacity.Location = New System.Drawing.Point(304, 304)
        Me.txtCapacity.MaxLength = 0
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCapacity.Size = New System.Drawing.Size(136, 20)
        Me.txtCapacity.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 304)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(280, 17)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "Blower Capacity (hp)"
        '
        'txtAnnualHours
        '
        Me.txtAnnualHours.AcceptsReturn = True
        Me.txtAnnualHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnnualHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnnualHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnualHours.Location = New System.Drawing.Point(304, 280)
        Me.txtAnnualHours.MaxLength = 0
        Me.txtAnnualHours.Name = "txtAnnualHours"
        Me.txtAnnualHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnnualHours.Size = New System.Drawing.Size(136, 20)
        Me.txtAnnualHours.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(280, 17)
        Me.Label11.TabIndex = 129
        Me.Label11.Text = "Annual Hours (hr/yr)"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Both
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
        Me.SpcNavBar1.TabIndex = 131
        '
        'frmWasteWater2c
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 422)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtCapacity)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAnnualHours)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPrFlowrate)
        Me.Controls.Add(Me.txtPrOutletPressure)
        Me.Controls.Add(Me.txtPrInletPressure)
        Me.Controls.Add(Me.txtPrMotorEffcy)
        Me.Controls.Add(Me.txtExOutletPressure)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtExInletPressure)
        Me.Controls.Add(Me.txtExMotorEffcy)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPrBlowerEffcy)
        Me.Controls.Add(Me.txtPrTemperature)
        Me.Controls.Add(Me.txtExFlowrate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtExTemperature)
        Me.Controls.Add(Me.txtExBlowerEffcy)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label16)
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
        Me.Name = "frmWasteWater2c"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
#Region "Upgrade Support"
	Private Shared m_vb6FormDefInstance As frmWasteWater2c
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmWasteWater2c
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWasteWater2c
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWasteWater2c)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
