<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_BuildingOperations
    Inherits Ctrl_RootStage

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbClosesSun1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesHol1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesSat1 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelOpens1 = New EngageAPI.DataControls.EngageLabel
        Me.cbClosesFri1 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelCloses1 = New EngageAPI.DataControls.EngageLabel
        Me.cbClosesThu1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesWed1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesTue1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesMon1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensHol1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensSun1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensSat1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensFri1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensThu1 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelSeason1 = New EngageAPI.DataControls.EngageLabel
        Me.cbOpensWed1 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelDates1 = New EngageAPI.DataControls.EngageLabel
        Me.cbOpensTue1 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensMon1 = New EngageAPI.DataControls.EngageComboBox
        Me.grpFirSeason = New EngageAPI.DataControls.EngageGroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonCopyHours = New System.Windows.Forms.Button
        Me.grpSecSeason = New EngageAPI.DataControls.EngageGroupBox
        Me.LabelSeason2 = New EngageAPI.DataControls.EngageLabel
        Me.cbClosesMon2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensMon2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensTue2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesTue2 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelDates2 = New EngageAPI.DataControls.EngageLabel
        Me.cbOpensHol2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensWed2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesSun2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesWed2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensSun2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesHol2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensThu2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesSat2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesThu2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensSat2 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelOpens2 = New EngageAPI.DataControls.EngageLabel
        Me.LabelCloses2 = New EngageAPI.DataControls.EngageLabel
        Me.cbOpensFri2 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesFri2 = New EngageAPI.DataControls.EngageComboBox
        Me.grpTerSeason = New EngageAPI.DataControls.EngageGroupBox
        Me.LabelSeason3 = New EngageAPI.DataControls.EngageLabel
        Me.cbClosesMon3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensMon3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensTue3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesTue3 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelDates3 = New EngageAPI.DataControls.EngageLabel
        Me.cbOpensHol3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensWed3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesSun3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesWed3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensSun3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesHol3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensThu3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesSat3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesThu3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbOpensSat3 = New EngageAPI.DataControls.EngageComboBox
        Me.LabelOpens3 = New EngageAPI.DataControls.EngageLabel
        Me.LabelCloses3 = New EngageAPI.DataControls.EngageLabel
        Me.cbOpensFri3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbClosesFri3 = New EngageAPI.DataControls.EngageComboBox
        Me.cbBuildingShellComponent = New EngageAPI.DataControls.EngageComboBox
        Me.Label13 = New EngageAPI.DataControls.EngageLabel
        Me.Label14 = New EngageAPI.DataControls.EngageLabel
        Me.Label12 = New EngageAPI.DataControls.EngageLabel
        Me.Label15 = New EngageAPI.DataControls.EngageLabel
        Me.Label11 = New EngageAPI.DataControls.EngageLabel
        Me.Label16 = New EngageAPI.DataControls.EngageLabel
        Me.Label18 = New EngageAPI.DataControls.EngageLabel
        Me.Label17 = New EngageAPI.DataControls.EngageLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        Me.grpFirSeason.SuspendLayout()
        Me.grpSecSeason.SuspendLayout()
        Me.grpTerSeason.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(262, 21)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Select Active Building Shell:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cbClosesSun1
        '
        Me.cbClosesSun1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesSun1.EngageDataSource = Nothing
        Me.cbClosesSun1.FormattingEnabled = True
        Me.cbClosesSun1.Location = New System.Drawing.Point(98, 236)
        Me.cbClosesSun1.MaxDropDownItems = 20
        Me.cbClosesSun1.Name = "cbClosesSun1"
        Me.cbClosesSun1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesSun1.TabIndex = 145
        '
        'cbClosesHol1
        '
        Me.cbClosesHol1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesHol1.EngageDataSource = Nothing
        Me.cbClosesHol1.FormattingEnabled = True
        Me.cbClosesHol1.Location = New System.Drawing.Point(98, 263)
        Me.cbClosesHol1.MaxDropDownItems = 20
        Me.cbClosesHol1.Name = "cbClosesHol1"
        Me.cbClosesHol1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesHol1.TabIndex = 146
        '
        'cbClosesSat1
        '
        Me.cbClosesSat1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesSat1.EngageDataSource = Nothing
        Me.cbClosesSat1.FormattingEnabled = True
        Me.cbClosesSat1.Location = New System.Drawing.Point(98, 209)
        Me.cbClosesSat1.MaxDropDownItems = 20
        Me.cbClosesSat1.Name = "cbClosesSat1"
        Me.cbClosesSat1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesSat1.TabIndex = 144
        '
        'LabelOpens1
        '
        Me.LabelOpens1.EngageDataSource = Nothing
        Me.LabelOpens1.Location = New System.Drawing.Point(5, 50)
        Me.LabelOpens1.Name = "LabelOpens1"
        Me.LabelOpens1.Size = New System.Drawing.Size(87, 21)
        Me.LabelOpens1.TabIndex = 147
        Me.LabelOpens1.Text = "Opens At"
        Me.LabelOpens1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbClosesFri1
        '
        Me.cbClosesFri1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesFri1.EngageDataSource = Nothing
        Me.cbClosesFri1.FormattingEnabled = True
        Me.cbClosesFri1.Location = New System.Drawing.Point(98, 182)
        Me.cbClosesFri1.MaxDropDownItems = 20
        Me.cbClosesFri1.Name = "cbClosesFri1"
        Me.cbClosesFri1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesFri1.TabIndex = 143
        '
        'LabelCloses1
        '
        Me.LabelCloses1.EngageDataSource = Nothing
        Me.LabelCloses1.Location = New System.Drawing.Point(98, 50)
        Me.LabelCloses1.Name = "LabelCloses1"
        Me.LabelCloses1.Size = New System.Drawing.Size(87, 21)
        Me.LabelCloses1.TabIndex = 148
        Me.LabelCloses1.Text = "Closes At"
        Me.LabelCloses1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbClosesThu1
        '
        Me.cbClosesThu1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesThu1.EngageDataSource = Nothing
        Me.cbClosesThu1.FormattingEnabled = True
        Me.cbClosesThu1.Location = New System.Drawing.Point(98, 155)
        Me.cbClosesThu1.MaxDropDownItems = 20
        Me.cbClosesThu1.Name = "cbClosesThu1"
        Me.cbClosesThu1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesThu1.TabIndex = 142
        '
        'cbClosesWed1
        '
        Me.cbClosesWed1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesWed1.EngageDataSource = Nothing
        Me.cbClosesWed1.FormattingEnabled = True
        Me.cbClosesWed1.Location = New System.Drawing.Point(98, 128)
        Me.cbClosesWed1.MaxDropDownItems = 20
        Me.cbClosesWed1.Name = "cbClosesWed1"
        Me.cbClosesWed1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesWed1.TabIndex = 141
        '
        'cbClosesTue1
        '
        Me.cbClosesTue1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesTue1.EngageDataSource = Nothing
        Me.cbClosesTue1.FormattingEnabled = True
        Me.cbClosesTue1.Location = New System.Drawing.Point(98, 101)
        Me.cbClosesTue1.MaxDropDownItems = 20
        Me.cbClosesTue1.Name = "cbClosesTue1"
        Me.cbClosesTue1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesTue1.TabIndex = 140
        '
        'cbClosesMon1
        '
        Me.cbClosesMon1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesMon1.EngageDataSource = Nothing
        Me.cbClosesMon1.FormattingEnabled = True
        Me.cbClosesMon1.Location = New System.Drawing.Point(98, 74)
        Me.cbClosesMon1.MaxDropDownItems = 20
        Me.cbClosesMon1.Name = "cbClosesMon1"
        Me.cbClosesMon1.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesMon1.TabIndex = 139
        '
        'cbOpensHol1
        '
        Me.cbOpensHol1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensHol1.EngageDataSource = Nothing
        Me.cbOpensHol1.FormattingEnabled = True
        Me.cbOpensHol1.Location = New System.Drawing.Point(5, 263)
        Me.cbOpensHol1.MaxDropDownItems = 20
        Me.cbOpensHol1.Name = "cbOpensHol1"
        Me.cbOpensHol1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensHol1.TabIndex = 138
        '
        'cbOpensSun1
        '
        Me.cbOpensSun1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensSun1.EngageDataSource = Nothing
        Me.cbOpensSun1.FormattingEnabled = True
        Me.cbOpensSun1.Location = New System.Drawing.Point(5, 236)
        Me.cbOpensSun1.MaxDropDownItems = 20
        Me.cbOpensSun1.Name = "cbOpensSun1"
        Me.cbOpensSun1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensSun1.TabIndex = 137
        '
        'cbOpensSat1
        '
        Me.cbOpensSat1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensSat1.EngageDataSource = Nothing
        Me.cbOpensSat1.FormattingEnabled = True
        Me.cbOpensSat1.Location = New System.Drawing.Point(5, 209)
        Me.cbOpensSat1.MaxDropDownItems = 20
        Me.cbOpensSat1.Name = "cbOpensSat1"
        Me.cbOpensSat1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensSat1.TabIndex = 136
        '
        'cbOpensFri1
        '
        Me.cbOpensFri1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensFri1.EngageDataSource = Nothing
        Me.cbOpensFri1.FormattingEnabled = True
        Me.cbOpensFri1.Location = New System.Drawing.Point(5, 182)
        Me.cbOpensFri1.MaxDropDownItems = 20
        Me.cbOpensFri1.Name = "cbOpensFri1"
        Me.cbOpensFri1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensFri1.TabIndex = 135
        '
        'cbOpensThu1
        '
        Me.cbOpensThu1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensThu1.EngageDataSource = Nothing
        Me.cbOpensThu1.FormattingEnabled = True
        Me.cbOpensThu1.Location = New System.Drawing.Point(5, 155)
        Me.cbOpensThu1.MaxDropDownItems = 20
        Me.cbOpensThu1.Name = "cbOpensThu1"
        Me.cbOpensThu1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensThu1.TabIndex = 134
        '
        'LabelSeason1
        '
        Me.LabelSeason1.EngageDataSource = Nothing
        Me.LabelSeason1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeason1.Location = New System.Drawing.Point(5, 13)
        Me.LabelSeason1.Name = "LabelSeason1"
        Me.LabelSeason1.Size = New System.Drawing.Size(180, 21)
        Me.LabelSeason1.TabIndex = 157
        Me.LabelSeason1.Text = "Season #1 Label "
        Me.LabelSeason1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOpensWed1
        '
        Me.cbOpensWed1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensWed1.EngageDataSource = Nothing
        Me.cbOpensWed1.FormattingEnabled = True
        Me.cbOpensWed1.Location = New System.Drawing.Point(5, 128)
        Me.cbOpensWed1.MaxDropDownItems = 20
        Me.cbOpensWed1.Name = "cbOpensWed1"
        Me.cbOpensWed1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensWed1.TabIndex = 133
        '
        'LabelDates1
        '
        Me.LabelDates1.EngageDataSource = Nothing
        Me.LabelDates1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDates1.Location = New System.Drawing.Point(3, 34)
        Me.LabelDates1.Name = "LabelDates1"
        Me.LabelDates1.Size = New System.Drawing.Size(180, 21)
        Me.LabelDates1.TabIndex = 158
        Me.LabelDates1.Text = "Season #1 Dates"
        Me.LabelDates1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOpensTue1
        '
        Me.cbOpensTue1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensTue1.EngageDataSource = Nothing
        Me.cbOpensTue1.FormattingEnabled = True
        Me.cbOpensTue1.Location = New System.Drawing.Point(5, 101)
        Me.cbOpensTue1.MaxDropDownItems = 20
        Me.cbOpensTue1.Name = "cbOpensTue1"
        Me.cbOpensTue1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensTue1.TabIndex = 132
        '
        'cbOpensMon1
        '
        Me.cbOpensMon1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensMon1.EngageDataSource = Nothing
        Me.cbOpensMon1.FormattingEnabled = True
        Me.cbOpensMon1.Location = New System.Drawing.Point(5, 74)
        Me.cbOpensMon1.MaxDropDownItems = 20
        Me.cbOpensMon1.Name = "cbOpensMon1"
        Me.cbOpensMon1.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensMon1.TabIndex = 131
        '
        'grpFirSeason
        '
        Me.grpFirSeason.Controls.Add(Me.LabelSeason1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesMon1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensMon1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensTue1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesTue1)
        Me.grpFirSeason.Controls.Add(Me.LabelDates1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensHol1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensWed1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesSun1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesWed1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensSun1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesHol1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensThu1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesSat1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesThu1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensSat1)
        Me.grpFirSeason.Controls.Add(Me.LabelOpens1)
        Me.grpFirSeason.Controls.Add(Me.LabelCloses1)
        Me.grpFirSeason.Controls.Add(Me.cbOpensFri1)
        Me.grpFirSeason.Controls.Add(Me.cbClosesFri1)
        Me.grpFirSeason.EngageDataSource = Nothing
        Me.grpFirSeason.Location = New System.Drawing.Point(46, 92)
        Me.grpFirSeason.Name = "grpFirSeason"
        Me.grpFirSeason.Padding = New System.Windows.Forms.Padding(0)
        Me.grpFirSeason.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpFirSeason.Size = New System.Drawing.Size(189, 291)
        Me.grpFirSeason.TabIndex = 160
        Me.grpFirSeason.TabStop = False
        Me.grpFirSeason.Text = "Season 1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(375, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 21)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "Copy Operating Hours of Active Shell"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label3.Visible = False
        '
        'ButtonCopyHours
        '
        Me.ButtonCopyHours.Location = New System.Drawing.Point(488, 40)
        Me.ButtonCopyHours.Name = "ButtonCopyHours"
        Me.ButtonCopyHours.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCopyHours.TabIndex = 164
        Me.ButtonCopyHours.Text = "Copy"
        Me.ButtonCopyHours.UseVisualStyleBackColor = True
        Me.ButtonCopyHours.Visible = False
        '
        'grpSecSeason
        '
        Me.grpSecSeason.Controls.Add(Me.LabelSeason2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesMon2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensMon2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensTue2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesTue2)
        Me.grpSecSeason.Controls.Add(Me.LabelDates2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensHol2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensWed2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesSun2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesWed2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensSun2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesHol2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensThu2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesSat2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesThu2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensSat2)
        Me.grpSecSeason.Controls.Add(Me.LabelOpens2)
        Me.grpSecSeason.Controls.Add(Me.LabelCloses2)
        Me.grpSecSeason.Controls.Add(Me.cbOpensFri2)
        Me.grpSecSeason.Controls.Add(Me.cbClosesFri2)
        Me.grpSecSeason.EngageDataSource = Nothing
        Me.grpSecSeason.Location = New System.Drawing.Point(241, 92)
        Me.grpSecSeason.Name = "grpSecSeason"
        Me.grpSecSeason.Padding = New System.Windows.Forms.Padding(0)
        Me.grpSecSeason.Size = New System.Drawing.Size(189, 291)
        Me.grpSecSeason.TabIndex = 161
        Me.grpSecSeason.TabStop = False
        Me.grpSecSeason.Text = "Season 2"
        '
        'LabelSeason2
        '
        Me.LabelSeason2.EngageDataSource = Nothing
        Me.LabelSeason2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeason2.Location = New System.Drawing.Point(3, 13)
        Me.LabelSeason2.Name = "LabelSeason2"
        Me.LabelSeason2.Size = New System.Drawing.Size(180, 21)
        Me.LabelSeason2.TabIndex = 157
        Me.LabelSeason2.Text = "Season #2 Label "
        Me.LabelSeason2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbClosesMon2
        '
        Me.cbClosesMon2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesMon2.EngageDataSource = Nothing
        Me.cbClosesMon2.FormattingEnabled = True
        Me.cbClosesMon2.Location = New System.Drawing.Point(99, 74)
        Me.cbClosesMon2.MaxDropDownItems = 20
        Me.cbClosesMon2.Name = "cbClosesMon2"
        Me.cbClosesMon2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesMon2.TabIndex = 139
        '
        'cbOpensMon2
        '
        Me.cbOpensMon2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensMon2.EngageDataSource = Nothing
        Me.cbOpensMon2.FormattingEnabled = True
        Me.cbOpensMon2.Location = New System.Drawing.Point(3, 74)
        Me.cbOpensMon2.MaxDropDownItems = 20
        Me.cbOpensMon2.Name = "cbOpensMon2"
        Me.cbOpensMon2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensMon2.TabIndex = 131
        '
        'cbOpensTue2
        '
        Me.cbOpensTue2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensTue2.EngageDataSource = Nothing
        Me.cbOpensTue2.FormattingEnabled = True
        Me.cbOpensTue2.Location = New System.Drawing.Point(3, 101)
        Me.cbOpensTue2.MaxDropDownItems = 20
        Me.cbOpensTue2.Name = "cbOpensTue2"
        Me.cbOpensTue2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensTue2.TabIndex = 132
        '
        'cbClosesTue2
        '
        Me.cbClosesTue2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesTue2.EngageDataSource = Nothing
        Me.cbClosesTue2.FormattingEnabled = True
        Me.cbClosesTue2.Location = New System.Drawing.Point(99, 101)
        Me.cbClosesTue2.MaxDropDownItems = 20
        Me.cbClosesTue2.Name = "cbClosesTue2"
        Me.cbClosesTue2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesTue2.TabIndex = 140
        '
        'LabelDates2
        '
        Me.LabelDates2.EngageDataSource = Nothing
        Me.LabelDates2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDates2.Location = New System.Drawing.Point(3, 34)
        Me.LabelDates2.Name = "LabelDates2"
        Me.LabelDates2.Size = New System.Drawing.Size(180, 21)
        Me.LabelDates2.TabIndex = 158
        Me.LabelDates2.Text = "Season #2 Dates"
        Me.LabelDates2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOpensHol2
        '
        Me.cbOpensHol2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensHol2.EngageDataSource = Nothing
        Me.cbOpensHol2.FormattingEnabled = True
        Me.cbOpensHol2.Location = New System.Drawing.Point(3, 263)
        Me.cbOpensHol2.MaxDropDownItems = 20
        Me.cbOpensHol2.Name = "cbOpensHol2"
        Me.cbOpensHol2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensHol2.TabIndex = 138
        '
        'cbOpensWed2
        '
        Me.cbOpensWed2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensWed2.EngageDataSource = Nothing
        Me.cbOpensWed2.FormattingEnabled = True
        Me.cbOpensWed2.Location = New System.Drawing.Point(3, 128)
        Me.cbOpensWed2.MaxDropDownItems = 20
        Me.cbOpensWed2.Name = "cbOpensWed2"
        Me.cbOpensWed2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensWed2.TabIndex = 133
        '
        'cbClosesSun2
        '
        Me.cbClosesSun2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesSun2.EngageDataSource = Nothing
        Me.cbClosesSun2.FormattingEnabled = True
        Me.cbClosesSun2.Location = New System.Drawing.Point(99, 236)
        Me.cbClosesSun2.MaxDropDownItems = 20
        Me.cbClosesSun2.Name = "cbClosesSun2"
        Me.cbClosesSun2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesSun2.TabIndex = 145
        '
        'cbClosesWed2
        '
        Me.cbClosesWed2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesWed2.EngageDataSource = Nothing
        Me.cbClosesWed2.FormattingEnabled = True
        Me.cbClosesWed2.Location = New System.Drawing.Point(99, 128)
        Me.cbClosesWed2.MaxDropDownItems = 20
        Me.cbClosesWed2.Name = "cbClosesWed2"
        Me.cbClosesWed2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesWed2.TabIndex = 141
        '
        'cbOpensSun2
        '
        Me.cbOpensSun2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensSun2.EngageDataSource = Nothing
        Me.cbOpensSun2.FormattingEnabled = True
        Me.cbOpensSun2.Location = New System.Drawing.Point(3, 236)
        Me.cbOpensSun2.MaxDropDownItems = 20
        Me.cbOpensSun2.Name = "cbOpensSun2"
        Me.cbOpensSun2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensSun2.TabIndex = 137
        '
        'cbClosesHol2
        '
        Me.cbClosesHol2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesHol2.EngageDataSource = Nothing
        Me.cbClosesHol2.FormattingEnabled = True
        Me.cbClosesHol2.Location = New System.Drawing.Point(99, 263)
        Me.cbClosesHol2.MaxDropDownItems = 20
        Me.cbClosesHol2.Name = "cbClosesHol2"
        Me.cbClosesHol2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesHol2.TabIndex = 146
        '
        'cbOpensThu2
        '
        Me.cbOpensThu2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensThu2.EngageDataSource = Nothing
        Me.cbOpensThu2.FormattingEnabled = True
        Me.cbOpensThu2.Location = New System.Drawing.Point(3, 155)
        Me.cbOpensThu2.MaxDropDownItems = 20
        Me.cbOpensThu2.Name = "cbOpensThu2"
        Me.cbOpensThu2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensThu2.TabIndex = 134
        '
        'cbClosesSat2
        '
        Me.cbClosesSat2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesSat2.EngageDataSource = Nothing
        Me.cbClosesSat2.FormattingEnabled = True
        Me.cbClosesSat2.Location = New System.Drawing.Point(99, 209)
        Me.cbClosesSat2.MaxDropDownItems = 20
        Me.cbClosesSat2.Name = "cbClosesSat2"
        Me.cbClosesSat2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesSat2.TabIndex = 144
        '
        'cbClosesThu2
        '
        Me.cbClosesThu2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesThu2.EngageDataSource = Nothing
        Me.cbClosesThu2.FormattingEnabled = True
        Me.cbClosesThu2.Location = New System.Drawing.Point(99, 155)
        Me.cbClosesThu2.MaxDropDownItems = 20
        Me.cbClosesThu2.Name = "cbClosesThu2"
        Me.cbClosesThu2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesThu2.TabIndex = 142
        '
        'cbOpensSat2
        '
        Me.cbOpensSat2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensSat2.EngageDataSource = Nothing
        Me.cbOpensSat2.FormattingEnabled = True
        Me.cbOpensSat2.Location = New System.Drawing.Point(3, 209)
        Me.cbOpensSat2.MaxDropDownItems = 20
        Me.cbOpensSat2.Name = "cbOpensSat2"
        Me.cbOpensSat2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensSat2.TabIndex = 136
        '
        'LabelOpens2
        '
        Me.LabelOpens2.EngageDataSource = Nothing
        Me.LabelOpens2.Location = New System.Drawing.Point(3, 50)
        Me.LabelOpens2.Name = "LabelOpens2"
        Me.LabelOpens2.Size = New System.Drawing.Size(87, 21)
        Me.LabelOpens2.TabIndex = 147
        Me.LabelOpens2.Text = "Opens At"
        Me.LabelOpens2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCloses2
        '
        Me.LabelCloses2.EngageDataSource = Nothing
        Me.LabelCloses2.Location = New System.Drawing.Point(99, 50)
        Me.LabelCloses2.Name = "LabelCloses2"
        Me.LabelCloses2.Size = New System.Drawing.Size(87, 21)
        Me.LabelCloses2.TabIndex = 148
        Me.LabelCloses2.Text = "Closes At"
        Me.LabelCloses2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOpensFri2
        '
        Me.cbOpensFri2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensFri2.EngageDataSource = Nothing
        Me.cbOpensFri2.FormattingEnabled = True
        Me.cbOpensFri2.Location = New System.Drawing.Point(3, 182)
        Me.cbOpensFri2.MaxDropDownItems = 20
        Me.cbOpensFri2.Name = "cbOpensFri2"
        Me.cbOpensFri2.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensFri2.TabIndex = 135
        '
        'cbClosesFri2
        '
        Me.cbClosesFri2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesFri2.EngageDataSource = Nothing
        Me.cbClosesFri2.FormattingEnabled = True
        Me.cbClosesFri2.Location = New System.Drawing.Point(99, 182)
        Me.cbClosesFri2.MaxDropDownItems = 20
        Me.cbClosesFri2.Name = "cbClosesFri2"
        Me.cbClosesFri2.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesFri2.TabIndex = 143
        '
        'grpTerSeason
        '
        Me.grpTerSeason.Controls.Add(Me.LabelSeason3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesMon3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensMon3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensTue3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesTue3)
        Me.grpTerSeason.Controls.Add(Me.LabelDates3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensHol3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensWed3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesSun3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesWed3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensSun3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesHol3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensThu3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesSat3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesThu3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensSat3)
        Me.grpTerSeason.Controls.Add(Me.LabelOpens3)
        Me.grpTerSeason.Controls.Add(Me.LabelCloses3)
        Me.grpTerSeason.Controls.Add(Me.cbOpensFri3)
        Me.grpTerSeason.Controls.Add(Me.cbClosesFri3)
        Me.grpTerSeason.EngageDataSource = Nothing
        Me.grpTerSeason.Location = New System.Drawing.Point(436, 92)
        Me.grpTerSeason.Name = "grpTerSeason"
        Me.grpTerSeason.Padding = New System.Windows.Forms.Padding(0)
        Me.grpTerSeason.Size = New System.Drawing.Size(189, 291)
        Me.grpTerSeason.TabIndex = 161
        Me.grpTerSeason.TabStop = False
        Me.grpTerSeason.Text = "Season 3"
        '
        'LabelSeason3
        '
        Me.LabelSeason3.EngageDataSource = Nothing
        Me.LabelSeason3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeason3.Location = New System.Drawing.Point(3, 13)
        Me.LabelSeason3.Name = "LabelSeason3"
        Me.LabelSeason3.Size = New System.Drawing.Size(180, 21)
        Me.LabelSeason3.TabIndex = 157
        Me.LabelSeason3.Text = "Season #3 Label "
        Me.LabelSeason3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbClosesMon3
        '
        Me.cbClosesMon3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesMon3.EngageDataSource = Nothing
        Me.cbClosesMon3.FormattingEnabled = True
        Me.cbClosesMon3.Location = New System.Drawing.Point(99, 74)
        Me.cbClosesMon3.MaxDropDownItems = 20
        Me.cbClosesMon3.Name = "cbClosesMon3"
        Me.cbClosesMon3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesMon3.TabIndex = 139
        '
        'cbOpensMon3
        '
        Me.cbOpensMon3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensMon3.EngageDataSource = Nothing
        Me.cbOpensMon3.FormattingEnabled = True
        Me.cbOpensMon3.Location = New System.Drawing.Point(3, 74)
        Me.cbOpensMon3.MaxDropDownItems = 20
        Me.cbOpensMon3.Name = "cbOpensMon3"
        Me.cbOpensMon3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensMon3.TabIndex = 131
        '
        'cbOpensTue3
        '
        Me.cbOpensTue3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensTue3.EngageDataSource = Nothing
        Me.cbOpensTue3.FormattingEnabled = True
        Me.cbOpensTue3.Location = New System.Drawing.Point(3, 101)
        Me.cbOpensTue3.MaxDropDownItems = 20
        Me.cbOpensTue3.Name = "cbOpensTue3"
        Me.cbOpensTue3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensTue3.TabIndex = 132
        '
        'cbClosesTue3
        '
        Me.cbClosesTue3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesTue3.EngageDataSource = Nothing
        Me.cbClosesTue3.FormattingEnabled = True
        Me.cbClosesTue3.Location = New System.Drawing.Point(99, 101)
        Me.cbClosesTue3.MaxDropDownItems = 20
        Me.cbClosesTue3.Name = "cbClosesTue3"
        Me.cbClosesTue3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesTue3.TabIndex = 140
        '
        'LabelDates3
        '
        Me.LabelDates3.EngageDataSource = Nothing
        Me.LabelDates3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDates3.Location = New System.Drawing.Point(3, 34)
        Me.LabelDates3.Name = "LabelDates3"
        Me.LabelDates3.Size = New System.Drawing.Size(180, 21)
        Me.LabelDates3.TabIndex = 158
        Me.LabelDates3.Text = "Season #3 Dates"
        Me.LabelDates3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOpensHol3
        '
        Me.cbOpensHol3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensHol3.EngageDataSource = Nothing
        Me.cbOpensHol3.FormattingEnabled = True
        Me.cbOpensHol3.Location = New System.Drawing.Point(3, 263)
        Me.cbOpensHol3.MaxDropDownItems = 20
        Me.cbOpensHol3.Name = "cbOpensHol3"
        Me.cbOpensHol3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensHol3.TabIndex = 138
        '
        'cbOpensWed3
        '
        Me.cbOpensWed3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensWed3.EngageDataSource = Nothing
        Me.cbOpensWed3.FormattingEnabled = True
        Me.cbOpensWed3.Location = New System.Drawing.Point(3, 128)
        Me.cbOpensWed3.MaxDropDownItems = 20
        Me.cbOpensWed3.Name = "cbOpensWed3"
        Me.cbOpensWed3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensWed3.TabIndex = 133
        '
        'cbClosesSun3
        '
        Me.cbClosesSun3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesSun3.EngageDataSource = Nothing
        Me.cbClosesSun3.FormattingEnabled = True
        Me.cbClosesSun3.Location = New System.Drawing.Point(99, 236)
        Me.cbClosesSun3.MaxDropDownItems = 20
        Me.cbClosesSun3.Name = "cbClosesSun3"
        Me.cbClosesSun3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesSun3.TabIndex = 145
        '
        'cbClosesWed3
        '
        Me.cbClosesWed3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesWed3.EngageDataSource = Nothing
        Me.cbClosesWed3.FormattingEnabled = True
        Me.cbClosesWed3.Location = New System.Drawing.Point(99, 128)
        Me.cbClosesWed3.MaxDropDownItems = 20
        Me.cbClosesWed3.Name = "cbClosesWed3"
        Me.cbClosesWed3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesWed3.TabIndex = 141
        '
        'cbOpensSun3
        '
        Me.cbOpensSun3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensSun3.EngageDataSource = Nothing
        Me.cbOpensSun3.FormattingEnabled = True
        Me.cbOpensSun3.Location = New System.Drawing.Point(3, 236)
        Me.cbOpensSun3.MaxDropDownItems = 20
        Me.cbOpensSun3.Name = "cbOpensSun3"
        Me.cbOpensSun3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensSun3.TabIndex = 137
        '
        'cbClosesHol3
        '
        Me.cbClosesHol3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesHol3.EngageDataSource = Nothing
        Me.cbClosesHol3.FormattingEnabled = True
        Me.cbClosesHol3.Location = New System.Drawing.Point(99, 263)
        Me.cbClosesHol3.MaxDropDownItems = 20
        Me.cbClosesHol3.Name = "cbClosesHol3"
        Me.cbClosesHol3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesHol3.TabIndex = 146
        '
        'cbOpensThu3
        '
        Me.cbOpensThu3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensThu3.EngageDataSource = Nothing
        Me.cbOpensThu3.FormattingEnabled = True
        Me.cbOpensThu3.Location = New System.Drawing.Point(3, 155)
        Me.cbOpensThu3.MaxDropDownItems = 20
        Me.cbOpensThu3.Name = "cbOpensThu3"
        Me.cbOpensThu3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensThu3.TabIndex = 134
        '
        'cbClosesSat3
        '
        Me.cbClosesSat3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesSat3.EngageDataSource = Nothing
        Me.cbClosesSat3.FormattingEnabled = True
        Me.cbClosesSat3.Location = New System.Drawing.Point(99, 209)
        Me.cbClosesSat3.MaxDropDownItems = 20
        Me.cbClosesSat3.Name = "cbClosesSat3"
        Me.cbClosesSat3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesSat3.TabIndex = 144
        '
        'cbClosesThu3
        '
        Me.cbClosesThu3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesThu3.EngageDataSource = Nothing
        Me.cbClosesThu3.FormattingEnabled = True
        Me.cbClosesThu3.Location = New System.Drawing.Point(99, 155)
        Me.cbClosesThu3.MaxDropDownItems = 20
        Me.cbClosesThu3.Name = "cbClosesThu3"
        Me.cbClosesThu3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesThu3.TabIndex = 142
        '
        'cbOpensSat3
        '
        Me.cbOpensSat3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensSat3.EngageDataSource = Nothing
        Me.cbOpensSat3.FormattingEnabled = True
        Me.cbOpensSat3.Location = New System.Drawing.Point(3, 209)
        Me.cbOpensSat3.MaxDropDownItems = 20
        Me.cbOpensSat3.Name = "cbOpensSat3"
        Me.cbOpensSat3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensSat3.TabIndex = 136
        '
        'LabelOpens3
        '
        Me.LabelOpens3.EngageDataSource = Nothing
        Me.LabelOpens3.Location = New System.Drawing.Point(3, 50)
        Me.LabelOpens3.Name = "LabelOpens3"
        Me.LabelOpens3.Size = New System.Drawing.Size(87, 21)
        Me.LabelOpens3.TabIndex = 147
        Me.LabelOpens3.Text = "Opens At"
        Me.LabelOpens3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCloses3
        '
        Me.LabelCloses3.EngageDataSource = Nothing
        Me.LabelCloses3.Location = New System.Drawing.Point(99, 50)
        Me.LabelCloses3.Name = "LabelCloses3"
        Me.LabelCloses3.Size = New System.Drawing.Size(87, 21)
        Me.LabelCloses3.TabIndex = 148
        Me.LabelCloses3.Text = "Closes At"
        Me.LabelCloses3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOpensFri3
        '
        Me.cbOpensFri3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpensFri3.EngageDataSource = Nothing
        Me.cbOpensFri3.FormattingEnabled = True
        Me.cbOpensFri3.Location = New System.Drawing.Point(3, 182)
        Me.cbOpensFri3.MaxDropDownItems = 20
        Me.cbOpensFri3.Name = "cbOpensFri3"
        Me.cbOpensFri3.Size = New System.Drawing.Size(87, 21)
        Me.cbOpensFri3.TabIndex = 135
        '
        'cbClosesFri3
        '
        Me.cbClosesFri3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClosesFri3.EngageDataSource = Nothing
        Me.cbClosesFri3.FormattingEnabled = True
        Me.cbClosesFri3.Location = New System.Drawing.Point(99, 182)
        Me.cbClosesFri3.MaxDropDownItems = 20
        Me.cbClosesFri3.Name = "cbClosesFri3"
        Me.cbClosesFri3.Size = New System.Drawing.Size(87, 21)
        Me.cbClosesFri3.TabIndex = 143
        '
        'cbBuildingShellComponent
        '
        Me.cbBuildingShellComponent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBuildingShellComponent.EngageDataSource = Nothing
        Me.cbBuildingShellComponent.FormattingEnabled = True
        Me.cbBuildingShellComponent.Location = New System.Drawing.Point(5, 40)
        Me.cbBuildingShellComponent.MaxDropDownItems = 20
        Me.cbBuildingShellComponent.Name = "cbBuildingShellComponent"
        Me.cbBuildingShellComponent.Size = New System.Drawing.Size(252, 21)
        Me.cbBuildingShellComponent.TabIndex = 166
        '
        'Label13
        '
        Me.Label13.EngageDataSource = Nothing
        Me.Label13.Location = New System.Drawing.Point(9, 220)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 21)
        Me.Label13.TabIndex = 169
        Me.Label13.Text = "Wed:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.EngageDataSource = Nothing
        Me.Label14.Location = New System.Drawing.Point(9, 247)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 21)
        Me.Label14.TabIndex = 170
        Me.Label14.Text = "Thu:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.EngageDataSource = Nothing
        Me.Label12.Location = New System.Drawing.Point(9, 193)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 21)
        Me.Label12.TabIndex = 168
        Me.Label12.Text = "Tue:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.EngageDataSource = Nothing
        Me.Label15.Location = New System.Drawing.Point(9, 274)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 21)
        Me.Label15.TabIndex = 171
        Me.Label15.Text = "Fri:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.EngageDataSource = Nothing
        Me.Label11.Location = New System.Drawing.Point(12, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 21)
        Me.Label11.TabIndex = 167
        Me.Label11.Text = "Mon:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.EngageDataSource = Nothing
        Me.Label16.Location = New System.Drawing.Point(9, 301)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 21)
        Me.Label16.TabIndex = 172
        Me.Label16.Text = "Sat:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.EngageDataSource = Nothing
        Me.Label18.Location = New System.Drawing.Point(9, 355)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 21)
        Me.Label18.TabIndex = 174
        Me.Label18.Text = "Hol:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.EngageDataSource = Nothing
        Me.Label17.Location = New System.Drawing.Point(9, 328)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 21)
        Me.Label17.TabIndex = 173
        Me.Label17.Text = "Sun:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(375, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 21)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "to all Building Shells:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label2.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cbBuildingShellComponent)
        Me.GroupBox1.Controls.Add(Me.ButtonCopyHours)
        Me.GroupBox1.Location = New System.Drawing.Point(46, 3)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(579, 78)
        Me.GroupBox1.TabIndex = 177
        Me.GroupBox1.TabStop = False
        '
        'Ctrl_BuildingOperations
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpTerSeason)
        Me.Controls.Add(Me.grpFirSeason)
        Me.Controls.Add(Me.grpSecSeason)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Name = "Ctrl_BuildingOperations"
        Me.grpFirSeason.ResumeLayout(False)
        Me.grpSecSeason.ResumeLayout(False)
        Me.grpTerSeason.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbClosesSun1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesHol1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesSat1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents LabelOpens1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cbClosesFri1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesThu1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesWed1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesTue1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesMon1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensHol1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensSun1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensSat1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensFri1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensThu1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensWed1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensTue1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensMon1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents grpFirSeason As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonCopyHours As System.Windows.Forms.Button
    Friend WithEvents grpSecSeason As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents cbClosesMon2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensMon2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensTue2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesTue2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensHol2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensWed2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesSun2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesWed2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensSun2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesHol2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensThu2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesSat2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesThu2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensSat2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents LabelOpens2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents LabelCloses2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cbOpensFri2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesFri2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents grpTerSeason As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents cbClosesMon3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensMon3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensTue3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesTue3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensHol3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensWed3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesSun3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesWed3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensSun3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesHol3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensThu3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesSat3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesThu3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbOpensSat3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents LabelOpens3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents LabelCloses3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cbOpensFri3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbClosesFri3 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelCloses1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cbBuildingShellComponent As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents LabelSeason1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents LabelDates1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents LabelSeason2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents LabelDates2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents LabelSeason3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents LabelDates3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label13 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label14 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label12 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label15 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label11 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label16 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label18 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label17 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As EngageAPI.DataControls.EngageGroupBox

End Class
