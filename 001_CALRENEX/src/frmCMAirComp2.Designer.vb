Partial Class frmCMAirComp2
#Region "Windows Form Designer generated code "
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents _txtHours_11 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_10 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_9 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_8 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_7 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_6 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_5 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtHours_0 As System.Windows.Forms.TextBox
	Public WithEvents txtOperPressure As System.Windows.Forms.TextBox
	Public WithEvents txtNEMA As System.Windows.Forms.TextBox
	Public WithEvents cboSelType As System.Windows.Forms.ComboBox
	Public WithEvents cboServFactor As System.Windows.Forms.ComboBox
	Public WithEvents cboSelSpeed As System.Windows.Forms.ComboBox
	Public WithEvents cboSelSize As System.Windows.Forms.ComboBox
	Public WithEvents txtMotorModel As System.Windows.Forms.TextBox
	Public WithEvents txtMotorManufacturer As System.Windows.Forms.TextBox
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_30 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents lblAnnualOper As System.Windows.Forms.Label
	Public WithEvents lblACFM As System.Windows.Forms.Label
	Public WithEvents lblEPACT As System.Windows.Forms.Label
	Public WithEvents _Label1_29 As System.Windows.Forms.Label
	Public WithEvents _Label1_28 As System.Windows.Forms.Label
	Public WithEvents _Label1_27 As System.Windows.Forms.Label
	Public WithEvents _Label1_26 As System.Windows.Forms.Label
	Public WithEvents _Label1_25 As System.Windows.Forms.Label
	Public WithEvents _Label1_24 As System.Windows.Forms.Label
	Public WithEvents _Label1_23 As System.Windows.Forms.Label
	Public WithEvents _Label1_22 As System.Windows.Forms.Label
	Public WithEvents _Label1_21 As System.Windows.Forms.Label
	Public WithEvents _Label1_20 As System.Windows.Forms.Label
	Public WithEvents _Label1_19 As System.Windows.Forms.Label
	Public WithEvents _Label1_18 As System.Windows.Forms.Label
	Public WithEvents _Label1_17 As System.Windows.Forms.Label
	Public WithEvents _Label1_12 As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtHours As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout

	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me._txtHours_11 = New System.Windows.Forms.TextBox()
        Me._txtHours_10 = New System.Windows.Forms.TextBox()
        Me._txtHours_9 = New System.Windows.Forms.TextBox()
        Me._txtHours_8 = New System.Windows.Forms.TextBox()
        Me._txtHours_7 = New System.Windows.Forms.TextBox()
        Me._txtHours_6 = New System.Windows.Forms.TextBox()
        Me._txtHours_5 = New System.Windows.Forms.TextBox()
        Me._txtHours_4 = New System.Windows.Forms.TextBox()
        Me._txtHours_3 = New System.Windows.Forms.TextBox()
        Me._txtHours_2 = New System.Windows.Forms.TextBox()
        Me._txtHours_1 = New System.Windows.Forms.TextBox()
        Me._txtHours_0 = New System.Windows.Forms.TextBox()
        Me.txtOperPressure = New System.Windows.Forms.TextBox()
        Me.txtNEMA = New System.Windows.Forms.TextBox()
        Me.cboSelType = New System.Windows.Forms.ComboBox()
        Me.cboServFactor = New System.Windows.Forms.ComboBox()
        Me.cboSelSpeed = New System.Windows.Forms.ComboBox()
        Me.cboSelSize = New System.Windows.Forms.ComboBox()
        Me.txtMotorModel = New System.Windows.Forms.TextBox()
        Me.txtMotorManufacturer = New System.Windows.Forms.TextBox()
        Me._Label1_7 = New System.Windows.Forms.Label()
        Me._Label1_30 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblAnnualOper = New System.Windows.Forms.Label()
        Me.lblACFM = New System.Windows.Forms.Label()
        Me.lblEPACT = New System.Windows.Forms.Label()
        Me._Label1_29 = New System.Windows.Forms.Label()
        Me._Label1_28 = New System.Windows.Forms.Label()
        Me._Label1_27 = New System.Windows.Forms.Label()
        Me._Label1_26 = New System.Windows.Forms.Label()
        Me._Label1_25 = New System.Windows.Forms.Label()
        Me._Label1_24 = New System.Windows.Forms.Label()
        Me._Label1_23 = New System.Windows.Forms.Label()
        Me._Label1_22 = New System.Windows.Forms.Label()
        Me._Label1_21 = New System.Windows.Forms.Label()
        Me._Label1_20 = New System.Windows.Forms.Label()
        Me._Label1_19 = New System.Windows.Forms.Label()
        Me._Label1_18 = New System.Windows.Forms.Label()
        Me._Label1_17 = New System.Windows.Forms.Label()
        Me._Label1_12 = New System.Windows.Forms.Label()
        Me._Label1_9 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtHours = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        Me.fraHeader.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(628, 41)
        Me.fraHeader.TabIndex = 57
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
        Me.lblSheetID.TabIndex = 62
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
        Me.lblFormTitle.TabIndex = 61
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
        Me.lblSubmitLevel.TabIndex = 60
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
        Me.lblProjSponsor.TabIndex = 59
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
        Me.lblProjName.TabIndex = 58
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtHours_11
        '
        Me._txtHours_11.AcceptsReturn = True
        Me._txtHours_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_11, CType(11, Short))
        Me._txtHours_11.Location = New System.Drawing.Point(424, 312)
        Me._txtHours_11.MaxLength = 0
        Me._txtHours_11.Name = "_txtHours_11"
        Me._txtHours_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_11.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_11.TabIndex = 18
        '
        '_txtHours_10
        '
        Me._txtHours_10.AcceptsReturn = True
        Me._txtHours_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_10, CType(10, Short))
        Me._txtHours_10.Location = New System.Drawing.Point(424, 288)
        Me._txtHours_10.MaxLength = 0
        Me._txtHours_10.Name = "_txtHours_10"
        Me._txtHours_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_10.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_10.TabIndex = 17
        '
        '_txtHours_9
        '
        Me._txtHours_9.AcceptsReturn = True
        Me._txtHours_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_9, CType(9, Short))
        Me._txtHours_9.Location = New System.Drawing.Point(424, 264)
        Me._txtHours_9.MaxLength = 0
        Me._txtHours_9.Name = "_txtHours_9"
        Me._txtHours_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_9.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_9.TabIndex = 16
        '
        '_txtHours_8
        '
        Me._txtHours_8.AcceptsReturn = True
        Me._txtHours_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_8, CType(8, Short))
        Me._txtHours_8.Location = New System.Drawing.Point(424, 240)
        Me._txtHours_8.MaxLength = 0
        Me._txtHours_8.Name = "_txtHours_8"
        Me._txtHours_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_8.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_8.TabIndex = 15
        '
        '_txtHours_7
        '
        Me._txtHours_7.AcceptsReturn = True
        Me._txtHours_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_7, CType(7, Short))
        Me._txtHours_7.Location = New System.Drawing.Point(256, 312)
        Me._txtHours_7.MaxLength = 0
        Me._txtHours_7.Name = "_txtHours_7"
        Me._txtHours_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_7.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_7.TabIndex = 14
        '
        '_txtHours_6
        '
        Me._txtHours_6.AcceptsReturn = True
        Me._txtHours_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_6, CType(6, Short))
        Me._txtHours_6.Location = New System.Drawing.Point(256, 288)
        Me._txtHours_6.MaxLength = 0
        Me._txtHours_6.Name = "_txtHours_6"
        Me._txtHours_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_6.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_6.TabIndex = 13
        '
        '_txtHours_5
        '
        Me._txtHours_5.AcceptsReturn = True
        Me._txtHours_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_5, CType(5, Short))
        Me._txtHours_5.Location = New System.Drawing.Point(256, 264)
        Me._txtHours_5.MaxLength = 0
        Me._txtHours_5.Name = "_txtHours_5"
        Me._txtHours_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_5.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_5.TabIndex = 12
        '
        '_txtHours_4
        '
        Me._txtHours_4.AcceptsReturn = True
        Me._txtHours_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_4, CType(4, Short))
        Me._txtHours_4.Location = New System.Drawing.Point(256, 240)
        Me._txtHours_4.MaxLength = 0
        Me._txtHours_4.Name = "_txtHours_4"
        Me._txtHours_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_4.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_4.TabIndex = 11
        '
        '_txtHours_3
        '
        Me._txtHours_3.AcceptsReturn = True
        Me._txtHours_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_3, CType(3, Short))
        Me._txtHours_3.Location = New System.Drawing.Point(88, 312)
        Me._txtHours_3.MaxLength = 0
        Me._txtHours_3.Name = "_txtHours_3"
        Me._txtHours_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_3.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_3.TabIndex = 10
        '
        '_txtHours_2
        '
        Me._txtHours_2.AcceptsReturn = True
        Me._txtHours_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_2, CType(2, Short))
        Me._txtHours_2.Location = New System.Drawing.Point(88, 288)
        Me._txtHours_2.MaxLength = 0
        Me._txtHours_2.Name = "_txtHours_2"
        Me._txtHours_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_2.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_2.TabIndex = 9
        '
        '_txtHours_1
        '
        Me._txtHours_1.AcceptsReturn = True
        Me._txtHours_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_1, CType(1, Short))
        Me._txtHours_1.Location = New System.Drawing.Point(88, 264)
        Me._txtHours_1.MaxLength = 0
        Me._txtHours_1.Name = "_txtHours_1"
        Me._txtHours_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_1.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_1.TabIndex = 8
        '
        '_txtHours_0
        '
        Me._txtHours_0.AcceptsReturn = True
        Me._txtHours_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtHours_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtHours_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtHours_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours.SetIndex(Me._txtHours_0, CType(0, Short))
        Me._txtHours_0.Location = New System.Drawing.Point(88, 240)
        Me._txtHours_0.MaxLength = 0
        Me._txtHours_0.Name = "_txtHours_0"
        Me._txtHours_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtHours_0.Size = New System.Drawing.Size(73, 19)
        Me._txtHours_0.TabIndex = 7
        '
        'txtOperPressure
        '
        Me.txtOperPressure.AcceptsReturn = True
        Me.txtOperPressure.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtOperPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOperPressure.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOperPressure.Location = New System.Drawing.Point(200, 192)
        Me.txtOperPressure.MaxLength = 0
        Me.txtOperPressure.Name = "txtOperPressure"
        Me.txtOperPressure.ReadOnly = True
        Me.txtOperPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOperPressure.Size = New System.Drawing.Size(97, 19)
        Me.txtOperPressure.TabIndex = 51
        '
        'txtNEMA
        '
        Me.txtNEMA.AcceptsReturn = True
        Me.txtNEMA.BackColor = System.Drawing.SystemColors.Window
        Me.txtNEMA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNEMA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNEMA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNEMA.Location = New System.Drawing.Point(200, 144)
        Me.txtNEMA.MaxLength = 0
        Me.txtNEMA.Name = "txtNEMA"
        Me.txtNEMA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNEMA.Size = New System.Drawing.Size(97, 19)
        Me.txtNEMA.TabIndex = 6
        '
        'cboSelType
        '
        Me.cboSelType.BackColor = System.Drawing.SystemColors.Window
        Me.cboSelType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSelType.Items.AddRange(New Object() {"ODP", "TEFC / TXPL"})
        Me.cboSelType.Location = New System.Drawing.Point(456, 120)
        Me.cboSelType.Name = "cboSelType"
        Me.cboSelType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSelType.Size = New System.Drawing.Size(137, 22)
        Me.cboSelType.TabIndex = 5
        '
        'cboServFactor
        '
        Me.cboServFactor.BackColor = System.Drawing.SystemColors.Window
        Me.cboServFactor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboServFactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServFactor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboServFactor.Items.AddRange(New Object() {"1.15", "1.25"})
        Me.cboServFactor.Location = New System.Drawing.Point(160, 120)
        Me.cboServFactor.Name = "cboServFactor"
        Me.cboServFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboServFactor.Size = New System.Drawing.Size(137, 22)
        Me.cboServFactor.TabIndex = 4
        '
        'cboSelSpeed
        '
        Me.cboSelSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.cboSelSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSelSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelSpeed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSelSpeed.Items.AddRange(New Object() {"1200", "1800", "3600"})
        Me.cboSelSpeed.Location = New System.Drawing.Point(456, 96)
        Me.cboSelSpeed.Name = "cboSelSpeed"
        Me.cboSelSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSelSpeed.Size = New System.Drawing.Size(137, 22)
        Me.cboSelSpeed.TabIndex = 3
        '
        'cboSelSize
        '
        Me.cboSelSize.BackColor = System.Drawing.SystemColors.Window
        Me.cboSelSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSelSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelSize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSelSize.Items.AddRange(New Object() {"3", "5", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200"})
        Me.cboSelSize.Location = New System.Drawing.Point(160, 96)
        Me.cboSelSize.Name = "cboSelSize"
        Me.cboSelSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSelSize.Size = New System.Drawing.Size(137, 22)
        Me.cboSelSize.TabIndex = 2
        '
        'txtMotorModel
        '
        Me.txtMotorModel.AcceptsReturn = True
        Me.txtMotorModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtMotorModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMotorModel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotorModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMotorModel.Location = New System.Drawing.Point(456, 72)
        Me.txtMotorModel.MaxLength = 48
        Me.txtMotorModel.Name = "txtMotorModel"
        Me.txtMotorModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMotorModel.Size = New System.Drawing.Size(153, 19)
        Me.txtMotorModel.TabIndex = 1
        '
        'txtMotorManufacturer
        '
        Me.txtMotorManufacturer.AcceptsReturn = True
        Me.txtMotorManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtMotorManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMotorManufacturer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotorManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMotorManufacturer.Location = New System.Drawing.Point(160, 72)
        Me.txtMotorManufacturer.MaxLength = 48
        Me.txtMotorManufacturer.Name = "txtMotorManufacturer"
        Me.txtMotorManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMotorManufacturer.Size = New System.Drawing.Size(209, 19)
        Me.txtMotorManufacturer.TabIndex = 0
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(304, 192)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(145, 17)
        Me._Label1_7.TabIndex = 64
        Me._Label1_7.Text = "ACFM (3/4 Load)"
        '
        '_Label1_30
        '
        Me._Label1_30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_30, CType(30, Short))
        Me._Label1_30.Location = New System.Drawing.Point(304, 144)
        Me._Label1_30.Name = "_Label1_30"
        Me._Label1_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_30.Size = New System.Drawing.Size(145, 17)
        Me._Label1_30.TabIndex = 63
        Me._Label1_30.Text = "EPACT Min Effcy"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(249, 17)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Compressor Operating Conditions"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(249, 17)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Motor Information"
        '
        'lblAnnualOper
        '
        Me.lblAnnualOper.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAnnualOper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnnualOper.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnnualOper.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnnualOper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAnnualOper.Location = New System.Drawing.Point(176, 344)
        Me.lblAnnualOper.Name = "lblAnnualOper"
        Me.lblAnnualOper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnnualOper.Size = New System.Drawing.Size(73, 17)
        Me.lblAnnualOper.TabIndex = 50
        '
        'lblACFM
        '
        Me.lblACFM.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblACFM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblACFM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACFM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACFM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACFM.Location = New System.Drawing.Point(456, 192)
        Me.lblACFM.Name = "lblACFM"
        Me.lblACFM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACFM.Size = New System.Drawing.Size(73, 17)
        Me.lblACFM.TabIndex = 49
        '
        'lblEPACT
        '
        Me.lblEPACT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEPACT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEPACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEPACT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEPACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEPACT.Location = New System.Drawing.Point(456, 144)
        Me.lblEPACT.Name = "lblEPACT"
        Me.lblEPACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEPACT.Size = New System.Drawing.Size(73, 17)
        Me.lblEPACT.TabIndex = 48
        '
        '_Label1_29
        '
        Me._Label1_29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_29, CType(29, Short))
        Me._Label1_29.Location = New System.Drawing.Point(8, 344)
        Me._Label1_29.Name = "_Label1_29"
        Me._Label1_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_29.Size = New System.Drawing.Size(153, 17)
        Me._Label1_29.TabIndex = 47
        Me._Label1_29.Text = "Annual Operating Hours"
        '
        '_Label1_28
        '
        Me._Label1_28.AutoSize = True
        Me._Label1_28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_28, CType(28, Short))
        Me._Label1_28.Location = New System.Drawing.Point(344, 312)
        Me._Label1_28.Name = "_Label1_28"
        Me._Label1_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_28.Size = New System.Drawing.Size(64, 14)
        Me._Label1_28.TabIndex = 46
        Me._Label1_28.Text = "December"
        Me._Label1_28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_27
        '
        Me._Label1_27.AutoSize = True
        Me._Label1_27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_27, CType(27, Short))
        Me._Label1_27.Location = New System.Drawing.Point(344, 288)
        Me._Label1_27.Name = "_Label1_27"
        Me._Label1_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_27.Size = New System.Drawing.Size(64, 14)
        Me._Label1_27.TabIndex = 45
        Me._Label1_27.Text = "November"
        Me._Label1_27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_26
        '
        Me._Label1_26.AutoSize = True
        Me._Label1_26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_26, CType(26, Short))
        Me._Label1_26.Location = New System.Drawing.Point(344, 264)
        Me._Label1_26.Name = "_Label1_26"
        Me._Label1_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_26.Size = New System.Drawing.Size(51, 14)
        Me._Label1_26.TabIndex = 44
        Me._Label1_26.Text = "October"
        Me._Label1_26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_25
        '
        Me._Label1_25.AutoSize = True
        Me._Label1_25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_25, CType(25, Short))
        Me._Label1_25.Location = New System.Drawing.Point(344, 240)
        Me._Label1_25.Name = "_Label1_25"
        Me._Label1_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_25.Size = New System.Drawing.Size(69, 14)
        Me._Label1_25.TabIndex = 43
        Me._Label1_25.Text = "September"
        Me._Label1_25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_24
        '
        Me._Label1_24.AutoSize = True
        Me._Label1_24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_24, CType(24, Short))
        Me._Label1_24.Location = New System.Drawing.Point(176, 312)
        Me._Label1_24.Name = "_Label1_24"
        Me._Label1_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_24.Size = New System.Drawing.Size(47, 14)
        Me._Label1_24.TabIndex = 42
        Me._Label1_24.Text = "August"
        Me._Label1_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_23
        '
        Me._Label1_23.AutoSize = True
        Me._Label1_23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_23, CType(23, Short))
        Me._Label1_23.Location = New System.Drawing.Point(176, 288)
        Me._Label1_23.Name = "_Label1_23"
        Me._Label1_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_23.Size = New System.Drawing.Size(29, 14)
        Me._Label1_23.TabIndex = 41
        Me._Label1_23.Text = "July"
        Me._Label1_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_22
        '
        Me._Label1_22.AutoSize = True
        Me._Label1_22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_22, CType(22, Short))
        Me._Label1_22.Location = New System.Drawing.Point(176, 264)
        Me._Label1_22.Name = "_Label1_22"
        Me._Label1_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_22.Size = New System.Drawing.Size(34, 14)
        Me._Label1_22.TabIndex = 40
        Me._Label1_22.Text = "June"
        Me._Label1_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_21
        '
        Me._Label1_21.AutoSize = True
        Me._Label1_21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_21, CType(21, Short))
        Me._Label1_21.Location = New System.Drawing.Point(176, 240)
        Me._Label1_21.Name = "_Label1_21"
        Me._Label1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_21.Size = New System.Drawing.Size(29, 14)
        Me._Label1_21.TabIndex = 39
        Me._Label1_21.Text = "May"
        Me._Label1_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_20
        '
        Me._Label1_20.AutoSize = True
        Me._Label1_20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_20, CType(20, Short))
        Me._Label1_20.Location = New System.Drawing.Point(8, 312)
        Me._Label1_20.Name = "_Label1_20"
        Me._Label1_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_20.Size = New System.Drawing.Size(33, 14)
        Me._Label1_20.TabIndex = 38
        Me._Label1_20.Text = "April"
        Me._Label1_20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_19
        '
        Me._Label1_19.AutoSize = True
        Me._Label1_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_19, CType(19, Short))
        Me._Label1_19.Location = New System.Drawing.Point(8, 288)
        Me._Label1_19.Name = "_Label1_19"
        Me._Label1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_19.Size = New System.Drawing.Size(41, 14)
        Me._Label1_19.TabIndex = 37
        Me._Label1_19.Text = "March"
        Me._Label1_19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_18
        '
        Me._Label1_18.AutoSize = True
        Me._Label1_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_18, CType(18, Short))
        Me._Label1_18.Location = New System.Drawing.Point(8, 264)
        Me._Label1_18.Name = "_Label1_18"
        Me._Label1_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_18.Size = New System.Drawing.Size(56, 14)
        Me._Label1_18.TabIndex = 36
        Me._Label1_18.Text = "February"
        Me._Label1_18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_17
        '
        Me._Label1_17.AutoSize = True
        Me._Label1_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_17, CType(17, Short))
        Me._Label1_17.Location = New System.Drawing.Point(8, 240)
        Me._Label1_17.Name = "_Label1_17"
        Me._Label1_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_17.Size = New System.Drawing.Size(50, 14)
        Me._Label1_17.TabIndex = 35
        Me._Label1_17.Text = "January"
        Me._Label1_17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_12
        '
        Me._Label1_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_12, CType(12, Short))
        Me._Label1_12.Location = New System.Drawing.Point(8, 216)
        Me._Label1_12.Name = "_Label1_12"
        Me._Label1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_12.Size = New System.Drawing.Size(449, 17)
        Me._Label1_12.TabIndex = 34
        Me._Label1_12.Text = "Operating Hours (enter monthly totals for a single unit/compressor):"
        '
        '_Label1_9
        '
        Me._Label1_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(8, 192)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(185, 17)
        Me._Label1_9.TabIndex = 33
        Me._Label1_9.Text = "Operating Pressure (psig)"
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(8, 144)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(185, 17)
        Me._Label1_6.TabIndex = 32
        Me._Label1_6.Text = "NEMA Nominal Effcy (full load)"
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(304, 120)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(145, 17)
        Me._Label1_5.TabIndex = 31
        Me._Label1_5.Text = "Enclosure Type"
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(8, 120)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(145, 17)
        Me._Label1_4.TabIndex = 30
        Me._Label1_4.Text = "Service Factor"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(304, 96)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(145, 17)
        Me._Label1_3.TabIndex = 29
        Me._Label1_3.Text = "Speed (RPM)"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(8, 96)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(145, 17)
        Me._Label1_1.TabIndex = 28
        Me._Label1_1.Text = "Size (HP)"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(376, 72)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(44, 14)
        Me._Label1_0.TabIndex = 27
        Me._Label1_0.Text = "Model:"
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(8, 72)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(145, 17)
        Me._Label1_2.TabIndex = 26
        Me._Label1_2.Text = "Manufacturer"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleRight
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
        Me.SpcNavBar1.Size = New System.Drawing.Size(626, 41)
        Me.SpcNavBar1.TabIndex = 65
        '
        'frmCMAirComp2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(626, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me._txtHours_11)
        Me.Controls.Add(Me._txtHours_10)
        Me.Controls.Add(Me._txtHours_9)
        Me.Controls.Add(Me._txtHours_8)
        Me.Controls.Add(Me._txtHours_7)
        Me.Controls.Add(Me._txtHours_6)
        Me.Controls.Add(Me._txtHours_5)
        Me.Controls.Add(Me._txtHours_4)
        Me.Controls.Add(Me._txtHours_3)
        Me.Controls.Add(Me._txtHours_2)
        Me.Controls.Add(Me._txtHours_1)
        Me.Controls.Add(Me._txtHours_0)
        Me.Controls.Add(Me.txtOperPressure)
        Me.Controls.Add(Me.txtNEMA)
        Me.Controls.Add(Me.cboSelType)
        Me.Controls.Add(Me.cboServFactor)
        Me.Controls.Add(Me.cboSelSpeed)
        Me.Controls.Add(Me.cboSelSize)
        Me.Controls.Add(Me.txtMotorModel)
        Me.Controls.Add(Me.txtMotorManufacturer)
        Me.Controls.Add(Me._Label1_7)
        Me.Controls.Add(Me._Label1_30)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblAnnualOper)
        Me.Controls.Add(Me.lblACFM)
        Me.Controls.Add(Me.lblEPACT)
        Me.Controls.Add(Me._Label1_29)
        Me.Controls.Add(Me._Label1_28)
        Me.Controls.Add(Me._Label1_27)
        Me.Controls.Add(Me._Label1_26)
        Me.Controls.Add(Me._Label1_25)
        Me.Controls.Add(Me._Label1_24)
        Me.Controls.Add(Me._Label1_23)
        Me.Controls.Add(Me._Label1_22)
        Me.Controls.Add(Me._Label1_21)
        Me.Controls.Add(Me._Label1_20)
        Me.Controls.Add(Me._Label1_19)
        Me.Controls.Add(Me._Label1_18)
        Me.Controls.Add(Me._Label1_17)
        Me.Controls.Add(Me._Label1_12)
        Me.Controls.Add(Me._Label1_9)
        Me.Controls.Add(Me._Label1_6)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me._Label1_2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(634, 454)
        Me.Name = "frmCMAirComp2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
