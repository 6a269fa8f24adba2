Option Strict Off
Option Explicit On
Partial Class frmCoolRoof1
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdTypicalRValue = New System.Windows.Forms.Button
		Me.cmdTypicalIE = New System.Windows.Forms.Button
		Me.cmdTypicalSR = New System.Windows.Forms.Button
		Me.cmbHeatSource = New System.Windows.Forms.ComboBox
		Me.cmbAirCondEfficiencyUnits = New System.Windows.Forms.ComboBox
		Me.txtAirConditionerEfficiency = New System.Windows.Forms.TextBox
		Me.txtInfraredEmittancePr = New System.Windows.Forms.TextBox
		Me.txtSolarReflectancePr = New System.Windows.Forms.TextBox
		Me.txtRValue = New System.Windows.Forms.TextBox
		Me.txtBldgSize = New System.Windows.Forms.TextBox
		Me.txtHeatingEfficiency = New System.Windows.Forms.TextBox
		Me.txtInfraredEmittanceEx = New System.Windows.Forms.TextBox
		Me.cmbCity = New System.Windows.Forms.ComboBox
		Me.txtSolarReflectanceEx = New System.Windows.Forms.TextBox
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblNote = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblEff = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblBoilerEffRating = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblEquipDescp = New System.Windows.Forms.Label
		Me.lblSite = New System.Windows.Forms.Label
		Me.lblMeasureName = New System.Windows.Forms.Label
		Me.lblSiteName = New System.Windows.Forms.Label
		Me.lblMeasure = New System.Windows.Forms.Label
		Me.lblRValue = New System.Windows.Forms.Label
		Me.lblSolarReflectance = New System.Windows.Forms.Label
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(components)
		Me.txtTotalBldgSize = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdTypicalRValue
		'
		Me.cmdTypicalRValue.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTypicalRValue.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTypicalRValue.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTypicalRValue.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTypicalRValue.Location = New System.Drawing.Point(360, 192)
		Me.cmdTypicalRValue.Name = "cmdTypicalRValue"
		Me.cmdTypicalRValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTypicalRValue.Size = New System.Drawing.Size(96, 17)
		Me.cmdTypicalRValue.TabIndex = 18
		Me.cmdTypicalRValue.Text = "Typical R-Value"
		Me.ToolTip1.SetToolTip(Me.cmdTypicalRValue, "Click to view a typical R-Value.")
		Me.cmdTypicalRValue.UseVisualStyleBackColor = False
		'
		'cmdTypicalIE
		'
		Me.cmdTypicalIE.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTypicalIE.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTypicalIE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTypicalIE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTypicalIE.Location = New System.Drawing.Point(552, 240)
		Me.cmdTypicalIE.Name = "cmdTypicalIE"
		Me.cmdTypicalIE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTypicalIE.Size = New System.Drawing.Size(65, 17)
		Me.cmdTypicalIE.TabIndex = 20
		Me.cmdTypicalIE.Text = "Typical IE"
		Me.ToolTip1.SetToolTip(Me.cmdTypicalIE, "Click to view a typical Infrared Emittance.")
		Me.cmdTypicalIE.UseVisualStyleBackColor = False
		'
		'cmdTypicalSR
		'
		Me.cmdTypicalSR.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTypicalSR.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTypicalSR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTypicalSR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTypicalSR.Location = New System.Drawing.Point(552, 216)
		Me.cmdTypicalSR.Name = "cmdTypicalSR"
		Me.cmdTypicalSR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTypicalSR.Size = New System.Drawing.Size(65, 17)
		Me.cmdTypicalSR.TabIndex = 19
		Me.cmdTypicalSR.Text = "Typical SR"
		Me.ToolTip1.SetToolTip(Me.cmdTypicalSR, "Click to view a typical Solar Reflectance.")
		Me.cmdTypicalSR.UseVisualStyleBackColor = False
		'
		'cmbHeatSource
		'
		Me.cmbHeatSource.BackColor = System.Drawing.SystemColors.Window
		Me.cmbHeatSource.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbHeatSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbHeatSource.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbHeatSource.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbHeatSource.Items.AddRange(New Object(){"Electricity", "Fuel"})
		Me.cmbHeatSource.Location = New System.Drawing.Point(264, 288)
		Me.cmbHeatSource.Name = "cmbHeatSource"
		Me.cmbHeatSource.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbHeatSource.Size = New System.Drawing.Size(89, 22)
		Me.cmbHeatSource.TabIndex = 8
		Me.ToolTip1.SetToolTip(Me.cmbHeatSource, "Select the efficiency units.")
		'
		'cmbAirCondEfficiencyUnits
		'
		Me.cmbAirCondEfficiencyUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cmbAirCondEfficiencyUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbAirCondEfficiencyUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAirCondEfficiencyUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbAirCondEfficiencyUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAirCondEfficiencyUnits.Items.AddRange(New Object(){"COP", "EER", "SEER", "kW/Ton"})
		Me.cmbAirCondEfficiencyUnits.Location = New System.Drawing.Point(264, 264)
		Me.cmbAirCondEfficiencyUnits.Name = "cmbAirCondEfficiencyUnits"
		Me.cmbAirCondEfficiencyUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbAirCondEfficiencyUnits.Size = New System.Drawing.Size(89, 22)
		Me.cmbAirCondEfficiencyUnits.TabIndex = 6
		Me.ToolTip1.SetToolTip(Me.cmbAirCondEfficiencyUnits, "Select the efficiency units.")
		'
		'txtAirConditionerEfficiency
		'
		Me.txtAirConditionerEfficiency.AcceptsReturn = True
		Me.txtAirConditionerEfficiency.BackColor = System.Drawing.SystemColors.Window
		Me.txtAirConditionerEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAirConditionerEfficiency.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAirConditionerEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAirConditionerEfficiency.Location = New System.Drawing.Point(456, 264)
		Me.txtAirConditionerEfficiency.MaxLength = 0
		Me.txtAirConditionerEfficiency.Name = "txtAirConditionerEfficiency"
		Me.txtAirConditionerEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAirConditionerEfficiency.Size = New System.Drawing.Size(89, 20)
		Me.txtAirConditionerEfficiency.TabIndex = 7
		Me.txtAirConditionerEfficiency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolTip1.SetToolTip(Me.txtAirConditionerEfficiency, "Click to view a typical R-Value. ")
		'
		'txtInfraredEmittancePr
		'
		Me.txtInfraredEmittancePr.AcceptsReturn = True
		Me.txtInfraredEmittancePr.BackColor = System.Drawing.SystemColors.Window
		Me.txtInfraredEmittancePr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInfraredEmittancePr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInfraredEmittancePr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInfraredEmittancePr.Location = New System.Drawing.Point(456, 240)
		Me.txtInfraredEmittancePr.MaxLength = 0
		Me.txtInfraredEmittancePr.Name = "txtInfraredEmittancePr"
		Me.txtInfraredEmittancePr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInfraredEmittancePr.Size = New System.Drawing.Size(89, 20)
		Me.txtInfraredEmittancePr.TabIndex = 5
		Me.txtInfraredEmittancePr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtSolarReflectancePr
		'
		Me.txtSolarReflectancePr.AcceptsReturn = True
		Me.txtSolarReflectancePr.BackColor = System.Drawing.SystemColors.Window
		Me.txtSolarReflectancePr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSolarReflectancePr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSolarReflectancePr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSolarReflectancePr.Location = New System.Drawing.Point(456, 216)
		Me.txtSolarReflectancePr.MaxLength = 48
		Me.txtSolarReflectancePr.Name = "txtSolarReflectancePr"
		Me.txtSolarReflectancePr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSolarReflectancePr.Size = New System.Drawing.Size(89, 20)
		Me.txtSolarReflectancePr.TabIndex = 3
		Me.txtSolarReflectancePr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtRValue
		'
		Me.txtRValue.AcceptsReturn = True
		Me.txtRValue.BackColor = System.Drawing.SystemColors.Window
		Me.txtRValue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRValue.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRValue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRValue.Location = New System.Drawing.Point(264, 192)
		Me.txtRValue.MaxLength = 48
		Me.txtRValue.Name = "txtRValue"
		Me.txtRValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRValue.Size = New System.Drawing.Size(89, 20)
		Me.txtRValue.TabIndex = 1
		Me.txtRValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtBldgSize
		'
		Me.txtBldgSize.AcceptsReturn = True
		Me.txtBldgSize.BackColor = System.Drawing.SystemColors.Window
		Me.txtBldgSize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBldgSize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBldgSize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBldgSize.Location = New System.Drawing.Point(264, 312)
		Me.txtBldgSize.MaxLength = 0
		Me.txtBldgSize.Name = "txtBldgSize"
		Me.txtBldgSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBldgSize.Size = New System.Drawing.Size(89, 20)
		Me.txtBldgSize.TabIndex = 10
		Me.txtBldgSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtHeatingEfficiency
		'
		Me.txtHeatingEfficiency.AcceptsReturn = True
		Me.txtHeatingEfficiency.BackColor = System.Drawing.SystemColors.Window
		Me.txtHeatingEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHeatingEfficiency.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHeatingEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHeatingEfficiency.Location = New System.Drawing.Point(456, 288)
		Me.txtHeatingEfficiency.MaxLength = 0
		Me.txtHeatingEfficiency.Name = "txtHeatingEfficiency"
		Me.txtHeatingEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHeatingEfficiency.Size = New System.Drawing.Size(89, 20)
		Me.txtHeatingEfficiency.TabIndex = 9
		Me.txtHeatingEfficiency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtInfraredEmittanceEx
		'
		Me.txtInfraredEmittanceEx.AcceptsReturn = True
		Me.txtInfraredEmittanceEx.BackColor = System.Drawing.SystemColors.Window
		Me.txtInfraredEmittanceEx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInfraredEmittanceEx.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInfraredEmittanceEx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInfraredEmittanceEx.Location = New System.Drawing.Point(264, 240)
		Me.txtInfraredEmittanceEx.MaxLength = 0
		Me.txtInfraredEmittanceEx.Name = "txtInfraredEmittanceEx"
		Me.txtInfraredEmittanceEx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInfraredEmittanceEx.Size = New System.Drawing.Size(89, 20)
		Me.txtInfraredEmittanceEx.TabIndex = 4
		Me.txtInfraredEmittanceEx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmbCity
		'
		Me.cmbCity.BackColor = System.Drawing.SystemColors.Window
		Me.cmbCity.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbCity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbCity.Location = New System.Drawing.Point(264, 168)
		Me.cmbCity.Name = "cmbCity"
		Me.cmbCity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbCity.Size = New System.Drawing.Size(185, 22)
		Me.cmbCity.TabIndex = 0
		'
		'txtSolarReflectanceEx
		'
		Me.txtSolarReflectanceEx.AcceptsReturn = True
		Me.txtSolarReflectanceEx.BackColor = System.Drawing.SystemColors.Window
		Me.txtSolarReflectanceEx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSolarReflectanceEx.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSolarReflectanceEx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSolarReflectanceEx.Location = New System.Drawing.Point(264, 216)
		Me.txtSolarReflectanceEx.MaxLength = 48
		Me.txtSolarReflectanceEx.Name = "txtSolarReflectanceEx"
		Me.txtSolarReflectanceEx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSolarReflectanceEx.Size = New System.Drawing.Size(89, 20)
		Me.txtSolarReflectanceEx.TabIndex = 2
		Me.txtSolarReflectanceEx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 21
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
		Me.lblSheetID.TabIndex = 26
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
		Me.lblFormTitle.TabIndex = 25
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
		Me.lblSubmitLevel.TabIndex = 24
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
		Me.lblProjSponsor.TabIndex = 23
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
		Me.lblProjName.TabIndex = 22
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblNote
		'
		Me.lblNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblNote.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNote.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNote.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNote.Location = New System.Drawing.Point(128, 104)
		Me.lblNote.Name = "lblNote"
		Me.lblNote.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNote.Size = New System.Drawing.Size(377, 25)
		Me.lblNote.TabIndex = 47
		Me.lblNote.Text = "NOTE: Click a button next to input box for typical input value."
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(360, 288)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(89, 17)
		Me.Label2.TabIndex = 46
		Me.Label2.Text = "Efficiency ->"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblEff
		'
		Me.lblEff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblEff.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEff.Location = New System.Drawing.Point(360, 264)
		Me.lblEff.Name = "lblEff"
		Me.lblEff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEff.Size = New System.Drawing.Size(89, 17)
		Me.lblEff.TabIndex = 45
		Me.lblEff.Text = "Efficiency ->"
		Me.lblEff.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(360, 240)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(89, 17)
		Me.Label5.TabIndex = 44
		Me.Label5.Text = "Proposed -->"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(16, 312)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(241, 17)
		Me.Label8.TabIndex = 43
		Me.Label8.Text = "Roof Area over Conditioned Space (sqft)"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(16, 288)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(241, 17)
		Me.Label7.TabIndex = 42
		Me.Label7.Text = "Heating System Efficiency (%) - Source ->"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 264)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(241, 17)
		Me.Label3.TabIndex = 41
		Me.Label3.Text = "Air Conditioner Efficiency      - Units ----->"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(360, 216)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(89, 17)
		Me.Label6.TabIndex = 40
		Me.Label6.Text = "Proposed -->"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(16, 240)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(241, 17)
		Me.Label4.TabIndex = 39
		Me.Label4.Text = "Infrared Emittance, IE (%)     - Existing -->"
		'
		'lblBoilerEffRating
		'
		Me.lblBoilerEffRating.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblBoilerEffRating.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBoilerEffRating.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBoilerEffRating.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBoilerEffRating.Location = New System.Drawing.Point(8, 144)
		Me.lblBoilerEffRating.Name = "lblBoilerEffRating"
		Me.lblBoilerEffRating.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBoilerEffRating.Size = New System.Drawing.Size(249, 17)
		Me.lblBoilerEffRating.TabIndex = 38
		Me.lblBoilerEffRating.Text = "Equipment Specification"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 168)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(241, 17)
		Me.Label1.TabIndex = 37
		Me.Label1.Text = "City"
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
		Me.lblEquipDescp.TabIndex = 36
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
		Me.lblSite.TabIndex = 35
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
		Me.lblMeasureName.TabIndex = 34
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
		Me.lblSiteName.TabIndex = 33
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
		'lblRValue
		'
		Me.lblRValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblRValue.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRValue.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRValue.Location = New System.Drawing.Point(16, 192)
		Me.lblRValue.Name = "lblRValue"
		Me.lblRValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRValue.Size = New System.Drawing.Size(241, 17)
		Me.lblRValue.TabIndex = 31
		Me.lblRValue.Text = "R-Value"
		'
		'lblSolarReflectance
		'
		Me.lblSolarReflectance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSolarReflectance.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSolarReflectance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSolarReflectance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSolarReflectance.Location = New System.Drawing.Point(16, 216)
		Me.lblSolarReflectance.Name = "lblSolarReflectance"
		Me.lblSolarReflectance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSolarReflectance.Size = New System.Drawing.Size(241, 17)
		Me.lblSolarReflectance.TabIndex = 30
		Me.lblSolarReflectance.Text = "Solar Reflectance, SR (%)    - Existing -->"
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleHeight
		Me.ScaleLayout1.IsSPCForm = True
		'
		'txtTotalBldgSize
		'
		Me.txtTotalBldgSize.AcceptsReturn = True
		Me.txtTotalBldgSize.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotalBldgSize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTotalBldgSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalBldgSize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTotalBldgSize.Location = New System.Drawing.Point(264, 336)
		Me.txtTotalBldgSize.MaxLength = 0
		Me.txtTotalBldgSize.Name = "txtTotalBldgSize"
		Me.txtTotalBldgSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTotalBldgSize.Size = New System.Drawing.Size(89, 20)
		Me.txtTotalBldgSize.TabIndex = 11
		Me.txtTotalBldgSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(16, 336)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(241, 17)
		Me.Label9.TabIndex = 49
		Me.Label9.Text = "Total Roof Area (sqft)"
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
		Me.SpcNavBar1.TabIndex = 50
		'
		'frmCoolRoof1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 420)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.txtTotalBldgSize)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.cmdTypicalRValue)
		Me.Controls.Add(Me.cmdTypicalIE)
		Me.Controls.Add(Me.cmdTypicalSR)
		Me.Controls.Add(Me.cmbHeatSource)
		Me.Controls.Add(Me.cmbAirCondEfficiencyUnits)
		Me.Controls.Add(Me.txtInfraredEmittancePr)
		Me.Controls.Add(Me.txtSolarReflectancePr)
		Me.Controls.Add(Me.txtRValue)
		Me.Controls.Add(Me.txtBldgSize)
		Me.Controls.Add(Me.txtHeatingEfficiency)
		Me.Controls.Add(Me.txtAirConditionerEfficiency)
		Me.Controls.Add(Me.txtInfraredEmittanceEx)
		Me.Controls.Add(Me.txtSolarReflectanceEx)
		Me.Controls.Add(Me.cmbCity)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.lblNote)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lblEff)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.lblBoilerEffRating)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblEquipDescp)
		Me.Controls.Add(Me.lblSite)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasure)
		Me.Controls.Add(Me.lblRValue)
		Me.Controls.Add(Me.lblSolarReflectance)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmCoolRoof1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.fraHeader.ResumeLayout(false)
		Me.fraHeader.PerformLayout
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)

End Sub
	Public WithEvents cmdTypicalRValue As System.Windows.Forms.Button
	Public WithEvents cmdTypicalIE As System.Windows.Forms.Button
	Public WithEvents cmdTypicalSR As System.Windows.Forms.Button
	Public WithEvents cmbHeatSource As System.Windows.Forms.ComboBox
	Public WithEvents cmbAirCondEfficiencyUnits As System.Windows.Forms.ComboBox
	Public WithEvents txtInfraredEmittancePr As System.Windows.Forms.TextBox
	Public WithEvents txtSolarReflectancePr As System.Windows.Forms.TextBox
	Public WithEvents txtRValue As System.Windows.Forms.TextBox
	Public WithEvents txtBldgSize As System.Windows.Forms.TextBox
	Public WithEvents txtHeatingEfficiency As System.Windows.Forms.TextBox
	Public WithEvents txtAirConditionerEfficiency As System.Windows.Forms.TextBox
	Public WithEvents txtInfraredEmittanceEx As System.Windows.Forms.TextBox
	Public WithEvents cmbCity As System.Windows.Forms.ComboBox
	Public WithEvents txtSolarReflectanceEx As System.Windows.Forms.TextBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblNote As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblEff As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblBoilerEffRating As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblRValue As System.Windows.Forms.Label
	Public WithEvents lblSolarReflectance As System.Windows.Forms.Label
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Public WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Public WithEvents txtTotalBldgSize As System.Windows.Forms.TextBox
#End Region 
End Class
