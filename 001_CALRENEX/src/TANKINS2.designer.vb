<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tankins2
#Region "Windows Form Designer generated code "
	Private components As System.ComponentModel.IContainer

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtRoofUFactor = New System.Windows.Forms.TextBox
		Me.txtWallUFactor = New System.Windows.Forms.TextBox
		Me.txtJacketUFactor = New System.Windows.Forms.TextBox
		Me.txtRoofDiameter = New System.Windows.Forms.TextBox
		Me.txtCoolingJacketHeight = New System.Windows.Forms.TextBox
		Me.txtWallHeight = New System.Windows.Forms.TextBox
		Me.txtExistInsulation = New System.Windows.Forms.TextBox
		Me.txtExistRoofThickness = New System.Windows.Forms.TextBox
		Me.txtExistWallThickness = New System.Windows.Forms.TextBox
		Me.txtExistRValue = New System.Windows.Forms.TextBox
		Me.txtPropRoofThickness = New System.Windows.Forms.TextBox
		Me.txtPropWallThickness = New System.Windows.Forms.TextBox
		Me.txtPropRValue = New System.Windows.Forms.TextBox
		Me.txtPropInsulation = New System.Windows.Forms.TextBox
		Me.txtNumOfTanks = New System.Windows.Forms.TextBox
		Me.txtCoolingEff = New System.Windows.Forms.TextBox
		Me.cmbCity = New System.Windows.Forms.ComboBox
		Me.cmbTankLocation = New System.Windows.Forms.ComboBox
		Me.cmbTankColor = New System.Windows.Forms.ComboBox
		Me.cmbSolarExposure = New System.Windows.Forms.ComboBox
		Me.cmbWindExposure = New System.Windows.Forms.ComboBox
		Me.cmbPressureHeadType = New System.Windows.Forms.ComboBox
		Me.cmbCondensorType = New System.Windows.Forms.ComboBox
		Me.txtRoofConductivity = New System.Windows.Forms.TextBox
		Me.txtJacketConductivity = New System.Windows.Forms.TextBox
		Me.txtWallConductivity = New System.Windows.Forms.TextBox
		Me.txtRoofThickness = New System.Windows.Forms.TextBox
		Me.txtJacketThickness = New System.Windows.Forms.TextBox
		Me.txtWallThickness = New System.Windows.Forms.TextBox
		Me.cmbTankMaterial = New System.Windows.Forms.ComboBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblEquipDescp = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.cmdOperTempDetails = New System.Windows.Forms.Button
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.txtRoofUFactor.AcceptsReturn = True
		Me.txtRoofUFactor.BackColor = System.Drawing.SystemColors.Window
		Me.txtRoofUFactor.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRoofUFactor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRoofUFactor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRoofUFactor.Location = New System.Drawing.Point(864, 96)
		Me.txtRoofUFactor.MaxLength = 48
		Me.txtRoofUFactor.Name = "txtRoofUFactor"
		Me.txtRoofUFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRoofUFactor.Size = New System.Drawing.Size(72, 20)
		Me.txtRoofUFactor.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.txtRoofUFactor, "Input thermal transmittance (U-factor) of tank roof (Btu/h·ft2·°F)")
		Me.txtRoofUFactor.Visible = False
		Me.txtWallUFactor.AcceptsReturn = True
		Me.txtWallUFactor.BackColor = System.Drawing.SystemColors.Window
		Me.txtWallUFactor.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWallUFactor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWallUFactor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWallUFactor.Location = New System.Drawing.Point(864, 48)
		Me.txtWallUFactor.MaxLength = 48
		Me.txtWallUFactor.Name = "txtWallUFactor"
		Me.txtWallUFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWallUFactor.Size = New System.Drawing.Size(72, 20)
		Me.txtWallUFactor.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.txtWallUFactor, "Input thermal transmittance (U-factor) of tank walls (Btu/h·ft2·°F)")
		Me.txtWallUFactor.Visible = False
		Me.txtJacketUFactor.AcceptsReturn = True
		Me.txtJacketUFactor.BackColor = System.Drawing.SystemColors.Window
		Me.txtJacketUFactor.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtJacketUFactor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtJacketUFactor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJacketUFactor.Location = New System.Drawing.Point(864, 72)
		Me.txtJacketUFactor.MaxLength = 48
		Me.txtJacketUFactor.Name = "txtJacketUFactor"
		Me.txtJacketUFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtJacketUFactor.Size = New System.Drawing.Size(72, 20)
		Me.txtJacketUFactor.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.txtJacketUFactor, "Input thermal transmittance (U-factor) of tank jacket (Btu/h·ft2·°F). This is the " & _
				"heat transfer coefficient between the jacket and the tank interior.")
		Me.txtJacketUFactor.Visible = False
		Me.txtRoofDiameter.AcceptsReturn = True
		Me.txtRoofDiameter.BackColor = System.Drawing.SystemColors.Window
		Me.txtRoofDiameter.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRoofDiameter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRoofDiameter.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRoofDiameter.Location = New System.Drawing.Point(232, 176)
		Me.txtRoofDiameter.MaxLength = 48
		Me.txtRoofDiameter.Name = "txtRoofDiameter"
		Me.txtRoofDiameter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRoofDiameter.Size = New System.Drawing.Size(72, 20)
		Me.txtRoofDiameter.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.txtRoofDiameter, "Input tank roof diameter")
		Me.txtCoolingJacketHeight.AcceptsReturn = True
		Me.txtCoolingJacketHeight.BackColor = System.Drawing.SystemColors.Window
		Me.txtCoolingJacketHeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCoolingJacketHeight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCoolingJacketHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCoolingJacketHeight.Location = New System.Drawing.Point(232, 152)
		Me.txtCoolingJacketHeight.MaxLength = 48
		Me.txtCoolingJacketHeight.Name = "txtCoolingJacketHeight"
		Me.txtCoolingJacketHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCoolingJacketHeight.Size = New System.Drawing.Size(72, 20)
		Me.txtCoolingJacketHeight.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.txtCoolingJacketHeight, "Input tank jacket height")
		Me.txtWallHeight.AcceptsReturn = True
		Me.txtWallHeight.BackColor = System.Drawing.SystemColors.Window
		Me.txtWallHeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWallHeight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWallHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWallHeight.Location = New System.Drawing.Point(232, 128)
		Me.txtWallHeight.MaxLength = 48
		Me.txtWallHeight.Name = "txtWallHeight"
		Me.txtWallHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWallHeight.Size = New System.Drawing.Size(72, 20)
		Me.txtWallHeight.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.txtWallHeight, "Input tank height")
		Me.txtExistInsulation.AcceptsReturn = True
		Me.txtExistInsulation.BackColor = System.Drawing.SystemColors.Window
		Me.txtExistInsulation.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExistInsulation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtExistInsulation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExistInsulation.Location = New System.Drawing.Point(469, 237)
		Me.txtExistInsulation.MaxLength = 48
		Me.txtExistInsulation.Name = "txtExistInsulation"
		Me.txtExistInsulation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExistInsulation.Size = New System.Drawing.Size(72, 20)
		Me.txtExistInsulation.TabIndex = 17
		Me.ToolTip1.SetToolTip(Me.txtExistInsulation, "Input existing insulation")
		Me.txtExistRoofThickness.AcceptsReturn = True
		Me.txtExistRoofThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtExistRoofThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExistRoofThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtExistRoofThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExistRoofThickness.Location = New System.Drawing.Point(469, 316)
		Me.txtExistRoofThickness.MaxLength = 48
		Me.txtExistRoofThickness.Name = "txtExistRoofThickness"
		Me.txtExistRoofThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExistRoofThickness.Size = New System.Drawing.Size(72, 20)
		Me.txtExistRoofThickness.TabIndex = 23
		Me.ToolTip1.SetToolTip(Me.txtExistRoofThickness, "Input existing insulation roof thickness (in)")
		Me.txtExistWallThickness.AcceptsReturn = True
		Me.txtExistWallThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtExistWallThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExistWallThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtExistWallThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExistWallThickness.Location = New System.Drawing.Point(469, 291)
		Me.txtExistWallThickness.MaxLength = 48
		Me.txtExistWallThickness.Name = "txtExistWallThickness"
		Me.txtExistWallThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExistWallThickness.Size = New System.Drawing.Size(72, 20)
		Me.txtExistWallThickness.TabIndex = 21
		Me.ToolTip1.SetToolTip(Me.txtExistWallThickness, "Input existing insulation wall thickness (in)")
		Me.txtExistRValue.AcceptsReturn = True
		Me.txtExistRValue.BackColor = System.Drawing.SystemColors.Window
		Me.txtExistRValue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExistRValue.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtExistRValue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExistRValue.Location = New System.Drawing.Point(469, 269)
		Me.txtExistRValue.MaxLength = 48
		Me.txtExistRValue.Name = "txtExistRValue"
		Me.txtExistRValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExistRValue.Size = New System.Drawing.Size(72, 20)
		Me.txtExistRValue.TabIndex = 19
		Me.ToolTip1.SetToolTip(Me.txtExistRValue, "Input existing insulation thermal resistance (h·ft2·°F/Btu·in)")
		Me.txtPropRoofThickness.AcceptsReturn = True
		Me.txtPropRoofThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtPropRoofThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPropRoofThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPropRoofThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPropRoofThickness.Location = New System.Drawing.Point(549, 316)
		Me.txtPropRoofThickness.MaxLength = 48
		Me.txtPropRoofThickness.Name = "txtPropRoofThickness"
		Me.txtPropRoofThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPropRoofThickness.Size = New System.Drawing.Size(72, 20)
		Me.txtPropRoofThickness.TabIndex = 24
		Me.ToolTip1.SetToolTip(Me.txtPropRoofThickness, "Input proposed insulation roof thickness (in)")
		Me.txtPropWallThickness.AcceptsReturn = True
		Me.txtPropWallThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtPropWallThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPropWallThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPropWallThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPropWallThickness.Location = New System.Drawing.Point(549, 291)
		Me.txtPropWallThickness.MaxLength = 48
		Me.txtPropWallThickness.Name = "txtPropWallThickness"
		Me.txtPropWallThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPropWallThickness.Size = New System.Drawing.Size(72, 20)
		Me.txtPropWallThickness.TabIndex = 22
		Me.ToolTip1.SetToolTip(Me.txtPropWallThickness, "Input proposed insulation wall thickness (in)")
		Me.txtPropRValue.AcceptsReturn = True
		Me.txtPropRValue.BackColor = System.Drawing.SystemColors.Window
		Me.txtPropRValue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPropRValue.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPropRValue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPropRValue.Location = New System.Drawing.Point(549, 270)
		Me.txtPropRValue.MaxLength = 48
		Me.txtPropRValue.Name = "txtPropRValue"
		Me.txtPropRValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPropRValue.Size = New System.Drawing.Size(72, 20)
		Me.txtPropRValue.TabIndex = 20
		Me.ToolTip1.SetToolTip(Me.txtPropRValue, "Input proposed insulation thermal resistance (h·ft2·°F/Btu·in)")
		Me.txtPropInsulation.AcceptsReturn = True
		Me.txtPropInsulation.BackColor = System.Drawing.SystemColors.Window
		Me.txtPropInsulation.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPropInsulation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPropInsulation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPropInsulation.Location = New System.Drawing.Point(549, 237)
		Me.txtPropInsulation.MaxLength = 48
		Me.txtPropInsulation.Name = "txtPropInsulation"
		Me.txtPropInsulation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPropInsulation.Size = New System.Drawing.Size(72, 20)
		Me.txtPropInsulation.TabIndex = 18
		Me.ToolTip1.SetToolTip(Me.txtPropInsulation, "Input proposed insulation")
		Me.txtNumOfTanks.AcceptsReturn = True
		Me.txtNumOfTanks.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumOfTanks.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumOfTanks.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumOfTanks.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumOfTanks.Location = New System.Drawing.Point(232, 80)
		Me.txtNumOfTanks.MaxLength = 48
		Me.txtNumOfTanks.Name = "txtNumOfTanks"
		Me.txtNumOfTanks.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumOfTanks.Size = New System.Drawing.Size(72, 20)
		Me.txtNumOfTanks.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.txtNumOfTanks, "Input the number of tanks.  All tanks must be of equal size.")
		Me.txtCoolingEff.AcceptsReturn = True
		Me.txtCoolingEff.BackColor = System.Drawing.SystemColors.Window
		Me.txtCoolingEff.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCoolingEff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCoolingEff.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCoolingEff.Location = New System.Drawing.Point(232, 272)
		Me.txtCoolingEff.MaxLength = 48
		Me.txtCoolingEff.Name = "txtCoolingEff"
		Me.txtCoolingEff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCoolingEff.Size = New System.Drawing.Size(72, 20)
		Me.txtCoolingEff.TabIndex = 8
		Me.ToolTip1.SetToolTip(Me.txtCoolingEff, "Input efficiency of refrigeration equipment (kW/Ton)")
		Me.cmbCity.Location = New System.Drawing.Point(136, 224)
		Me.cmbCity.Name = "cmbCity"
		Me.cmbCity.Size = New System.Drawing.Size(168, 21)
		Me.cmbCity.TabIndex = 6
		Me.cmbCity.Text = "Select City"
		Me.ToolTip1.SetToolTip(Me.cmbCity, "Select a city")
		Me.cmbTankLocation.Items.AddRange(New Object() {"Outside", "Inside (Unconditioned)", "Inside (Conditioned)"})
		Me.cmbTankLocation.Location = New System.Drawing.Point(136, 248)
		Me.cmbTankLocation.Name = "cmbTankLocation"
		Me.cmbTankLocation.Size = New System.Drawing.Size(168, 21)
		Me.cmbTankLocation.TabIndex = 7
		Me.cmbTankLocation.Text = "Select Tank Location"
		Me.ToolTip1.SetToolTip(Me.cmbTankLocation, "Select tank location")
		Me.cmbTankColor.Items.AddRange(New Object() {"Light", "Medium", "Dark"})
		Me.cmbTankColor.Location = New System.Drawing.Point(136, 200)
		Me.cmbTankColor.Name = "cmbTankColor"
		Me.cmbTankColor.Size = New System.Drawing.Size(168, 21)
		Me.cmbTankColor.TabIndex = 5
		Me.cmbTankColor.Text = "Select Tank Color"
		Me.ToolTip1.SetToolTip(Me.cmbTankColor, "Select tank color")
		Me.cmbSolarExposure.Enabled = False
		Me.cmbSolarExposure.Items.AddRange(New Object() {"None", "Minimal", "Partial", "Total"})
		Me.cmbSolarExposure.Location = New System.Drawing.Point(760, 152)
		Me.cmbSolarExposure.Name = "cmbSolarExposure"
		Me.cmbSolarExposure.Size = New System.Drawing.Size(168, 21)
		Me.cmbSolarExposure.TabIndex = 10
		Me.cmbSolarExposure.Text = "Select Solar Exposure"
		Me.ToolTip1.SetToolTip(Me.cmbSolarExposure, "Select solar exposure")
		Me.cmbSolarExposure.Visible = False
		Me.cmbWindExposure.Enabled = False
		Me.cmbWindExposure.Items.AddRange(New Object() {"None", "Minimal", "Partial", "Total"})
		Me.cmbWindExposure.Location = New System.Drawing.Point(760, 176)
		Me.cmbWindExposure.Name = "cmbWindExposure"
		Me.cmbWindExposure.Size = New System.Drawing.Size(168, 21)
		Me.cmbWindExposure.TabIndex = 11
		Me.cmbWindExposure.Text = "Select Wind Exposure"
		Me.ToolTip1.SetToolTip(Me.cmbWindExposure, "Select wind exposure")
		Me.cmbWindExposure.Visible = False
		Me.cmbPressureHeadType.Items.AddRange(New Object() {"Fixed Pressure Head", "Floating Pressure Head"})
		Me.cmbPressureHeadType.Location = New System.Drawing.Point(136, 320)
		Me.cmbPressureHeadType.Name = "cmbPressureHeadType"
		Me.cmbPressureHeadType.Size = New System.Drawing.Size(168, 21)
		Me.cmbPressureHeadType.TabIndex = 10
		Me.cmbPressureHeadType.Text = "Select Pressure Head Type"
		Me.ToolTip1.SetToolTip(Me.cmbPressureHeadType, "Select pressure head type")
		Me.cmbCondensorType.Items.AddRange(New Object() {"Water-cooled", "Air-cooled", "Evaporative cooled"})
		Me.cmbCondensorType.Location = New System.Drawing.Point(136, 296)
		Me.cmbCondensorType.Name = "cmbCondensorType"
		Me.cmbCondensorType.Size = New System.Drawing.Size(168, 21)
		Me.cmbCondensorType.TabIndex = 9
		Me.cmbCondensorType.Text = "Select Condenser Type"
		Me.ToolTip1.SetToolTip(Me.cmbCondensorType, "Select condenser type")
		Me.txtRoofConductivity.AcceptsReturn = True
		Me.txtRoofConductivity.BackColor = System.Drawing.SystemColors.Window
		Me.txtRoofConductivity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRoofConductivity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRoofConductivity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRoofConductivity.Location = New System.Drawing.Point(640, 301)
		Me.txtRoofConductivity.MaxLength = 48
		Me.txtRoofConductivity.Name = "txtRoofConductivity"
		Me.txtRoofConductivity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRoofConductivity.Size = New System.Drawing.Size(104, 20)
		Me.txtRoofConductivity.TabIndex = 15
		Me.ToolTip1.SetToolTip(Me.txtRoofConductivity, "Input thermal transmittance (U-factor) of tank jacket (Btu/h·ft2·°F). This is the " & _
				"heat transfer coefficient between the jacket and the tank interior.")
		Me.txtRoofConductivity.Visible = False
		Me.txtJacketConductivity.AcceptsReturn = True
		Me.txtJacketConductivity.BackColor = System.Drawing.SystemColors.Window
		Me.txtJacketConductivity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtJacketConductivity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtJacketConductivity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJacketConductivity.Location = New System.Drawing.Point(640, 277)
		Me.txtJacketConductivity.MaxLength = 48
		Me.txtJacketConductivity.Name = "txtJacketConductivity"
		Me.txtJacketConductivity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtJacketConductivity.Size = New System.Drawing.Size(104, 20)
		Me.txtJacketConductivity.TabIndex = 13
		Me.ToolTip1.SetToolTip(Me.txtJacketConductivity, "Input thermal transmittance (U-factor) of tank jacket (Btu/h·ft2·°F). This is the " & _
				"heat transfer coefficient between the jacket and the tank interior.")
		Me.txtJacketConductivity.Visible = False
		Me.txtWallConductivity.AcceptsReturn = True
		Me.txtWallConductivity.BackColor = System.Drawing.SystemColors.Window
		Me.txtWallConductivity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWallConductivity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWallConductivity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWallConductivity.Location = New System.Drawing.Point(640, 253)
		Me.txtWallConductivity.MaxLength = 48
		Me.txtWallConductivity.Name = "txtWallConductivity"
		Me.txtWallConductivity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWallConductivity.Size = New System.Drawing.Size(104, 20)
		Me.txtWallConductivity.TabIndex = 11
		Me.ToolTip1.SetToolTip(Me.txtWallConductivity, "Input thermal transmittance (U-factor) of tank jacket (Btu/h·ft2·°F). This is the " & _
				"heat transfer coefficient between the jacket and the tank interior.")
		Me.txtWallConductivity.Visible = False
		Me.txtRoofThickness.AcceptsReturn = True
		Me.txtRoofThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtRoofThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRoofThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRoofThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRoofThickness.Location = New System.Drawing.Point(472, 152)
		Me.txtRoofThickness.MaxLength = 48
		Me.txtRoofThickness.Name = "txtRoofThickness"
		Me.txtRoofThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRoofThickness.Size = New System.Drawing.Size(152, 20)
		Me.txtRoofThickness.TabIndex = 16
		Me.ToolTip1.SetToolTip(Me.txtRoofThickness, "Input thermal transmittance (U-factor) of tank jacket (Btu/h·ft2·°F). This is the " & _
				"heat transfer coefficient between the jacket and the tank interior.")
		Me.txtJacketThickness.AcceptsReturn = True
		Me.txtJacketThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtJacketThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtJacketThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtJacketThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJacketThickness.Location = New System.Drawing.Point(472, 128)
		Me.txtJacketThickness.MaxLength = 48
		Me.txtJacketThickness.Name = "txtJacketThickness"
		Me.txtJacketThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtJacketThickness.Size = New System.Drawing.Size(152, 20)
		Me.txtJacketThickness.TabIndex = 14
		Me.ToolTip1.SetToolTip(Me.txtJacketThickness, "Input thermal transmittance (U-factor) of tank jacket (Btu/h·ft2·°F). This is the " & _
				"heat transfer coefficient between the jacket and the tank interior.")
		Me.txtWallThickness.AcceptsReturn = True
		Me.txtWallThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtWallThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWallThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWallThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWallThickness.Location = New System.Drawing.Point(472, 104)
		Me.txtWallThickness.MaxLength = 48
		Me.txtWallThickness.Name = "txtWallThickness"
		Me.txtWallThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWallThickness.Size = New System.Drawing.Size(152, 20)
		Me.txtWallThickness.TabIndex = 12
		Me.ToolTip1.SetToolTip(Me.txtWallThickness, "Input thermal transmittance (U-factor) of tank jacket (Btu/h·ft2·°F). This is the " & _
				"heat transfer coefficient between the jacket and the tank interior.")
		Me.cmbTankMaterial.Items.AddRange(New Object() {"Aluminum", "Copper", "Stainless Steel"})
		Me.cmbTankMaterial.Location = New System.Drawing.Point(136, 103)
		Me.cmbTankMaterial.Name = "cmbTankMaterial"
		Me.cmbTankMaterial.Size = New System.Drawing.Size(168, 21)
		Me.cmbTankMaterial.TabIndex = 252
		Me.cmbTankMaterial.Text = "Select Tank Material"
		Me.ToolTip1.SetToolTip(Me.cmbTankMaterial, "Select tank material")
		Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(8, 272)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(216, 17)
		Me.Label12.TabIndex = 193
		Me.Label12.Text = "Standard Rated Cooling Eff. (kW/Ton)"
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(640, 96)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(216, 17)
		Me.Label6.TabIndex = 188
		Me.Label6.Text = "Roof U-factor (Btu/h-ft² · ºF)"
		Me.Label6.Visible = False
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(640, 48)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(216, 17)
		Me.Label3.TabIndex = 186
		Me.Label3.Text = "Wall U-factor (Btu/h-ft² · ºF)"
		Me.Label3.Visible = False
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 104)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(120, 17)
		Me.Label1.TabIndex = 184
		Me.Label1.Text = "Tank Material"
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 175
		Me.fraHeader.TabStop = False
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
		Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEquipDescp.Location = New System.Drawing.Point(96, 48)
		Me.lblEquipDescp.Name = "lblEquipDescp"
		Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
		Me.lblEquipDescp.TabIndex = 176
		Me.lblEquipDescp.Text = "Insulated Liquid Cold Storage Tank Information"
		Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 80)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(216, 17)
		Me.Label9.TabIndex = 183
		Me.Label9.Text = "Number of Tanks"
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(640, 72)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(216, 17)
		Me.Label10.TabIndex = 194
		Me.Label10.Text = "Jacket U-factor (Btu/h-ft² · ºF)"
		Me.Label10.Visible = False
		Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(8, 224)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(120, 17)
		Me.Label11.TabIndex = 195
		Me.Label11.Text = "City"
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 152)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(216, 17)
		Me.Label5.TabIndex = 204
		Me.Label5.Text = "Exterior Cooling Jacket Height (ft)"
		Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(632, 152)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(120, 17)
		Me.Label13.TabIndex = 203
		Me.Label13.Text = "Solar Exposure"
		Me.Label13.Visible = False
		Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(8, 128)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(216, 17)
		Me.Label14.TabIndex = 202
		Me.Label14.Text = "Tank Walls Height (ft)"
		Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(632, 176)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(120, 17)
		Me.Label15.TabIndex = 201
		Me.Label15.Text = "Wind Exposure"
		Me.Label15.Visible = False
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 176)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(216, 17)
		Me.Label2.TabIndex = 208
		Me.Label2.Text = "Tank Roof Diameter (ft)"
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(320, 240)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(136, 17)
		Me.Label8.TabIndex = 212
		Me.Label8.Text = "Insulation Type"
		Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(320, 316)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(136, 17)
		Me.Label16.TabIndex = 220
		Me.Label16.Text = "Thickness, roof (in)"
		Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(320, 291)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(136, 17)
		Me.Label17.TabIndex = 219
		Me.Label17.Text = "Thickness, walls (in)"
		Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(320, 260)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(136, 29)
		Me.Label18.TabIndex = 218
		Me.Label18.Text = "R-Value per inch (h·ft²·ºF/Btu·in)"
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(469, 213)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(72, 17)
		Me.Label4.TabIndex = 228
		Me.Label4.Text = "Existing"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(549, 213)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(72, 17)
		Me.Label7.TabIndex = 229
		Me.Label7.Text = "Proposed"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOperTempDetails.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOperTempDetails.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOperTempDetails.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOperTempDetails.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOperTempDetails.Location = New System.Drawing.Point(472, 344)
		Me.cmdOperTempDetails.Name = "cmdOperTempDetails"
		Me.cmdOperTempDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOperTempDetails.Size = New System.Drawing.Size(144, 32)
		Me.cmdOperTempDetails.TabIndex = 25
		Me.cmdOperTempDetails.Text = "Enter Operating Temp. Details"
		Me.cmdOperTempDetails.UseVisualStyleBackColor = False
		Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(8, 248)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(120, 17)
		Me.Label19.TabIndex = 231
		Me.Label19.Text = "Tank Location"
		Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(8, 200)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(120, 17)
		Me.Label20.TabIndex = 233
		Me.Label20.Text = "Tank Color"
		Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(8, 320)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(120, 17)
		Me.Label21.TabIndex = 237
		Me.Label21.Text = "Controls"
		Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(8, 296)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(120, 17)
		Me.Label22.TabIndex = 236
		Me.Label22.Text = "Condenser Type"
		Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.AsProportion
		Me.ScaleLayout1.IsSPCForm = True
		Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(394, 128)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(62, 17)
		Me.Label24.TabIndex = 241
		Me.Label24.Text = "Jacket"
		Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(394, 152)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(62, 17)
		Me.Label25.TabIndex = 240
		Me.Label25.Text = "Roof"
		Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(394, 104)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(62, 17)
		Me.Label26.TabIndex = 242
		Me.Label26.Text = "Wall"
		Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(640, 205)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(104, 40)
		Me.Label27.TabIndex = 244
		Me.Label27.Text = "Conductivity (Btu·in/h·ft2·°F)"
		Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label27.Visible = False
		Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(472, 80)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(152, 20)
		Me.Label29.TabIndex = 251
		Me.Label29.Text = "Thickness (inches)"
		Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 382)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 253
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 427)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.cmbTankMaterial)
		Me.Controls.Add(Me.txtRoofThickness)
		Me.Controls.Add(Me.txtJacketThickness)
		Me.Controls.Add(Me.txtWallThickness)
		Me.Controls.Add(Me.Label29)
		Me.Controls.Add(Me.txtRoofConductivity)
		Me.Controls.Add(Me.txtJacketConductivity)
		Me.Controls.Add(Me.txtWallConductivity)
		Me.Controls.Add(Me.Label27)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.Label24)
		Me.Controls.Add(Me.Label25)
		Me.Controls.Add(Me.cmbPressureHeadType)
		Me.Controls.Add(Me.Label21)
		Me.Controls.Add(Me.cmbCondensorType)
		Me.Controls.Add(Me.Label22)
		Me.Controls.Add(Me.cmbWindExposure)
		Me.Controls.Add(Me.cmbSolarExposure)
		Me.Controls.Add(Me.cmbTankColor)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.cmbTankLocation)
		Me.Controls.Add(Me.Label19)
		Me.Controls.Add(Me.txtCoolingEff)
		Me.Controls.Add(Me.txtNumOfTanks)
		Me.Controls.Add(Me.txtPropRoofThickness)
		Me.Controls.Add(Me.txtPropWallThickness)
		Me.Controls.Add(Me.txtPropRValue)
		Me.Controls.Add(Me.txtPropInsulation)
		Me.Controls.Add(Me.txtExistRoofThickness)
		Me.Controls.Add(Me.txtExistWallThickness)
		Me.Controls.Add(Me.txtExistRValue)
		Me.Controls.Add(Me.txtExistInsulation)
		Me.Controls.Add(Me.txtRoofDiameter)
		Me.Controls.Add(Me.txtCoolingJacketHeight)
		Me.Controls.Add(Me.txtWallHeight)
		Me.Controls.Add(Me.txtJacketUFactor)
		Me.Controls.Add(Me.txtRoofUFactor)
		Me.Controls.Add(Me.txtWallUFactor)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.cmbCity)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.lblEquipDescp)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.cmdOperTempDetails)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "Tankins2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Tankins2"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents cmbCity As System.Windows.Forms.ComboBox
	Friend WithEvents cmbTankLocation As System.Windows.Forms.ComboBox
	Friend WithEvents cmbTankColor As System.Windows.Forms.ComboBox
	Friend WithEvents cmbSolarExposure As System.Windows.Forms.ComboBox
	Friend WithEvents cmbWindExposure As System.Windows.Forms.ComboBox
	Friend WithEvents cmbPressureHeadType As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCondensorType As System.Windows.Forms.ComboBox
    Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
	Public WithEvents txtRoofConductivity As System.Windows.Forms.TextBox
	Public WithEvents txtJacketConductivity As System.Windows.Forms.TextBox
	Public WithEvents txtWallConductivity As System.Windows.Forms.TextBox
	Public WithEvents txtRoofThickness As System.Windows.Forms.TextBox
	Public WithEvents txtJacketThickness As System.Windows.Forms.TextBox
	Friend WithEvents cmbTankMaterial As System.Windows.Forms.ComboBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtRoofUFactor As System.Windows.Forms.TextBox
    Public WithEvents txtWallUFactor As System.Windows.Forms.TextBox
    Public WithEvents txtRoofDiameter As System.Windows.Forms.TextBox
    Public WithEvents txtCoolingJacketHeight As System.Windows.Forms.TextBox
    Public WithEvents txtExistInsulation As System.Windows.Forms.TextBox
    Public WithEvents txtExistRoofThickness As System.Windows.Forms.TextBox
    Public WithEvents txtExistWallThickness As System.Windows.Forms.TextBox
    Public WithEvents txtExistRValue As System.Windows.Forms.TextBox
    Public WithEvents txtPropRoofThickness As System.Windows.Forms.TextBox
    Public WithEvents txtPropRValue As System.Windows.Forms.TextBox
    Public WithEvents txtPropInsulation As System.Windows.Forms.TextBox
    Public WithEvents txtNumOfTanks As System.Windows.Forms.TextBox
    Public WithEvents txtCoolingEff As System.Windows.Forms.TextBox
    Public WithEvents txtWallHeight As System.Windows.Forms.TextBox
    Public WithEvents txtPropWallThickness As System.Windows.Forms.TextBox
    Public WithEvents cmdOperTempDetails As System.Windows.Forms.Button
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents txtJacketUFactor As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents txtWallThickness As System.Windows.Forms.TextBox
#End Region 
End Class
