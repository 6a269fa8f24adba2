<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuildingDef1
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
    Public WithEvents _txtOnTime_6 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOnTime_5 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOnTime_4 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOnTime_3 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOnTime_2 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOnTime_1 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOnTime_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOffTime_6 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOffTime_5 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOffTime_4 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOffTime_3 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOffTime_2 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOffTime_1 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOffTime_0 As System.Windows.Forms.ComboBox
    Public WithEvents cmdCustomBldg As System.Windows.Forms.Button
    Public WithEvents cmb24Hour As System.Windows.Forms.ComboBox
    Public WithEvents txtCondArea As System.Windows.Forms.TextBox
    Public WithEvents cboCity As System.Windows.Forms.ComboBox
    Public WithEvents cboBuildingType As System.Windows.Forms.ComboBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblTotalHours As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblBldgDescp As System.Windows.Forms.Label
    Public WithEvents lblSysOpHrs As System.Windows.Forms.Label
    Public WithEvents lblSunday As System.Windows.Forms.Label
    Public WithEvents lblTuesday As System.Windows.Forms.Label
    Public WithEvents lblOffTime As System.Windows.Forms.Label
    Public WithEvents lblThursday As System.Windows.Forms.Label
    Public WithEvents lblSaturday As System.Windows.Forms.Label
    Public WithEvents lblMonday As System.Windows.Forms.Label
    Public WithEvents lblWednesday As System.Windows.Forms.Label
    Public WithEvents lblFriday As System.Windows.Forms.Label
    Public WithEvents lblOnTime As System.Windows.Forms.Label
    Public WithEvents lblCondArea As System.Windows.Forms.Label
    Public WithEvents lblCity As System.Windows.Forms.Label
    Public WithEvents lblBldgType As System.Windows.Forms.Label
    Public WithEvents txtOffTime As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents txtOnTime As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
    Public WithEvents txtTotalArea As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents cmbVintage As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtNumFloors As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents cmbCustomProfile As System.Windows.Forms.ComboBox
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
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
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblOffTime = New System.Windows.Forms.Label
		Me.lblOnTime = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me._txtOnTime_6 = New System.Windows.Forms.ComboBox
		Me._txtOnTime_5 = New System.Windows.Forms.ComboBox
		Me._txtOnTime_4 = New System.Windows.Forms.ComboBox
		Me._txtOnTime_3 = New System.Windows.Forms.ComboBox
		Me._txtOnTime_2 = New System.Windows.Forms.ComboBox
		Me._txtOnTime_1 = New System.Windows.Forms.ComboBox
		Me._txtOnTime_0 = New System.Windows.Forms.ComboBox
		Me._txtOffTime_6 = New System.Windows.Forms.ComboBox
		Me._txtOffTime_5 = New System.Windows.Forms.ComboBox
		Me._txtOffTime_4 = New System.Windows.Forms.ComboBox
		Me._txtOffTime_3 = New System.Windows.Forms.ComboBox
		Me._txtOffTime_2 = New System.Windows.Forms.ComboBox
		Me._txtOffTime_1 = New System.Windows.Forms.ComboBox
		Me._txtOffTime_0 = New System.Windows.Forms.ComboBox
		Me.cmdCustomBldg = New System.Windows.Forms.Button
		Me.cmb24Hour = New System.Windows.Forms.ComboBox
		Me.txtCondArea = New System.Windows.Forms.TextBox
		Me.cboCity = New System.Windows.Forms.ComboBox
		Me.cboBuildingType = New System.Windows.Forms.ComboBox
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblTotalHours = New System.Windows.Forms.Label
		Me.lblBldgDescp = New System.Windows.Forms.Label
		Me.lblSysOpHrs = New System.Windows.Forms.Label
		Me.lblSunday = New System.Windows.Forms.Label
		Me.lblTuesday = New System.Windows.Forms.Label
		Me.lblThursday = New System.Windows.Forms.Label
		Me.lblSaturday = New System.Windows.Forms.Label
		Me.lblMonday = New System.Windows.Forms.Label
		Me.lblWednesday = New System.Windows.Forms.Label
		Me.lblFriday = New System.Windows.Forms.Label
		Me.lblCondArea = New System.Windows.Forms.Label
		Me.lblCity = New System.Windows.Forms.Label
		Me.lblBldgType = New System.Windows.Forms.Label
		Me.txtOffTime = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.txtOnTime = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
		Me.txtTotalArea = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmbVintage = New System.Windows.Forms.ComboBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtNumFloors = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.cmbCustomProfile = New System.Windows.Forms.ComboBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button3 = New System.Windows.Forms.Button
		Me.Button4 = New System.Windows.Forms.Button
		Me.Button5 = New System.Windows.Forms.Button
		Me.Button6 = New System.Windows.Forms.Button
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.txtOffTime, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtOnTime, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(448, 360)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(97, 17)
		Me.Label1.TabIndex = 35
		Me.Label1.Text = "Annual Hours"
		Me.ToolTip1.SetToolTip(Me.Label1, "Enter Time as 20:00")
		'
		'lblOffTime
		'
		Me.lblOffTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblOffTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOffTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOffTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOffTime.Location = New System.Drawing.Point(8, 336)
		Me.lblOffTime.Name = "lblOffTime"
		Me.lblOffTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOffTime.Size = New System.Drawing.Size(97, 17)
		Me.lblOffTime.TabIndex = 30
		Me.lblOffTime.Text = "End Time"
		Me.ToolTip1.SetToolTip(Me.lblOffTime, "Enter Time as 20:00")
		'
		'lblOnTime
		'
		Me.lblOnTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblOnTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOnTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOnTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOnTime.Location = New System.Drawing.Point(8, 312)
		Me.lblOnTime.Name = "lblOnTime"
		Me.lblOnTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOnTime.Size = New System.Drawing.Size(97, 17)
		Me.lblOnTime.TabIndex = 24
		Me.lblOnTime.Text = "Start Time"
		Me.ToolTip1.SetToolTip(Me.lblOnTime, "Enter time as 08:00")
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(176, 248)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(312, 17)
		Me.Label7.TabIndex = 60
		Me.Label7.Text = "Air Conditioning System Operating Hours"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ToolTip1.SetToolTip(Me.Label7, "Enter time as 08:00")
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 288)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(112, 20)
		Me.Label8.TabIndex = 80
		Me.Label8.Text = "Copy previous day"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ToolTip1.SetToolTip(Me.Label8, "Enter time as 08:00")
		'
		'_txtOnTime_6
		'
		Me._txtOnTime_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOnTime_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOnTime_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOnTime_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOnTime_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOnTime.SetIndex(Me._txtOnTime_6, CType(6, Short))
		Me._txtOnTime_6.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOnTime_6.Location = New System.Drawing.Point(552, 312)
		Me._txtOnTime_6.Name = "_txtOnTime_6"
		Me._txtOnTime_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOnTime_6.Size = New System.Drawing.Size(72, 22)
		Me._txtOnTime_6.TabIndex = 24
		'
		'_txtOnTime_5
		'
		Me._txtOnTime_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOnTime_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOnTime_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOnTime_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOnTime_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOnTime.SetIndex(Me._txtOnTime_5, CType(5, Short))
		Me._txtOnTime_5.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOnTime_5.Location = New System.Drawing.Point(480, 312)
		Me._txtOnTime_5.Name = "_txtOnTime_5"
		Me._txtOnTime_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOnTime_5.Size = New System.Drawing.Size(72, 22)
		Me._txtOnTime_5.TabIndex = 22
		'
		'_txtOnTime_4
		'
		Me._txtOnTime_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtOnTime_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOnTime_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOnTime_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOnTime_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOnTime.SetIndex(Me._txtOnTime_4, CType(4, Short))
		Me._txtOnTime_4.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOnTime_4.Location = New System.Drawing.Point(408, 312)
		Me._txtOnTime_4.Name = "_txtOnTime_4"
		Me._txtOnTime_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOnTime_4.Size = New System.Drawing.Size(72, 22)
		Me._txtOnTime_4.TabIndex = 20
		'
		'_txtOnTime_3
		'
		Me._txtOnTime_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtOnTime_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOnTime_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOnTime_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOnTime_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOnTime.SetIndex(Me._txtOnTime_3, CType(3, Short))
		Me._txtOnTime_3.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOnTime_3.Location = New System.Drawing.Point(336, 312)
		Me._txtOnTime_3.Name = "_txtOnTime_3"
		Me._txtOnTime_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOnTime_3.Size = New System.Drawing.Size(72, 22)
		Me._txtOnTime_3.TabIndex = 18
		'
		'_txtOnTime_2
		'
		Me._txtOnTime_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOnTime_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOnTime_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOnTime_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOnTime_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOnTime.SetIndex(Me._txtOnTime_2, CType(2, Short))
		Me._txtOnTime_2.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOnTime_2.Location = New System.Drawing.Point(264, 312)
		Me._txtOnTime_2.Name = "_txtOnTime_2"
		Me._txtOnTime_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOnTime_2.Size = New System.Drawing.Size(72, 22)
		Me._txtOnTime_2.TabIndex = 16
		'
		'_txtOnTime_1
		'
		Me._txtOnTime_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtOnTime_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOnTime_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOnTime_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOnTime_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOnTime.SetIndex(Me._txtOnTime_1, CType(1, Short))
		Me._txtOnTime_1.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOnTime_1.Location = New System.Drawing.Point(192, 312)
		Me._txtOnTime_1.Name = "_txtOnTime_1"
		Me._txtOnTime_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOnTime_1.Size = New System.Drawing.Size(72, 22)
		Me._txtOnTime_1.TabIndex = 14
		'
		'_txtOnTime_0
		'
		Me._txtOnTime_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOnTime_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOnTime_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOnTime_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOnTime_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOnTime.SetIndex(Me._txtOnTime_0, CType(0, Short))
		Me._txtOnTime_0.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOnTime_0.Location = New System.Drawing.Point(120, 312)
		Me._txtOnTime_0.Name = "_txtOnTime_0"
		Me._txtOnTime_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOnTime_0.Size = New System.Drawing.Size(72, 22)
		Me._txtOnTime_0.TabIndex = 12
		'
		'_txtOffTime_6
		'
		Me._txtOffTime_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOffTime_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOffTime_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOffTime_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOffTime_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOffTime.SetIndex(Me._txtOffTime_6, CType(6, Short))
		Me._txtOffTime_6.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOffTime_6.Location = New System.Drawing.Point(552, 336)
		Me._txtOffTime_6.Name = "_txtOffTime_6"
		Me._txtOffTime_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOffTime_6.Size = New System.Drawing.Size(72, 22)
		Me._txtOffTime_6.TabIndex = 25
		'
		'_txtOffTime_5
		'
		Me._txtOffTime_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOffTime_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOffTime_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOffTime_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOffTime_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOffTime.SetIndex(Me._txtOffTime_5, CType(5, Short))
		Me._txtOffTime_5.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOffTime_5.Location = New System.Drawing.Point(480, 336)
		Me._txtOffTime_5.Name = "_txtOffTime_5"
		Me._txtOffTime_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOffTime_5.Size = New System.Drawing.Size(72, 22)
		Me._txtOffTime_5.TabIndex = 23
		'
		'_txtOffTime_4
		'
		Me._txtOffTime_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtOffTime_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOffTime_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOffTime_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOffTime_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOffTime.SetIndex(Me._txtOffTime_4, CType(4, Short))
		Me._txtOffTime_4.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOffTime_4.Location = New System.Drawing.Point(408, 336)
		Me._txtOffTime_4.Name = "_txtOffTime_4"
		Me._txtOffTime_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOffTime_4.Size = New System.Drawing.Size(72, 22)
		Me._txtOffTime_4.TabIndex = 21
		'
		'_txtOffTime_3
		'
		Me._txtOffTime_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtOffTime_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOffTime_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOffTime_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOffTime_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOffTime.SetIndex(Me._txtOffTime_3, CType(3, Short))
		Me._txtOffTime_3.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOffTime_3.Location = New System.Drawing.Point(336, 336)
		Me._txtOffTime_3.Name = "_txtOffTime_3"
		Me._txtOffTime_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOffTime_3.Size = New System.Drawing.Size(72, 22)
		Me._txtOffTime_3.TabIndex = 19
		'
		'_txtOffTime_2
		'
		Me._txtOffTime_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOffTime_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOffTime_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOffTime_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOffTime_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOffTime.SetIndex(Me._txtOffTime_2, CType(2, Short))
		Me._txtOffTime_2.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOffTime_2.Location = New System.Drawing.Point(264, 336)
		Me._txtOffTime_2.Name = "_txtOffTime_2"
		Me._txtOffTime_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOffTime_2.Size = New System.Drawing.Size(72, 22)
		Me._txtOffTime_2.TabIndex = 17
		'
		'_txtOffTime_1
		'
		Me._txtOffTime_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtOffTime_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOffTime_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOffTime_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOffTime_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOffTime.SetIndex(Me._txtOffTime_1, CType(1, Short))
		Me._txtOffTime_1.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOffTime_1.Location = New System.Drawing.Point(192, 336)
		Me._txtOffTime_1.Name = "_txtOffTime_1"
		Me._txtOffTime_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOffTime_1.Size = New System.Drawing.Size(72, 22)
		Me._txtOffTime_1.TabIndex = 15
		'
		'_txtOffTime_0
		'
		Me._txtOffTime_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOffTime_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtOffTime_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._txtOffTime_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOffTime_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOffTime.SetIndex(Me._txtOffTime_0, CType(0, Short))
		Me._txtOffTime_0.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "24:00"})
		Me._txtOffTime_0.Location = New System.Drawing.Point(120, 336)
		Me._txtOffTime_0.Name = "_txtOffTime_0"
		Me._txtOffTime_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOffTime_0.Size = New System.Drawing.Size(72, 22)
		Me._txtOffTime_0.TabIndex = 13
		'
		'cmdCustomBldg
		'
		Me.cmdCustomBldg.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCustomBldg.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCustomBldg.Enabled = False
		Me.cmdCustomBldg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCustomBldg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCustomBldg.Location = New System.Drawing.Point(408, 80)
		Me.cmdCustomBldg.Name = "cmdCustomBldg"
		Me.cmdCustomBldg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCustomBldg.Size = New System.Drawing.Size(129, 17)
		Me.cmdCustomBldg.TabIndex = 1
		Me.cmdCustomBldg.Text = "Edit Custom Building"
		Me.cmdCustomBldg.UseVisualStyleBackColor = False
		Me.cmdCustomBldg.Visible = False
		'
		'cmb24Hour
		'
		Me.cmb24Hour.BackColor = System.Drawing.SystemColors.Window
		Me.cmb24Hour.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb24Hour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb24Hour.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb24Hour.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb24Hour.Items.AddRange(New Object() {"No", "Yes"})
		Me.cmb24Hour.Location = New System.Drawing.Point(176, 224)
		Me.cmb24Hour.Name = "cmb24Hour"
		Me.cmb24Hour.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb24Hour.Size = New System.Drawing.Size(73, 22)
		Me.cmb24Hour.TabIndex = 10
		'
		'txtCondArea
		'
		Me.txtCondArea.AcceptsReturn = True
		Me.txtCondArea.BackColor = System.Drawing.SystemColors.Window
		Me.txtCondArea.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCondArea.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCondArea.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCondArea.Location = New System.Drawing.Point(176, 152)
		Me.txtCondArea.MaxLength = 0
		Me.txtCondArea.Name = "txtCondArea"
		Me.txtCondArea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCondArea.Size = New System.Drawing.Size(97, 20)
		Me.txtCondArea.TabIndex = 4
		'
		'cboCity
		'
		Me.cboCity.BackColor = System.Drawing.SystemColors.Window
		Me.cboCity.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboCity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboCity.Location = New System.Drawing.Point(176, 104)
		Me.cboCity.Name = "cboCity"
		Me.cboCity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboCity.Size = New System.Drawing.Size(225, 22)
		Me.cboCity.TabIndex = 2
		'
		'cboBuildingType
		'
		Me.cboBuildingType.BackColor = System.Drawing.SystemColors.Window
		Me.cboBuildingType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboBuildingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBuildingType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboBuildingType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboBuildingType.Location = New System.Drawing.Point(176, 80)
		Me.cboBuildingType.Name = "cboBuildingType"
		Me.cboBuildingType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboBuildingType.Size = New System.Drawing.Size(225, 22)
		Me.cboBuildingType.TabIndex = 0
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
		Me.fraHeader.TabIndex = 12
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
		Me.lblSheetID.TabIndex = 17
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
		Me.lblFormTitle.TabIndex = 16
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
		Me.lblSubmitLevel.TabIndex = 15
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
		Me.lblProjSponsor.TabIndex = 14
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
		Me.lblProjName.TabIndex = 13
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 224)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(160, 17)
		Me.Label2.TabIndex = 37
		Me.Label2.Text = "24 Hour Operation"
		'
		'lblTotalHours
		'
		Me.lblTotalHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblTotalHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTotalHours.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotalHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotalHours.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotalHours.Location = New System.Drawing.Point(552, 360)
		Me.lblTotalHours.Name = "lblTotalHours"
		Me.lblTotalHours.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotalHours.Size = New System.Drawing.Size(73, 17)
		Me.lblTotalHours.TabIndex = 36
		Me.lblTotalHours.Text = "0"
		Me.lblTotalHours.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblBldgDescp
		'
		Me.lblBldgDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblBldgDescp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBldgDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBldgDescp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBldgDescp.Location = New System.Drawing.Point(79, 48)
		Me.lblBldgDescp.Name = "lblBldgDescp"
		Me.lblBldgDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBldgDescp.Size = New System.Drawing.Size(465, 25)
		Me.lblBldgDescp.TabIndex = 34
		Me.lblBldgDescp.Text = "Building  Description for Savings Estimate"
		Me.lblBldgDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSysOpHrs
		'
		Me.lblSysOpHrs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSysOpHrs.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSysOpHrs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSysOpHrs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSysOpHrs.Location = New System.Drawing.Point(208, 200)
		Me.lblSysOpHrs.Name = "lblSysOpHrs"
		Me.lblSysOpHrs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSysOpHrs.Size = New System.Drawing.Size(217, 17)
		Me.lblSysOpHrs.TabIndex = 33
		Me.lblSysOpHrs.Text = "Building Operating Profile"
		Me.lblSysOpHrs.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSunday
		'
		Me.lblSunday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSunday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSunday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSunday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSunday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSunday.Location = New System.Drawing.Point(552, 272)
		Me.lblSunday.Name = "lblSunday"
		Me.lblSunday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSunday.Size = New System.Drawing.Size(72, 17)
		Me.lblSunday.TabIndex = 32
		Me.lblSunday.Text = "Sunday"
		Me.lblSunday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblTuesday
		'
		Me.lblTuesday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblTuesday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTuesday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTuesday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTuesday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTuesday.Location = New System.Drawing.Point(192, 272)
		Me.lblTuesday.Name = "lblTuesday"
		Me.lblTuesday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTuesday.Size = New System.Drawing.Size(72, 17)
		Me.lblTuesday.TabIndex = 31
		Me.lblTuesday.Text = "Tuesday"
		Me.lblTuesday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblThursday
		'
		Me.lblThursday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblThursday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblThursday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblThursday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblThursday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblThursday.Location = New System.Drawing.Point(336, 272)
		Me.lblThursday.Name = "lblThursday"
		Me.lblThursday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblThursday.Size = New System.Drawing.Size(72, 17)
		Me.lblThursday.TabIndex = 29
		Me.lblThursday.Text = "Thursday"
		Me.lblThursday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSaturday
		'
		Me.lblSaturday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSaturday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSaturday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSaturday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSaturday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSaturday.Location = New System.Drawing.Point(480, 272)
		Me.lblSaturday.Name = "lblSaturday"
		Me.lblSaturday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSaturday.Size = New System.Drawing.Size(72, 17)
		Me.lblSaturday.TabIndex = 28
		Me.lblSaturday.Text = "Saturday"
		Me.lblSaturday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblMonday
		'
		Me.lblMonday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblMonday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMonday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMonday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMonday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMonday.Location = New System.Drawing.Point(120, 272)
		Me.lblMonday.Name = "lblMonday"
		Me.lblMonday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMonday.Size = New System.Drawing.Size(72, 17)
		Me.lblMonday.TabIndex = 27
		Me.lblMonday.Text = "Monday"
		Me.lblMonday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblWednesday
		'
		Me.lblWednesday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblWednesday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblWednesday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWednesday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWednesday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWednesday.Location = New System.Drawing.Point(264, 272)
		Me.lblWednesday.Name = "lblWednesday"
		Me.lblWednesday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWednesday.Size = New System.Drawing.Size(72, 17)
		Me.lblWednesday.TabIndex = 26
		Me.lblWednesday.Text = "Wednesday"
		Me.lblWednesday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblFriday
		'
		Me.lblFriday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFriday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFriday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFriday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFriday.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFriday.Location = New System.Drawing.Point(408, 272)
		Me.lblFriday.Name = "lblFriday"
		Me.lblFriday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFriday.Size = New System.Drawing.Size(72, 17)
		Me.lblFriday.TabIndex = 25
		Me.lblFriday.Text = "Friday"
		Me.lblFriday.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblCondArea
		'
		Me.lblCondArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblCondArea.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCondArea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCondArea.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCondArea.Location = New System.Drawing.Point(8, 152)
		Me.lblCondArea.Name = "lblCondArea"
		Me.lblCondArea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCondArea.Size = New System.Drawing.Size(161, 17)
		Me.lblCondArea.TabIndex = 23
		Me.lblCondArea.Text = "Conditioned Area (sq ft)"
		'
		'lblCity
		'
		Me.lblCity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblCity.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCity.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCity.Location = New System.Drawing.Point(8, 104)
		Me.lblCity.Name = "lblCity"
		Me.lblCity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCity.Size = New System.Drawing.Size(161, 17)
		Me.lblCity.TabIndex = 22
		Me.lblCity.Text = "Location (City)"
		'
		'lblBldgType
		'
		Me.lblBldgType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblBldgType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBldgType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBldgType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBldgType.Location = New System.Drawing.Point(8, 80)
		Me.lblBldgType.Name = "lblBldgType"
		Me.lblBldgType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBldgType.Size = New System.Drawing.Size(161, 17)
		Me.lblBldgType.TabIndex = 21
		Me.lblBldgType.Text = "Building Type"
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.BestScale_NoHorizontalPositioning
		Me.ScaleLayout1.IsSPCForm = True
		'
		'txtTotalArea
		'
		Me.txtTotalArea.AcceptsReturn = True
		Me.txtTotalArea.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotalArea.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTotalArea.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalArea.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTotalArea.Location = New System.Drawing.Point(456, 152)
		Me.txtTotalArea.MaxLength = 0
		Me.txtTotalArea.Name = "txtTotalArea"
		Me.txtTotalArea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTotalArea.Size = New System.Drawing.Size(97, 20)
		Me.txtTotalArea.TabIndex = 5
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(296, 152)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(152, 17)
		Me.Label3.TabIndex = 53
		Me.Label3.Text = "Total Building Area (sq ft)"
		'
		'cmbVintage
		'
		Me.cmbVintage.BackColor = System.Drawing.SystemColors.Window
		Me.cmbVintage.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbVintage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbVintage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbVintage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVintage.Location = New System.Drawing.Point(176, 128)
		Me.cmbVintage.Name = "cmbVintage"
		Me.cmbVintage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbVintage.Size = New System.Drawing.Size(225, 22)
		Me.cmbVintage.TabIndex = 3
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 128)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(161, 17)
		Me.Label4.TabIndex = 55
		Me.Label4.Text = "Year Built"
		'
		'txtNumFloors
		'
		Me.txtNumFloors.AcceptsReturn = True
		Me.txtNumFloors.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumFloors.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumFloors.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumFloors.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumFloors.Location = New System.Drawing.Point(176, 176)
		Me.txtNumFloors.MaxLength = 0
		Me.txtNumFloors.Name = "txtNumFloors"
		Me.txtNumFloors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumFloors.Size = New System.Drawing.Size(97, 20)
		Me.txtNumFloors.TabIndex = 6
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 176)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(161, 17)
		Me.Label5.TabIndex = 57
		Me.Label5.Text = "Number of floors"
		'
		'cmbCustomProfile
		'
		Me.cmbCustomProfile.BackColor = System.Drawing.SystemColors.Window
		Me.cmbCustomProfile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbCustomProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCustomProfile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbCustomProfile.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbCustomProfile.Items.AddRange(New Object() {"Typical", "Custom"})
		Me.cmbCustomProfile.Location = New System.Drawing.Point(456, 224)
		Me.cmbCustomProfile.Name = "cmbCustomProfile"
		Me.cmbCustomProfile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbCustomProfile.Size = New System.Drawing.Size(96, 22)
		Me.cmbCustomProfile.TabIndex = 11
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(296, 224)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(152, 17)
		Me.Label6.TabIndex = 59
		Me.Label6.Text = "Operating Profile Type"
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.SystemColors.Control
		Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button2.Location = New System.Drawing.Point(264, 288)
		Me.Button2.Name = "Button2"
		Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button2.Size = New System.Drawing.Size(72, 20)
		Me.Button2.TabIndex = 79
		Me.Button2.Text = "Copy"
		Me.Button2.UseVisualStyleBackColor = False
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(192, 288)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(72, 20)
		Me.Button1.TabIndex = 81
		Me.Button1.Text = "Copy"
		Me.Button1.UseVisualStyleBackColor = False
		'
		'Button3
		'
		Me.Button3.BackColor = System.Drawing.SystemColors.Control
		Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button3.Location = New System.Drawing.Point(336, 288)
		Me.Button3.Name = "Button3"
		Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button3.Size = New System.Drawing.Size(72, 20)
		Me.Button3.TabIndex = 82
		Me.Button3.Text = "Copy"
		Me.Button3.UseVisualStyleBackColor = False
		'
		'Button4
		'
		Me.Button4.BackColor = System.Drawing.SystemColors.Control
		Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button4.Location = New System.Drawing.Point(408, 288)
		Me.Button4.Name = "Button4"
		Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button4.Size = New System.Drawing.Size(72, 20)
		Me.Button4.TabIndex = 83
		Me.Button4.Text = "Copy"
		Me.Button4.UseVisualStyleBackColor = False
		'
		'Button5
		'
		Me.Button5.BackColor = System.Drawing.SystemColors.Control
		Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button5.Location = New System.Drawing.Point(480, 288)
		Me.Button5.Name = "Button5"
		Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button5.Size = New System.Drawing.Size(72, 20)
		Me.Button5.TabIndex = 84
		Me.Button5.Text = "Copy"
		Me.Button5.UseVisualStyleBackColor = False
		'
		'Button6
		'
		Me.Button6.BackColor = System.Drawing.SystemColors.Control
		Me.Button6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button6.Location = New System.Drawing.Point(552, 288)
		Me.Button6.Name = "Button6"
		Me.Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button6.Size = New System.Drawing.Size(72, 20)
		Me.Button6.TabIndex = 85
		Me.Button6.Text = "Copy"
		Me.Button6.UseVisualStyleBackColor = False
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
		Me.SpcNavBar1.TabIndex = 86
		'
		'frmBuildingDef1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 427)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.Button6)
		Me.Controls.Add(Me.Button5)
		Me.Controls.Add(Me.Button4)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.cmbCustomProfile)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.txtNumFloors)
		Me.Controls.Add(Me.txtTotalArea)
		Me.Controls.Add(Me.txtCondArea)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cmbVintage)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me._txtOnTime_6)
		Me.Controls.Add(Me._txtOnTime_5)
		Me.Controls.Add(Me._txtOnTime_4)
		Me.Controls.Add(Me._txtOnTime_3)
		Me.Controls.Add(Me._txtOnTime_2)
		Me.Controls.Add(Me._txtOnTime_1)
		Me.Controls.Add(Me._txtOnTime_0)
		Me.Controls.Add(Me._txtOffTime_6)
		Me.Controls.Add(Me._txtOffTime_5)
		Me.Controls.Add(Me._txtOffTime_4)
		Me.Controls.Add(Me._txtOffTime_3)
		Me.Controls.Add(Me._txtOffTime_2)
		Me.Controls.Add(Me._txtOffTime_1)
		Me.Controls.Add(Me._txtOffTime_0)
		Me.Controls.Add(Me.cmdCustomBldg)
		Me.Controls.Add(Me.cmb24Hour)
		Me.Controls.Add(Me.cboCity)
		Me.Controls.Add(Me.cboBuildingType)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lblTotalHours)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblBldgDescp)
		Me.Controls.Add(Me.lblSysOpHrs)
		Me.Controls.Add(Me.lblSunday)
		Me.Controls.Add(Me.lblTuesday)
		Me.Controls.Add(Me.lblOffTime)
		Me.Controls.Add(Me.lblThursday)
		Me.Controls.Add(Me.lblSaturday)
		Me.Controls.Add(Me.lblMonday)
		Me.Controls.Add(Me.lblWednesday)
		Me.Controls.Add(Me.lblFriday)
		Me.Controls.Add(Me.lblOnTime)
		Me.Controls.Add(Me.lblCondArea)
		Me.Controls.Add(Me.lblCity)
		Me.Controls.Add(Me.lblBldgType)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmBuildingDef1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.txtOffTime, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtOnTime, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
