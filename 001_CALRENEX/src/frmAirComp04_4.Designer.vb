Partial Class frmAirComp04_4
#Region "Windows Form Designer generated code "
	Public Sub New()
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
	Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblInputHeader As System.Windows.Forms.Label
    Friend WithEvents cmbNumDayTypes As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbUnits As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtModeName As System.Windows.Forms.TextBox
    Public WithEvents txtWeeksPerYear As System.Windows.Forms.TextBox
    Public WithEvents txtDaysPerWeek As System.Windows.Forms.TextBox
    Friend WithEvents chkHasWeekdayOps As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCurDay As System.Windows.Forms.ComboBox
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtHoursPerDay As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlNewInstall As System.Windows.Forms.Panel
    Public WithEvents txtPeakFlow As System.Windows.Forms.TextBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents txtAverageFlow As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkHasWeekdayOps = New System.Windows.Forms.CheckBox()
        Me.cmbUnits = New System.Windows.Forms.ComboBox()
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSite = New System.Windows.Forms.Label()
        Me.lblMeasure = New System.Windows.Forms.Label()
        Me.lblSiteName = New System.Windows.Forms.Label()
        Me.lblMeasureName = New System.Windows.Forms.Label()
        Me.lblEquipDescp = New System.Windows.Forms.Label()
        Me.lblInputHeader = New System.Windows.Forms.Label()
        Me.txtModeName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWeeksPerYear = New System.Windows.Forms.TextBox()
        Me.txtDaysPerWeek = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbNumDayTypes = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.cmbCurDay = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.pnlNewInstall = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPeakFlow = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAverageFlow = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHoursPerDay = New System.Windows.Forms.TextBox()
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        Me.fraHeader.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNewInstall.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkHasWeekdayOps
        '
        Me.chkHasWeekdayOps.Location = New System.Drawing.Point(160, 192)
        Me.chkHasWeekdayOps.Name = "chkHasWeekdayOps"
        Me.chkHasWeekdayOps.Size = New System.Drawing.Size(16, 24)
        Me.chkHasWeekdayOps.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.chkHasWeekdayOps, "Check if day type includes any weekday operation")
        '
        'cmbUnits
        '
        Me.cmbUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnits.Items.AddRange(New Object() {"KW", "ACFM"})
        Me.cmbUnits.Location = New System.Drawing.Point(400, 136)
        Me.cmbUnits.Name = "cmbUnits"
        Me.cmbUnits.Size = New System.Drawing.Size(128, 22)
        Me.cmbUnits.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbUnits, "Either kW or ACFM may be used")
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 14
        Me.fraHeader.TabStop = False
        '
        'lblSheetID
        '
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
        Me.lblFormTitle.TabIndex = 31
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSiteName.TabIndex = 28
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
        Me.lblMeasureName.TabIndex = 23
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(96, 80)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 21
        Me.lblEquipDescp.Text = "Equipment Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInputHeader
        '
        Me.lblInputHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInputHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputHeader.Location = New System.Drawing.Point(8, 112)
        Me.lblInputHeader.Name = "lblInputHeader"
        Me.lblInputHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputHeader.Size = New System.Drawing.Size(385, 17)
        Me.lblInputHeader.TabIndex = 60
        Me.lblInputHeader.Text = "Compressor Operating Info"
        '
        'txtModeName
        '
        Me.txtModeName.AcceptsReturn = True
        Me.txtModeName.BackColor = System.Drawing.SystemColors.Window
        Me.txtModeName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModeName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModeName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModeName.Location = New System.Drawing.Point(400, 168)
        Me.txtModeName.MaxLength = 48
        Me.txtModeName.Name = "txtModeName"
        Me.txtModeName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModeName.Size = New System.Drawing.Size(208, 19)
        Me.txtModeName.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(144, 17)
        Me.Label9.TabIndex = 97
        Me.Label9.Text = "Day Type"
        '
        'txtWeeksPerYear
        '
        Me.txtWeeksPerYear.AcceptsReturn = True
        Me.txtWeeksPerYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeeksPerYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWeeksPerYear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeksPerYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWeeksPerYear.Location = New System.Drawing.Point(528, 192)
        Me.txtWeeksPerYear.MaxLength = 48
        Me.txtWeeksPerYear.Name = "txtWeeksPerYear"
        Me.txtWeeksPerYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWeeksPerYear.Size = New System.Drawing.Size(80, 19)
        Me.txtWeeksPerYear.TabIndex = 6
        '
        'txtDaysPerWeek
        '
        Me.txtDaysPerWeek.AcceptsReturn = True
        Me.txtDaysPerWeek.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysPerWeek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysPerWeek.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysPerWeek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysPerWeek.Location = New System.Drawing.Point(336, 192)
        Me.txtDaysPerWeek.MaxLength = 48
        Me.txtDaysPerWeek.Name = "txtDaysPerWeek"
        Me.txtDaysPerWeek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysPerWeek.Size = New System.Drawing.Size(80, 19)
        Me.txtDaysPerWeek.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(440, 192)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(80, 17)
        Me.Label20.TabIndex = 121
        Me.Label20.Text = "Weeks/Year"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(248, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(80, 17)
        Me.Label19.TabIndex = 120
        Me.Label19.Text = "Days/Week"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(8, 192)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(144, 17)
        Me.Label18.TabIndex = 119
        Me.Label18.Text = "Weekday Operation?"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(144, 17)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Number of Day Types"
        '
        'cmbNumDayTypes
        '
        Me.cmbNumDayTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumDayTypes.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbNumDayTypes.Location = New System.Drawing.Point(160, 136)
        Me.cmbNumDayTypes.Name = "cmbNumDayTypes"
        Me.cmbNumDayTypes.Size = New System.Drawing.Size(72, 22)
        Me.cmbNumDayTypes.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(248, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(144, 17)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "Profile Units"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowSorting = False
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGrid1.CaptionFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.CaptionVisible = False
        Me.DataGrid1.DataMember = ""
        Me.ScaleLayout1.SetEnabled(Me.DataGrid1, True)
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGrid1.HeaderFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 248)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(608, 128)
        Me.DataGrid1.TabIndex = 8
        '
        'cmbCurDay
        '
        Me.cmbCurDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurDay.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbCurDay.Location = New System.Drawing.Point(160, 168)
        Me.cmbCurDay.Name = "cmbCurDay"
        Me.cmbCurDay.Size = New System.Drawing.Size(72, 22)
        Me.cmbCurDay.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(248, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(144, 17)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "Description"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = CType(3, AESC_LayoutEngine.ItemScaleMode)
        Me.ScaleLayout1.IsSPCForm = True
        '
        'pnlNewInstall
        '
        Me.pnlNewInstall.Controls.Add(Me.Label5)
        Me.pnlNewInstall.Controls.Add(Me.txtPeakFlow)
        Me.pnlNewInstall.Controls.Add(Me.Label4)
        Me.pnlNewInstall.Controls.Add(Me.txtAverageFlow)
        Me.pnlNewInstall.Controls.Add(Me.Label3)
        Me.pnlNewInstall.Controls.Add(Me.txtHoursPerDay)
        Me.ScaleLayout1.SetEnabled(Me.pnlNewInstall, True)
        Me.pnlNewInstall.Location = New System.Drawing.Point(8, 208)
        Me.pnlNewInstall.Name = "pnlNewInstall"
        Me.pnlNewInstall.Size = New System.Drawing.Size(608, 32)
        Me.pnlNewInstall.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(240, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Peak Flow"
        '
        'txtPeakFlow
        '
        Me.txtPeakFlow.AcceptsReturn = True
        Me.txtPeakFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtPeakFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPeakFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeakFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPeakFlow.Location = New System.Drawing.Point(328, 8)
        Me.txtPeakFlow.MaxLength = 48
        Me.txtPeakFlow.Name = "txtPeakFlow"
        Me.txtPeakFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPeakFlow.Size = New System.Drawing.Size(80, 19)
        Me.txtPeakFlow.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(0, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(144, 17)
        Me.Label4.TabIndex = 124
        Me.Label4.Text = "Average Flow"
        '
        'txtAverageFlow
        '
        Me.txtAverageFlow.AcceptsReturn = True
        Me.txtAverageFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtAverageFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAverageFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAverageFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAverageFlow.Location = New System.Drawing.Point(152, 8)
        Me.txtAverageFlow.MaxLength = 48
        Me.txtAverageFlow.Name = "txtAverageFlow"
        Me.txtAverageFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAverageFlow.Size = New System.Drawing.Size(80, 19)
        Me.txtAverageFlow.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(432, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "Hours/Day"
        '
        'txtHoursPerDay
        '
        Me.txtHoursPerDay.AcceptsReturn = True
        Me.txtHoursPerDay.BackColor = System.Drawing.SystemColors.Window
        Me.txtHoursPerDay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHoursPerDay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHoursPerDay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHoursPerDay.Location = New System.Drawing.Point(520, 8)
        Me.txtHoursPerDay.MaxLength = 48
        Me.txtHoursPerDay.Name = "txtHoursPerDay"
        Me.txtHoursPerDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHoursPerDay.Size = New System.Drawing.Size(80, 19)
        Me.txtHoursPerDay.TabIndex = 2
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
        Me.SpcNavBar1.TabIndex = 148
        '
        'frmAirComp04_4
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbCurDay)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.cmbUnits)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbNumDayTypes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblInputHeader)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.txtModeName)
        Me.Controls.Add(Me.txtDaysPerWeek)
        Me.Controls.Add(Me.txtWeeksPerYear)
        Me.Controls.Add(Me.chkHasWeekdayOps)
        Me.Controls.Add(Me.pnlNewInstall)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(636, 452)
        Me.Name = "frmAirComp04_4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Template"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNewInstall.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
