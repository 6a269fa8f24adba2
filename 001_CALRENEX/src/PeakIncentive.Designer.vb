<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PeakIncentive
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents _cmbSummerOff_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOff_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOff_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOff_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOff_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOff_5 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOff_6 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOn_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOn_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOn_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOn_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOn_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOn_5 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSummerOn_6 As System.Windows.Forms.ComboBox
	Public WithEvents txtQualRed As System.Windows.Forms.TextBox
	Public WithEvents lblSysOpHrs As System.Windows.Forms.Label
	Public WithEvents lblOnTime As System.Windows.Forms.Label
	Public WithEvents lblFriday As System.Windows.Forms.Label
	Public WithEvents lblWednesday As System.Windows.Forms.Label
	Public WithEvents lblMonday As System.Windows.Forms.Label
	Public WithEvents lblSaturday As System.Windows.Forms.Label
	Public WithEvents lblThursday As System.Windows.Forms.Label
	Public WithEvents lblOffTime As System.Windows.Forms.Label
	Public WithEvents lblTuesday As System.Windows.Forms.Label
	Public WithEvents lblSunday As System.Windows.Forms.Label
	Public WithEvents lblSummerRate As System.Windows.Forms.Label
	Public WithEvents lblTotalIncentive As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblPeakRate As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblPeak As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmbSummerOn As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbSummerOff As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents txtIncrementalCost As System.Windows.Forms.TextBox
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents Button2 As System.Windows.Forms.Button
	Public WithEvents Button3 As System.Windows.Forms.Button
	Public WithEvents Button4 As System.Windows.Forms.Button
	Public WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Public WithEvents Button6 As System.Windows.Forms.Button

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me._cmbSummerOff_0 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOff_1 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOff_2 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOff_3 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOff_4 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOff_5 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOff_6 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOn_0 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOn_1 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOn_2 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOn_3 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOn_4 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOn_5 = New System.Windows.Forms.ComboBox
		Me._cmbSummerOn_6 = New System.Windows.Forms.ComboBox
		Me.txtQualRed = New System.Windows.Forms.TextBox
		Me.lblSysOpHrs = New System.Windows.Forms.Label
		Me.lblOnTime = New System.Windows.Forms.Label
		Me.lblFriday = New System.Windows.Forms.Label
		Me.lblWednesday = New System.Windows.Forms.Label
		Me.lblMonday = New System.Windows.Forms.Label
		Me.lblSaturday = New System.Windows.Forms.Label
		Me.lblThursday = New System.Windows.Forms.Label
		Me.lblOffTime = New System.Windows.Forms.Label
		Me.lblTuesday = New System.Windows.Forms.Label
		Me.lblSunday = New System.Windows.Forms.Label
		Me.lblSummerRate = New System.Windows.Forms.Label
		Me.lblTotalIncentive = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblPeakRate = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblPeak = New System.Windows.Forms.Label
		Me.txtIncrementalCost = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmbSummerOn = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbSummerOff = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Label8 = New System.Windows.Forms.Label
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button3 = New System.Windows.Forms.Button
		Me.Button4 = New System.Windows.Forms.Button
		Me.Button5 = New System.Windows.Forms.Button
		Me.Button6 = New System.Windows.Forms.Button
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraHeader.SuspendLayout()
		CType(Me.cmbSummerOn, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbSummerOff, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = 3
		Me.ScaleLayout1.IsSPCForm = True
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
		Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
		Me.lblSheetID.TabIndex = 19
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
		Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
		Me.lblFormTitle.Name = "lblFormTitle"
		Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
		Me.lblFormTitle.TabIndex = 18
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
		'_cmbSummerOff_0
		'
		Me._cmbSummerOff_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOff_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOff_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOff_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOff_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOff.SetIndex(Me._cmbSummerOff_0, CType(0, Short))
		Me._cmbSummerOff_0.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOff_0.Location = New System.Drawing.Point(119, 272)
		Me._cmbSummerOff_0.Name = "_cmbSummerOff_0"
		Me._cmbSummerOff_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOff_0.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOff_0.TabIndex = 3
		Me._cmbSummerOff_0.Visible = False
		'
		'_cmbSummerOff_1
		'
		Me._cmbSummerOff_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOff_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOff_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOff_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOff_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOff.SetIndex(Me._cmbSummerOff_1, CType(1, Short))
		Me._cmbSummerOff_1.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOff_1.Location = New System.Drawing.Point(191, 272)
		Me._cmbSummerOff_1.Name = "_cmbSummerOff_1"
		Me._cmbSummerOff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOff_1.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOff_1.TabIndex = 5
		Me._cmbSummerOff_1.Visible = False
		'
		'_cmbSummerOff_2
		'
		Me._cmbSummerOff_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOff_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOff_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOff_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOff_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOff.SetIndex(Me._cmbSummerOff_2, CType(2, Short))
		Me._cmbSummerOff_2.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOff_2.Location = New System.Drawing.Point(263, 272)
		Me._cmbSummerOff_2.Name = "_cmbSummerOff_2"
		Me._cmbSummerOff_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOff_2.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOff_2.TabIndex = 7
		Me._cmbSummerOff_2.Visible = False
		'
		'_cmbSummerOff_3
		'
		Me._cmbSummerOff_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOff_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOff_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOff_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOff_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOff.SetIndex(Me._cmbSummerOff_3, CType(3, Short))
		Me._cmbSummerOff_3.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOff_3.Location = New System.Drawing.Point(335, 272)
		Me._cmbSummerOff_3.Name = "_cmbSummerOff_3"
		Me._cmbSummerOff_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOff_3.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOff_3.TabIndex = 9
		Me._cmbSummerOff_3.Visible = False
		'
		'_cmbSummerOff_4
		'
		Me._cmbSummerOff_4.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOff_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOff_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOff_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOff_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOff.SetIndex(Me._cmbSummerOff_4, CType(4, Short))
		Me._cmbSummerOff_4.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOff_4.Location = New System.Drawing.Point(407, 272)
		Me._cmbSummerOff_4.Name = "_cmbSummerOff_4"
		Me._cmbSummerOff_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOff_4.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOff_4.TabIndex = 11
		Me._cmbSummerOff_4.Visible = False
		'
		'_cmbSummerOff_5
		'
		Me._cmbSummerOff_5.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOff_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOff_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOff_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOff_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOff.SetIndex(Me._cmbSummerOff_5, CType(5, Short))
		Me._cmbSummerOff_5.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOff_5.Location = New System.Drawing.Point(479, 272)
		Me._cmbSummerOff_5.Name = "_cmbSummerOff_5"
		Me._cmbSummerOff_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOff_5.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOff_5.TabIndex = 13
		Me._cmbSummerOff_5.Visible = False
		'
		'_cmbSummerOff_6
		'
		Me._cmbSummerOff_6.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOff_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOff_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOff_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOff_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOff.SetIndex(Me._cmbSummerOff_6, CType(6, Short))
		Me._cmbSummerOff_6.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOff_6.Location = New System.Drawing.Point(551, 272)
		Me._cmbSummerOff_6.Name = "_cmbSummerOff_6"
		Me._cmbSummerOff_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOff_6.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOff_6.TabIndex = 15
		Me._cmbSummerOff_6.Visible = False
		'
		'_cmbSummerOn_0
		'
		Me._cmbSummerOn_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOn_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOn_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOn_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOn_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOn.SetIndex(Me._cmbSummerOn_0, CType(0, Short))
		Me._cmbSummerOn_0.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOn_0.Location = New System.Drawing.Point(119, 248)
		Me._cmbSummerOn_0.Name = "_cmbSummerOn_0"
		Me._cmbSummerOn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOn_0.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOn_0.TabIndex = 2
		Me._cmbSummerOn_0.Visible = False
		'
		'_cmbSummerOn_1
		'
		Me._cmbSummerOn_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOn_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOn_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOn_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOn_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOn.SetIndex(Me._cmbSummerOn_1, CType(1, Short))
		Me._cmbSummerOn_1.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOn_1.Location = New System.Drawing.Point(191, 248)
		Me._cmbSummerOn_1.Name = "_cmbSummerOn_1"
		Me._cmbSummerOn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOn_1.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOn_1.TabIndex = 4
		Me._cmbSummerOn_1.Visible = False
		'
		'_cmbSummerOn_2
		'
		Me._cmbSummerOn_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOn_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOn_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOn_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOn_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOn.SetIndex(Me._cmbSummerOn_2, CType(2, Short))
		Me._cmbSummerOn_2.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOn_2.Location = New System.Drawing.Point(263, 248)
		Me._cmbSummerOn_2.Name = "_cmbSummerOn_2"
		Me._cmbSummerOn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOn_2.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOn_2.TabIndex = 6
		Me._cmbSummerOn_2.Visible = False
		'
		'_cmbSummerOn_3
		'
		Me._cmbSummerOn_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOn_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOn_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOn_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOn_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOn.SetIndex(Me._cmbSummerOn_3, CType(3, Short))
		Me._cmbSummerOn_3.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOn_3.Location = New System.Drawing.Point(335, 248)
		Me._cmbSummerOn_3.Name = "_cmbSummerOn_3"
		Me._cmbSummerOn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOn_3.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOn_3.TabIndex = 8
		Me._cmbSummerOn_3.Visible = False
		'
		'_cmbSummerOn_4
		'
		Me._cmbSummerOn_4.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOn_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOn_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOn_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOn_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOn.SetIndex(Me._cmbSummerOn_4, CType(4, Short))
		Me._cmbSummerOn_4.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOn_4.Location = New System.Drawing.Point(407, 248)
		Me._cmbSummerOn_4.Name = "_cmbSummerOn_4"
		Me._cmbSummerOn_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOn_4.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOn_4.TabIndex = 10
		Me._cmbSummerOn_4.Visible = False
		'
		'_cmbSummerOn_5
		'
		Me._cmbSummerOn_5.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOn_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOn_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOn_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOn_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOn.SetIndex(Me._cmbSummerOn_5, CType(5, Short))
		Me._cmbSummerOn_5.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOn_5.Location = New System.Drawing.Point(479, 248)
		Me._cmbSummerOn_5.Name = "_cmbSummerOn_5"
		Me._cmbSummerOn_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOn_5.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOn_5.TabIndex = 12
		Me._cmbSummerOn_5.Visible = False
		'
		'_cmbSummerOn_6
		'
		Me._cmbSummerOn_6.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSummerOn_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSummerOn_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSummerOn_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSummerOn_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSummerOn.SetIndex(Me._cmbSummerOn_6, CType(6, Short))
		Me._cmbSummerOn_6.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "24:00"})
		Me._cmbSummerOn_6.Location = New System.Drawing.Point(551, 248)
		Me._cmbSummerOn_6.Name = "_cmbSummerOn_6"
		Me._cmbSummerOn_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSummerOn_6.Size = New System.Drawing.Size(73, 22)
		Me._cmbSummerOn_6.TabIndex = 14
		Me._cmbSummerOn_6.Visible = False
		'
		'txtQualRed
		'
		Me.txtQualRed.AcceptsReturn = True
		Me.txtQualRed.BackColor = System.Drawing.SystemColors.Window
		Me.txtQualRed.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtQualRed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtQualRed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtQualRed.Location = New System.Drawing.Point(328, 128)
		Me.txtQualRed.MaxLength = 0
		Me.txtQualRed.Name = "txtQualRed"
		Me.txtQualRed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtQualRed.Size = New System.Drawing.Size(89, 19)
		Me.txtQualRed.TabIndex = 0
		Me.txtQualRed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblSysOpHrs
		'
		Me.lblSysOpHrs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSysOpHrs.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSysOpHrs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSysOpHrs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSysOpHrs.Location = New System.Drawing.Point(7, 200)
		Me.lblSysOpHrs.Name = "lblSysOpHrs"
		Me.lblSysOpHrs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSysOpHrs.Size = New System.Drawing.Size(105, 17)
		Me.lblSysOpHrs.TabIndex = 123
		Me.lblSysOpHrs.Text = "Operation"
		Me.lblSysOpHrs.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblSysOpHrs.Visible = False
		'
		'lblOnTime
		'
		Me.lblOnTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblOnTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOnTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOnTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOnTime.Location = New System.Drawing.Point(15, 248)
		Me.lblOnTime.Name = "lblOnTime"
		Me.lblOnTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOnTime.Size = New System.Drawing.Size(97, 17)
		Me.lblOnTime.TabIndex = 122
		Me.lblOnTime.Text = "System On Time"
		Me.lblOnTime.Visible = False
		'
		'lblFriday
		'
		Me.lblFriday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFriday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFriday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFriday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFriday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFriday.Location = New System.Drawing.Point(407, 200)
		Me.lblFriday.Name = "lblFriday"
		Me.lblFriday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFriday.Size = New System.Drawing.Size(73, 17)
		Me.lblFriday.TabIndex = 121
		Me.lblFriday.Text = "Friday"
		Me.lblFriday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblFriday.Visible = False
		'
		'lblWednesday
		'
		Me.lblWednesday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblWednesday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblWednesday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWednesday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWednesday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWednesday.Location = New System.Drawing.Point(263, 200)
		Me.lblWednesday.Name = "lblWednesday"
		Me.lblWednesday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWednesday.Size = New System.Drawing.Size(73, 17)
		Me.lblWednesday.TabIndex = 120
		Me.lblWednesday.Text = "Wednesday"
		Me.lblWednesday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblWednesday.Visible = False
		'
		'lblMonday
		'
		Me.lblMonday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblMonday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMonday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMonday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMonday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMonday.Location = New System.Drawing.Point(119, 200)
		Me.lblMonday.Name = "lblMonday"
		Me.lblMonday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMonday.Size = New System.Drawing.Size(73, 17)
		Me.lblMonday.TabIndex = 119
		Me.lblMonday.Text = "Monday"
		Me.lblMonday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblMonday.Visible = False
		'
		'lblSaturday
		'
		Me.lblSaturday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSaturday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSaturday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSaturday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSaturday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSaturday.Location = New System.Drawing.Point(479, 200)
		Me.lblSaturday.Name = "lblSaturday"
		Me.lblSaturday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSaturday.Size = New System.Drawing.Size(73, 17)
		Me.lblSaturday.TabIndex = 118
		Me.lblSaturday.Text = "Saturday"
		Me.lblSaturday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblSaturday.Visible = False
		'
		'lblThursday
		'
		Me.lblThursday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblThursday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblThursday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblThursday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblThursday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblThursday.Location = New System.Drawing.Point(335, 200)
		Me.lblThursday.Name = "lblThursday"
		Me.lblThursday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblThursday.Size = New System.Drawing.Size(73, 17)
		Me.lblThursday.TabIndex = 117
		Me.lblThursday.Text = "Thursday"
		Me.lblThursday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblThursday.Visible = False
		'
		'lblOffTime
		'
		Me.lblOffTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblOffTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOffTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOffTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOffTime.Location = New System.Drawing.Point(15, 272)
		Me.lblOffTime.Name = "lblOffTime"
		Me.lblOffTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOffTime.Size = New System.Drawing.Size(97, 17)
		Me.lblOffTime.TabIndex = 116
		Me.lblOffTime.Text = "System Off Time"
		Me.lblOffTime.Visible = False
		'
		'lblTuesday
		'
		Me.lblTuesday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblTuesday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTuesday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTuesday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTuesday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTuesday.Location = New System.Drawing.Point(191, 200)
		Me.lblTuesday.Name = "lblTuesday"
		Me.lblTuesday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTuesday.Size = New System.Drawing.Size(73, 17)
		Me.lblTuesday.TabIndex = 115
		Me.lblTuesday.Text = "Tuesday"
		Me.lblTuesday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblTuesday.Visible = False
		'
		'lblSunday
		'
		Me.lblSunday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSunday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSunday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSunday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSunday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSunday.Location = New System.Drawing.Point(551, 200)
		Me.lblSunday.Name = "lblSunday"
		Me.lblSunday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSunday.Size = New System.Drawing.Size(73, 17)
		Me.lblSunday.TabIndex = 114
		Me.lblSunday.Text = "Sunday"
		Me.lblSunday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblSunday.Visible = False
		'
		'lblSummerRate
		'
		Me.lblSummerRate.BackColor = System.Drawing.SystemColors.Control
		Me.lblSummerRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSummerRate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSummerRate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSummerRate.Location = New System.Drawing.Point(424, 128)
		Me.lblSummerRate.Name = "lblSummerRate"
		Me.lblSummerRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSummerRate.Size = New System.Drawing.Size(152, 17)
		Me.lblSummerRate.TabIndex = 113
		Me.lblSummerRate.Text = "(@ $XXX / dispatchable kW)"
		'
		'lblTotalIncentive
		'
		Me.lblTotalIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblTotalIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTotalIncentive.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotalIncentive.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotalIncentive.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotalIncentive.Location = New System.Drawing.Point(328, 176)
		Me.lblTotalIncentive.Name = "lblTotalIncentive"
		Me.lblTotalIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotalIncentive.Size = New System.Drawing.Size(129, 17)
		Me.lblTotalIncentive.TabIndex = 110
		Me.lblTotalIncentive.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(64, 176)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(256, 17)
		Me.Label4.TabIndex = 109
		Me.Label4.Text = "Total Incentive"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(115, 360)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(265, 17)
		Me.Label3.TabIndex = 108
		Me.Label3.Text = "Incentive Rate"
		Me.Label3.Visible = False
		'
		'lblPeakRate
		'
		Me.lblPeakRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblPeakRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPeakRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPeakRate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPeakRate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPeakRate.Location = New System.Drawing.Point(387, 360)
		Me.lblPeakRate.Name = "lblPeakRate"
		Me.lblPeakRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPeakRate.Size = New System.Drawing.Size(129, 17)
		Me.lblPeakRate.TabIndex = 107
		Me.lblPeakRate.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblPeakRate.Visible = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(64, 128)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(256, 17)
		Me.Label2.TabIndex = 106
		Me.Label2.Text = "Qualified Average Demand (Dispatchable kW)"
		'
		'lblPeak
		'
		Me.lblPeak.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblPeak.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPeak.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPeak.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPeak.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPeak.Location = New System.Drawing.Point(35, 45)
		Me.lblPeak.Name = "lblPeak"
		Me.lblPeak.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPeak.Size = New System.Drawing.Size(561, 73)
		Me.lblPeak.TabIndex = 105
		'
		'txtIncrementalCost
		'
		Me.txtIncrementalCost.AcceptsReturn = True
		Me.txtIncrementalCost.BackColor = System.Drawing.SystemColors.Window
		Me.txtIncrementalCost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIncrementalCost.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIncrementalCost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIncrementalCost.Location = New System.Drawing.Point(328, 152)
		Me.txtIncrementalCost.MaxLength = 0
		Me.txtIncrementalCost.Name = "txtIncrementalCost"
		Me.txtIncrementalCost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIncrementalCost.Size = New System.Drawing.Size(89, 19)
		Me.txtIncrementalCost.TabIndex = 1
		Me.txtIncrementalCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(64, 152)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(256, 17)
		Me.Label1.TabIndex = 125
		Me.Label1.Text = "Incremental Cost of DR equipment ($)"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 224)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(112, 20)
		Me.Label8.TabIndex = 126
		Me.Label8.Text = "Copy previous day"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ToolTip1.SetToolTip(Me.Label8, "Enter time as 08:00")
		Me.Label8.Visible = False
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(192, 224)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(72, 20)
		Me.Button1.TabIndex = 127
		Me.Button1.Text = "Copy"
		Me.Button1.UseVisualStyleBackColor = False
		Me.Button1.Visible = False
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.SystemColors.Control
		Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button2.Location = New System.Drawing.Point(264, 224)
		Me.Button2.Name = "Button2"
		Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button2.Size = New System.Drawing.Size(72, 20)
		Me.Button2.TabIndex = 128
		Me.Button2.Text = "Copy"
		Me.Button2.UseVisualStyleBackColor = False
		Me.Button2.Visible = False
		'
		'Button3
		'
		Me.Button3.BackColor = System.Drawing.SystemColors.Control
		Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button3.Location = New System.Drawing.Point(336, 224)
		Me.Button3.Name = "Button3"
		Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button3.Size = New System.Drawing.Size(72, 20)
		Me.Button3.TabIndex = 129
		Me.Button3.Text = "Copy"
		Me.Button3.UseVisualStyleBackColor = False
		Me.Button3.Visible = False
		'
		'Button4
		'
		Me.Button4.BackColor = System.Drawing.SystemColors.Control
		Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button4.Location = New System.Drawing.Point(408, 224)
		Me.Button4.Name = "Button4"
		Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button4.Size = New System.Drawing.Size(72, 20)
		Me.Button4.TabIndex = 130
		Me.Button4.Text = "Copy"
		Me.Button4.UseVisualStyleBackColor = False
		Me.Button4.Visible = False
		'
		'Button5
		'
		Me.Button5.BackColor = System.Drawing.SystemColors.Control
		Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button5.Location = New System.Drawing.Point(480, 224)
		Me.Button5.Name = "Button5"
		Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button5.Size = New System.Drawing.Size(72, 20)
		Me.Button5.TabIndex = 131
		Me.Button5.Text = "Copy"
		Me.Button5.UseVisualStyleBackColor = False
		Me.Button5.Visible = False
		'
		'Button6
		'
		Me.Button6.BackColor = System.Drawing.SystemColors.Control
		Me.Button6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button6.Location = New System.Drawing.Point(552, 224)
		Me.Button6.Name = "Button6"
		Me.Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button6.Size = New System.Drawing.Size(72, 20)
		Me.Button6.TabIndex = 132
		Me.Button6.Text = "Copy"
		Me.Button6.UseVisualStyleBackColor = False
		Me.Button6.Visible = False
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 380)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 133
		'
		'PeakIncentive
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 427)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.Button6)
		Me.Controls.Add(Me.Button5)
		Me.Controls.Add(Me.Button4)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.txtIncrementalCost)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me._cmbSummerOff_0)
		Me.Controls.Add(Me._cmbSummerOff_1)
		Me.Controls.Add(Me._cmbSummerOff_2)
		Me.Controls.Add(Me._cmbSummerOff_3)
		Me.Controls.Add(Me._cmbSummerOff_4)
		Me.Controls.Add(Me._cmbSummerOff_5)
		Me.Controls.Add(Me._cmbSummerOff_6)
		Me.Controls.Add(Me._cmbSummerOn_0)
		Me.Controls.Add(Me._cmbSummerOn_1)
		Me.Controls.Add(Me._cmbSummerOn_2)
		Me.Controls.Add(Me._cmbSummerOn_3)
		Me.Controls.Add(Me._cmbSummerOn_4)
		Me.Controls.Add(Me._cmbSummerOn_5)
		Me.Controls.Add(Me._cmbSummerOn_6)
		Me.Controls.Add(Me.txtQualRed)
		Me.Controls.Add(Me.lblSysOpHrs)
		Me.Controls.Add(Me.lblOnTime)
		Me.Controls.Add(Me.lblFriday)
		Me.Controls.Add(Me.lblWednesday)
		Me.Controls.Add(Me.lblMonday)
		Me.Controls.Add(Me.lblSaturday)
		Me.Controls.Add(Me.lblThursday)
		Me.Controls.Add(Me.lblOffTime)
		Me.Controls.Add(Me.lblTuesday)
		Me.Controls.Add(Me.lblSunday)
		Me.Controls.Add(Me.lblSummerRate)
		Me.Controls.Add(Me.lblTotalIncentive)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.lblPeakRate)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lblPeak)
		Me.Controls.Add(Me.fraHeader)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8!)
		Me.Name = "PeakIncentive"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.cmbSummerOn, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbSummerOff, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
