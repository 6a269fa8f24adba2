<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWasteWater2a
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

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtExInfluentBOD = New System.Windows.Forms.TextBox
        Me.txtExEffluentBOD = New System.Windows.Forms.TextBox
        Me.txtInfluentTKN = New System.Windows.Forms.TextBox
        Me.txtEffluentTKN = New System.Windows.Forms.TextBox
        Me.txtInfluentTKNP = New System.Windows.Forms.TextBox
        Me.txtExInfluentBODP = New System.Windows.Forms.TextBox
        Me.txtExEffluentBODP = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblBoilerEffRating = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.cmbExAerationType = New System.Windows.Forms.ComboBox
        Me.txtExFlowrate = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbPrAerationType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCapacity = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
        Me.pnlProposed = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCapacityP = New System.Windows.Forms.TextBox
        Me.txtExFlowrateP = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProposed.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtExInfluentBOD
        '
        Me.txtExInfluentBOD.AcceptsReturn = True
        Me.txtExInfluentBOD.BackColor = System.Drawing.SystemColors.Window
        Me.txtExInfluentBOD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExInfluentBOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExInfluentBOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExInfluentBOD.Location = New System.Drawing.Point(320, 216)
        Me.txtExInfluentBOD.MaxLength = 0
        Me.txtExInfluentBOD.Name = "txtExInfluentBOD"
        Me.txtExInfluentBOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExInfluentBOD.Size = New System.Drawing.Size(120, 20)
        Me.txtExInfluentBOD.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtExInfluentBOD, "This value should include carbonaceous and nitrification oxygen requirements.")
        '
        'txtExEffluentBOD
        '
        Me.txtExEffluentBOD.AcceptsReturn = True
        Me.txtExEffluentBOD.BackColor = System.Drawing.SystemColors.Window
        Me.txtExEffluentBOD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExEffluentBOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExEffluentBOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExEffluentBOD.Location = New System.Drawing.Point(320, 240)
        Me.txtExEffluentBOD.MaxLength = 0
        Me.txtExEffluentBOD.Name = "txtExEffluentBOD"
        Me.txtExEffluentBOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExEffluentBOD.Size = New System.Drawing.Size(120, 20)
        Me.txtExEffluentBOD.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtExEffluentBOD, "This value should include carbonaceous and nitrification oxygen requirements.")
        '
        'txtInfluentTKN
        '
        Me.txtInfluentTKN.AcceptsReturn = True
        Me.txtInfluentTKN.BackColor = System.Drawing.SystemColors.Window
        Me.txtInfluentTKN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInfluentTKN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfluentTKN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInfluentTKN.Location = New System.Drawing.Point(320, 264)
        Me.txtInfluentTKN.MaxLength = 0
        Me.txtInfluentTKN.Name = "txtInfluentTKN"
        Me.txtInfluentTKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInfluentTKN.Size = New System.Drawing.Size(120, 20)
        Me.txtInfluentTKN.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtInfluentTKN, "This value should include carbonaceous and nitrification oxygen requirements.")
        '
        'txtEffluentTKN
        '
        Me.txtEffluentTKN.AcceptsReturn = True
        Me.txtEffluentTKN.BackColor = System.Drawing.SystemColors.Window
        Me.txtEffluentTKN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEffluentTKN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEffluentTKN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEffluentTKN.Location = New System.Drawing.Point(536, 344)
        Me.txtEffluentTKN.MaxLength = 0
        Me.txtEffluentTKN.Name = "txtEffluentTKN"
        Me.txtEffluentTKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEffluentTKN.Size = New System.Drawing.Size(80, 20)
        Me.txtEffluentTKN.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtEffluentTKN, "This value should include carbonaceous and nitrification oxygen requirements.")
        Me.txtEffluentTKN.Visible = False
        '
        'txtInfluentTKNP
        '
        Me.txtInfluentTKNP.AcceptsReturn = True
        Me.txtInfluentTKNP.BackColor = System.Drawing.SystemColors.Window
        Me.txtInfluentTKNP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInfluentTKNP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfluentTKNP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInfluentTKNP.Location = New System.Drawing.Point(8, 78)
        Me.txtInfluentTKNP.MaxLength = 0
        Me.txtInfluentTKNP.Name = "txtInfluentTKNP"
        Me.txtInfluentTKNP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInfluentTKNP.Size = New System.Drawing.Size(120, 20)
        Me.txtInfluentTKNP.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtInfluentTKNP, "This value should include carbonaceous and nitrification oxygen requirements.")
        '
        'txtExInfluentBODP
        '
        Me.txtExInfluentBODP.AcceptsReturn = True
        Me.txtExInfluentBODP.BackColor = System.Drawing.SystemColors.Window
        Me.txtExInfluentBODP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExInfluentBODP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExInfluentBODP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExInfluentBODP.Location = New System.Drawing.Point(8, 30)
        Me.txtExInfluentBODP.MaxLength = 0
        Me.txtExInfluentBODP.Name = "txtExInfluentBODP"
        Me.txtExInfluentBODP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExInfluentBODP.Size = New System.Drawing.Size(120, 20)
        Me.txtExInfluentBODP.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtExInfluentBODP, "This value should include carbonaceous and nitrification oxygen requirements.")
        '
        'txtExEffluentBODP
        '
        Me.txtExEffluentBODP.AcceptsReturn = True
        Me.txtExEffluentBODP.BackColor = System.Drawing.SystemColors.Window
        Me.txtExEffluentBODP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExEffluentBODP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExEffluentBODP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExEffluentBODP.Location = New System.Drawing.Point(8, 54)
        Me.txtExEffluentBODP.MaxLength = 0
        Me.txtExEffluentBODP.Name = "txtExEffluentBODP"
        Me.txtExEffluentBODP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExEffluentBODP.Size = New System.Drawing.Size(120, 20)
        Me.txtExEffluentBODP.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtExEffluentBODP, "This value should include carbonaceous and nitrification oxygen requirements.")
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
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(288, 17)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Influent Biochemical Oxygen Demand (mg BOD5/L)"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 240)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(288, 17)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Effluent Biochemical Oxygen Demand (mg BOD5/L)"
        '
        'lblBoilerEffRating
        '
        Me.lblBoilerEffRating.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBoilerEffRating.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoilerEffRating.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoilerEffRating.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoilerEffRating.Location = New System.Drawing.Point(8, 112)
        Me.lblBoilerEffRating.Name = "lblBoilerEffRating"
        Me.lblBoilerEffRating.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoilerEffRating.Size = New System.Drawing.Size(256, 17)
        Me.lblBoilerEffRating.TabIndex = 25
        Me.lblBoilerEffRating.Text = "Aeration System Information"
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
        Me.lblEquipDescp.TabIndex = 24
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
        'cmbExAerationType
        '
        Me.cmbExAerationType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExAerationType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExAerationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExAerationType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExAerationType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExAerationType.Items.AddRange(New Object() {"Replace Process Boiler(s)", "Add Process Boiler Economizer", "Replace Space Heating Boiler(s)"})
        Me.cmbExAerationType.Location = New System.Drawing.Point(320, 144)
        Me.cmbExAerationType.Name = "cmbExAerationType"
        Me.cmbExAerationType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExAerationType.Size = New System.Drawing.Size(232, 22)
        Me.cmbExAerationType.TabIndex = 0
        '
        'txtExFlowrate
        '
        Me.txtExFlowrate.AcceptsReturn = True
        Me.txtExFlowrate.BackColor = System.Drawing.SystemColors.Window
        Me.txtExFlowrate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExFlowrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExFlowrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExFlowrate.Location = New System.Drawing.Point(320, 288)
        Me.txtExFlowrate.MaxLength = 0
        Me.txtExFlowrate.Name = "txtExFlowrate"
        Me.txtExFlowrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExFlowrate.Size = New System.Drawing.Size(120, 20)
        Me.txtExFlowrate.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 288)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(288, 17)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Flowrate of Aeration System (MGD)"
        '
        'cmbPrAerationType
        '
        Me.cmbPrAerationType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPrAerationType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPrAerationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrAerationType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrAerationType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrAerationType.Items.AddRange(New Object() {"Replace Process Boiler(s)", "Add Process Boiler Economizer", "Replace Space Heating Boiler(s)"})
        Me.cmbPrAerationType.Location = New System.Drawing.Point(320, 168)
        Me.cmbPrAerationType.Name = "cmbPrAerationType"
        Me.cmbPrAerationType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPrAerationType.Size = New System.Drawing.Size(232, 22)
        Me.cmbPrAerationType.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(288, 17)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Existing Aeration Type"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(288, 17)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Proposed Aeration Type"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(288, 17)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Nitrification Demand (mg N/L)"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(240, 344)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(288, 17)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Effluent Total Kjeldahl Nitrogen (mg N/L)"
        Me.Label7.Visible = False
        '
        'txtCapacity
        '
        Me.txtCapacity.AcceptsReturn = True
        Me.txtCapacity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCapacity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCapacity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCapacity.Location = New System.Drawing.Point(320, 312)
        Me.txtCapacity.MaxLength = 0
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCapacity.Size = New System.Drawing.Size(120, 20)
        Me.txtCapacity.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(24, 312)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(288, 17)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = "Aerator Capacity (hp)"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.PercentOfOriginal
        Me.ScaleLayout1.IsSPCForm = True
        '
        'pnlProposed
        '
        Me.pnlProposed.Controls.Add(Me.Label10)
        Me.pnlProposed.Controls.Add(Me.txtCapacityP)
        Me.pnlProposed.Controls.Add(Me.txtInfluentTKNP)
        Me.pnlProposed.Controls.Add(Me.txtExFlowrateP)
        Me.pnlProposed.Controls.Add(Me.txtExInfluentBODP)
        Me.pnlProposed.Controls.Add(Me.txtExEffluentBODP)
        Me.ScaleLayout1.SetEnabled(Me.pnlProposed, True)
        Me.pnlProposed.Location = New System.Drawing.Point(440, 186)
        Me.pnlProposed.Name = "pnlProposed"
        Me.pnlProposed.Size = New System.Drawing.Size(136, 152)
        Me.pnlProposed.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(120, 17)
        Me.Label10.TabIndex = 149
        Me.Label10.Text = "Proposed"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCapacityP
        '
        Me.txtCapacityP.AcceptsReturn = True
        Me.txtCapacityP.BackColor = System.Drawing.SystemColors.Window
        Me.txtCapacityP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCapacityP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacityP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCapacityP.Location = New System.Drawing.Point(8, 126)
        Me.txtCapacityP.MaxLength = 0
        Me.txtCapacityP.Name = "txtCapacityP"
        Me.txtCapacityP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCapacityP.Size = New System.Drawing.Size(120, 20)
        Me.txtCapacityP.TabIndex = 4
        '
        'txtExFlowrateP
        '
        Me.txtExFlowrateP.AcceptsReturn = True
        Me.txtExFlowrateP.BackColor = System.Drawing.SystemColors.Window
        Me.txtExFlowrateP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExFlowrateP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExFlowrateP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExFlowrateP.Location = New System.Drawing.Point(8, 102)
        Me.txtExFlowrateP.MaxLength = 0
        Me.txtExFlowrateP.Name = "txtExFlowrateP"
        Me.txtExFlowrateP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExFlowrateP.Size = New System.Drawing.Size(120, 20)
        Me.txtExFlowrateP.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(320, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(120, 17)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Existing"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.SpcNavBar1.TabIndex = 143
        '
        'frmWasteWater2a
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 422)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCapacity)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtInfluentTKN)
        Me.Controls.Add(Me.txtEffluentTKN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbPrAerationType)
        Me.Controls.Add(Me.txtExFlowrate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbExAerationType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtExInfluentBOD)
        Me.Controls.Add(Me.txtExEffluentBOD)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblBoilerEffRating)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.pnlProposed)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 456)
        Me.Name = "frmWasteWater2a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProposed.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblBoilerEffRating As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents txtExInfluentBOD As System.Windows.Forms.TextBox
    Public WithEvents txtExEffluentBOD As System.Windows.Forms.TextBox
    Public WithEvents cmbExAerationType As System.Windows.Forms.ComboBox
    Public WithEvents txtExFlowrate As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmbPrAerationType As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtInfluentTKN As System.Windows.Forms.TextBox
    Public WithEvents txtEffluentTKN As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtCapacity As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtCapacityP As System.Windows.Forms.TextBox
    Public WithEvents txtInfluentTKNP As System.Windows.Forms.TextBox
    Public WithEvents txtExFlowrateP As System.Windows.Forms.TextBox
    Public WithEvents txtExInfluentBODP As System.Windows.Forms.TextBox
    Public WithEvents txtExEffluentBODP As System.Windows.Forms.TextBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents pnlProposed As System.Windows.Forms.Panel
#End Region
End Class
