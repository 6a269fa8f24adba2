Partial Class frmDripIrrigation2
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
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmbLineItem As System.Windows.Forms.ComboBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents gridSummary As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents cmbCropType As System.Windows.Forms.ComboBox
	Public WithEvents txtArea As System.Windows.Forms.TextBox
	Friend WithEvents datPlantingDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents datHarvestDate As System.Windows.Forms.DateTimePicker
	Public WithEvents cmbCropName As System.Windows.Forms.ComboBox
	Public WithEvents cmbSoilType As System.Windows.Forms.ComboBox
	Public WithEvents cmbExInitialAB As System.Windows.Forms.ComboBox
	Public WithEvents cmbPrInitialAB As System.Windows.Forms.ComboBox
	Public WithEvents cmbPrRapidBC As System.Windows.Forms.ComboBox
	Public WithEvents cmbExRapidBC As System.Windows.Forms.ComboBox
	Public WithEvents cmbPrMidSeasonCD As System.Windows.Forms.ComboBox
	Public WithEvents cmbExMidSeasonCD As System.Windows.Forms.ComboBox
	Public WithEvents cmbPrLateSeasonDE As System.Windows.Forms.ComboBox
	Public WithEvents cmbExLateSeasonDE As System.Windows.Forms.ComboBox
	Public WithEvents lblAB As System.Windows.Forms.Label
	Public WithEvents lblBC As System.Windows.Forms.Label
	Public WithEvents lblCD As System.Windows.Forms.Label
	Public WithEvents lblDE As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDripIrrigation2))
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
		Me.lblAB = New System.Windows.Forms.Label()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.cmbCropType = New System.Windows.Forms.ComboBox()
		Me.txtArea = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.cmbExInitialAB = New System.Windows.Forms.ComboBox()
		Me.datPlantingDate = New System.Windows.Forms.DateTimePicker()
		Me.datHarvestDate = New System.Windows.Forms.DateTimePicker()
		Me.cmbLineItem = New System.Windows.Forms.ComboBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.gridSummary = New AxMSFlexGridLib.AxMSFlexGrid()
		Me.cmbCropName = New System.Windows.Forms.ComboBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.cmbPrInitialAB = New System.Windows.Forms.ComboBox()
		Me.cmbPrRapidBC = New System.Windows.Forms.ComboBox()
		Me.cmbExRapidBC = New System.Windows.Forms.ComboBox()
		Me.lblBC = New System.Windows.Forms.Label()
		Me.cmbPrMidSeasonCD = New System.Windows.Forms.ComboBox()
		Me.cmbExMidSeasonCD = New System.Windows.Forms.ComboBox()
		Me.lblCD = New System.Windows.Forms.Label()
		Me.cmbPrLateSeasonDE = New System.Windows.Forms.ComboBox()
		Me.cmbExLateSeasonDE = New System.Windows.Forms.ComboBox()
		Me.lblDE = New System.Windows.Forms.Label()
		Me.cmbSoilType = New System.Windows.Forms.ComboBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me._Label1_6 = New System.Windows.Forms.Label()
		Me._Label1_2 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
		Me.fraHeader.SuspendLayout()
		CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).BeginInit()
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
		'lblAB
		'
		Me.lblAB.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblAB.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAB.Location = New System.Drawing.Point(288, 152)
		Me.lblAB.Name = "lblAB"
		Me.lblAB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAB.Size = New System.Drawing.Size(120, 17)
		Me.lblAB.TabIndex = 149
		Me.lblAB.Text = "Initial (A-B)"
		Me.lblAB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(8, 80)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(288, 17)
		Me.Label22.TabIndex = 145
		Me.Label22.Text = "Crop Specific Information"
		'
		'cmbCropType
		'
		Me.cmbCropType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbCropType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbCropType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCropType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbCropType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbCropType.Items.AddRange(New Object() {"Field and row", "Tree and vine"})
		Me.cmbCropType.Location = New System.Drawing.Point(168, 128)
		Me.cmbCropType.Name = "cmbCropType"
		Me.cmbCropType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbCropType.Size = New System.Drawing.Size(88, 22)
		Me.cmbCropType.TabIndex = 1
		'
		'txtArea
		'
		Me.txtArea.AcceptsReturn = True
		Me.txtArea.BackColor = System.Drawing.SystemColors.Window
		Me.txtArea.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtArea.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtArea.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtArea.Location = New System.Drawing.Point(168, 176)
		Me.txtArea.MaxLength = 0
		Me.txtArea.Name = "txtArea"
		Me.txtArea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtArea.Size = New System.Drawing.Size(88, 20)
		Me.txtArea.TabIndex = 3
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(24, 176)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(136, 17)
		Me.Label8.TabIndex = 158
		Me.Label8.Text = "Crop Area (acres/crop)"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(24, 200)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(136, 17)
		Me.Label7.TabIndex = 157
		Me.Label7.Text = "Crop Planting Date"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(24, 128)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(136, 17)
		Me.Label3.TabIndex = 156
		Me.Label3.Text = "Crop Type"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(24, 224)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(136, 17)
		Me.Label1.TabIndex = 162
		Me.Label1.Text = "Crop Harvest Date"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbExInitialAB
		'
		Me.cmbExInitialAB.BackColor = System.Drawing.SystemColors.Window
		Me.cmbExInitialAB.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbExInitialAB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbExInitialAB.DropDownWidth = 96
		Me.cmbExInitialAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbExInitialAB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbExInitialAB.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with furrows or border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbExInitialAB.Location = New System.Drawing.Point(416, 152)
		Me.cmbExInitialAB.Name = "cmbExInitialAB"
		Me.cmbExInitialAB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbExInitialAB.Size = New System.Drawing.Size(96, 22)
		Me.cmbExInitialAB.TabIndex = 7
		'
		'datPlantingDate
		'
		Me.datPlantingDate.CustomFormat = ""
		Me.datPlantingDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.datPlantingDate.Location = New System.Drawing.Point(168, 200)
		Me.datPlantingDate.Name = "datPlantingDate"
		Me.datPlantingDate.Size = New System.Drawing.Size(88, 20)
		Me.datPlantingDate.TabIndex = 4
		'
		'datHarvestDate
		'
		Me.datHarvestDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.datHarvestDate.Location = New System.Drawing.Point(168, 224)
		Me.datHarvestDate.Name = "datHarvestDate"
		Me.datHarvestDate.Size = New System.Drawing.Size(88, 20)
		Me.datHarvestDate.TabIndex = 5
		'
		'cmbLineItem
		'
		Me.cmbLineItem.BackColor = System.Drawing.SystemColors.Window
		Me.cmbLineItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbLineItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLineItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbLineItem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbLineItem.Location = New System.Drawing.Point(168, 104)
		Me.cmbLineItem.Name = "cmbLineItem"
		Me.cmbLineItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbLineItem.Size = New System.Drawing.Size(56, 22)
		Me.cmbLineItem.TabIndex = 0
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(24, 104)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(136, 17)
		Me.Label4.TabIndex = 168
		Me.Label4.Text = "Line Item"
		'
		'gridSummary
		'
		Me.gridSummary.Location = New System.Drawing.Point(8, 248)
		Me.gridSummary.Name = "gridSummary"
		Me.gridSummary.OcxState = CType(resources.GetObject("gridSummary.OcxState"), System.Windows.Forms.AxHost.State)
		Me.gridSummary.Size = New System.Drawing.Size(617, 120)
		Me.gridSummary.TabIndex = 15
		'
		'cmbCropName
		'
		Me.cmbCropName.BackColor = System.Drawing.SystemColors.Window
		Me.cmbCropName.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbCropName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCropName.DropDownWidth = 120
		Me.cmbCropName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbCropName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbCropName.Items.AddRange(New Object() {"Alfalfa (cycle)", "Artichokes", "Asparagus", "Barley", "Beans (pinto)", "Beans (dry)", "Beans (green)", "Beets (table)", "Broccoli", "Cabbage", "Carrots", "Celery", "Corn (grain)", "Corn (silage)", "Cotton", "Cucumber ", "Eggplant", "Flax", "Grains (small)", "Grains (winter)", "Lentil", "Lettuce", "Melon", "Millet", "Mustard", "Oats", "Onion (dry)", "Onion (green)", "Peas", "Peppers", "Potato", "Radishes", "Rice", "Safflower", "Sisal", "Sorghum", "Spinach", "Squash", "Strawberries w/mulch", "Sugarbeet", "Sunflower", "Sweet Potatoes", "Tomato", "Vegetables", "Wheat", "Watermelon", "Alfalfa (annual)", "Improved Pasture", "Turfgrass (cool-season)", "Turfgrass (warm-season)", "Almonds", "Apple", "Grapevines", "Kiwifruit", "Stone fruits", "Walnuts", "Avocado", "Citrus ", "Citrus (desert)", "Date Palm", "Evergreen", "Olives"})
		Me.cmbCropName.Location = New System.Drawing.Point(168, 152)
		Me.cmbCropName.Name = "cmbCropName"
		Me.cmbCropName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbCropName.Size = New System.Drawing.Size(88, 22)
		Me.cmbCropName.TabIndex = 2
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(24, 152)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(136, 17)
		Me.Label5.TabIndex = 171
		Me.Label5.Text = "Crop Name"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbPrInitialAB
		'
		Me.cmbPrInitialAB.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPrInitialAB.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPrInitialAB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPrInitialAB.DropDownWidth = 96
		Me.cmbPrInitialAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPrInitialAB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPrInitialAB.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with Furrows or Border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbPrInitialAB.Location = New System.Drawing.Point(520, 152)
		Me.cmbPrInitialAB.Name = "cmbPrInitialAB"
		Me.cmbPrInitialAB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPrInitialAB.Size = New System.Drawing.Size(96, 22)
		Me.cmbPrInitialAB.TabIndex = 8
		'
		'cmbPrRapidBC
		'
		Me.cmbPrRapidBC.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPrRapidBC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPrRapidBC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPrRapidBC.DropDownWidth = 96
		Me.cmbPrRapidBC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPrRapidBC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPrRapidBC.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with Furrows or Border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbPrRapidBC.Location = New System.Drawing.Point(520, 176)
		Me.cmbPrRapidBC.Name = "cmbPrRapidBC"
		Me.cmbPrRapidBC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPrRapidBC.Size = New System.Drawing.Size(96, 22)
		Me.cmbPrRapidBC.TabIndex = 10
		'
		'cmbExRapidBC
		'
		Me.cmbExRapidBC.BackColor = System.Drawing.SystemColors.Window
		Me.cmbExRapidBC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbExRapidBC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbExRapidBC.DropDownWidth = 96
		Me.cmbExRapidBC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbExRapidBC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbExRapidBC.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with Furrows or Border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbExRapidBC.Location = New System.Drawing.Point(416, 176)
		Me.cmbExRapidBC.Name = "cmbExRapidBC"
		Me.cmbExRapidBC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbExRapidBC.Size = New System.Drawing.Size(96, 22)
		Me.cmbExRapidBC.TabIndex = 9
		'
		'lblBC
		'
		Me.lblBC.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblBC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBC.Location = New System.Drawing.Point(288, 176)
		Me.lblBC.Name = "lblBC"
		Me.lblBC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBC.Size = New System.Drawing.Size(120, 17)
		Me.lblBC.TabIndex = 173
		Me.lblBC.Text = "Rapid (B-C)"
		Me.lblBC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbPrMidSeasonCD
		'
		Me.cmbPrMidSeasonCD.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPrMidSeasonCD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPrMidSeasonCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPrMidSeasonCD.DropDownWidth = 96
		Me.cmbPrMidSeasonCD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPrMidSeasonCD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPrMidSeasonCD.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with Furrows or Border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbPrMidSeasonCD.Location = New System.Drawing.Point(520, 200)
		Me.cmbPrMidSeasonCD.Name = "cmbPrMidSeasonCD"
		Me.cmbPrMidSeasonCD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPrMidSeasonCD.Size = New System.Drawing.Size(96, 22)
		Me.cmbPrMidSeasonCD.TabIndex = 12
		'
		'cmbExMidSeasonCD
		'
		Me.cmbExMidSeasonCD.BackColor = System.Drawing.SystemColors.Window
		Me.cmbExMidSeasonCD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbExMidSeasonCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbExMidSeasonCD.DropDownWidth = 96
		Me.cmbExMidSeasonCD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbExMidSeasonCD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbExMidSeasonCD.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with Furrows or Border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbExMidSeasonCD.Location = New System.Drawing.Point(416, 200)
		Me.cmbExMidSeasonCD.Name = "cmbExMidSeasonCD"
		Me.cmbExMidSeasonCD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbExMidSeasonCD.Size = New System.Drawing.Size(96, 22)
		Me.cmbExMidSeasonCD.TabIndex = 11
		'
		'lblCD
		'
		Me.lblCD.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblCD.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCD.Location = New System.Drawing.Point(288, 200)
		Me.lblCD.Name = "lblCD"
		Me.lblCD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCD.Size = New System.Drawing.Size(120, 17)
		Me.lblCD.TabIndex = 176
		Me.lblCD.Text = "Mid-Season (C-D)"
		Me.lblCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbPrLateSeasonDE
		'
		Me.cmbPrLateSeasonDE.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPrLateSeasonDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPrLateSeasonDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPrLateSeasonDE.DropDownWidth = 96
		Me.cmbPrLateSeasonDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPrLateSeasonDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPrLateSeasonDE.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with Furrows or Border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbPrLateSeasonDE.Location = New System.Drawing.Point(520, 224)
		Me.cmbPrLateSeasonDE.Name = "cmbPrLateSeasonDE"
		Me.cmbPrLateSeasonDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPrLateSeasonDE.Size = New System.Drawing.Size(96, 22)
		Me.cmbPrLateSeasonDE.TabIndex = 14
		'
		'cmbExLateSeasonDE
		'
		Me.cmbExLateSeasonDE.BackColor = System.Drawing.SystemColors.Window
		Me.cmbExLateSeasonDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbExLateSeasonDE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbExLateSeasonDE.DropDownWidth = 96
		Me.cmbExLateSeasonDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbExLateSeasonDE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbExLateSeasonDE.Items.AddRange(New Object() {"Ditch Furrow or Border Strip", "Concrete Pipes with Furrows or Border Strips", "Aluminum Gated Pipe", "Row Crop Drip", "Center Pivot or Linear Move", "Hand Move Sprinklers"})
		Me.cmbExLateSeasonDE.Location = New System.Drawing.Point(416, 224)
		Me.cmbExLateSeasonDE.Name = "cmbExLateSeasonDE"
		Me.cmbExLateSeasonDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbExLateSeasonDE.Size = New System.Drawing.Size(96, 22)
		Me.cmbExLateSeasonDE.TabIndex = 13
		'
		'lblDE
		'
		Me.lblDE.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDE.Location = New System.Drawing.Point(288, 224)
		Me.lblDE.Name = "lblDE"
		Me.lblDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDE.Size = New System.Drawing.Size(120, 17)
		Me.lblDE.TabIndex = 179
		Me.lblDE.Text = "Late-Season (D-E)"
		Me.lblDE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbSoilType
		'
		Me.cmbSoilType.AllowDrop = True
		Me.cmbSoilType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbSoilType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbSoilType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSoilType.DropDownWidth = 200
		Me.cmbSoilType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbSoilType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSoilType.Items.AddRange(New Object() {"Lowest", "Moderately", "Moderately High", "Highest Runoff"})
		Me.cmbSoilType.Location = New System.Drawing.Point(416, 104)
		Me.cmbSoilType.Name = "cmbSoilType"
		Me.cmbSoilType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbSoilType.Size = New System.Drawing.Size(200, 22)
		Me.cmbSoilType.TabIndex = 6
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(288, 104)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(120, 17)
		Me.Label11.TabIndex = 183
		Me.Label11.Text = "Soil Type"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_Label1_6
		'
		Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label1_6.Location = New System.Drawing.Point(520, 128)
		Me._Label1_6.Name = "_Label1_6"
		Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_6.Size = New System.Drawing.Size(96, 17)
		Me._Label1_6.TabIndex = 187
		Me._Label1_6.Text = "After"
		Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'_Label1_2
		'
		Me._Label1_2.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label1_2.Location = New System.Drawing.Point(416, 128)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(96, 17)
		Me._Label1_2.TabIndex = 186
		Me._Label1_2.Text = "Before"
		Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(288, 128)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(120, 17)
		Me.Label12.TabIndex = 188
		Me.Label12.Text = "Irrigation Method"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 374)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 189
		'
		'frmDripIrrigation2
		'
		Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
		Me.ClientSize = New System.Drawing.Size(630, 420)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me._Label1_6)
		Me.Controls.Add(Me._Label1_2)
		Me.Controls.Add(Me.cmbSoilType)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.cmbPrLateSeasonDE)
		Me.Controls.Add(Me.cmbExLateSeasonDE)
		Me.Controls.Add(Me.lblDE)
		Me.Controls.Add(Me.cmbPrMidSeasonCD)
		Me.Controls.Add(Me.cmbExMidSeasonCD)
		Me.Controls.Add(Me.lblCD)
		Me.Controls.Add(Me.cmbPrRapidBC)
		Me.Controls.Add(Me.cmbExRapidBC)
		Me.Controls.Add(Me.lblBC)
		Me.Controls.Add(Me.cmbPrInitialAB)
		Me.Controls.Add(Me.cmbCropName)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.gridSummary)
		Me.Controls.Add(Me.cmbLineItem)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.datHarvestDate)
		Me.Controls.Add(Me.datPlantingDate)
		Me.Controls.Add(Me.cmbExInitialAB)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmbCropType)
		Me.Controls.Add(Me.txtArea)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.lblAB)
		Me.Controls.Add(Me.Label22)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.lblSite)
		Me.Controls.Add(Me.lblMeasure)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmDripIrrigation2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Drip Irrigation"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
