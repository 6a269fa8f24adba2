<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneral1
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
    Public WithEvents txtBaseHour As System.Windows.Forms.TextBox
    Public WithEvents txtBaseHourDescription As System.Windows.Forms.TextBox
    Public WithEvents txtBaseLoad As System.Windows.Forms.TextBox
    Public WithEvents cmbBaseLoadUnits As System.Windows.Forms.ComboBox
    Public WithEvents txtBaseLoadDescription As System.Windows.Forms.TextBox
    Public WithEvents cmbLoadType As System.Windows.Forms.ComboBox
    Public WithEvents txtProcessDescription As System.Windows.Forms.TextBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblBaseLoadUnits As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	'IMPORTANT: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeneral1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtBaseHour = New System.Windows.Forms.TextBox
        Me.txtBaseHourDescription = New System.Windows.Forms.TextBox
        Me.txtBaseLoad = New System.Windows.Forms.TextBox
        Me.cmbBaseLoadUnits = New System.Windows.Forms.ComboBox
        Me.txtBaseLoadDescription = New System.Windows.Forms.TextBox
        Me.cmbLoadType = New System.Windows.Forms.ComboBox
        Me.txtProcessDescription = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblBaseLoadUnits = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.txtMeasureType = New System.Windows.Forms.TextBox
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBaseHour
        '
        Me.txtBaseHour.AcceptsReturn = True
        Me.txtBaseHour.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseHour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseHour.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseHour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseHour.Location = New System.Drawing.Point(120, 352)
        Me.txtBaseHour.MaxLength = 0
        Me.txtBaseHour.Name = "txtBaseHour"
        Me.txtBaseHour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseHour.Size = New System.Drawing.Size(121, 19)
        Me.txtBaseHour.TabIndex = 6
        '
        'txtBaseHourDescription
        '
        Me.txtBaseHourDescription.AcceptsReturn = True
        Me.txtBaseHourDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseHourDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseHourDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseHourDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseHourDescription.Location = New System.Drawing.Point(8, 296)
        Me.txtBaseHourDescription.MaxLength = 0
        Me.txtBaseHourDescription.Multiline = True
        Me.txtBaseHourDescription.Name = "txtBaseHourDescription"
        Me.txtBaseHourDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseHourDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBaseHourDescription.Size = New System.Drawing.Size(609, 49)
        Me.txtBaseHourDescription.TabIndex = 5
        Me.txtBaseHourDescription.Tag = "ReadOnly"
        '
        'txtBaseLoad
        '
        Me.txtBaseLoad.AcceptsReturn = True
        Me.txtBaseLoad.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseLoad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseLoad.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseLoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseLoad.Location = New System.Drawing.Point(120, 248)
        Me.txtBaseLoad.MaxLength = 0
        Me.txtBaseLoad.Name = "txtBaseLoad"
        Me.txtBaseLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseLoad.Size = New System.Drawing.Size(121, 19)
        Me.txtBaseLoad.TabIndex = 4
        '
        'cmbBaseLoadUnits
        '
        Me.cmbBaseLoadUnits.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBaseLoadUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBaseLoadUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseLoadUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaseLoadUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBaseLoadUnits.Items.AddRange(New Object() {"kW", "therms/hour"})
        Me.cmbBaseLoadUnits.Location = New System.Drawing.Point(616, 248)
        Me.cmbBaseLoadUnits.Name = "cmbBaseLoadUnits"
        Me.cmbBaseLoadUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBaseLoadUnits.Size = New System.Drawing.Size(137, 22)
        Me.cmbBaseLoadUnits.TabIndex = 28
        Me.cmbBaseLoadUnits.Visible = False
        '
        'txtBaseLoadDescription
        '
        Me.txtBaseLoadDescription.AcceptsReturn = True
        Me.txtBaseLoadDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseLoadDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseLoadDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseLoadDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseLoadDescription.Location = New System.Drawing.Point(8, 192)
        Me.txtBaseLoadDescription.MaxLength = 0
        Me.txtBaseLoadDescription.Multiline = True
        Me.txtBaseLoadDescription.Name = "txtBaseLoadDescription"
        Me.txtBaseLoadDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseLoadDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBaseLoadDescription.Size = New System.Drawing.Size(609, 49)
        Me.txtBaseLoadDescription.TabIndex = 3
        Me.txtBaseLoadDescription.Tag = "ReadOnly"
        '
        'cmbLoadType
        '
        Me.cmbLoadType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLoadType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLoadType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoadType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLoadType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLoadType.Items.AddRange(New Object() {"Constant", "Variable"})
        Me.cmbLoadType.Location = New System.Drawing.Point(120, 144)
        Me.cmbLoadType.Name = "cmbLoadType"
        Me.cmbLoadType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLoadType.Size = New System.Drawing.Size(129, 22)
        Me.cmbLoadType.TabIndex = 1
        '
        'txtProcessDescription
        '
        Me.txtProcessDescription.AcceptsReturn = True
        Me.txtProcessDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtProcessDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProcessDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProcessDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProcessDescription.Location = New System.Drawing.Point(8, 72)
        Me.txtProcessDescription.MaxLength = 0
        Me.txtProcessDescription.Multiline = True
        Me.txtProcessDescription.Name = "txtProcessDescription"
        Me.txtProcessDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProcessDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProcessDescription.Size = New System.Drawing.Size(609, 65)
        Me.txtProcessDescription.TabIndex = 0
        Me.txtProcessDescription.Tag = "ReadOnly"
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
        Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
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
        Me.lblProjName.Location = New System.Drawing.Point(608, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 15
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(256, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(145, 17)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Measure Type"
        '
        'lblBaseLoadUnits
        '
        Me.lblBaseLoadUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBaseLoadUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseLoadUnits.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseLoadUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseLoadUnits.Location = New System.Drawing.Point(248, 248)
        Me.lblBaseLoadUnits.Name = "lblBaseLoadUnits"
        Me.lblBaseLoadUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseLoadUnits.Size = New System.Drawing.Size(105, 17)
        Me.lblBaseLoadUnits.TabIndex = 33
        Me.lblBaseLoadUnits.Text = "kW"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(248, 352)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(105, 17)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "hours/year"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 352)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(105, 17)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Baseline Hours"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(265, 17)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Baseline Operating Hours Estimation"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(105, 17)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Baseline Load"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(265, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Baseline Load Estimation"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(616, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(609, 41)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Load Type"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(265, 17)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Process Description"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(616, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(609, 41)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.Visible = False
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleNone
        Me.ScaleLayout1.IsSPCForm = True
        '
        'txtMeasureType
        '
        Me.txtMeasureType.AcceptsReturn = True
        Me.txtMeasureType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtMeasureType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMeasureType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeasureType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeasureType.Location = New System.Drawing.Point(408, 144)
        Me.txtMeasureType.MaxLength = 48
        Me.txtMeasureType.Name = "txtMeasureType"
        Me.txtMeasureType.ReadOnly = True
        Me.txtMeasureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMeasureType.Size = New System.Drawing.Size(136, 19)
        Me.txtMeasureType.TabIndex = 133
        Me.txtMeasureType.TabStop = False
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
        Me.SpcNavBar1.TabIndex = 134
        '
        'frmGeneral1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtMeasureType)
        Me.Controls.Add(Me.txtBaseHour)
        Me.Controls.Add(Me.txtBaseHourDescription)
        Me.Controls.Add(Me.txtBaseLoad)
        Me.Controls.Add(Me.txtBaseLoadDescription)
        Me.Controls.Add(Me.txtProcessDescription)
        Me.Controls.Add(Me.cmbBaseLoadUnits)
        Me.Controls.Add(Me.cmbLoadType)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblBaseLoadUnits)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmGeneral1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents txtMeasureType As System.Windows.Forms.TextBox

End Class
