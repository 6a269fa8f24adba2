<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_BuildingSeasons
    Inherits Ctrl_RootStage

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Control Designer
    ' It can be modified using the Control Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbNumSeasons = New EngageAPI.DataControls.EngageLabel
        Me.lbSecSeasonNumDatePeriods = New EngageAPI.DataControls.EngageLabel
        Me.lbSecSeasonPeriod1Thru = New EngageAPI.DataControls.EngageLabel
        Me.lbSecSeasonPeriod2Thru = New EngageAPI.DataControls.EngageLabel
        Me.lbSecSeasonPeriod3Thru = New EngageAPI.DataControls.EngageLabel
        Me.lbTerSeasonPeriod3Thru = New EngageAPI.DataControls.EngageLabel
        Me.lbTerSeasonPeriod2Thru = New EngageAPI.DataControls.EngageLabel
        Me.lbTerSeasonPeriod1Thru = New EngageAPI.DataControls.EngageLabel
        Me.lbTerSeasonNumDatePeriods = New EngageAPI.DataControls.EngageLabel
        Me.lbSecSeasonPeriod1 = New EngageAPI.DataControls.EngageLabel
        Me.lbTerSeasonPeriod1 = New EngageAPI.DataControls.EngageLabel
        Me.lbSecSeasonPeriod2 = New EngageAPI.DataControls.EngageLabel
        Me.lbTerSeasonPeriod2 = New EngageAPI.DataControls.EngageLabel
        Me.lbSecSeasonPeriod3 = New EngageAPI.DataControls.EngageLabel
        Me.lbTerSeasonPeriod3 = New EngageAPI.DataControls.EngageLabel
        Me.cbSeasonality = New EngageAPI.DataControls.EngageComboBox
        Me.tbLabelFirSeason = New EngageAPI.DataControls.EngageTextBox
        Me.tbLabelSecSeason = New EngageAPI.DataControls.EngageTextBox
        Me.tbLabelTerSeason = New EngageAPI.DataControls.EngageTextBox
        Me.DateTimeSecSeasonStart1 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.sbNumSeasons = New EngageAPI.DataControls.EngageIntSelectBox
        Me.sbNumSecSeasonDatePeriods = New EngageAPI.DataControls.EngageIntSelectBox
        Me.sbTerSeasonNumDatePeriods = New EngageAPI.DataControls.EngageIntSelectBox
        Me.DateTimeSecSeasonStop1 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeSecSeasonStop2 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeSecSeasonStop3 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeSecSeasonStart2 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeSecSeasonStart3 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeTerSeasonStop1 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeTerSeasonStop2 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeTerSeasonStop3 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeTerSeasonStart1 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeTerSeasonStart2 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.DateTimeTerSeasonStart3 = New EngageAPI.DataControls.EngageDateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbSeasonality = New EngageAPI.DataControls.EngageLabel
        Me.grpFirSeason = New EngageAPI.DataControls.EngageGroupBox
        Me.grpSecSeason = New EngageAPI.DataControls.EngageGroupBox
        Me.grpTerSeason = New EngageAPI.DataControls.EngageGroupBox
        Me.GroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        Me.ButtonObservedHolidays = New System.Windows.Forms.Button
        Me.grpFirSeason.SuspendLayout()
        Me.grpSecSeason.SuspendLayout()
        Me.grpTerSeason.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbNumSeasons
        '
        Me.lbNumSeasons.EngageDataSource = Nothing
        Me.lbNumSeasons.Location = New System.Drawing.Point(424, 26)
        Me.lbNumSeasons.Name = "lbNumSeasons"
        Me.lbNumSeasons.Size = New System.Drawing.Size(117, 21)
        Me.lbNumSeasons.TabIndex = 43
        Me.lbNumSeasons.Text = "Number of Seasons:"
        Me.lbNumSeasons.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecSeasonNumDatePeriods
        '
        Me.lbSecSeasonNumDatePeriods.EngageDataSource = Nothing
        Me.lbSecSeasonNumDatePeriods.Location = New System.Drawing.Point(17, 66)
        Me.lbSecSeasonNumDatePeriods.Name = "lbSecSeasonNumDatePeriods"
        Me.lbSecSeasonNumDatePeriods.Size = New System.Drawing.Size(165, 21)
        Me.lbSecSeasonNumDatePeriods.TabIndex = 44
        Me.lbSecSeasonNumDatePeriods.Text = "Number of Date Periods:"
        Me.lbSecSeasonNumDatePeriods.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecSeasonPeriod1Thru
        '
        Me.lbSecSeasonPeriod1Thru.EngageDataSource = Nothing
        Me.lbSecSeasonPeriod1Thru.Location = New System.Drawing.Point(152, 105)
        Me.lbSecSeasonPeriod1Thru.Name = "lbSecSeasonPeriod1Thru"
        Me.lbSecSeasonPeriod1Thru.Size = New System.Drawing.Size(30, 20)
        Me.lbSecSeasonPeriod1Thru.TabIndex = 56
        Me.lbSecSeasonPeriod1Thru.Text = "thru"
        Me.lbSecSeasonPeriod1Thru.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecSeasonPeriod2Thru
        '
        Me.lbSecSeasonPeriod2Thru.EngageDataSource = Nothing
        Me.lbSecSeasonPeriod2Thru.Location = New System.Drawing.Point(151, 131)
        Me.lbSecSeasonPeriod2Thru.Name = "lbSecSeasonPeriod2Thru"
        Me.lbSecSeasonPeriod2Thru.Size = New System.Drawing.Size(30, 20)
        Me.lbSecSeasonPeriod2Thru.TabIndex = 57
        Me.lbSecSeasonPeriod2Thru.Text = "thru"
        Me.lbSecSeasonPeriod2Thru.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecSeasonPeriod3Thru
        '
        Me.lbSecSeasonPeriod3Thru.EngageDataSource = Nothing
        Me.lbSecSeasonPeriod3Thru.Location = New System.Drawing.Point(151, 157)
        Me.lbSecSeasonPeriod3Thru.Name = "lbSecSeasonPeriod3Thru"
        Me.lbSecSeasonPeriod3Thru.Size = New System.Drawing.Size(30, 20)
        Me.lbSecSeasonPeriod3Thru.TabIndex = 58
        Me.lbSecSeasonPeriod3Thru.Text = "thru"
        Me.lbSecSeasonPeriod3Thru.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTerSeasonPeriod3Thru
        '
        Me.lbTerSeasonPeriod3Thru.EngageDataSource = Nothing
        Me.lbTerSeasonPeriod3Thru.Location = New System.Drawing.Point(154, 157)
        Me.lbTerSeasonPeriod3Thru.Name = "lbTerSeasonPeriod3Thru"
        Me.lbTerSeasonPeriod3Thru.Size = New System.Drawing.Size(30, 20)
        Me.lbTerSeasonPeriod3Thru.TabIndex = 69
        Me.lbTerSeasonPeriod3Thru.Text = "thru"
        Me.lbTerSeasonPeriod3Thru.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTerSeasonPeriod2Thru
        '
        Me.lbTerSeasonPeriod2Thru.EngageDataSource = Nothing
        Me.lbTerSeasonPeriod2Thru.Location = New System.Drawing.Point(154, 131)
        Me.lbTerSeasonPeriod2Thru.Name = "lbTerSeasonPeriod2Thru"
        Me.lbTerSeasonPeriod2Thru.Size = New System.Drawing.Size(30, 20)
        Me.lbTerSeasonPeriod2Thru.TabIndex = 68
        Me.lbTerSeasonPeriod2Thru.Text = "thru"
        Me.lbTerSeasonPeriod2Thru.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTerSeasonPeriod1Thru
        '
        Me.lbTerSeasonPeriod1Thru.EngageDataSource = Nothing
        Me.lbTerSeasonPeriod1Thru.Location = New System.Drawing.Point(154, 105)
        Me.lbTerSeasonPeriod1Thru.Name = "lbTerSeasonPeriod1Thru"
        Me.lbTerSeasonPeriod1Thru.Size = New System.Drawing.Size(30, 20)
        Me.lbTerSeasonPeriod1Thru.TabIndex = 67
        Me.lbTerSeasonPeriod1Thru.Text = "thru"
        Me.lbTerSeasonPeriod1Thru.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTerSeasonNumDatePeriods
        '
        Me.lbTerSeasonNumDatePeriods.EngageDataSource = Nothing
        Me.lbTerSeasonNumDatePeriods.Location = New System.Drawing.Point(19, 66)
        Me.lbTerSeasonNumDatePeriods.Name = "lbTerSeasonNumDatePeriods"
        Me.lbTerSeasonNumDatePeriods.Size = New System.Drawing.Size(165, 21)
        Me.lbTerSeasonNumDatePeriods.TabIndex = 59
        Me.lbTerSeasonNumDatePeriods.Text = "Number of Date Periods:"
        Me.lbTerSeasonNumDatePeriods.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecSeasonPeriod1
        '
        Me.lbSecSeasonPeriod1.EngageDataSource = Nothing
        Me.lbSecSeasonPeriod1.Location = New System.Drawing.Point(18, 105)
        Me.lbSecSeasonPeriod1.Name = "lbSecSeasonPeriod1"
        Me.lbSecSeasonPeriod1.Size = New System.Drawing.Size(23, 20)
        Me.lbSecSeasonPeriod1.TabIndex = 72
        Me.lbSecSeasonPeriod1.Text = "1"
        Me.lbSecSeasonPeriod1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTerSeasonPeriod1
        '
        Me.lbTerSeasonPeriod1.EngageDataSource = Nothing
        Me.lbTerSeasonPeriod1.Location = New System.Drawing.Point(16, 105)
        Me.lbTerSeasonPeriod1.Name = "lbTerSeasonPeriod1"
        Me.lbTerSeasonPeriod1.Size = New System.Drawing.Size(23, 20)
        Me.lbTerSeasonPeriod1.TabIndex = 73
        Me.lbTerSeasonPeriod1.Text = "1"
        Me.lbTerSeasonPeriod1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecSeasonPeriod2
        '
        Me.lbSecSeasonPeriod2.EngageDataSource = Nothing
        Me.lbSecSeasonPeriod2.Location = New System.Drawing.Point(17, 131)
        Me.lbSecSeasonPeriod2.Name = "lbSecSeasonPeriod2"
        Me.lbSecSeasonPeriod2.Size = New System.Drawing.Size(23, 20)
        Me.lbSecSeasonPeriod2.TabIndex = 74
        Me.lbSecSeasonPeriod2.Text = "2"
        Me.lbSecSeasonPeriod2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTerSeasonPeriod2
        '
        Me.lbTerSeasonPeriod2.EngageDataSource = Nothing
        Me.lbTerSeasonPeriod2.Location = New System.Drawing.Point(16, 131)
        Me.lbTerSeasonPeriod2.Name = "lbTerSeasonPeriod2"
        Me.lbTerSeasonPeriod2.Size = New System.Drawing.Size(23, 20)
        Me.lbTerSeasonPeriod2.TabIndex = 75
        Me.lbTerSeasonPeriod2.Text = "2"
        Me.lbTerSeasonPeriod2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecSeasonPeriod3
        '
        Me.lbSecSeasonPeriod3.EngageDataSource = Nothing
        Me.lbSecSeasonPeriod3.Location = New System.Drawing.Point(17, 157)
        Me.lbSecSeasonPeriod3.Name = "lbSecSeasonPeriod3"
        Me.lbSecSeasonPeriod3.Size = New System.Drawing.Size(23, 20)
        Me.lbSecSeasonPeriod3.TabIndex = 76
        Me.lbSecSeasonPeriod3.Text = "3"
        Me.lbSecSeasonPeriod3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTerSeasonPeriod3
        '
        Me.lbTerSeasonPeriod3.EngageDataSource = Nothing
        Me.lbTerSeasonPeriod3.Location = New System.Drawing.Point(16, 157)
        Me.lbTerSeasonPeriod3.Name = "lbTerSeasonPeriod3"
        Me.lbTerSeasonPeriod3.Size = New System.Drawing.Size(23, 20)
        Me.lbTerSeasonPeriod3.TabIndex = 77
        Me.lbTerSeasonPeriod3.Text = "3"
        Me.lbTerSeasonPeriod3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSeasonality
        '
        Me.cbSeasonality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasonality.EngageDataSource = Nothing
        Me.cbSeasonality.FormattingEnabled = True
        Me.cbSeasonality.Location = New System.Drawing.Point(62, 26)
        Me.cbSeasonality.MaxDropDownItems = 20
        Me.cbSeasonality.Name = "cbSeasonality"
        Me.cbSeasonality.Size = New System.Drawing.Size(356, 21)
        Me.cbSeasonality.TabIndex = 78
        '
        'tbLabelFirSeason
        '
        Me.tbLabelFirSeason.EngageDataSource = Nothing
        Me.tbLabelFirSeason.Location = New System.Drawing.Point(46, 25)
        Me.tbLabelFirSeason.Name = "tbLabelFirSeason"
        Me.tbLabelFirSeason.Size = New System.Drawing.Size(241, 20)
        Me.tbLabelFirSeason.TabIndex = 80
        '
        'tbLabelSecSeason
        '
        Me.tbLabelSecSeason.EngageDataSource = Nothing
        Me.tbLabelSecSeason.Location = New System.Drawing.Point(46, 29)
        Me.tbLabelSecSeason.Name = "tbLabelSecSeason"
        Me.tbLabelSecSeason.Size = New System.Drawing.Size(241, 20)
        Me.tbLabelSecSeason.TabIndex = 81
        '
        'tbLabelTerSeason
        '
        Me.tbLabelTerSeason.EngageDataSource = Nothing
        Me.tbLabelTerSeason.Location = New System.Drawing.Point(49, 29)
        Me.tbLabelTerSeason.Name = "tbLabelTerSeason"
        Me.tbLabelTerSeason.Size = New System.Drawing.Size(240, 20)
        Me.tbLabelTerSeason.TabIndex = 82
        '
        'DateTimeSecSeasonStart1
        '
        Me.DateTimeSecSeasonStart1.CustomFormat = "ddd, MMM dd"
        Me.DateTimeSecSeasonStart1.EngageDataSource = Nothing
        Me.DateTimeSecSeasonStart1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeSecSeasonStart1.Location = New System.Drawing.Point(47, 105)
        Me.DateTimeSecSeasonStart1.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStart1.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStart1.MonthDay = 101
        Me.DateTimeSecSeasonStart1.Name = "DateTimeSecSeasonStart1"
        Me.DateTimeSecSeasonStart1.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeSecSeasonStart1.TabIndex = 85
        Me.DateTimeSecSeasonStart1.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'sbNumSeasons
        '
        Me.sbNumSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sbNumSeasons.FormattingEnabled = True
        Me.sbNumSeasons.Location = New System.Drawing.Point(546, 26)
        Me.sbNumSeasons.Max = 0
        Me.sbNumSeasons.MaxDropDownItems = 20
        Me.sbNumSeasons.Min = 0
        Me.sbNumSeasons.Name = "sbNumSeasons"
        Me.sbNumSeasons.Size = New System.Drawing.Size(47, 21)
        Me.sbNumSeasons.TabIndex = 86
        '
        'sbNumSecSeasonDatePeriods
        '
        Me.sbNumSecSeasonDatePeriods.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sbNumSecSeasonDatePeriods.FormattingEnabled = True
        Me.sbNumSecSeasonDatePeriods.Location = New System.Drawing.Point(188, 66)
        Me.sbNumSecSeasonDatePeriods.Max = 0
        Me.sbNumSecSeasonDatePeriods.MaxDropDownItems = 20
        Me.sbNumSecSeasonDatePeriods.Min = 0
        Me.sbNumSecSeasonDatePeriods.Name = "sbNumSecSeasonDatePeriods"
        Me.sbNumSecSeasonDatePeriods.Size = New System.Drawing.Size(47, 21)
        Me.sbNumSecSeasonDatePeriods.TabIndex = 87
        '
        'sbTerSeasonNumDatePeriods
        '
        Me.sbTerSeasonNumDatePeriods.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sbTerSeasonNumDatePeriods.FormattingEnabled = True
        Me.sbTerSeasonNumDatePeriods.Location = New System.Drawing.Point(190, 66)
        Me.sbTerSeasonNumDatePeriods.Max = 0
        Me.sbTerSeasonNumDatePeriods.MaxDropDownItems = 20
        Me.sbTerSeasonNumDatePeriods.Min = 0
        Me.sbTerSeasonNumDatePeriods.Name = "sbTerSeasonNumDatePeriods"
        Me.sbTerSeasonNumDatePeriods.Size = New System.Drawing.Size(47, 21)
        Me.sbTerSeasonNumDatePeriods.TabIndex = 88
        '
        'DateTimeSecSeasonStop1
        '
        Me.DateTimeSecSeasonStop1.CustomFormat = "ddd, MMM dd"
        Me.DateTimeSecSeasonStop1.EngageDataSource = Nothing
        Me.DateTimeSecSeasonStop1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeSecSeasonStop1.Location = New System.Drawing.Point(188, 105)
        Me.DateTimeSecSeasonStop1.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStop1.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStop1.MonthDay = 101
        Me.DateTimeSecSeasonStop1.Name = "DateTimeSecSeasonStop1"
        Me.DateTimeSecSeasonStop1.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeSecSeasonStop1.TabIndex = 89
        Me.DateTimeSecSeasonStop1.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeSecSeasonStop2
        '
        Me.DateTimeSecSeasonStop2.CustomFormat = "ddd, MMM dd"
        Me.DateTimeSecSeasonStop2.EngageDataSource = Nothing
        Me.DateTimeSecSeasonStop2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeSecSeasonStop2.Location = New System.Drawing.Point(187, 131)
        Me.DateTimeSecSeasonStop2.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStop2.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStop2.MonthDay = 101
        Me.DateTimeSecSeasonStop2.Name = "DateTimeSecSeasonStop2"
        Me.DateTimeSecSeasonStop2.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeSecSeasonStop2.TabIndex = 90
        Me.DateTimeSecSeasonStop2.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeSecSeasonStop3
        '
        Me.DateTimeSecSeasonStop3.CustomFormat = "ddd, MMM dd"
        Me.DateTimeSecSeasonStop3.EngageDataSource = Nothing
        Me.DateTimeSecSeasonStop3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeSecSeasonStop3.Location = New System.Drawing.Point(187, 157)
        Me.DateTimeSecSeasonStop3.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStop3.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStop3.MonthDay = 101
        Me.DateTimeSecSeasonStop3.Name = "DateTimeSecSeasonStop3"
        Me.DateTimeSecSeasonStop3.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeSecSeasonStop3.TabIndex = 91
        Me.DateTimeSecSeasonStop3.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeSecSeasonStart2
        '
        Me.DateTimeSecSeasonStart2.CustomFormat = "ddd, MMM dd"
        Me.DateTimeSecSeasonStart2.EngageDataSource = Nothing
        Me.DateTimeSecSeasonStart2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeSecSeasonStart2.Location = New System.Drawing.Point(46, 131)
        Me.DateTimeSecSeasonStart2.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStart2.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStart2.MonthDay = 101
        Me.DateTimeSecSeasonStart2.Name = "DateTimeSecSeasonStart2"
        Me.DateTimeSecSeasonStart2.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeSecSeasonStart2.TabIndex = 92
        Me.DateTimeSecSeasonStart2.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeSecSeasonStart3
        '
        Me.DateTimeSecSeasonStart3.CustomFormat = "ddd, MMM dd"
        Me.DateTimeSecSeasonStart3.EngageDataSource = Nothing
        Me.DateTimeSecSeasonStart3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeSecSeasonStart3.Location = New System.Drawing.Point(46, 157)
        Me.DateTimeSecSeasonStart3.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStart3.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeSecSeasonStart3.MonthDay = 101
        Me.DateTimeSecSeasonStart3.Name = "DateTimeSecSeasonStart3"
        Me.DateTimeSecSeasonStart3.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeSecSeasonStart3.TabIndex = 93
        Me.DateTimeSecSeasonStart3.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeTerSeasonStop1
        '
        Me.DateTimeTerSeasonStop1.CustomFormat = "ddd, MMM dd"
        Me.DateTimeTerSeasonStop1.EngageDataSource = Nothing
        Me.DateTimeTerSeasonStop1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeTerSeasonStop1.Location = New System.Drawing.Point(190, 105)
        Me.DateTimeTerSeasonStop1.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStop1.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStop1.MonthDay = 101
        Me.DateTimeTerSeasonStop1.Name = "DateTimeTerSeasonStop1"
        Me.DateTimeTerSeasonStop1.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeTerSeasonStop1.TabIndex = 94
        Me.DateTimeTerSeasonStop1.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeTerSeasonStop2
        '
        Me.DateTimeTerSeasonStop2.CustomFormat = "ddd, MMM dd"
        Me.DateTimeTerSeasonStop2.EngageDataSource = Nothing
        Me.DateTimeTerSeasonStop2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeTerSeasonStop2.Location = New System.Drawing.Point(190, 131)
        Me.DateTimeTerSeasonStop2.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStop2.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStop2.MonthDay = 101
        Me.DateTimeTerSeasonStop2.Name = "DateTimeTerSeasonStop2"
        Me.DateTimeTerSeasonStop2.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeTerSeasonStop2.TabIndex = 95
        Me.DateTimeTerSeasonStop2.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeTerSeasonStop3
        '
        Me.DateTimeTerSeasonStop3.CustomFormat = "ddd, MMM dd"
        Me.DateTimeTerSeasonStop3.EngageDataSource = Nothing
        Me.DateTimeTerSeasonStop3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeTerSeasonStop3.Location = New System.Drawing.Point(190, 157)
        Me.DateTimeTerSeasonStop3.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStop3.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStop3.MonthDay = 101
        Me.DateTimeTerSeasonStop3.Name = "DateTimeTerSeasonStop3"
        Me.DateTimeTerSeasonStop3.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeTerSeasonStop3.TabIndex = 96
        Me.DateTimeTerSeasonStop3.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeTerSeasonStart1
        '
        Me.DateTimeTerSeasonStart1.CustomFormat = "ddd, MMM dd"
        Me.DateTimeTerSeasonStart1.EngageDataSource = Nothing
        Me.DateTimeTerSeasonStart1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeTerSeasonStart1.Location = New System.Drawing.Point(49, 105)
        Me.DateTimeTerSeasonStart1.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStart1.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStart1.MonthDay = 101
        Me.DateTimeTerSeasonStart1.Name = "DateTimeTerSeasonStart1"
        Me.DateTimeTerSeasonStart1.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeTerSeasonStart1.TabIndex = 97
        Me.DateTimeTerSeasonStart1.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeTerSeasonStart2
        '
        Me.DateTimeTerSeasonStart2.CustomFormat = "ddd, MMM dd"
        Me.DateTimeTerSeasonStart2.EngageDataSource = Nothing
        Me.DateTimeTerSeasonStart2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeTerSeasonStart2.Location = New System.Drawing.Point(49, 131)
        Me.DateTimeTerSeasonStart2.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStart2.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStart2.MonthDay = 101
        Me.DateTimeTerSeasonStart2.Name = "DateTimeTerSeasonStart2"
        Me.DateTimeTerSeasonStart2.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeTerSeasonStart2.TabIndex = 98
        Me.DateTimeTerSeasonStart2.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'DateTimeTerSeasonStart3
        '
        Me.DateTimeTerSeasonStart3.CustomFormat = "ddd, MMM dd"
        Me.DateTimeTerSeasonStart3.EngageDataSource = Nothing
        Me.DateTimeTerSeasonStart3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeTerSeasonStart3.Location = New System.Drawing.Point(49, 157)
        Me.DateTimeTerSeasonStart3.MaxDate = New Date(1991, 12, 31, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStart3.MinDate = New Date(1991, 1, 1, 0, 0, 0, 0)
        Me.DateTimeTerSeasonStart3.MonthDay = 101
        Me.DateTimeTerSeasonStart3.Name = "DateTimeTerSeasonStart3"
        Me.DateTimeTerSeasonStart3.Size = New System.Drawing.Size(99, 20)
        Me.DateTimeTerSeasonStart3.TabIndex = 99
        Me.DateTimeTerSeasonStart3.Value = New Date(1991, 1, 1, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 20)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Label:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 21)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Label:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 21)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Label:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSeasonality
        '
        Me.lbSeasonality.EngageDataSource = Nothing
        Me.lbSeasonality.Location = New System.Drawing.Point(6, 26)
        Me.lbSeasonality.Name = "lbSeasonality"
        Me.lbSeasonality.Size = New System.Drawing.Size(50, 21)
        Me.lbSeasonality.TabIndex = 87
        Me.lbSeasonality.Text = "Pattern:"
        Me.lbSeasonality.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpFirSeason
        '
        Me.grpFirSeason.Controls.Add(Me.Label3)
        Me.grpFirSeason.Controls.Add(Me.tbLabelFirSeason)
        Me.grpFirSeason.EngageDataSource = Nothing
        Me.grpFirSeason.Location = New System.Drawing.Point(15, 105)
        Me.grpFirSeason.Name = "grpFirSeason"
        Me.grpFirSeason.Size = New System.Drawing.Size(298, 59)
        Me.grpFirSeason.TabIndex = 102
        Me.grpFirSeason.TabStop = False
        Me.grpFirSeason.Text = "Season #1"
        '
        'grpSecSeason
        '
        Me.grpSecSeason.Controls.Add(Me.Label2)
        Me.grpSecSeason.Controls.Add(Me.lbSecSeasonPeriod3Thru)
        Me.grpSecSeason.Controls.Add(Me.lbSecSeasonPeriod2)
        Me.grpSecSeason.Controls.Add(Me.lbSecSeasonPeriod3)
        Me.grpSecSeason.Controls.Add(Me.tbLabelSecSeason)
        Me.grpSecSeason.Controls.Add(Me.lbSecSeasonPeriod2Thru)
        Me.grpSecSeason.Controls.Add(Me.DateTimeSecSeasonStart3)
        Me.grpSecSeason.Controls.Add(Me.lbSecSeasonNumDatePeriods)
        Me.grpSecSeason.Controls.Add(Me.DateTimeSecSeasonStop2)
        Me.grpSecSeason.Controls.Add(Me.DateTimeSecSeasonStop3)
        Me.grpSecSeason.Controls.Add(Me.sbNumSecSeasonDatePeriods)
        Me.grpSecSeason.Controls.Add(Me.DateTimeSecSeasonStart2)
        Me.grpSecSeason.Controls.Add(Me.lbSecSeasonPeriod1Thru)
        Me.grpSecSeason.Controls.Add(Me.DateTimeSecSeasonStop1)
        Me.grpSecSeason.Controls.Add(Me.lbSecSeasonPeriod1)
        Me.grpSecSeason.Controls.Add(Me.DateTimeSecSeasonStart1)
        Me.grpSecSeason.EngageDataSource = Nothing
        Me.grpSecSeason.Location = New System.Drawing.Point(15, 190)
        Me.grpSecSeason.Name = "grpSecSeason"
        Me.grpSecSeason.Size = New System.Drawing.Size(298, 188)
        Me.grpSecSeason.TabIndex = 103
        Me.grpSecSeason.TabStop = False
        Me.grpSecSeason.Text = "Season #2"
        '
        'grpTerSeason
        '
        Me.grpTerSeason.Controls.Add(Me.Label1)
        Me.grpTerSeason.Controls.Add(Me.sbTerSeasonNumDatePeriods)
        Me.grpTerSeason.Controls.Add(Me.DateTimeTerSeasonStop1)
        Me.grpTerSeason.Controls.Add(Me.lbTerSeasonPeriod3)
        Me.grpTerSeason.Controls.Add(Me.tbLabelTerSeason)
        Me.grpTerSeason.Controls.Add(Me.DateTimeTerSeasonStop2)
        Me.grpTerSeason.Controls.Add(Me.lbTerSeasonPeriod2)
        Me.grpTerSeason.Controls.Add(Me.lbTerSeasonNumDatePeriods)
        Me.grpTerSeason.Controls.Add(Me.DateTimeTerSeasonStop3)
        Me.grpTerSeason.Controls.Add(Me.lbTerSeasonPeriod1Thru)
        Me.grpTerSeason.Controls.Add(Me.lbTerSeasonPeriod1)
        Me.grpTerSeason.Controls.Add(Me.DateTimeTerSeasonStart3)
        Me.grpTerSeason.Controls.Add(Me.DateTimeTerSeasonStart1)
        Me.grpTerSeason.Controls.Add(Me.lbTerSeasonPeriod3Thru)
        Me.grpTerSeason.Controls.Add(Me.lbTerSeasonPeriod2Thru)
        Me.grpTerSeason.Controls.Add(Me.DateTimeTerSeasonStart2)
        Me.grpTerSeason.EngageDataSource = Nothing
        Me.grpTerSeason.Location = New System.Drawing.Point(319, 190)
        Me.grpTerSeason.Name = "grpTerSeason"
        Me.grpTerSeason.Size = New System.Drawing.Size(298, 188)
        Me.grpTerSeason.TabIndex = 104
        Me.grpTerSeason.TabStop = False
        Me.grpTerSeason.Text = "Season #3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbSeasonality)
        Me.GroupBox1.Controls.Add(Me.cbSeasonality)
        Me.GroupBox1.Controls.Add(Me.lbNumSeasons)
        Me.GroupBox1.Controls.Add(Me.sbNumSeasons)
        Me.GroupBox1.EngageDataSource = Nothing
        Me.GroupBox1.Location = New System.Drawing.Point(15, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(602, 59)
        Me.GroupBox1.TabIndex = 105
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seasonal Usage"
        '
        'ButtonObservedHolidays
        '
        Me.ButtonObservedHolidays.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonObservedHolidays.Location = New System.Drawing.Point(476, 130)
        Me.ButtonObservedHolidays.Name = "ButtonObservedHolidays"
        Me.ButtonObservedHolidays.Size = New System.Drawing.Size(132, 23)
        Me.ButtonObservedHolidays.TabIndex = 106
        Me.ButtonObservedHolidays.Text = "Observed Holidays"
        Me.ButtonObservedHolidays.UseVisualStyleBackColor = False
        '
        'Ctrl_BuildingSeasons
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.ButtonObservedHolidays)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpTerSeason)
        Me.Controls.Add(Me.grpSecSeason)
        Me.Controls.Add(Me.grpFirSeason)
        Me.Name = "Ctrl_BuildingSeasons"
        Me.grpFirSeason.ResumeLayout(False)
        Me.grpFirSeason.PerformLayout()
        Me.grpSecSeason.ResumeLayout(False)
        Me.grpSecSeason.PerformLayout()
        Me.grpTerSeason.ResumeLayout(False)
        Me.grpTerSeason.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbNumSeasons As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbSecSeasonNumDatePeriods As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbSecSeasonPeriod1Thru As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbSecSeasonPeriod2Thru As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbSecSeasonPeriod3Thru As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbTerSeasonPeriod3Thru As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbTerSeasonPeriod2Thru As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbTerSeasonPeriod1Thru As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbTerSeasonNumDatePeriods As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbSecSeasonPeriod1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbTerSeasonPeriod1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbSecSeasonPeriod2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbTerSeasonPeriod2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbSecSeasonPeriod3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lbTerSeasonPeriod3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cbSeasonality As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbLabelFirSeason As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbLabelSecSeason As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbLabelTerSeason As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents DateTimeSecSeasonStart1 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents sbNumSeasons As EngageAPI.DataControls.EngageIntSelectBox
    Friend WithEvents sbNumSecSeasonDatePeriods As EngageAPI.DataControls.EngageIntSelectBox
    Friend WithEvents sbTerSeasonNumDatePeriods As EngageAPI.DataControls.EngageIntSelectBox
    Friend WithEvents DateTimeSecSeasonStop1 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeSecSeasonStop2 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeSecSeasonStop3 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeSecSeasonStart2 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeSecSeasonStart3 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeTerSeasonStop1 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeTerSeasonStop2 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeTerSeasonStop3 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeTerSeasonStart1 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeTerSeasonStart2 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents DateTimeTerSeasonStart3 As EngageAPI.DataControls.EngageDateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbSeasonality As EngageAPI.DataControls.EngageLabel
    Friend WithEvents grpFirSeason As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents grpSecSeason As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents grpTerSeason As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents GroupBox1 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents ButtonObservedHolidays As System.Windows.Forms.Button

End Class
