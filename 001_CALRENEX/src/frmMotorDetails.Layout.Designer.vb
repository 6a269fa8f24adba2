Partial Friend Class frmMotorDetails
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.txtFLEffcy = New System.Windows.Forms.TextBox
        Me.txtPwFactor = New System.Windows.Forms.TextBox
        Me.txtFlamps = New System.Windows.Forms.TextBox
        Me.cboVolts = New System.Windows.Forms.ComboBox
        Me.cboHPsize = New System.Windows.Forms.ComboBox
        Me.fraMeasurement = New System.Windows.Forms.Panel
        Me.cboNormalLoad = New System.Windows.Forms.ComboBox
        Me.txtkW = New System.Windows.Forms.TextBox
        Me.txtPFactor = New System.Windows.Forms.TextBox
        Me.txtPhaseab = New System.Windows.Forms.TextBox
        Me.txtPhasebc = New System.Windows.Forms.TextBox
        Me.txtPhaseca = New System.Windows.Forms.TextBox
        Me.txtPhasea = New System.Windows.Forms.TextBox
        Me.txtPhaseb = New System.Windows.Forms.TextBox
        Me.txtPhasec = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFrame = New System.Windows.Forms.TextBox
        Me.cboEnclosure = New System.Windows.Forms.ComboBox
        Me.cboNemaClass = New System.Windows.Forms.ComboBox
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.cboLeterCode = New System.Windows.Forms.ComboBox
        Me.txtSerFactor = New System.Windows.Forms.TextBox
        Me.txtFLRPM = New System.Windows.Forms.TextBox
        Me.cboRewound = New System.Windows.Forms.ComboBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblkWtag = New System.Windows.Forms.Label
        Me.lblLoad = New System.Windows.Forms.Label
        Me.lblBHP = New System.Windows.Forms.Label
        Me.lblkW = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtFLEffNA = New System.Windows.Forms.TextBox
        Me.txtRewound = New System.Windows.Forms.TextBox
        Me.txtHPSize = New System.Windows.Forms.TextBox
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.txtBHP = New System.Windows.Forms.TextBox
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraMeasurement.SuspendLayout()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.AcceptsReturn = True
        Me.txtDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDate.Location = New System.Drawing.Point(104, 32)
        Me.txtDate.MaxLength = 10
        Me.txtDate.Name = "txtDate"
        Me.txtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDate.Size = New System.Drawing.Size(59, 20)
        Me.txtDate.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDate, "Enter Date as format MM/DD/YY.")
        '
        'txtTime
        '
        Me.txtTime.AcceptsReturn = True
        Me.txtTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTime.Location = New System.Drawing.Point(104, 56)
        Me.txtTime.MaxLength = 10
        Me.txtTime.Name = "txtTime"
        Me.txtTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTime.Size = New System.Drawing.Size(59, 20)
        Me.txtTime.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtTime, "Enter time as format HH:MM")
        '
        'txtFLEffcy
        '
        Me.txtFLEffcy.AcceptsReturn = True
        Me.txtFLEffcy.BackColor = System.Drawing.SystemColors.Window
        Me.txtFLEffcy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFLEffcy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFLEffcy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFLEffcy.Location = New System.Drawing.Point(359, 144)
        Me.txtFLEffcy.MaxLength = 0
        Me.txtFLEffcy.Name = "txtFLEffcy"
        Me.txtFLEffcy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFLEffcy.Size = New System.Drawing.Size(66, 20)
        Me.txtFLEffcy.TabIndex = 10
        Me.txtFLEffcy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFLEffcy, "Entry in this field is valid when ""n/a"" is selected from the efficiency letter cod" & _
                "e menu.")
        '
        'txtPwFactor
        '
        Me.txtPwFactor.AcceptsReturn = True
        Me.txtPwFactor.BackColor = System.Drawing.SystemColors.Window
        Me.txtPwFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPwFactor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPwFactor.Location = New System.Drawing.Point(136, 144)
        Me.txtPwFactor.MaxLength = 0
        Me.txtPwFactor.Name = "txtPwFactor"
        Me.txtPwFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPwFactor.Size = New System.Drawing.Size(97, 20)
        Me.txtPwFactor.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtPwFactor, "Enter nameplate power factor number in the field.  Use percent, not the decimal v" & _
                "alue, e.g. 86.7 not 0.867.")
        '
        'txtFlamps
        '
        Me.txtFlamps.AcceptsReturn = True
        Me.txtFlamps.BackColor = System.Drawing.SystemColors.Window
        Me.txtFlamps.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFlamps.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlamps.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFlamps.Location = New System.Drawing.Point(536, 120)
        Me.txtFlamps.MaxLength = 0
        Me.txtFlamps.Name = "txtFlamps"
        Me.txtFlamps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFlamps.Size = New System.Drawing.Size(81, 20)
        Me.txtFlamps.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtFlamps, "current that corresponds to the nominal, line to line voltage.")
        '
        'cboVolts
        '
        Me.cboVolts.BackColor = System.Drawing.SystemColors.Window
        Me.cboVolts.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVolts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVolts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVolts.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVolts.Items.AddRange(New Object() {"208", "230", "460"})
        Me.cboVolts.Location = New System.Drawing.Point(359, 120)
        Me.cboVolts.Name = "cboVolts"
        Me.cboVolts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVolts.Size = New System.Drawing.Size(66, 22)
        Me.cboVolts.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cboVolts, "This field shows the selected voltage .  This is the value used in calculations.")
        '
        'cboHPsize
        '
        Me.cboHPsize.BackColor = System.Drawing.SystemColors.Window
        Me.cboHPsize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHPsize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHPsize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHPsize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHPsize.Items.AddRange(New Object() {"1", "1.5", "2", "3", "5", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200", "250", "300", "350", "400", "450", "500"})
        Me.cboHPsize.Location = New System.Drawing.Point(359, 96)
        Me.cboHPsize.Name = "cboHPsize"
        Me.cboHPsize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHPsize.Size = New System.Drawing.Size(66, 22)
        Me.cboHPsize.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cboHPsize, "This field shows the selected horsepower motor rating.  This is the value used in" & _
                " calculations.")
        '
        'fraMeasurement
        '
        Me.fraMeasurement.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fraMeasurement.Controls.Add(Me.txtDate)
        Me.fraMeasurement.Controls.Add(Me.txtTime)
        Me.fraMeasurement.Controls.Add(Me.cboNormalLoad)
        Me.fraMeasurement.Controls.Add(Me.txtkW)
        Me.fraMeasurement.Controls.Add(Me.txtPFactor)
        Me.fraMeasurement.Controls.Add(Me.txtPhaseab)
        Me.fraMeasurement.Controls.Add(Me.txtPhasebc)
        Me.fraMeasurement.Controls.Add(Me.txtPhaseca)
        Me.fraMeasurement.Controls.Add(Me.txtPhasea)
        Me.fraMeasurement.Controls.Add(Me.txtPhaseb)
        Me.fraMeasurement.Controls.Add(Me.txtPhasec)
        Me.fraMeasurement.Controls.Add(Me.Label33)
        Me.fraMeasurement.Controls.Add(Me.Label35)
        Me.fraMeasurement.Controls.Add(Me.Label36)
        Me.fraMeasurement.Controls.Add(Me.Label37)
        Me.fraMeasurement.Controls.Add(Me.Label38)
        Me.fraMeasurement.Controls.Add(Me.Label39)
        Me.fraMeasurement.Controls.Add(Me.Label40)
        Me.fraMeasurement.Controls.Add(Me.Label41)
        Me.fraMeasurement.Controls.Add(Me.Label42)
        Me.fraMeasurement.Controls.Add(Me.Label43)
        Me.fraMeasurement.Controls.Add(Me.Label44)
        Me.fraMeasurement.Controls.Add(Me.Label46)
        Me.fraMeasurement.Controls.Add(Me.Label47)
        Me.fraMeasurement.Controls.Add(Me.Label31)
        Me.fraMeasurement.Controls.Add(Me.Label1)
        Me.fraMeasurement.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.fraMeasurement, True)
        Me.fraMeasurement.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMeasurement.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMeasurement.Location = New System.Drawing.Point(0, 192)
        Me.fraMeasurement.Name = "fraMeasurement"
        Me.fraMeasurement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMeasurement.Size = New System.Drawing.Size(625, 129)
        Me.fraMeasurement.TabIndex = 15
        Me.fraMeasurement.Visible = False
        '
        'cboNormalLoad
        '
        Me.cboNormalLoad.BackColor = System.Drawing.SystemColors.Window
        Me.cboNormalLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNormalLoad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNormalLoad.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNormalLoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNormalLoad.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboNormalLoad.Location = New System.Drawing.Point(104, 80)
        Me.cboNormalLoad.Name = "cboNormalLoad"
        Me.cboNormalLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNormalLoad.Size = New System.Drawing.Size(59, 22)
        Me.cboNormalLoad.TabIndex = 2
        '
        'txtkW
        '
        Me.txtkW.AcceptsReturn = True
        Me.txtkW.BackColor = System.Drawing.SystemColors.Window
        Me.txtkW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtkW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtkW.Location = New System.Drawing.Point(280, 56)
        Me.txtkW.MaxLength = 0
        Me.txtkW.Name = "txtkW"
        Me.txtkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtkW.Size = New System.Drawing.Size(59, 20)
        Me.txtkW.TabIndex = 3
        '
        'txtPFactor
        '
        Me.txtPFactor.AcceptsReturn = True
        Me.txtPFactor.BackColor = System.Drawing.SystemColors.Window
        Me.txtPFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPFactor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPFactor.Location = New System.Drawing.Point(280, 80)
        Me.txtPFactor.MaxLength = 0
        Me.txtPFactor.Name = "txtPFactor"
        Me.txtPFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPFactor.Size = New System.Drawing.Size(59, 20)
        Me.txtPFactor.TabIndex = 4
        '
        'txtPhaseab
        '
        Me.txtPhaseab.AcceptsReturn = True
        Me.txtPhaseab.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhaseab.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhaseab.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhaseab.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhaseab.Location = New System.Drawing.Point(420, 56)
        Me.txtPhaseab.MaxLength = 0
        Me.txtPhaseab.Name = "txtPhaseab"
        Me.txtPhaseab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhaseab.Size = New System.Drawing.Size(59, 20)
        Me.txtPhaseab.TabIndex = 5
        '
        'txtPhasebc
        '
        Me.txtPhasebc.AcceptsReturn = True
        Me.txtPhasebc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhasebc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhasebc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhasebc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhasebc.Location = New System.Drawing.Point(420, 80)
        Me.txtPhasebc.MaxLength = 0
        Me.txtPhasebc.Name = "txtPhasebc"
        Me.txtPhasebc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhasebc.Size = New System.Drawing.Size(59, 20)
        Me.txtPhasebc.TabIndex = 6
        '
        'txtPhaseca
        '
        Me.txtPhaseca.AcceptsReturn = True
        Me.txtPhaseca.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhaseca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhaseca.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhaseca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhaseca.Location = New System.Drawing.Point(420, 104)
        Me.txtPhaseca.MaxLength = 0
        Me.txtPhaseca.Name = "txtPhaseca"
        Me.txtPhaseca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhaseca.Size = New System.Drawing.Size(59, 20)
        Me.txtPhaseca.TabIndex = 7
        '
        'txtPhasea
        '
        Me.txtPhasea.AcceptsReturn = True
        Me.txtPhasea.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhasea.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhasea.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhasea.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhasea.Location = New System.Drawing.Point(560, 56)
        Me.txtPhasea.MaxLength = 0
        Me.txtPhasea.Name = "txtPhasea"
        Me.txtPhasea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhasea.Size = New System.Drawing.Size(59, 20)
        Me.txtPhasea.TabIndex = 8
        '
        'txtPhaseb
        '
        Me.txtPhaseb.AcceptsReturn = True
        Me.txtPhaseb.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhaseb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhaseb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhaseb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhaseb.Location = New System.Drawing.Point(560, 80)
        Me.txtPhaseb.MaxLength = 0
        Me.txtPhaseb.Name = "txtPhaseb"
        Me.txtPhaseb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhaseb.Size = New System.Drawing.Size(59, 20)
        Me.txtPhaseb.TabIndex = 9
        '
        'txtPhasec
        '
        Me.txtPhasec.AcceptsReturn = True
        Me.txtPhasec.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhasec.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhasec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhasec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhasec.Location = New System.Drawing.Point(560, 104)
        Me.txtPhasec.MaxLength = 0
        Me.txtPhasec.Name = "txtPhasec"
        Me.txtPhasec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhasec.Size = New System.Drawing.Size(59, 20)
        Me.txtPhasec.TabIndex = 10
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(8, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(81, 17)
        Me.Label33.TabIndex = 80
        Me.Label33.Text = "Date "
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(8, 80)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(90, 17)
        Me.Label35.TabIndex = 79
        Me.Label35.Text = "Normal Load?"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(280, 40)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(58, 17)
        Me.Label36.TabIndex = 78
        Me.Label36.Text = "Power"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(420, 40)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(58, 17)
        Me.Label37.TabIndex = 77
        Me.Label37.Text = "Volts"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(560, 40)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(58, 17)
        Me.Label38.TabIndex = 76
        Me.Label38.Text = " Amps"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(171, 56)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(100, 17)
        Me.Label39.TabIndex = 75
        Me.Label39.Text = "kW"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(347, 56)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(65, 17)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "phase ab"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(347, 104)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(65, 17)
        Me.Label41.TabIndex = 73
        Me.Label41.Text = "phase ca"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(171, 80)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(100, 17)
        Me.Label42.TabIndex = 72
        Me.Label42.Text = "Power Factor (%)"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(347, 80)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(65, 17)
        Me.Label43.TabIndex = 71
        Me.Label43.Text = "phase bc"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(487, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(65, 17)
        Me.Label44.TabIndex = 70
        Me.Label44.Text = "phase b"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(487, 56)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(65, 17)
        Me.Label46.TabIndex = 69
        Me.Label46.Text = "phase a"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(487, 104)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(65, 17)
        Me.Label47.TabIndex = 68
        Me.Label47.Text = "phase c"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(8, 56)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(81, 17)
        Me.Label31.TabIndex = 67
        Me.Label31.Text = "Time "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(249, 17)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Motor Field Measurements"
        '
        'txtFrame
        '
        Me.txtFrame.AcceptsReturn = True
        Me.txtFrame.BackColor = System.Drawing.SystemColors.Window
        Me.txtFrame.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFrame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrame.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFrame.Location = New System.Drawing.Point(536, 168)
        Me.txtFrame.MaxLength = 18
        Me.txtFrame.Name = "txtFrame"
        Me.txtFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFrame.Size = New System.Drawing.Size(81, 20)
        Me.txtFrame.TabIndex = 14
        '
        'cboEnclosure
        '
        Me.cboEnclosure.BackColor = System.Drawing.SystemColors.Window
        Me.cboEnclosure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboEnclosure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnclosure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEnclosure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEnclosure.Items.AddRange(New Object() {"ODP", "TEFC/TXPL"})
        Me.cboEnclosure.Location = New System.Drawing.Point(359, 168)
        Me.cboEnclosure.Name = "cboEnclosure"
        Me.cboEnclosure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboEnclosure.Size = New System.Drawing.Size(66, 22)
        Me.cboEnclosure.TabIndex = 13
        '
        'cboNemaClass
        '
        Me.cboNemaClass.BackColor = System.Drawing.SystemColors.Window
        Me.cboNemaClass.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNemaClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNemaClass.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNemaClass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNemaClass.Items.AddRange(New Object() {"A", "B", "C"})
        Me.cboNemaClass.Location = New System.Drawing.Point(136, 168)
        Me.cboNemaClass.Name = "cboNemaClass"
        Me.cboNemaClass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNemaClass.Size = New System.Drawing.Size(97, 22)
        Me.cboNemaClass.TabIndex = 12
        '
        'txtSerial
        '
        Me.txtSerial.AcceptsReturn = True
        Me.txtSerial.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerial.Location = New System.Drawing.Point(536, 72)
        Me.txtSerial.MaxLength = 48
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerial.Size = New System.Drawing.Size(81, 20)
        Me.txtSerial.TabIndex = 2
        '
        'txtModel
        '
        Me.txtModel.AcceptsReturn = True
        Me.txtModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModel.Location = New System.Drawing.Point(359, 72)
        Me.txtModel.MaxLength = 48
        Me.txtModel.Name = "txtModel"
        Me.txtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModel.Size = New System.Drawing.Size(66, 20)
        Me.txtModel.TabIndex = 1
        '
        'txtManufacturer
        '
        Me.txtManufacturer.AcceptsReturn = True
        Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtManufacturer.Location = New System.Drawing.Point(136, 72)
        Me.txtManufacturer.MaxLength = 48
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtManufacturer.Size = New System.Drawing.Size(97, 20)
        Me.txtManufacturer.TabIndex = 0
        '
        'cboLeterCode
        '
        Me.cboLeterCode.BackColor = System.Drawing.SystemColors.Window
        Me.cboLeterCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLeterCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeterCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeterCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLeterCode.Items.AddRange(New Object() {"N/A", "A", "B", "C", "D", "E", "F", "G", "H", "K", "L", "M", "N", "P", "R", "S", "T", "U", "V", "W"})
        Me.cboLeterCode.Location = New System.Drawing.Point(424, 144)
        Me.cboLeterCode.Name = "cboLeterCode"
        Me.cboLeterCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLeterCode.Size = New System.Drawing.Size(49, 22)
        Me.cboLeterCode.TabIndex = 11
        '
        'txtSerFactor
        '
        Me.txtSerFactor.AcceptsReturn = True
        Me.txtSerFactor.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerFactor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerFactor.Location = New System.Drawing.Point(136, 120)
        Me.txtSerFactor.MaxLength = 0
        Me.txtSerFactor.Name = "txtSerFactor"
        Me.txtSerFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerFactor.Size = New System.Drawing.Size(97, 20)
        Me.txtSerFactor.TabIndex = 6
        '
        'txtFLRPM
        '
        Me.txtFLRPM.AcceptsReturn = True
        Me.txtFLRPM.BackColor = System.Drawing.SystemColors.Window
        Me.txtFLRPM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFLRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFLRPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFLRPM.Location = New System.Drawing.Point(536, 96)
        Me.txtFLRPM.MaxLength = 0
        Me.txtFLRPM.Name = "txtFLRPM"
        Me.txtFLRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFLRPM.Size = New System.Drawing.Size(81, 20)
        Me.txtFLRPM.TabIndex = 5
        '
        'cboRewound
        '
        Me.cboRewound.BackColor = System.Drawing.SystemColors.Window
        Me.cboRewound.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRewound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRewound.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRewound.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRewound.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboRewound.Location = New System.Drawing.Point(136, 96)
        Me.cboRewound.Name = "cboRewound"
        Me.cboRewound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRewound.Size = New System.Drawing.Size(97, 22)
        Me.cboRewound.TabIndex = 3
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
        Me.fraHeader.TabIndex = 36
        Me.fraHeader.TabStop = False
        '
        'lblSheetID
        '
        Me.lblSheetID.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 41
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 40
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
        Me.lblSubmitLevel.TabIndex = 39
        Me.lblSubmitLevel.Text = "**"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 38
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjName
        '
        Me.lblProjName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(615, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 37
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 320)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(249, 17)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Calculated Motor Parameters"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(249, 17)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Motor Nameplate Data"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 344)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(81, 17)
        Me.Label34.TabIndex = 59
        Me.Label34.Text = "Load (%)"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(171, 344)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(100, 17)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "BHP"
        '
        'lblkWtag
        '
        Me.lblkWtag.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkWtag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWtag.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWtag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWtag.Location = New System.Drawing.Point(347, 344)
        Me.lblkWtag.Name = "lblkWtag"
        Me.lblkWtag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWtag.Size = New System.Drawing.Size(65, 17)
        Me.lblkWtag.TabIndex = 57
        Me.lblkWtag.Text = "kW"
        '
        'lblLoad
        '
        Me.lblLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblLoad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoad.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoad.Location = New System.Drawing.Point(97, 344)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoad.Size = New System.Drawing.Size(65, 18)
        Me.lblLoad.TabIndex = 26
        Me.lblLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBHP
        '
        Me.lblBHP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBHP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBHP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBHP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBHP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBHP.Location = New System.Drawing.Point(280, 344)
        Me.lblBHP.Name = "lblBHP"
        Me.lblBHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBHP.Size = New System.Drawing.Size(59, 18)
        Me.lblBHP.TabIndex = 27
        Me.lblBHP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblkW
        '
        Me.lblkW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblkW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkW.Location = New System.Drawing.Point(420, 344)
        Me.lblkW.Name = "lblkW"
        Me.lblkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkW.Size = New System.Drawing.Size(59, 18)
        Me.lblkW.TabIndex = 28
        Me.lblkW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(472, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(73, 17)
        Me.Label24.TabIndex = 56
        Me.Label24.Text = "Letter Code"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(448, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(80, 17)
        Me.Label23.TabIndex = 55
        Me.Label23.Text = "FRAME"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(256, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(80, 17)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "ENCLOSURE"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(8, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(121, 17)
        Me.Label21.TabIndex = 53
        Me.Label21.Text = "NEMA Class Design"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(448, 72)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(80, 17)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "SERIAL #"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(256, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(80, 17)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "MODEL"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(8, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(121, 17)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Manufacturer "
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(256, 144)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(97, 17)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "FL Efficiency (%)"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(8, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(121, 17)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "FL Power Factor (%)"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(448, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(80, 17)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "FL AMPS "
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(256, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(80, 17)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "VOLTS"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(121, 17)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Service Factor"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(448, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(80, 17)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "FL RPM  "
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(256, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(80, 17)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "HP (size)"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(8, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(121, 17)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Rewound?"
        '
        'txtFLEffNA
        '
        Me.txtFLEffNA.AcceptsReturn = True
        Me.txtFLEffNA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFLEffNA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFLEffNA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFLEffNA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFLEffNA.Location = New System.Drawing.Point(359, 144)
        Me.txtFLEffNA.MaxLength = 0
        Me.txtFLEffNA.Name = "txtFLEffNA"
        Me.txtFLEffNA.ReadOnly = True
        Me.txtFLEffNA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFLEffNA.Size = New System.Drawing.Size(65, 20)
        Me.txtFLEffNA.TabIndex = 62
        Me.txtFLEffNA.Text = "N/A"
        Me.txtFLEffNA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFLEffNA.Visible = False
        '
        'txtRewound
        '
        Me.txtRewound.AcceptsReturn = True
        Me.txtRewound.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRewound.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRewound.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRewound.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRewound.Location = New System.Drawing.Point(136, 96)
        Me.txtRewound.MaxLength = 0
        Me.txtRewound.Name = "txtRewound"
        Me.txtRewound.ReadOnly = True
        Me.txtRewound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRewound.Size = New System.Drawing.Size(96, 20)
        Me.txtRewound.TabIndex = 63
        Me.txtRewound.Visible = False
        '
        'txtHPSize
        '
        Me.txtHPSize.AcceptsReturn = True
        Me.txtHPSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtHPSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHPSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHPSize.Location = New System.Drawing.Point(359, 96)
        Me.txtHPSize.MaxLength = 0
        Me.txtHPSize.Name = "txtHPSize"
        Me.txtHPSize.ReadOnly = True
        Me.txtHPSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHPSize.Size = New System.Drawing.Size(65, 20)
        Me.txtHPSize.TabIndex = 64
        Me.txtHPSize.Visible = False
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Enable
        Me.ScaleLayout1.IsSPCForm = True
        '
        'txtBHP
        '
        Me.txtBHP.Location = New System.Drawing.Point(280, 344)
        Me.txtBHP.Name = "txtBHP"
        Me.txtBHP.Size = New System.Drawing.Size(56, 20)
        Me.txtBHP.TabIndex = 66
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 380)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 47)
        Me.SpcNavBar1.TabIndex = 67
        '
        'frmMotorDetails
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 427)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtBHP)
        Me.Controls.Add(Me.txtHPSize)
        Me.Controls.Add(Me.txtRewound)
        Me.Controls.Add(Me.txtFLEffNA)
        Me.Controls.Add(Me.txtFrame)
        Me.Controls.Add(Me.txtSerial)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me.txtFLEffcy)
        Me.Controls.Add(Me.txtPwFactor)
        Me.Controls.Add(Me.txtFlamps)
        Me.Controls.Add(Me.txtSerFactor)
        Me.Controls.Add(Me.txtFLRPM)
        Me.Controls.Add(Me.fraMeasurement)
        Me.Controls.Add(Me.cboEnclosure)
        Me.Controls.Add(Me.cboNemaClass)
        Me.Controls.Add(Me.cboLeterCode)
        Me.Controls.Add(Me.cboVolts)
        Me.Controls.Add(Me.cboHPsize)
        Me.Controls.Add(Me.cboRewound)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblkWtag)
        Me.Controls.Add(Me.lblLoad)
        Me.Controls.Add(Me.lblBHP)
        Me.Controls.Add(Me.lblkW)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmMotorDetails"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraMeasurement.ResumeLayout(False)
        Me.fraMeasurement.PerformLayout()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
