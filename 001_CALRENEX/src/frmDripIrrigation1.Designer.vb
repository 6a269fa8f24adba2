Partial Class frmDripIrrigation1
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
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblBoilerEffRating As System.Windows.Forms.Label
	Public WithEvents lblRValue As System.Windows.Forms.Label
	Public WithEvents lblSolarReflectance As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
   Public WithEvents cmbETZone As System.Windows.Forms.ComboBox
   Public WithEvents txtWellDepth As System.Windows.Forms.TextBox
   Public WithEvents txtModel As System.Windows.Forms.TextBox
   Public WithEvents txtManufacturer As System.Windows.Forms.TextBox
   Public WithEvents txtDripTapeName As System.Windows.Forms.TextBox
   Public WithEvents Label1 As System.Windows.Forms.Label
   Public WithEvents Label3 As System.Windows.Forms.Label
   Public WithEvents Label4 As System.Windows.Forms.Label
   Public WithEvents Label5 As System.Windows.Forms.Label
   Public WithEvents Label7 As System.Windows.Forms.Label
   Public WithEvents Label8 As System.Windows.Forms.Label
   Public WithEvents txtFlow As System.Windows.Forms.TextBox
   Public WithEvents txtPipeDiameter As System.Windows.Forms.TextBox
   Public WithEvents txtDistanceWellPump As System.Windows.Forms.TextBox
   Public WithEvents txtPumpLift As System.Windows.Forms.TextBox
   Public WithEvents txtPressureHead As System.Windows.Forms.TextBox
   Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
   Public WithEvents txtOPE As System.Windows.Forms.TextBox
   Public WithEvents lblOPE As System.Windows.Forms.Label
   Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDripIrrigation1))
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
      Me.txtDistanceWellPump = New System.Windows.Forms.TextBox
      Me.txtWellDepth = New System.Windows.Forms.TextBox
      Me.txtPumpLift = New System.Windows.Forms.TextBox
      Me.Label6 = New System.Windows.Forms.Label
      Me.lblBoilerEffRating = New System.Windows.Forms.Label
      Me.lblRValue = New System.Windows.Forms.Label
      Me.lblSolarReflectance = New System.Windows.Forms.Label
      Me.cmbETZone = New System.Windows.Forms.ComboBox
      Me.Label2 = New System.Windows.Forms.Label
      Me.txtModel = New System.Windows.Forms.TextBox
      Me.txtManufacturer = New System.Windows.Forms.TextBox
      Me.txtDripTapeName = New System.Windows.Forms.TextBox
      Me.Label1 = New System.Windows.Forms.Label
      Me.Label3 = New System.Windows.Forms.Label
      Me.Label4 = New System.Windows.Forms.Label
      Me.txtPressureHead = New System.Windows.Forms.TextBox
      Me.txtFlow = New System.Windows.Forms.TextBox
      Me.txtPipeDiameter = New System.Windows.Forms.TextBox
      Me.Label5 = New System.Windows.Forms.Label
      Me.Label7 = New System.Windows.Forms.Label
      Me.Label8 = New System.Windows.Forms.Label
      Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
      Me.SpcNavBar1 = New TalmeZo.SPCNavBar
      Me.txtOPE = New System.Windows.Forms.TextBox
      Me.lblOPE = New System.Windows.Forms.Label
      Me.fraHeader.SuspendLayout()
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
      Me.ScaleLayout1.SetScaleMode(Me.lblProjSponsor, VELTEZA_LayoutEngine.ItemScaleMode.HorizontalRight)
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
      'txtDistanceWellPump
      '
      Me.txtDistanceWellPump.AcceptsReturn = True
      Me.txtDistanceWellPump.BackColor = System.Drawing.SystemColors.Window
      Me.txtDistanceWellPump.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtDistanceWellPump.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtDistanceWellPump.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtDistanceWellPump.Location = New System.Drawing.Point(248, 288)
      Me.txtDistanceWellPump.MaxLength = 48
      Me.txtDistanceWellPump.Name = "txtDistanceWellPump"
      Me.txtDistanceWellPump.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtDistanceWellPump.Size = New System.Drawing.Size(72, 20)
      Me.txtDistanceWellPump.TabIndex = 6
      '
      'txtWellDepth
      '
      Me.txtWellDepth.AcceptsReturn = True
      Me.txtWellDepth.BackColor = System.Drawing.SystemColors.Window
      Me.txtWellDepth.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtWellDepth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtWellDepth.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtWellDepth.Location = New System.Drawing.Point(248, 240)
      Me.txtWellDepth.MaxLength = 48
      Me.txtWellDepth.Name = "txtWellDepth"
      Me.txtWellDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtWellDepth.Size = New System.Drawing.Size(72, 20)
      Me.txtWellDepth.TabIndex = 4
      '
      'txtPumpLift
      '
      Me.txtPumpLift.AcceptsReturn = True
      Me.txtPumpLift.BackColor = System.Drawing.SystemColors.Window
      Me.txtPumpLift.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtPumpLift.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtPumpLift.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtPumpLift.Location = New System.Drawing.Point(248, 264)
      Me.txtPumpLift.MaxLength = 48
      Me.txtPumpLift.Name = "txtPumpLift"
      Me.txtPumpLift.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtPumpLift.Size = New System.Drawing.Size(72, 20)
      Me.txtPumpLift.TabIndex = 5
      '
      'Label6
      '
      Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label6.Location = New System.Drawing.Point(16, 288)
      Me.Label6.Name = "Label6"
      Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label6.Size = New System.Drawing.Size(224, 16)
      Me.Label6.TabIndex = 58
      Me.Label6.Text = "Average Water Main Length (ft)"
      Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblBoilerEffRating
      '
      Me.lblBoilerEffRating.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.lblBoilerEffRating.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblBoilerEffRating.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblBoilerEffRating.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblBoilerEffRating.Location = New System.Drawing.Point(8, 120)
      Me.lblBoilerEffRating.Name = "lblBoilerEffRating"
      Me.lblBoilerEffRating.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblBoilerEffRating.Size = New System.Drawing.Size(249, 17)
      Me.lblBoilerEffRating.TabIndex = 56
      Me.lblBoilerEffRating.Text = "Site Specification"
      '
      'lblRValue
      '
      Me.lblRValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.lblRValue.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblRValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblRValue.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblRValue.Location = New System.Drawing.Point(16, 240)
      Me.lblRValue.Name = "lblRValue"
      Me.lblRValue.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblRValue.Size = New System.Drawing.Size(224, 16)
      Me.lblRValue.TabIndex = 54
      Me.lblRValue.Text = "Average Pumping Depth (ft)"
      Me.lblRValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblSolarReflectance
      '
      Me.lblSolarReflectance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.lblSolarReflectance.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblSolarReflectance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSolarReflectance.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblSolarReflectance.Location = New System.Drawing.Point(16, 264)
      Me.lblSolarReflectance.Name = "lblSolarReflectance"
      Me.lblSolarReflectance.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblSolarReflectance.Size = New System.Drawing.Size(224, 16)
      Me.lblSolarReflectance.TabIndex = 53
      Me.lblSolarReflectance.Text = "Average Pumping Lift (ft)"
      Me.lblSolarReflectance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cmbETZone
      '
      Me.cmbETZone.BackColor = System.Drawing.SystemColors.Window
      Me.cmbETZone.Cursor = System.Windows.Forms.Cursors.Default
      Me.cmbETZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cmbETZone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmbETZone.ForeColor = System.Drawing.SystemColors.WindowText
      Me.cmbETZone.Location = New System.Drawing.Point(248, 216)
      Me.cmbETZone.Name = "cmbETZone"
      Me.cmbETZone.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.cmbETZone.Size = New System.Drawing.Size(368, 22)
      Me.cmbETZone.TabIndex = 3
      '
      'Label2
      '
      Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label2.Location = New System.Drawing.Point(16, 216)
      Me.Label2.Name = "Label2"
      Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label2.Size = New System.Drawing.Size(224, 16)
      Me.Label2.TabIndex = 62
      Me.Label2.Text = "ET Zone"
      Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'txtModel
      '
      Me.txtModel.AcceptsReturn = True
      Me.txtModel.BackColor = System.Drawing.SystemColors.Window
      Me.txtModel.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtModel.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtModel.Location = New System.Drawing.Point(248, 192)
      Me.txtModel.MaxLength = 48
      Me.txtModel.Name = "txtModel"
      Me.txtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtModel.Size = New System.Drawing.Size(272, 20)
      Me.txtModel.TabIndex = 2
      '
      'txtManufacturer
      '
      Me.txtManufacturer.AcceptsReturn = True
      Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Window
      Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtManufacturer.Location = New System.Drawing.Point(248, 144)
      Me.txtManufacturer.MaxLength = 48
      Me.txtManufacturer.Name = "txtManufacturer"
      Me.txtManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtManufacturer.Size = New System.Drawing.Size(272, 20)
      Me.txtManufacturer.TabIndex = 0
      '
      'txtDripTapeName
      '
      Me.txtDripTapeName.AcceptsReturn = True
      Me.txtDripTapeName.BackColor = System.Drawing.SystemColors.Window
      Me.txtDripTapeName.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtDripTapeName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtDripTapeName.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtDripTapeName.Location = New System.Drawing.Point(248, 168)
      Me.txtDripTapeName.MaxLength = 48
      Me.txtDripTapeName.Name = "txtDripTapeName"
      Me.txtDripTapeName.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtDripTapeName.Size = New System.Drawing.Size(272, 20)
      Me.txtDripTapeName.TabIndex = 1
      '
      'Label1
      '
      Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label1.Location = New System.Drawing.Point(16, 192)
      Me.Label1.Name = "Label1"
      Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label1.Size = New System.Drawing.Size(224, 16)
      Me.Label1.TabIndex = 68
      Me.Label1.Text = "Model"
      Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label3
      '
      Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label3.Location = New System.Drawing.Point(16, 144)
      Me.Label3.Name = "Label3"
      Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label3.Size = New System.Drawing.Size(224, 16)
      Me.Label3.TabIndex = 67
      Me.Label3.Text = "Manufacturer"
      Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label4
      '
      Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label4.Location = New System.Drawing.Point(16, 168)
      Me.Label4.Name = "Label4"
      Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label4.Size = New System.Drawing.Size(224, 16)
      Me.Label4.TabIndex = 66
      Me.Label4.Text = "Tape Drip Name"
      Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'txtPressureHead
      '
      Me.txtPressureHead.AcceptsReturn = True
      Me.txtPressureHead.BackColor = System.Drawing.SystemColors.Window
      Me.txtPressureHead.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtPressureHead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtPressureHead.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtPressureHead.Location = New System.Drawing.Point(544, 266)
      Me.txtPressureHead.MaxLength = 48
      Me.txtPressureHead.Name = "txtPressureHead"
      Me.txtPressureHead.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtPressureHead.Size = New System.Drawing.Size(72, 20)
      Me.txtPressureHead.TabIndex = 9
      '
      'txtFlow
      '
      Me.txtFlow.AcceptsReturn = True
      Me.txtFlow.BackColor = System.Drawing.SystemColors.Window
      Me.txtFlow.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtFlow.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtFlow.Location = New System.Drawing.Point(248, 314)
      Me.txtFlow.MaxLength = 48
      Me.txtFlow.Name = "txtFlow"
      Me.txtFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtFlow.Size = New System.Drawing.Size(72, 20)
      Me.txtFlow.TabIndex = 7
      '
      'txtPipeDiameter
      '
      Me.txtPipeDiameter.AcceptsReturn = True
      Me.txtPipeDiameter.BackColor = System.Drawing.SystemColors.Window
      Me.txtPipeDiameter.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtPipeDiameter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtPipeDiameter.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtPipeDiameter.Location = New System.Drawing.Point(544, 242)
      Me.txtPipeDiameter.MaxLength = 48
      Me.txtPipeDiameter.Name = "txtPipeDiameter"
      Me.txtPipeDiameter.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtPipeDiameter.Size = New System.Drawing.Size(72, 20)
      Me.txtPipeDiameter.TabIndex = 8
      '
      'Label5
      '
      Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label5.Location = New System.Drawing.Point(344, 266)
      Me.Label5.Name = "Label5"
      Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label5.Size = New System.Drawing.Size(192, 16)
      Me.Label5.TabIndex = 74
      Me.Label5.Text = "Sprinkler Pressure Head (psi)"
      Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label7
      '
      Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label7.Location = New System.Drawing.Point(16, 314)
      Me.Label7.Name = "Label7"
      Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label7.Size = New System.Drawing.Size(224, 16)
      Me.Label7.TabIndex = 73
      Me.Label7.Text = "Average Well Flow (gpm)"
      Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label8
      '
      Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label8.Location = New System.Drawing.Point(344, 242)
      Me.Label8.Name = "Label8"
      Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label8.Size = New System.Drawing.Size(192, 16)
      Me.Label8.TabIndex = 72
      Me.Label8.Text = "Average Water Main Diameter (in)"
      Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'ScaleLayout1
      '
      Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.VerticalSpace
      Me.ScaleLayout1.IsSPCForm = True
      '
      'SpcNavBar1
      '
      Me.SpcNavBar1.BackEnabled = True
      Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.SpcNavBar1.FinishEnabled = True
      Me.SpcNavBar1.HelpEnabled = True
      Me.SpcNavBar1.HomeEnabled = True
      Me.SpcNavBar1.Location = New System.Drawing.Point(0, 358)
      Me.SpcNavBar1.Name = "SpcNavBar1"
      Me.SpcNavBar1.NextEnabled = True
      Me.SpcNavBar1.SaveEnabled = True
      Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
      Me.SpcNavBar1.TabIndex = 75
      '
      'txtOPE
      '
      Me.txtOPE.AcceptsReturn = True
      Me.txtOPE.BackColor = System.Drawing.SystemColors.Window
      Me.txtOPE.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtOPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtOPE.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtOPE.Location = New System.Drawing.Point(544, 290)
      Me.txtOPE.MaxLength = 5
      Me.txtOPE.Name = "txtOPE"
      Me.txtOPE.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtOPE.Size = New System.Drawing.Size(72, 20)
      Me.txtOPE.TabIndex = 10
      '
      'lblOPE
      '
      Me.lblOPE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.lblOPE.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblOPE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblOPE.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblOPE.Location = New System.Drawing.Point(344, 290)
      Me.lblOPE.Name = "lblOPE"
      Me.lblOPE.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblOPE.Size = New System.Drawing.Size(192, 16)
      Me.lblOPE.TabIndex = 77
      Me.lblOPE.Text = "Overall Pump Efficiency (%)"
      Me.lblOPE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'frmDripIrrigation1
      '
      Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
      Me.ClientSize = New System.Drawing.Size(630, 420)
      Me.Controls.Add(Me.txtOPE)
      Me.Controls.Add(Me.lblOPE)
      Me.Controls.Add(Me.SpcNavBar1)
      Me.Controls.Add(Me.txtPressureHead)
      Me.Controls.Add(Me.txtFlow)
      Me.Controls.Add(Me.txtPipeDiameter)
      Me.Controls.Add(Me.txtModel)
      Me.Controls.Add(Me.txtManufacturer)
      Me.Controls.Add(Me.txtDripTapeName)
      Me.Controls.Add(Me.txtDistanceWellPump)
      Me.Controls.Add(Me.txtWellDepth)
      Me.Controls.Add(Me.txtPumpLift)
      Me.Controls.Add(Me.Label5)
      Me.Controls.Add(Me.Label7)
      Me.Controls.Add(Me.Label8)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.cmbETZone)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Label6)
      Me.Controls.Add(Me.lblBoilerEffRating)
      Me.Controls.Add(Me.lblRValue)
      Me.Controls.Add(Me.lblSolarReflectance)
      Me.Controls.Add(Me.fraHeader)
      Me.Controls.Add(Me.lblSite)
      Me.Controls.Add(Me.lblMeasure)
      Me.Controls.Add(Me.lblSiteName)
      Me.Controls.Add(Me.lblMeasureName)
      Me.Controls.Add(Me.lblEquipDescp)
      Me.ScaleLayout1.SetEnabled(Me, True)
      Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Location = New System.Drawing.Point(3, 22)
      Me.MinimumSize = New System.Drawing.Size(638, 454)
      Me.Name = "frmDripIrrigation1"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Drip Irrigation"
      Me.fraHeader.ResumeLayout(False)
      Me.fraHeader.PerformLayout()
      CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
#End Region 
End Class
