Partial Class frmBuildingDef2
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblOffTime = New System.Windows.Forms.Label
        Me.lblOnTime = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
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
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblBldgDescp = New System.Windows.Forms.Label
        Me.lblSysOpHrs = New System.Windows.Forms.Label
        Me.lblMonday = New System.Windows.Forms.Label
        Me.txtOffTime = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.txtOnTime = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.cmbLevel_6 = New System.Windows.Forms.ComboBox
        Me.cmbLevel_5 = New System.Windows.Forms.ComboBox
        Me.cmbLevel_4 = New System.Windows.Forms.ComboBox
        Me.cmbLevel_3 = New System.Windows.Forms.ComboBox
        Me.cmbLevel_2 = New System.Windows.Forms.ComboBox
        Me.cmbLevel_1 = New System.Windows.Forms.ComboBox
        Me.cmbLevel_0 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.cmbLevel = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblMondayOn = New System.Windows.Forms.Label
        Me.lblTuesdayOn = New System.Windows.Forms.Label
        Me.lblWednesdayOn = New System.Windows.Forms.Label
        Me.lblThursdayOn = New System.Windows.Forms.Label
        Me.lblFridayOn = New System.Windows.Forms.Label
        Me.lblSaturdayOn = New System.Windows.Forms.Label
        Me.lblSundayOn = New System.Windows.Forms.Label
        Me.lblMondayOff = New System.Windows.Forms.Label
        Me.lblTuesdayOff = New System.Windows.Forms.Label
        Me.lblWednesdayOff = New System.Windows.Forms.Label
        Me.lblThursdayOff = New System.Windows.Forms.Label
        Me.lblFridayOff = New System.Windows.Forms.Label
        Me.lblSaturdayOff = New System.Windows.Forms.Label
        Me.lblSundayOff = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.txtOffTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOnTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOffTime
        '
        Me.lblOffTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOffTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOffTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOffTime.Location = New System.Drawing.Point(8, 280)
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
        Me.lblOnTime.Location = New System.Drawing.Point(8, 256)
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
        Me.Label7.Location = New System.Drawing.Point(128, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(376, 17)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Building Normal Usage Hours (100 - 80% Occupancy/Operation)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label7, "Enter time as 08:00")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(112, 320)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(424, 17)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Usage Levels During Periods of Reduced Occupancy/Operation (80 - 10%)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "Enter time as 08:00")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 344)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Level of Usage"
        Me.ToolTip1.SetToolTip(Me.Label2, "Enter time as 08:00")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(144, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(344, 17)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "Air Conditioning System Operating Hours"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label3, "Enter time as 08:00")
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 176)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(97, 17)
        Me.Label25.TabIndex = 99
        Me.Label25.Text = "End Time"
        Me.ToolTip1.SetToolTip(Me.Label25, "Enter Time as 20:00")
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 160)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(97, 17)
        Me.Label26.TabIndex = 98
        Me.Label26.Text = "Start Time"
        Me.ToolTip1.SetToolTip(Me.Label26, "Enter time as 08:00")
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
        Me._txtOnTime_6.Location = New System.Drawing.Point(544, 256)
        Me._txtOnTime_6.Name = "_txtOnTime_6"
        Me._txtOnTime_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOnTime_6.Size = New System.Drawing.Size(72, 22)
        Me._txtOnTime_6.TabIndex = 23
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
        Me._txtOnTime_5.Location = New System.Drawing.Point(472, 256)
        Me._txtOnTime_5.Name = "_txtOnTime_5"
        Me._txtOnTime_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOnTime_5.Size = New System.Drawing.Size(72, 22)
        Me._txtOnTime_5.TabIndex = 21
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
        Me._txtOnTime_4.Location = New System.Drawing.Point(400, 256)
        Me._txtOnTime_4.Name = "_txtOnTime_4"
        Me._txtOnTime_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOnTime_4.Size = New System.Drawing.Size(72, 22)
        Me._txtOnTime_4.TabIndex = 19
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
        Me._txtOnTime_3.Location = New System.Drawing.Point(328, 256)
        Me._txtOnTime_3.Name = "_txtOnTime_3"
        Me._txtOnTime_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOnTime_3.Size = New System.Drawing.Size(72, 22)
        Me._txtOnTime_3.TabIndex = 17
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
        Me._txtOnTime_2.Location = New System.Drawing.Point(256, 256)
        Me._txtOnTime_2.Name = "_txtOnTime_2"
        Me._txtOnTime_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOnTime_2.Size = New System.Drawing.Size(72, 22)
        Me._txtOnTime_2.TabIndex = 15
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
        Me._txtOnTime_1.Location = New System.Drawing.Point(184, 256)
        Me._txtOnTime_1.Name = "_txtOnTime_1"
        Me._txtOnTime_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOnTime_1.Size = New System.Drawing.Size(72, 22)
        Me._txtOnTime_1.TabIndex = 13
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
        Me._txtOnTime_0.Location = New System.Drawing.Point(112, 256)
        Me._txtOnTime_0.Name = "_txtOnTime_0"
        Me._txtOnTime_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOnTime_0.Size = New System.Drawing.Size(72, 22)
        Me._txtOnTime_0.TabIndex = 11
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
        Me._txtOffTime_6.Location = New System.Drawing.Point(544, 280)
        Me._txtOffTime_6.Name = "_txtOffTime_6"
        Me._txtOffTime_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOffTime_6.Size = New System.Drawing.Size(72, 22)
        Me._txtOffTime_6.TabIndex = 24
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
        Me._txtOffTime_5.Location = New System.Drawing.Point(472, 280)
        Me._txtOffTime_5.Name = "_txtOffTime_5"
        Me._txtOffTime_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOffTime_5.Size = New System.Drawing.Size(72, 22)
        Me._txtOffTime_5.TabIndex = 22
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
        Me._txtOffTime_4.Location = New System.Drawing.Point(400, 280)
        Me._txtOffTime_4.Name = "_txtOffTime_4"
        Me._txtOffTime_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOffTime_4.Size = New System.Drawing.Size(72, 22)
        Me._txtOffTime_4.TabIndex = 20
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
        Me._txtOffTime_3.Location = New System.Drawing.Point(328, 280)
        Me._txtOffTime_3.Name = "_txtOffTime_3"
        Me._txtOffTime_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOffTime_3.Size = New System.Drawing.Size(72, 22)
        Me._txtOffTime_3.TabIndex = 18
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
        Me._txtOffTime_2.Location = New System.Drawing.Point(256, 280)
        Me._txtOffTime_2.Name = "_txtOffTime_2"
        Me._txtOffTime_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOffTime_2.Size = New System.Drawing.Size(72, 22)
        Me._txtOffTime_2.TabIndex = 16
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
        Me._txtOffTime_1.Location = New System.Drawing.Point(184, 280)
        Me._txtOffTime_1.Name = "_txtOffTime_1"
        Me._txtOffTime_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOffTime_1.Size = New System.Drawing.Size(72, 22)
        Me._txtOffTime_1.TabIndex = 14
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
        Me._txtOffTime_0.Location = New System.Drawing.Point(112, 280)
        Me._txtOffTime_0.Name = "_txtOffTime_0"
        Me._txtOffTime_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOffTime_0.Size = New System.Drawing.Size(72, 22)
        Me._txtOffTime_0.TabIndex = 12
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
        'lblBldgDescp
        '
        Me.lblBldgDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBldgDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBldgDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBldgDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBldgDescp.Location = New System.Drawing.Point(79, 56)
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
        Me.lblSysOpHrs.Location = New System.Drawing.Point(200, 96)
        Me.lblSysOpHrs.Name = "lblSysOpHrs"
        Me.lblSysOpHrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSysOpHrs.Size = New System.Drawing.Size(232, 17)
        Me.lblSysOpHrs.TabIndex = 33
        Me.lblSysOpHrs.Text = "Custom Building Operating Profile"
        Me.lblSysOpHrs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMonday
        '
        Me.lblMonday.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMonday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMonday.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMonday.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMonday.Location = New System.Drawing.Point(8, 240)
        Me.lblMonday.Name = "lblMonday"
        Me.lblMonday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMonday.Size = New System.Drawing.Size(176, 17)
        Me.lblMonday.TabIndex = 27
        Me.lblMonday.Text = "Copy from previous day"
        Me.lblMonday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleOnChange
        Me.ScaleLayout1.IsSPCForm = True
        '
        'cmbLevel_6
        '
        Me.cmbLevel_6.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLevel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLevel_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel_6.DropDownWidth = 150
        Me.cmbLevel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLevel.SetIndex(Me.cmbLevel_6, CType(6, Short))
        Me.cmbLevel_6.Items.AddRange(New Object() {"Light (20%-10%)", "Semi-Light (40%-20%)", "Medium (60%-40%)", "Semi-Heavy (80%-60%)"})
        Me.cmbLevel_6.Location = New System.Drawing.Point(544, 344)
        Me.cmbLevel_6.Name = "cmbLevel_6"
        Me.cmbLevel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLevel_6.Size = New System.Drawing.Size(72, 22)
        Me.cmbLevel_6.TabIndex = 67
        '
        'cmbLevel_5
        '
        Me.cmbLevel_5.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLevel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLevel_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel_5.DropDownWidth = 150
        Me.cmbLevel_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLevel.SetIndex(Me.cmbLevel_5, CType(5, Short))
        Me.cmbLevel_5.Items.AddRange(New Object() {"Light (20%-10%)", "Semi-Light (40%-20%)", "Medium (60%-40%)", "Semi-Heavy (80%-60%)"})
        Me.cmbLevel_5.Location = New System.Drawing.Point(472, 344)
        Me.cmbLevel_5.Name = "cmbLevel_5"
        Me.cmbLevel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLevel_5.Size = New System.Drawing.Size(72, 22)
        Me.cmbLevel_5.TabIndex = 66
        '
        'cmbLevel_4
        '
        Me.cmbLevel_4.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLevel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLevel_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel_4.DropDownWidth = 150
        Me.cmbLevel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLevel.SetIndex(Me.cmbLevel_4, CType(4, Short))
        Me.cmbLevel_4.Items.AddRange(New Object() {"Light (20%-10%)", "Semi-Light (40%-20%)", "Medium (60%-40%)", "Semi-Heavy (80%-60%)"})
        Me.cmbLevel_4.Location = New System.Drawing.Point(400, 344)
        Me.cmbLevel_4.Name = "cmbLevel_4"
        Me.cmbLevel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLevel_4.Size = New System.Drawing.Size(72, 22)
        Me.cmbLevel_4.TabIndex = 65
        '
        'cmbLevel_3
        '
        Me.cmbLevel_3.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLevel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLevel_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel_3.DropDownWidth = 150
        Me.cmbLevel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLevel.SetIndex(Me.cmbLevel_3, CType(3, Short))
        Me.cmbLevel_3.Items.AddRange(New Object() {"Light (20%-10%)", "Semi-Light (40%-20%)", "Medium (60%-40%)", "Semi-Heavy (80%-60%)"})
        Me.cmbLevel_3.Location = New System.Drawing.Point(328, 344)
        Me.cmbLevel_3.Name = "cmbLevel_3"
        Me.cmbLevel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLevel_3.Size = New System.Drawing.Size(72, 22)
        Me.cmbLevel_3.TabIndex = 64
        '
        'cmbLevel_2
        '
        Me.cmbLevel_2.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLevel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLevel_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel_2.DropDownWidth = 150
        Me.cmbLevel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLevel.SetIndex(Me.cmbLevel_2, CType(2, Short))
        Me.cmbLevel_2.Items.AddRange(New Object() {"Light (20%-10%)", "Semi-Light (40%-20%)", "Medium (60%-40%)", "Semi-Heavy (80%-60%)"})
        Me.cmbLevel_2.Location = New System.Drawing.Point(256, 344)
        Me.cmbLevel_2.Name = "cmbLevel_2"
        Me.cmbLevel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLevel_2.Size = New System.Drawing.Size(72, 22)
        Me.cmbLevel_2.TabIndex = 63
        '
        'cmbLevel_1
        '
        Me.cmbLevel_1.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLevel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLevel_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel_1.DropDownWidth = 150
        Me.cmbLevel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLevel.SetIndex(Me.cmbLevel_1, CType(1, Short))
        Me.cmbLevel_1.Items.AddRange(New Object() {"Light (20%-10%)", "Semi-Light (40%-20%)", "Medium (60%-40%)", "Semi-Heavy (80%-60%)"})
        Me.cmbLevel_1.Location = New System.Drawing.Point(184, 344)
        Me.cmbLevel_1.Name = "cmbLevel_1"
        Me.cmbLevel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLevel_1.Size = New System.Drawing.Size(72, 22)
        Me.cmbLevel_1.TabIndex = 62
        '
        'cmbLevel_0
        '
        Me.cmbLevel_0.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLevel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLevel_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel_0.DropDownWidth = 150
        Me.cmbLevel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLevel.SetIndex(Me.cmbLevel_0, CType(0, Short))
        Me.cmbLevel_0.Items.AddRange(New Object() {"Light (20%-10%)", "Semi-Light (40%-20%)", "Medium (60%-40%)", "Semi-Heavy (80%-60%)"})
        Me.cmbLevel_0.Location = New System.Drawing.Point(112, 344)
        Me.cmbLevel_0.Name = "cmbLevel_0"
        Me.cmbLevel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLevel_0.Size = New System.Drawing.Size(72, 22)
        Me.cmbLevel_0.TabIndex = 61
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(544, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(72, 17)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Sunday"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(184, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(72, 17)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "Tuesday"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(328, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(72, 17)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Thursday"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(472, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(72, 17)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "Saturday"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(112, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(72, 17)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "Monday"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(256, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(72, 17)
        Me.Label10.TabIndex = 71
        Me.Label10.Text = "Wednesday"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(400, 144)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(72, 17)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "Friday"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(184, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(72, 20)
        Me.Button1.TabIndex = 78
        Me.Button1.Text = "Copy"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(256, 240)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(72, 20)
        Me.Button2.TabIndex = 79
        Me.Button2.Text = "Copy"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(328, 240)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(72, 20)
        Me.Button3.TabIndex = 80
        Me.Button3.Text = "Copy"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Location = New System.Drawing.Point(400, 240)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button4.Size = New System.Drawing.Size(72, 20)
        Me.Button4.TabIndex = 81
        Me.Button4.Text = "Copy"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Location = New System.Drawing.Point(472, 240)
        Me.Button5.Name = "Button5"
        Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button5.Size = New System.Drawing.Size(72, 20)
        Me.Button5.TabIndex = 82
        Me.Button5.Text = "Copy"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Location = New System.Drawing.Point(544, 240)
        Me.Button6.Name = "Button6"
        Me.Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button6.Size = New System.Drawing.Size(72, 20)
        Me.Button6.TabIndex = 83
        Me.Button6.Text = "Copy"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'lblMondayOn
        '
        Me.lblMondayOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMondayOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMondayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMondayOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMondayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMondayOn.Location = New System.Drawing.Point(112, 160)
        Me.lblMondayOn.Name = "lblMondayOn"
        Me.lblMondayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMondayOn.Size = New System.Drawing.Size(73, 17)
        Me.lblMondayOn.TabIndex = 84
        Me.lblMondayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTuesdayOn
        '
        Me.lblTuesdayOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTuesdayOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTuesdayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTuesdayOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuesdayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTuesdayOn.Location = New System.Drawing.Point(184, 160)
        Me.lblTuesdayOn.Name = "lblTuesdayOn"
        Me.lblTuesdayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTuesdayOn.Size = New System.Drawing.Size(73, 17)
        Me.lblTuesdayOn.TabIndex = 85
        Me.lblTuesdayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWednesdayOn
        '
        Me.lblWednesdayOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblWednesdayOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWednesdayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWednesdayOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWednesdayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWednesdayOn.Location = New System.Drawing.Point(256, 160)
        Me.lblWednesdayOn.Name = "lblWednesdayOn"
        Me.lblWednesdayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWednesdayOn.Size = New System.Drawing.Size(73, 17)
        Me.lblWednesdayOn.TabIndex = 86
        Me.lblWednesdayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThursdayOn
        '
        Me.lblThursdayOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblThursdayOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThursdayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblThursdayOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThursdayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThursdayOn.Location = New System.Drawing.Point(328, 160)
        Me.lblThursdayOn.Name = "lblThursdayOn"
        Me.lblThursdayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblThursdayOn.Size = New System.Drawing.Size(73, 17)
        Me.lblThursdayOn.TabIndex = 87
        Me.lblThursdayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFridayOn
        '
        Me.lblFridayOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblFridayOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFridayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFridayOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFridayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFridayOn.Location = New System.Drawing.Point(400, 160)
        Me.lblFridayOn.Name = "lblFridayOn"
        Me.lblFridayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFridayOn.Size = New System.Drawing.Size(73, 17)
        Me.lblFridayOn.TabIndex = 88
        Me.lblFridayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSaturdayOn
        '
        Me.lblSaturdayOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaturdayOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaturdayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaturdayOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaturdayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaturdayOn.Location = New System.Drawing.Point(472, 160)
        Me.lblSaturdayOn.Name = "lblSaturdayOn"
        Me.lblSaturdayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaturdayOn.Size = New System.Drawing.Size(73, 17)
        Me.lblSaturdayOn.TabIndex = 89
        Me.lblSaturdayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSundayOn
        '
        Me.lblSundayOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSundayOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSundayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSundayOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSundayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSundayOn.Location = New System.Drawing.Point(544, 160)
        Me.lblSundayOn.Name = "lblSundayOn"
        Me.lblSundayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSundayOn.Size = New System.Drawing.Size(73, 17)
        Me.lblSundayOn.TabIndex = 90
        Me.lblSundayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMondayOff
        '
        Me.lblMondayOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMondayOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMondayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMondayOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMondayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMondayOff.Location = New System.Drawing.Point(112, 176)
        Me.lblMondayOff.Name = "lblMondayOff"
        Me.lblMondayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMondayOff.Size = New System.Drawing.Size(73, 17)
        Me.lblMondayOff.TabIndex = 91
        Me.lblMondayOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTuesdayOff
        '
        Me.lblTuesdayOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTuesdayOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTuesdayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTuesdayOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuesdayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTuesdayOff.Location = New System.Drawing.Point(184, 176)
        Me.lblTuesdayOff.Name = "lblTuesdayOff"
        Me.lblTuesdayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTuesdayOff.Size = New System.Drawing.Size(73, 17)
        Me.lblTuesdayOff.TabIndex = 92
        Me.lblTuesdayOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWednesdayOff
        '
        Me.lblWednesdayOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblWednesdayOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWednesdayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWednesdayOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWednesdayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWednesdayOff.Location = New System.Drawing.Point(256, 176)
        Me.lblWednesdayOff.Name = "lblWednesdayOff"
        Me.lblWednesdayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWednesdayOff.Size = New System.Drawing.Size(73, 17)
        Me.lblWednesdayOff.TabIndex = 93
        Me.lblWednesdayOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThursdayOff
        '
        Me.lblThursdayOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblThursdayOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThursdayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblThursdayOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThursdayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThursdayOff.Location = New System.Drawing.Point(328, 176)
        Me.lblThursdayOff.Name = "lblThursdayOff"
        Me.lblThursdayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblThursdayOff.Size = New System.Drawing.Size(73, 17)
        Me.lblThursdayOff.TabIndex = 94
        Me.lblThursdayOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFridayOff
        '
        Me.lblFridayOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblFridayOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFridayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFridayOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFridayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFridayOff.Location = New System.Drawing.Point(400, 176)
        Me.lblFridayOff.Name = "lblFridayOff"
        Me.lblFridayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFridayOff.Size = New System.Drawing.Size(73, 17)
        Me.lblFridayOff.TabIndex = 95
        Me.lblFridayOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSaturdayOff
        '
        Me.lblSaturdayOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaturdayOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaturdayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaturdayOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaturdayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaturdayOff.Location = New System.Drawing.Point(472, 176)
        Me.lblSaturdayOff.Name = "lblSaturdayOff"
        Me.lblSaturdayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaturdayOff.Size = New System.Drawing.Size(73, 17)
        Me.lblSaturdayOff.TabIndex = 96
        Me.lblSaturdayOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSundayOff
        '
        Me.lblSundayOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSundayOff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSundayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSundayOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSundayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSundayOff.Location = New System.Drawing.Point(544, 176)
        Me.lblSundayOff.Name = "lblSundayOff"
        Me.lblSundayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSundayOff.Size = New System.Drawing.Size(73, 17)
        Me.lblSundayOff.TabIndex = 97
        Me.lblSundayOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 372)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 100
        '
        'frmBuildingDef2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblSundayOff)
        Me.Controls.Add(Me.lblSaturdayOff)
        Me.Controls.Add(Me.lblFridayOff)
        Me.Controls.Add(Me.lblThursdayOff)
        Me.Controls.Add(Me.lblWednesdayOff)
        Me.Controls.Add(Me.lblTuesdayOff)
        Me.Controls.Add(Me.lblMondayOff)
        Me.Controls.Add(Me.lblSundayOn)
        Me.Controls.Add(Me.lblSaturdayOn)
        Me.Controls.Add(Me.lblFridayOn)
        Me.Controls.Add(Me.lblThursdayOn)
        Me.Controls.Add(Me.lblWednesdayOn)
        Me.Controls.Add(Me.lblTuesdayOn)
        Me.Controls.Add(Me.lblMondayOn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbLevel_6)
        Me.Controls.Add(Me.cmbLevel_5)
        Me.Controls.Add(Me.cmbLevel_4)
        Me.Controls.Add(Me.cmbLevel_3)
        Me.Controls.Add(Me.cmbLevel_2)
        Me.Controls.Add(Me.cmbLevel_1)
        Me.Controls.Add(Me.cmbLevel_0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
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
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblBldgDescp)
        Me.Controls.Add(Me.lblSysOpHrs)
        Me.Controls.Add(Me.lblOffTime)
        Me.Controls.Add(Me.lblMonday)
        Me.Controls.Add(Me.lblOnTime)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmBuildingDef2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.txtOffTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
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
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblBldgDescp As System.Windows.Forms.Label
    Public WithEvents lblSysOpHrs As System.Windows.Forms.Label
    Public WithEvents lblOffTime As System.Windows.Forms.Label
    Public WithEvents lblMonday As System.Windows.Forms.Label
    Public WithEvents lblOnTime As System.Windows.Forms.Label
    Public WithEvents txtOffTime As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents txtOnTime As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Button6 As System.Windows.Forms.Button
    Public WithEvents cmbLevel_3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbLevel_2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbLevel_1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbLevel_0 As System.Windows.Forms.ComboBox
    Public WithEvents cmbLevel_6 As System.Windows.Forms.ComboBox
    Public WithEvents cmbLevel_5 As System.Windows.Forms.ComboBox
    Public WithEvents cmbLevel_4 As System.Windows.Forms.ComboBox
    Public WithEvents cmbLevel As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents lblMondayOn As System.Windows.Forms.Label
    Public WithEvents lblTuesdayOn As System.Windows.Forms.Label
    Public WithEvents lblWednesdayOn As System.Windows.Forms.Label
    Public WithEvents lblThursdayOn As System.Windows.Forms.Label
    Public WithEvents lblFridayOn As System.Windows.Forms.Label
    Public WithEvents lblSaturdayOn As System.Windows.Forms.Label
    Public WithEvents lblSundayOn As System.Windows.Forms.Label
    Public WithEvents lblMondayOff As System.Windows.Forms.Label
    Public WithEvents lblTuesdayOff As System.Windows.Forms.Label
    Public WithEvents lblWednesdayOff As System.Windows.Forms.Label
    Public WithEvents lblThursdayOff As System.Windows.Forms.Label
    Public WithEvents lblFridayOff As System.Windows.Forms.Label
    Public WithEvents lblSaturdayOff As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblSundayOff As System.Windows.Forms.Label

End Class
