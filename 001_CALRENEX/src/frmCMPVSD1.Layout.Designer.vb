Partial Friend Class frmCMPVSD1
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._txtPctPro_1 = New System.Windows.Forms.TextBox
		Me._txtPctPro_2 = New System.Windows.Forms.TextBox
		Me._txtPctPro_3 = New System.Windows.Forms.TextBox
		Me._txtPctPro_4 = New System.Windows.Forms.TextBox
		Me._txtPctPro_5 = New System.Windows.Forms.TextBox
		Me._txtPctPro_6 = New System.Windows.Forms.TextBox
		Me._txtPctPro_7 = New System.Windows.Forms.TextBox
		Me._txtPctPro_8 = New System.Windows.Forms.TextBox
		Me._txtPctPro_9 = New System.Windows.Forms.TextBox
		Me._txtPctPro_10 = New System.Windows.Forms.TextBox
		Me._txtPctPro_11 = New System.Windows.Forms.TextBox
		Me._txtPctPro_12 = New System.Windows.Forms.TextBox
		Me._txtPctPro_13 = New System.Windows.Forms.TextBox
		Me._txtPctPro_14 = New System.Windows.Forms.TextBox
		Me._txtPctPro_15 = New System.Windows.Forms.TextBox
		Me._txtPctPro_16 = New System.Windows.Forms.TextBox
		Me._txtPctPro_17 = New System.Windows.Forms.TextBox
		Me._txtPctEx_1 = New System.Windows.Forms.TextBox
		Me._txtPctEx_2 = New System.Windows.Forms.TextBox
		Me._txtPctEx_3 = New System.Windows.Forms.TextBox
		Me._txtPctEx_4 = New System.Windows.Forms.TextBox
		Me._txtPctEx_5 = New System.Windows.Forms.TextBox
		Me._txtPctEx_6 = New System.Windows.Forms.TextBox
		Me._txtPctEx_7 = New System.Windows.Forms.TextBox
		Me._txtPctEx_8 = New System.Windows.Forms.TextBox
		Me._txtPctEx_9 = New System.Windows.Forms.TextBox
		Me._txtPctEx_10 = New System.Windows.Forms.TextBox
		Me._txtPctEx_11 = New System.Windows.Forms.TextBox
		Me._txtPctEx_12 = New System.Windows.Forms.TextBox
		Me._txtPctEx_13 = New System.Windows.Forms.TextBox
		Me._txtPctEx_14 = New System.Windows.Forms.TextBox
		Me._txtPctEx_15 = New System.Windows.Forms.TextBox
		Me._txtPctEx_16 = New System.Windows.Forms.TextBox
		Me._txtPctEx_17 = New System.Windows.Forms.TextBox
		Me.cmdMotor = New System.Windows.Forms.Button
		Me.cboOperStrategy = New System.Windows.Forms.ComboBox
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.txtWeeks = New System.Windows.Forms.TextBox
		Me.txtDays = New System.Windows.Forms.TextBox
		Me.txtHours = New System.Windows.Forms.TextBox
		Me.txtDutycycle = New System.Windows.Forms.TextBox
		Me.txtQuantity = New System.Windows.Forms.TextBox
		Me.txtDesignation = New System.Windows.Forms.TextBox
		Me.txtFunction = New System.Windows.Forms.TextBox
		Me.txtLocation = New System.Windows.Forms.TextBox
		Me.Label39 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.lblTotPerProp = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.lblLoad = New System.Windows.Forms.Label
		Me.lblBHPPer = New System.Windows.Forms.Label
		Me.lblkWPer = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblBHPTotal = New System.Windows.Forms.Label
		Me.lblKWTotal = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.lblTotPerExist = New System.Windows.Forms.Label
		Me.lblMeasure = New System.Windows.Forms.Label
		Me.lblSiteName = New System.Windows.Forms.Label
		Me.lblMeasureName = New System.Windows.Forms.Label
		Me.lblSite = New System.Windows.Forms.Label
		Me.lblEquipDescp = New System.Windows.Forms.Label
		Me.lblTotHours = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtPctEx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtPctPro = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.txtPctEx, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPctPro, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'_txtPctPro_1
		'
		Me._txtPctPro_1.AcceptsReturn = True
		Me._txtPctPro_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_1, CType(1, Short))
		Me._txtPctPro_1.Location = New System.Drawing.Point(72, 328)
		Me._txtPctPro_1.MaxLength = 0
		Me._txtPctPro_1.Name = "_txtPctPro_1"
		Me._txtPctPro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_1.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_1.TabIndex = 17
		Me._txtPctPro_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_1, "Percent of time at 20% of full flow")
		'
		'_txtPctPro_2
		'
		Me._txtPctPro_2.AcceptsReturn = True
		Me._txtPctPro_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_2, CType(2, Short))
		Me._txtPctPro_2.Location = New System.Drawing.Point(101, 328)
		Me._txtPctPro_2.MaxLength = 0
		Me._txtPctPro_2.Name = "_txtPctPro_2"
		Me._txtPctPro_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_2.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_2.TabIndex = 19
		Me._txtPctPro_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_2, "Percent of time at 25% of full flow")
		'
		'_txtPctPro_3
		'
		Me._txtPctPro_3.AcceptsReturn = True
		Me._txtPctPro_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_3, CType(3, Short))
		Me._txtPctPro_3.Location = New System.Drawing.Point(130, 328)
		Me._txtPctPro_3.MaxLength = 0
		Me._txtPctPro_3.Name = "_txtPctPro_3"
		Me._txtPctPro_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_3.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_3.TabIndex = 21
		Me._txtPctPro_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_3, "Percent of time at 30% of full flow")
		'
		'_txtPctPro_4
		'
		Me._txtPctPro_4.AcceptsReturn = True
		Me._txtPctPro_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_4, CType(4, Short))
		Me._txtPctPro_4.Location = New System.Drawing.Point(159, 328)
		Me._txtPctPro_4.MaxLength = 0
		Me._txtPctPro_4.Name = "_txtPctPro_4"
		Me._txtPctPro_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_4.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_4.TabIndex = 23
		Me._txtPctPro_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_4, "Percent of time at 35% of full flow")
		'
		'_txtPctPro_5
		'
		Me._txtPctPro_5.AcceptsReturn = True
		Me._txtPctPro_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_5, CType(5, Short))
		Me._txtPctPro_5.Location = New System.Drawing.Point(188, 328)
		Me._txtPctPro_5.MaxLength = 0
		Me._txtPctPro_5.Name = "_txtPctPro_5"
		Me._txtPctPro_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_5.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_5.TabIndex = 25
		Me._txtPctPro_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_5, "Percent of time at 40% of full flow")
		'
		'_txtPctPro_6
		'
		Me._txtPctPro_6.AcceptsReturn = True
		Me._txtPctPro_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_6, CType(6, Short))
		Me._txtPctPro_6.Location = New System.Drawing.Point(217, 328)
		Me._txtPctPro_6.MaxLength = 0
		Me._txtPctPro_6.Name = "_txtPctPro_6"
		Me._txtPctPro_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_6.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_6.TabIndex = 27
		Me._txtPctPro_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_6, "Percent of time at 45% of full flow")
		'
		'_txtPctPro_7
		'
		Me._txtPctPro_7.AcceptsReturn = True
		Me._txtPctPro_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_7, CType(7, Short))
		Me._txtPctPro_7.Location = New System.Drawing.Point(246, 328)
		Me._txtPctPro_7.MaxLength = 0
		Me._txtPctPro_7.Name = "_txtPctPro_7"
		Me._txtPctPro_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_7.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_7.TabIndex = 29
		Me._txtPctPro_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_7, "Percent of time at 50% of full flow")
		'
		'_txtPctPro_8
		'
		Me._txtPctPro_8.AcceptsReturn = True
		Me._txtPctPro_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_8, CType(8, Short))
		Me._txtPctPro_8.Location = New System.Drawing.Point(275, 328)
		Me._txtPctPro_8.MaxLength = 0
		Me._txtPctPro_8.Name = "_txtPctPro_8"
		Me._txtPctPro_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_8.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_8.TabIndex = 31
		Me._txtPctPro_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_8, "Percent of time at 55% of full flow")
		'
		'_txtPctPro_9
		'
		Me._txtPctPro_9.AcceptsReturn = True
		Me._txtPctPro_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_9, CType(9, Short))
		Me._txtPctPro_9.Location = New System.Drawing.Point(304, 328)
		Me._txtPctPro_9.MaxLength = 0
		Me._txtPctPro_9.Name = "_txtPctPro_9"
		Me._txtPctPro_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_9.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_9.TabIndex = 33
		Me._txtPctPro_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_9, "Percent of time at 60% of full flow")
		'
		'_txtPctPro_10
		'
		Me._txtPctPro_10.AcceptsReturn = True
		Me._txtPctPro_10.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_10, CType(10, Short))
		Me._txtPctPro_10.Location = New System.Drawing.Point(333, 328)
		Me._txtPctPro_10.MaxLength = 0
		Me._txtPctPro_10.Name = "_txtPctPro_10"
		Me._txtPctPro_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_10.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_10.TabIndex = 35
		Me._txtPctPro_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_10, "Percent of time at 65% of full flow")
		'
		'_txtPctPro_11
		'
		Me._txtPctPro_11.AcceptsReturn = True
		Me._txtPctPro_11.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_11, CType(11, Short))
		Me._txtPctPro_11.Location = New System.Drawing.Point(362, 328)
		Me._txtPctPro_11.MaxLength = 0
		Me._txtPctPro_11.Name = "_txtPctPro_11"
		Me._txtPctPro_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_11.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_11.TabIndex = 37
		Me._txtPctPro_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_11, "Percent of time at 70% of full flow")
		'
		'_txtPctPro_12
		'
		Me._txtPctPro_12.AcceptsReturn = True
		Me._txtPctPro_12.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_12, CType(12, Short))
		Me._txtPctPro_12.Location = New System.Drawing.Point(391, 328)
		Me._txtPctPro_12.MaxLength = 0
		Me._txtPctPro_12.Name = "_txtPctPro_12"
		Me._txtPctPro_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_12.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_12.TabIndex = 39
		Me._txtPctPro_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_12, "Percent of time at 75% of full flow")
		'
		'_txtPctPro_13
		'
		Me._txtPctPro_13.AcceptsReturn = True
		Me._txtPctPro_13.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_13, CType(13, Short))
		Me._txtPctPro_13.Location = New System.Drawing.Point(420, 328)
		Me._txtPctPro_13.MaxLength = 0
		Me._txtPctPro_13.Name = "_txtPctPro_13"
		Me._txtPctPro_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_13.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_13.TabIndex = 41
		Me._txtPctPro_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_13, "Percent of time at 80% of full flow")
		'
		'_txtPctPro_14
		'
		Me._txtPctPro_14.AcceptsReturn = True
		Me._txtPctPro_14.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_14, CType(14, Short))
		Me._txtPctPro_14.Location = New System.Drawing.Point(449, 328)
		Me._txtPctPro_14.MaxLength = 0
		Me._txtPctPro_14.Name = "_txtPctPro_14"
		Me._txtPctPro_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_14.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_14.TabIndex = 43
		Me._txtPctPro_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_14, "Percent of time at 85% of full flow")
		'
		'_txtPctPro_15
		'
		Me._txtPctPro_15.AcceptsReturn = True
		Me._txtPctPro_15.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_15, CType(15, Short))
		Me._txtPctPro_15.Location = New System.Drawing.Point(478, 328)
		Me._txtPctPro_15.MaxLength = 0
		Me._txtPctPro_15.Name = "_txtPctPro_15"
		Me._txtPctPro_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_15.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_15.TabIndex = 45
		Me._txtPctPro_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_15, "Percent of time at 90% of full flow")
		'
		'_txtPctPro_16
		'
		Me._txtPctPro_16.AcceptsReturn = True
		Me._txtPctPro_16.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_16, CType(16, Short))
		Me._txtPctPro_16.Location = New System.Drawing.Point(507, 328)
		Me._txtPctPro_16.MaxLength = 0
		Me._txtPctPro_16.Name = "_txtPctPro_16"
		Me._txtPctPro_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_16.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_16.TabIndex = 47
		Me._txtPctPro_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_16, "Percent of time at 95% of full flow")
		'
		'_txtPctPro_17
		'
		Me._txtPctPro_17.AcceptsReturn = True
		Me._txtPctPro_17.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctPro_17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctPro_17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctPro_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctPro.SetIndex(Me._txtPctPro_17, CType(17, Short))
		Me._txtPctPro_17.Location = New System.Drawing.Point(536, 328)
		Me._txtPctPro_17.MaxLength = 0
		Me._txtPctPro_17.Name = "_txtPctPro_17"
		Me._txtPctPro_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctPro_17.Size = New System.Drawing.Size(30, 19)
		Me._txtPctPro_17.TabIndex = 49
		Me._txtPctPro_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctPro_17, "Percent of time at 100% of full flow")
		'
		'_txtPctEx_1
		'
		Me._txtPctEx_1.AcceptsReturn = True
		Me._txtPctEx_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_1, CType(1, Short))
		Me._txtPctEx_1.Location = New System.Drawing.Point(72, 312)
		Me._txtPctEx_1.MaxLength = 0
		Me._txtPctEx_1.Name = "_txtPctEx_1"
		Me._txtPctEx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_1.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_1.TabIndex = 16
		Me._txtPctEx_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_1, "Percent of time at 20% of full flow")
		'
		'_txtPctEx_2
		'
		Me._txtPctEx_2.AcceptsReturn = True
		Me._txtPctEx_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_2, CType(2, Short))
		Me._txtPctEx_2.Location = New System.Drawing.Point(101, 312)
		Me._txtPctEx_2.MaxLength = 0
		Me._txtPctEx_2.Name = "_txtPctEx_2"
		Me._txtPctEx_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_2.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_2.TabIndex = 18
		Me._txtPctEx_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_2, "Percent of time at 25% of full flow")
		'
		'_txtPctEx_3
		'
		Me._txtPctEx_3.AcceptsReturn = True
		Me._txtPctEx_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_3, CType(3, Short))
		Me._txtPctEx_3.Location = New System.Drawing.Point(130, 312)
		Me._txtPctEx_3.MaxLength = 0
		Me._txtPctEx_3.Name = "_txtPctEx_3"
		Me._txtPctEx_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_3.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_3.TabIndex = 20
		Me._txtPctEx_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_3, "Percent of time at 30% of full flow")
		'
		'_txtPctEx_4
		'
		Me._txtPctEx_4.AcceptsReturn = True
		Me._txtPctEx_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_4, CType(4, Short))
		Me._txtPctEx_4.Location = New System.Drawing.Point(159, 312)
		Me._txtPctEx_4.MaxLength = 0
		Me._txtPctEx_4.Name = "_txtPctEx_4"
		Me._txtPctEx_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_4.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_4.TabIndex = 22
		Me._txtPctEx_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_4, "Percent of time at 35% of full flow")
		'
		'_txtPctEx_5
		'
		Me._txtPctEx_5.AcceptsReturn = True
		Me._txtPctEx_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_5, CType(5, Short))
		Me._txtPctEx_5.Location = New System.Drawing.Point(188, 312)
		Me._txtPctEx_5.MaxLength = 0
		Me._txtPctEx_5.Name = "_txtPctEx_5"
		Me._txtPctEx_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_5.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_5.TabIndex = 24
		Me._txtPctEx_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_5, "Percent of time at 40% of full flow")
		'
		'_txtPctEx_6
		'
		Me._txtPctEx_6.AcceptsReturn = True
		Me._txtPctEx_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_6, CType(6, Short))
		Me._txtPctEx_6.Location = New System.Drawing.Point(217, 312)
		Me._txtPctEx_6.MaxLength = 0
		Me._txtPctEx_6.Name = "_txtPctEx_6"
		Me._txtPctEx_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_6.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_6.TabIndex = 26
		Me._txtPctEx_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_6, "Percent of time at 45% of full flow")
		'
		'_txtPctEx_7
		'
		Me._txtPctEx_7.AcceptsReturn = True
		Me._txtPctEx_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_7, CType(7, Short))
		Me._txtPctEx_7.Location = New System.Drawing.Point(246, 312)
		Me._txtPctEx_7.MaxLength = 0
		Me._txtPctEx_7.Name = "_txtPctEx_7"
		Me._txtPctEx_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_7.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_7.TabIndex = 28
		Me._txtPctEx_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_7, "Percent of time at 50% of full flow")
		'
		'_txtPctEx_8
		'
		Me._txtPctEx_8.AcceptsReturn = True
		Me._txtPctEx_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_8, CType(8, Short))
		Me._txtPctEx_8.Location = New System.Drawing.Point(275, 312)
		Me._txtPctEx_8.MaxLength = 0
		Me._txtPctEx_8.Name = "_txtPctEx_8"
		Me._txtPctEx_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_8.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_8.TabIndex = 30
		Me._txtPctEx_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_8, "Percent of time at 55% of full flow")
		'
		'_txtPctEx_9
		'
		Me._txtPctEx_9.AcceptsReturn = True
		Me._txtPctEx_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_9, CType(9, Short))
		Me._txtPctEx_9.Location = New System.Drawing.Point(304, 312)
		Me._txtPctEx_9.MaxLength = 0
		Me._txtPctEx_9.Name = "_txtPctEx_9"
		Me._txtPctEx_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_9.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_9.TabIndex = 32
		Me._txtPctEx_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_9, "Percent of time at 60% of full flow")
		'
		'_txtPctEx_10
		'
		Me._txtPctEx_10.AcceptsReturn = True
		Me._txtPctEx_10.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_10, CType(10, Short))
		Me._txtPctEx_10.Location = New System.Drawing.Point(333, 312)
		Me._txtPctEx_10.MaxLength = 0
		Me._txtPctEx_10.Name = "_txtPctEx_10"
		Me._txtPctEx_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_10.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_10.TabIndex = 34
		Me._txtPctEx_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_10, "Percent of time at 65% of full flow")
		'
		'_txtPctEx_11
		'
		Me._txtPctEx_11.AcceptsReturn = True
		Me._txtPctEx_11.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_11, CType(11, Short))
		Me._txtPctEx_11.Location = New System.Drawing.Point(362, 312)
		Me._txtPctEx_11.MaxLength = 0
		Me._txtPctEx_11.Name = "_txtPctEx_11"
		Me._txtPctEx_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_11.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_11.TabIndex = 36
		Me._txtPctEx_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_11, "Percent of time at 70% of full flow")
		'
		'_txtPctEx_12
		'
		Me._txtPctEx_12.AcceptsReturn = True
		Me._txtPctEx_12.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_12, CType(12, Short))
		Me._txtPctEx_12.Location = New System.Drawing.Point(391, 312)
		Me._txtPctEx_12.MaxLength = 0
		Me._txtPctEx_12.Name = "_txtPctEx_12"
		Me._txtPctEx_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_12.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_12.TabIndex = 38
		Me._txtPctEx_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_12, "Percent of time at 75% of full flow")
		'
		'_txtPctEx_13
		'
		Me._txtPctEx_13.AcceptsReturn = True
		Me._txtPctEx_13.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_13, CType(13, Short))
		Me._txtPctEx_13.Location = New System.Drawing.Point(420, 312)
		Me._txtPctEx_13.MaxLength = 0
		Me._txtPctEx_13.Name = "_txtPctEx_13"
		Me._txtPctEx_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_13.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_13.TabIndex = 40
		Me._txtPctEx_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_13, "Percent of time at 80% of full flow")
		'
		'_txtPctEx_14
		'
		Me._txtPctEx_14.AcceptsReturn = True
		Me._txtPctEx_14.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_14, CType(14, Short))
		Me._txtPctEx_14.Location = New System.Drawing.Point(449, 312)
		Me._txtPctEx_14.MaxLength = 0
		Me._txtPctEx_14.Name = "_txtPctEx_14"
		Me._txtPctEx_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_14.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_14.TabIndex = 42
		Me._txtPctEx_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_14, "Percent of time at 85% of full flow")
		'
		'_txtPctEx_15
		'
		Me._txtPctEx_15.AcceptsReturn = True
		Me._txtPctEx_15.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_15, CType(15, Short))
		Me._txtPctEx_15.Location = New System.Drawing.Point(478, 312)
		Me._txtPctEx_15.MaxLength = 0
		Me._txtPctEx_15.Name = "_txtPctEx_15"
		Me._txtPctEx_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_15.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_15.TabIndex = 44
		Me._txtPctEx_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_15, "Percent of time at 90% of full flow")
		'
		'_txtPctEx_16
		'
		Me._txtPctEx_16.AcceptsReturn = True
		Me._txtPctEx_16.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_16, CType(16, Short))
		Me._txtPctEx_16.Location = New System.Drawing.Point(507, 312)
		Me._txtPctEx_16.MaxLength = 0
		Me._txtPctEx_16.Name = "_txtPctEx_16"
		Me._txtPctEx_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_16.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_16.TabIndex = 46
		Me._txtPctEx_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_16, "Percent of time at 95% of full flow")
		'
		'_txtPctEx_17
		'
		Me._txtPctEx_17.AcceptsReturn = True
		Me._txtPctEx_17.BackColor = System.Drawing.SystemColors.Window
		Me._txtPctEx_17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPctEx_17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPctEx_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPctEx.SetIndex(Me._txtPctEx_17, CType(17, Short))
		Me._txtPctEx_17.Location = New System.Drawing.Point(536, 312)
		Me._txtPctEx_17.MaxLength = 0
		Me._txtPctEx_17.Name = "_txtPctEx_17"
		Me._txtPctEx_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPctEx_17.Size = New System.Drawing.Size(30, 19)
		Me._txtPctEx_17.TabIndex = 48
		Me._txtPctEx_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me._txtPctEx_17, "Percent of time at 100% of full flow")
		'
		'cmdMotor
		'
		Me.cmdMotor.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMotor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMotor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMotor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMotor.Location = New System.Drawing.Point(488, 152)
		Me.cmdMotor.Name = "cmdMotor"
		Me.cmdMotor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMotor.Size = New System.Drawing.Size(129, 17)
		Me.cmdMotor.TabIndex = 3
		Me.cmdMotor.Text = "Edit Motor Details"
		Me.cmdMotor.UseVisualStyleBackColor = False
		'
		'cboOperStrategy
		'
		Me.cboOperStrategy.BackColor = System.Drawing.SystemColors.Window
		Me.cboOperStrategy.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboOperStrategy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboOperStrategy.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboOperStrategy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOperStrategy.Location = New System.Drawing.Point(416, 248)
		Me.cboOperStrategy.Name = "cboOperStrategy"
		Me.cboOperStrategy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboOperStrategy.Size = New System.Drawing.Size(201, 22)
		Me.cboOperStrategy.TabIndex = 9
		'
		'fraHeader
		'
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 70
		Me.fraHeader.TabStop = False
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
		Me.lblProjName.TabIndex = 75
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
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
		Me.lblProjSponsor.TabIndex = 74
		Me.lblProjSponsor.Text = "**"
		Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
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
		Me.lblSubmitLevel.TabIndex = 73
		Me.lblSubmitLevel.Text = "**"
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
		Me.lblFormTitle.TabIndex = 72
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
		Me.lblSheetID.TabIndex = 71
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'txtWeeks
		'
		Me.txtWeeks.AcceptsReturn = True
		Me.txtWeeks.BackColor = System.Drawing.SystemColors.Window
		Me.txtWeeks.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWeeks.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWeeks.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWeeks.Location = New System.Drawing.Point(96, 248)
		Me.txtWeeks.MaxLength = 0
		Me.txtWeeks.Name = "txtWeeks"
		Me.txtWeeks.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWeeks.Size = New System.Drawing.Size(65, 19)
		Me.txtWeeks.TabIndex = 8
		Me.txtWeeks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtDays
		'
		Me.txtDays.AcceptsReturn = True
		Me.txtDays.BackColor = System.Drawing.SystemColors.Window
		Me.txtDays.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDays.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDays.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDays.Location = New System.Drawing.Point(416, 224)
		Me.txtDays.MaxLength = 0
		Me.txtDays.Name = "txtDays"
		Me.txtDays.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDays.Size = New System.Drawing.Size(65, 19)
		Me.txtDays.TabIndex = 7
		Me.txtDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtHours
		'
		Me.txtHours.AcceptsReturn = True
		Me.txtHours.BackColor = System.Drawing.SystemColors.Window
		Me.txtHours.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHours.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHours.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHours.Location = New System.Drawing.Point(256, 224)
		Me.txtHours.MaxLength = 0
		Me.txtHours.Name = "txtHours"
		Me.txtHours.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHours.Size = New System.Drawing.Size(65, 19)
		Me.txtHours.TabIndex = 6
		Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtDutycycle
		'
		Me.txtDutycycle.AcceptsReturn = True
		Me.txtDutycycle.BackColor = System.Drawing.SystemColors.Window
		Me.txtDutycycle.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDutycycle.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDutycycle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDutycycle.Location = New System.Drawing.Point(96, 224)
		Me.txtDutycycle.MaxLength = 0
		Me.txtDutycycle.Name = "txtDutycycle"
		Me.txtDutycycle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDutycycle.Size = New System.Drawing.Size(65, 19)
		Me.txtDutycycle.TabIndex = 5
		Me.txtDutycycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtQuantity
		'
		Me.txtQuantity.AcceptsReturn = True
		Me.txtQuantity.BackColor = System.Drawing.SystemColors.Window
		Me.txtQuantity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtQuantity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtQuantity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtQuantity.Location = New System.Drawing.Point(96, 176)
		Me.txtQuantity.MaxLength = 0
		Me.txtQuantity.Name = "txtQuantity"
		Me.txtQuantity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtQuantity.Size = New System.Drawing.Size(64, 20)
		Me.txtQuantity.TabIndex = 4
		'
		'txtDesignation
		'
		Me.txtDesignation.AcceptsReturn = True
		Me.txtDesignation.BackColor = System.Drawing.SystemColors.Window
		Me.txtDesignation.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDesignation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDesignation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDesignation.Location = New System.Drawing.Point(504, 104)
		Me.txtDesignation.MaxLength = 48
		Me.txtDesignation.Name = "txtDesignation"
		Me.txtDesignation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDesignation.Size = New System.Drawing.Size(113, 19)
		Me.txtDesignation.TabIndex = 2
		'
		'txtFunction
		'
		Me.txtFunction.AcceptsReturn = True
		Me.txtFunction.BackColor = System.Drawing.SystemColors.Window
		Me.txtFunction.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFunction.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFunction.Location = New System.Drawing.Point(296, 104)
		Me.txtFunction.MaxLength = 48
		Me.txtFunction.Name = "txtFunction"
		Me.txtFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFunction.Size = New System.Drawing.Size(113, 19)
		Me.txtFunction.TabIndex = 1
		'
		'txtLocation
		'
		Me.txtLocation.AcceptsReturn = True
		Me.txtLocation.BackColor = System.Drawing.SystemColors.Window
		Me.txtLocation.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLocation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLocation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLocation.Location = New System.Drawing.Point(96, 104)
		Me.txtLocation.MaxLength = 48
		Me.txtLocation.Name = "txtLocation"
		Me.txtLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLocation.Size = New System.Drawing.Size(113, 19)
		Me.txtLocation.TabIndex = 0
		'
		'Label39
		'
		Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(8, 272)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(249, 17)
		Me.Label39.TabIndex = 111
		Me.Label39.Text = "Percent of Time at Part Speed"
		'
		'Label38
		'
		Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(8, 296)
		Me.Label38.Name = "Label38"
		Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label38.Size = New System.Drawing.Size(57, 17)
		Me.Label38.TabIndex = 110
		Me.Label38.Text = "Speed"
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(8, 200)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(249, 17)
		Me.Label25.TabIndex = 109
		Me.Label25.Text = "Operating Parameters"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(8, 128)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(249, 17)
		Me.Label20.TabIndex = 108
		Me.Label20.Text = "Calculated Motor Parameters"
		'
		'lblTotPerProp
		'
		Me.lblTotPerProp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblTotPerProp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTotPerProp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotPerProp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotPerProp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotPerProp.Location = New System.Drawing.Point(568, 328)
		Me.lblTotPerProp.Name = "lblTotPerProp"
		Me.lblTotPerProp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotPerProp.Size = New System.Drawing.Size(49, 17)
		Me.lblTotPerProp.TabIndex = 51
		Me.lblTotPerProp.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(576, 296)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(30, 14)
		Me.Label7.TabIndex = 107
		Me.Label7.Text = "Total"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(8, 152)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(81, 17)
		Me.Label19.TabIndex = 106
		Me.Label19.Text = "Load/Motor"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(168, 152)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(81, 17)
		Me.Label16.TabIndex = 105
		Me.Label16.Text = "BHP/Motor"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(328, 152)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(81, 17)
		Me.Label14.TabIndex = 104
		Me.Label14.Text = "kW/Motor"
		'
		'lblLoad
		'
		Me.lblLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblLoad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblLoad.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLoad.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLoad.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLoad.Location = New System.Drawing.Point(96, 152)
		Me.lblLoad.Name = "lblLoad"
		Me.lblLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLoad.Size = New System.Drawing.Size(65, 17)
		Me.lblLoad.TabIndex = 10
		Me.lblLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblBHPPer
		'
		Me.lblBHPPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblBHPPer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblBHPPer.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBHPPer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBHPPer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBHPPer.Location = New System.Drawing.Point(256, 152)
		Me.lblBHPPer.Name = "lblBHPPer"
		Me.lblBHPPer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBHPPer.Size = New System.Drawing.Size(65, 17)
		Me.lblBHPPer.TabIndex = 11
		Me.lblBHPPer.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblkWPer
		'
		Me.lblkWPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblkWPer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblkWPer.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblkWPer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblkWPer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblkWPer.Location = New System.Drawing.Point(416, 152)
		Me.lblkWPer.Name = "lblkWPer"
		Me.lblkWPer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblkWPer.Size = New System.Drawing.Size(65, 17)
		Me.lblkWPer.TabIndex = 12
		Me.lblkWPer.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(8, 176)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(81, 17)
		Me.Label13.TabIndex = 103
		Me.Label13.Text = "Quantity"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(168, 176)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.TabIndex = 102
		Me.Label2.Text = "BHP Total"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(328, 176)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(81, 17)
		Me.Label1.TabIndex = 101
		Me.Label1.Text = "kW Total"
		'
		'lblBHPTotal
		'
		Me.lblBHPTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblBHPTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblBHPTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBHPTotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBHPTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBHPTotal.Location = New System.Drawing.Point(256, 176)
		Me.lblBHPTotal.Name = "lblBHPTotal"
		Me.lblBHPTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBHPTotal.Size = New System.Drawing.Size(65, 17)
		Me.lblBHPTotal.TabIndex = 13
		Me.lblBHPTotal.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblKWTotal
		'
		Me.lblKWTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblKWTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblKWTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKWTotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblKWTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblKWTotal.Location = New System.Drawing.Point(416, 176)
		Me.lblKWTotal.Name = "lblKWTotal"
		Me.lblKWTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKWTotal.Size = New System.Drawing.Size(65, 17)
		Me.lblKWTotal.TabIndex = 14
		Me.lblKWTotal.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(328, 248)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(81, 17)
		Me.Label15.TabIndex = 100
		Me.Label15.Text = "Op Strategy"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(8, 328)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(57, 17)
		Me.Label18.TabIndex = 99
		Me.Label18.Text = "Proposed"
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(8, 312)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(57, 17)
		Me.Label17.TabIndex = 98
		Me.Label17.Text = "Existing"
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(538, 296)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(35, 14)
		Me.Label37.TabIndex = 97
		Me.Label37.Text = "100%"
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(512, 296)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(29, 14)
		Me.Label36.TabIndex = 96
		Me.Label36.Text = "95%"
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(483, 296)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(29, 14)
		Me.Label35.TabIndex = 95
		Me.Label35.Text = "90%"
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(454, 296)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(29, 14)
		Me.Label34.TabIndex = 94
		Me.Label34.Text = "85%"
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(425, 296)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(29, 14)
		Me.Label33.TabIndex = 93
		Me.Label33.Text = "80%"
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(396, 296)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(29, 14)
		Me.Label32.TabIndex = 92
		Me.Label32.Text = "75%"
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(367, 296)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(29, 14)
		Me.Label31.TabIndex = 91
		Me.Label31.Text = "70%"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(338, 296)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(29, 14)
		Me.Label12.TabIndex = 90
		Me.Label12.Text = "65%"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(309, 296)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(29, 14)
		Me.Label11.TabIndex = 89
		Me.Label11.Text = "60%"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(280, 296)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(29, 14)
		Me.Label10.TabIndex = 88
		Me.Label10.Text = "55%"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(251, 296)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(29, 14)
		Me.Label9.TabIndex = 87
		Me.Label9.Text = "50%"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(222, 296)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(29, 14)
		Me.Label8.TabIndex = 86
		Me.Label8.Text = "45%"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(193, 296)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(29, 14)
		Me.Label3.TabIndex = 85
		Me.Label3.Text = "40%"
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(164, 296)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(29, 14)
		Me.Label24.TabIndex = 84
		Me.Label24.Text = "35%"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(135, 296)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(29, 14)
		Me.Label23.TabIndex = 83
		Me.Label23.Text = "30%"
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(106, 296)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(29, 14)
		Me.Label22.TabIndex = 82
		Me.Label22.Text = "25%"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(77, 296)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(29, 14)
		Me.Label21.TabIndex = 81
		Me.Label21.Text = "20%"
		'
		'lblTotPerExist
		'
		Me.lblTotPerExist.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblTotPerExist.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTotPerExist.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotPerExist.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotPerExist.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotPerExist.Location = New System.Drawing.Point(568, 312)
		Me.lblTotPerExist.Name = "lblTotPerExist"
		Me.lblTotPerExist.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotPerExist.Size = New System.Drawing.Size(49, 17)
		Me.lblTotPerExist.TabIndex = 50
		Me.lblTotPerExist.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
		Me.lblMeasure.TabIndex = 80
		Me.lblMeasure.Text = "Measure Name"
		'
		'lblSiteName
		'
		Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSiteName.Location = New System.Drawing.Point(128, 48)
		Me.lblSiteName.Name = "lblSiteName"
		Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSiteName.Size = New System.Drawing.Size(169, 17)
		Me.lblSiteName.TabIndex = 79
		'
		'lblMeasureName
		'
		Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMeasureName.Location = New System.Drawing.Point(448, 48)
		Me.lblMeasureName.Name = "lblMeasureName"
		Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
		Me.lblMeasureName.TabIndex = 78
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
		Me.lblSite.TabIndex = 77
		Me.lblSite.Text = "Site Name"
		'
		'lblEquipDescp
		'
		Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEquipDescp.Location = New System.Drawing.Point(80, 72)
		Me.lblEquipDescp.Name = "lblEquipDescp"
		Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
		Me.lblEquipDescp.TabIndex = 76
		Me.lblEquipDescp.Text = "Equipment  Description for Savings Estimate"
		Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblTotHours
		'
		Me.lblTotHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblTotHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTotHours.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotHours.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotHours.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotHours.Location = New System.Drawing.Point(256, 248)
		Me.lblTotHours.Name = "lblTotHours"
		Me.lblTotHours.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotHours.Size = New System.Drawing.Size(65, 17)
		Me.lblTotHours.TabIndex = 15
		Me.lblTotHours.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.Color.Black
		Me.Label30.Location = New System.Drawing.Point(168, 248)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(83, 14)
		Me.Label30.TabIndex = 66
		Me.Label30.Text = "Total hrs/year"
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.Color.Black
		Me.Label29.Location = New System.Drawing.Point(8, 248)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(72, 14)
		Me.Label29.TabIndex = 65
		Me.Label29.Text = "Weeks/year"
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.Color.Black
		Me.Label28.Location = New System.Drawing.Point(328, 224)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(70, 14)
		Me.Label28.TabIndex = 64
		Me.Label28.Text = "Days/week "
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.Color.Black
		Me.Label27.Location = New System.Drawing.Point(168, 224)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(62, 14)
		Me.Label27.TabIndex = 63
		Me.Label27.Text = "Hours/day"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.Color.Black
		Me.Label26.Location = New System.Drawing.Point(8, 224)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(82, 14)
		Me.Label26.TabIndex = 62
		Me.Label26.Text = "Duty cycle (%)"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(416, 104)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(81, 17)
		Me.Label6.TabIndex = 61
		Me.Label6.Text = "Designation"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Black
		Me.Label5.Location = New System.Drawing.Point(216, 104)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(73, 17)
		Me.Label5.TabIndex = 60
		Me.Label5.Text = "Function"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.Black
		Me.Label4.Location = New System.Drawing.Point(8, 104)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(81, 17)
		Me.Label4.TabIndex = 59
		Me.Label4.Text = "Location"
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleLeftTop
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
		Me.SpcNavBar1.TabIndex = 112
		'
		'frmCMPVSD1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 420)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me._txtPctPro_1)
		Me.Controls.Add(Me._txtPctPro_2)
		Me.Controls.Add(Me._txtPctPro_3)
		Me.Controls.Add(Me._txtPctPro_4)
		Me.Controls.Add(Me._txtPctPro_5)
		Me.Controls.Add(Me._txtPctPro_6)
		Me.Controls.Add(Me._txtPctPro_7)
		Me.Controls.Add(Me._txtPctPro_8)
		Me.Controls.Add(Me._txtPctPro_9)
		Me.Controls.Add(Me._txtPctPro_10)
		Me.Controls.Add(Me._txtPctPro_11)
		Me.Controls.Add(Me._txtPctPro_12)
		Me.Controls.Add(Me._txtPctPro_13)
		Me.Controls.Add(Me._txtPctPro_14)
		Me.Controls.Add(Me._txtPctPro_15)
		Me.Controls.Add(Me._txtPctPro_16)
		Me.Controls.Add(Me._txtPctPro_17)
		Me.Controls.Add(Me.cmdMotor)
		Me.Controls.Add(Me.cboOperStrategy)
		Me.Controls.Add(Me._txtPctEx_1)
		Me.Controls.Add(Me._txtPctEx_2)
		Me.Controls.Add(Me._txtPctEx_3)
		Me.Controls.Add(Me._txtPctEx_4)
		Me.Controls.Add(Me._txtPctEx_5)
		Me.Controls.Add(Me._txtPctEx_6)
		Me.Controls.Add(Me._txtPctEx_7)
		Me.Controls.Add(Me._txtPctEx_8)
		Me.Controls.Add(Me._txtPctEx_9)
		Me.Controls.Add(Me._txtPctEx_10)
		Me.Controls.Add(Me._txtPctEx_11)
		Me.Controls.Add(Me._txtPctEx_12)
		Me.Controls.Add(Me._txtPctEx_13)
		Me.Controls.Add(Me._txtPctEx_14)
		Me.Controls.Add(Me._txtPctEx_15)
		Me.Controls.Add(Me._txtPctEx_16)
		Me.Controls.Add(Me._txtPctEx_17)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.txtWeeks)
		Me.Controls.Add(Me.txtDays)
		Me.Controls.Add(Me.txtHours)
		Me.Controls.Add(Me.txtDutycycle)
		Me.Controls.Add(Me.txtQuantity)
		Me.Controls.Add(Me.txtDesignation)
		Me.Controls.Add(Me.txtFunction)
		Me.Controls.Add(Me.txtLocation)
		Me.Controls.Add(Me.Label39)
		Me.Controls.Add(Me.Label38)
		Me.Controls.Add(Me.Label25)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.lblTotPerProp)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label19)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.lblLoad)
		Me.Controls.Add(Me.lblBHPPer)
		Me.Controls.Add(Me.lblkWPer)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblBHPTotal)
		Me.Controls.Add(Me.lblKWTotal)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.Label37)
		Me.Controls.Add(Me.Label36)
		Me.Controls.Add(Me.Label35)
		Me.Controls.Add(Me.Label34)
		Me.Controls.Add(Me.Label33)
		Me.Controls.Add(Me.Label32)
		Me.Controls.Add(Me.Label31)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label24)
		Me.Controls.Add(Me.Label23)
		Me.Controls.Add(Me.Label22)
		Me.Controls.Add(Me.Label21)
		Me.Controls.Add(Me.lblTotPerExist)
		Me.Controls.Add(Me.lblMeasure)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.lblSite)
		Me.Controls.Add(Me.lblEquipDescp)
		Me.Controls.Add(Me.lblTotHours)
		Me.Controls.Add(Me.Label30)
		Me.Controls.Add(Me.Label29)
		Me.Controls.Add(Me.Label28)
		Me.Controls.Add(Me.Label27)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmCMPVSD1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "CMPVSD - 1"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.txtPctEx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPctPro, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
