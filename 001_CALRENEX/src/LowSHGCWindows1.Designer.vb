<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LowSHGCWindows1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtExisting2SHGC As System.Windows.Forms.TextBox
    Friend WithEvents txtExisting2Ufactor As System.Windows.Forms.TextBox
    Friend WithEvents cmbExisting2PerfData As System.Windows.Forms.ComboBox
    Friend WithEvents cbxExisting2West As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExisting2East As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExisting2South As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExisting2North As System.Windows.Forms.CheckBox
    Friend WithEvents txtExisting1SHGC As System.Windows.Forms.TextBox
    Friend WithEvents txtExisting1Ufactor As System.Windows.Forms.TextBox
    Friend WithEvents cmbExisting1PerfData As System.Windows.Forms.ComboBox
    Friend WithEvents cbxExisting1West As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExisting1East As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExisting1South As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExisting1North As System.Windows.Forms.CheckBox
    Friend WithEvents txtProposed2SHGC As System.Windows.Forms.TextBox
    Friend WithEvents txtProposed2Ufactor As System.Windows.Forms.TextBox
    Friend WithEvents cmbProposed2PerfData As System.Windows.Forms.ComboBox
    Friend WithEvents cbxProposed2West As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProposed2East As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProposed2South As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProposed2North As System.Windows.Forms.CheckBox
    Friend WithEvents txtProposed1SHGC As System.Windows.Forms.TextBox
    Friend WithEvents txtProposed1Ufactor As System.Windows.Forms.TextBox
    Friend WithEvents cmbProposed1PerfData As System.Windows.Forms.ComboBox
    Friend WithEvents cbxProposed1West As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProposed1East As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProposed1South As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProposed1North As System.Windows.Forms.CheckBox
    Friend WithEvents cmbHVACSystemType As System.Windows.Forms.ComboBox
    Friend WithEvents txtWindowArea As System.Windows.Forms.TextBox
    Public WithEvents lblTotal As System.Windows.Forms.Label
    Public WithEvents lblWestTotal As System.Windows.Forms.Label
    Public WithEvents lblEastTotal As System.Windows.Forms.Label
    Public WithEvents lblSouthTotal As System.Windows.Forms.Label
    Public WithEvents lblNorthTotal As System.Windows.Forms.Label
    Public WithEvents lbl2Total As System.Windows.Forms.Label
    Friend WithEvents txt2West As System.Windows.Forms.TextBox
    Friend WithEvents txt2East As System.Windows.Forms.TextBox
    Friend WithEvents txt2South As System.Windows.Forms.TextBox
    Friend WithEvents txt2North As System.Windows.Forms.TextBox
    Public WithEvents lbl1Total As System.Windows.Forms.Label
    Friend WithEvents txt1West As System.Windows.Forms.TextBox
    Friend WithEvents txt1East As System.Windows.Forms.TextBox
    Friend WithEvents txt1South As System.Windows.Forms.TextBox
    Friend WithEvents txt1North As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents cboBuildingType As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtExisting2SHGC = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtExisting2Ufactor = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbExisting2PerfData = New System.Windows.Forms.ComboBox
        Me.cbxExisting2West = New System.Windows.Forms.CheckBox
        Me.cbxExisting2East = New System.Windows.Forms.CheckBox
        Me.cbxExisting2South = New System.Windows.Forms.CheckBox
        Me.cbxExisting2North = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtExisting1SHGC = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtExisting1Ufactor = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbExisting1PerfData = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbxExisting1West = New System.Windows.Forms.CheckBox
        Me.cbxExisting1East = New System.Windows.Forms.CheckBox
        Me.cbxExisting1South = New System.Windows.Forms.CheckBox
        Me.cbxExisting1North = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtProposed2SHGC = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtProposed2Ufactor = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbProposed2PerfData = New System.Windows.Forms.ComboBox
        Me.cbxProposed2West = New System.Windows.Forms.CheckBox
        Me.cbxProposed2East = New System.Windows.Forms.CheckBox
        Me.cbxProposed2South = New System.Windows.Forms.CheckBox
        Me.cbxProposed2North = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtProposed1SHGC = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtProposed1Ufactor = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbProposed1PerfData = New System.Windows.Forms.ComboBox
        Me.cbxProposed1West = New System.Windows.Forms.CheckBox
        Me.cbxProposed1East = New System.Windows.Forms.CheckBox
        Me.cbxProposed1South = New System.Windows.Forms.CheckBox
        Me.cbxProposed1North = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtWindowArea = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblWestTotal = New System.Windows.Forms.Label
        Me.lblEastTotal = New System.Windows.Forms.Label
        Me.lblSouthTotal = New System.Windows.Forms.Label
        Me.lblNorthTotal = New System.Windows.Forms.Label
        Me.lbl2Total = New System.Windows.Forms.Label
        Me.txt2West = New System.Windows.Forms.TextBox
        Me.txt2East = New System.Windows.Forms.TextBox
        Me.txt2South = New System.Windows.Forms.TextBox
        Me.txt2North = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.lbl1Total = New System.Windows.Forms.Label
        Me.txt1West = New System.Windows.Forms.TextBox
        Me.txt1East = New System.Windows.Forms.TextBox
        Me.txt1South = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt1North = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.cmbHVACSystemType = New System.Windows.Forms.ComboBox
        Me.cboBuildingType = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.DifferenceFromIdeal
        Me.ScaleLayout1.IsSPCForm = True
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSheetID)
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
        Me.fraHeader.TabIndex = 19
        Me.fraHeader.TabStop = False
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
        Me.lblFormTitle.TabIndex = 37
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
        Me.lblSheetID.TabIndex = 36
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
        Me.lblSubmitLevel.TabIndex = 21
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
        Me.lblProjSponsor.TabIndex = 20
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
        Me.lblProjName.TabIndex = 19
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblMeasure.TabIndex = 43
        Me.lblMeasure.Text = "Measure Name"
        Me.lblMeasure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblSiteName.TabIndex = 42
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
        Me.lblMeasureName.TabIndex = 41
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
        Me.lblSite.TabIndex = 40
        Me.lblSite.Text = "Site Name"
        Me.lblSite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(80, 72)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 16)
        Me.lblEquipDescp.TabIndex = 39
        Me.lblEquipDescp.Text = "Equipment Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtExisting2SHGC)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtExisting2Ufactor)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmbExisting2PerfData)
        Me.GroupBox1.Controls.Add(Me.cbxExisting2West)
        Me.GroupBox1.Controls.Add(Me.cbxExisting2East)
        Me.GroupBox1.Controls.Add(Me.cbxExisting2South)
        Me.GroupBox1.Controls.Add(Me.cbxExisting2North)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtExisting1SHGC)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtExisting1Ufactor)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cmbExisting1PerfData)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbxExisting1West)
        Me.GroupBox1.Controls.Add(Me.cbxExisting1East)
        Me.GroupBox1.Controls.Add(Me.cbxExisting1South)
        Me.GroupBox1.Controls.Add(Me.cbxExisting1North)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 88)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Existing Windows to be Replaced"
        '
        'txtExisting2SHGC
        '
        Me.txtExisting2SHGC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExisting2SHGC.Location = New System.Drawing.Point(464, 56)
        Me.txtExisting2SHGC.Name = "txtExisting2SHGC"
        Me.txtExisting2SHGC.Size = New System.Drawing.Size(64, 20)
        Me.txtExisting2SHGC.TabIndex = 13
        Me.txtExisting2SHGC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(408, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(48, 17)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "SHGC:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExisting2Ufactor
        '
        Me.txtExisting2Ufactor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExisting2Ufactor.Location = New System.Drawing.Point(320, 56)
        Me.txtExisting2Ufactor.Name = "txtExisting2Ufactor"
        Me.txtExisting2Ufactor.Size = New System.Drawing.Size(64, 20)
        Me.txtExisting2Ufactor.TabIndex = 12
        Me.txtExisting2Ufactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(264, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(48, 17)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "Ufactor:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbExisting2PerfData
        '
        Me.cmbExisting2PerfData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExisting2PerfData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExisting2PerfData.Items.AddRange(New Object() {"NFRC Rated", "Glass Manufacturer"})
        Me.cmbExisting2PerfData.Location = New System.Drawing.Point(112, 56)
        Me.cmbExisting2PerfData.Name = "cmbExisting2PerfData"
        Me.cmbExisting2PerfData.Size = New System.Drawing.Size(121, 22)
        Me.cmbExisting2PerfData.TabIndex = 11
        '
        'cbxExisting2West
        '
        Me.cbxExisting2West.Location = New System.Drawing.Point(80, 56)
        Me.cbxExisting2West.Name = "cbxExisting2West"
        Me.cbxExisting2West.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting2West.TabIndex = 10
        '
        'cbxExisting2East
        '
        Me.cbxExisting2East.Location = New System.Drawing.Point(64, 56)
        Me.cbxExisting2East.Name = "cbxExisting2East"
        Me.cbxExisting2East.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting2East.TabIndex = 9
        '
        'cbxExisting2South
        '
        Me.cbxExisting2South.Location = New System.Drawing.Point(48, 56)
        Me.cbxExisting2South.Name = "cbxExisting2South"
        Me.cbxExisting2South.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting2South.TabIndex = 8
        '
        'cbxExisting2North
        '
        Me.cbxExisting2North.Location = New System.Drawing.Point(32, 56)
        Me.cbxExisting2North.Name = "cbxExisting2North"
        Me.cbxExisting2North.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting2North.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(16, 17)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "2:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtExisting1SHGC
        '
        Me.txtExisting1SHGC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExisting1SHGC.Location = New System.Drawing.Point(464, 32)
        Me.txtExisting1SHGC.Name = "txtExisting1SHGC"
        Me.txtExisting1SHGC.Size = New System.Drawing.Size(64, 20)
        Me.txtExisting1SHGC.TabIndex = 6
        Me.txtExisting1SHGC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(408, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(48, 17)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "SHGC:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExisting1Ufactor
        '
        Me.txtExisting1Ufactor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExisting1Ufactor.Location = New System.Drawing.Point(320, 32)
        Me.txtExisting1Ufactor.Name = "txtExisting1Ufactor"
        Me.txtExisting1Ufactor.Size = New System.Drawing.Size(64, 20)
        Me.txtExisting1Ufactor.TabIndex = 5
        Me.txtExisting1Ufactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(264, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(48, 17)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Ufactor:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbExisting1PerfData
        '
        Me.cmbExisting1PerfData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExisting1PerfData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExisting1PerfData.Items.AddRange(New Object() {"NFRC Rated", "Glass Manufacturer"})
        Me.cmbExisting1PerfData.Location = New System.Drawing.Point(112, 32)
        Me.cmbExisting1PerfData.Name = "cmbExisting1PerfData"
        Me.cmbExisting1PerfData.Size = New System.Drawing.Size(121, 22)
        Me.cmbExisting1PerfData.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(112, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(120, 17)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Performance Data:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(80, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(16, 17)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "W"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(64, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(16, 17)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = " E"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(48, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(16, 17)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = " S"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(16, 17)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = " N"
        '
        'cbxExisting1West
        '
        Me.cbxExisting1West.Location = New System.Drawing.Point(80, 32)
        Me.cbxExisting1West.Name = "cbxExisting1West"
        Me.cbxExisting1West.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting1West.TabIndex = 3
        '
        'cbxExisting1East
        '
        Me.cbxExisting1East.Location = New System.Drawing.Point(64, 32)
        Me.cbxExisting1East.Name = "cbxExisting1East"
        Me.cbxExisting1East.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting1East.TabIndex = 2
        '
        'cbxExisting1South
        '
        Me.cbxExisting1South.Location = New System.Drawing.Point(48, 32)
        Me.cbxExisting1South.Name = "cbxExisting1South"
        Me.cbxExisting1South.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting1South.TabIndex = 1
        '
        'cbxExisting1North
        '
        Me.cbxExisting1North.Location = New System.Drawing.Point(32, 32)
        Me.cbxExisting1North.Name = "cbxExisting1North"
        Me.cbxExisting1North.Size = New System.Drawing.Size(16, 24)
        Me.cbxExisting1North.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(16, 17)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "1:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtProposed2SHGC)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtProposed2Ufactor)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cmbProposed2PerfData)
        Me.GroupBox2.Controls.Add(Me.cbxProposed2West)
        Me.GroupBox2.Controls.Add(Me.cbxProposed2East)
        Me.GroupBox2.Controls.Add(Me.cbxProposed2South)
        Me.GroupBox2.Controls.Add(Me.cbxProposed2North)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtProposed1SHGC)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtProposed1Ufactor)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cmbProposed1PerfData)
        Me.GroupBox2.Controls.Add(Me.cbxProposed1West)
        Me.GroupBox2.Controls.Add(Me.cbxProposed1East)
        Me.GroupBox2.Controls.Add(Me.cbxProposed1South)
        Me.GroupBox2.Controls.Add(Me.cbxProposed1North)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 208)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(616, 66)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proposed Windows"
        '
        'txtProposed2SHGC
        '
        Me.txtProposed2SHGC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposed2SHGC.Location = New System.Drawing.Point(464, 40)
        Me.txtProposed2SHGC.Name = "txtProposed2SHGC"
        Me.txtProposed2SHGC.Size = New System.Drawing.Size(64, 20)
        Me.txtProposed2SHGC.TabIndex = 13
        Me.txtProposed2SHGC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(408, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(48, 17)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "SHGC:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProposed2Ufactor
        '
        Me.txtProposed2Ufactor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposed2Ufactor.Location = New System.Drawing.Point(320, 40)
        Me.txtProposed2Ufactor.Name = "txtProposed2Ufactor"
        Me.txtProposed2Ufactor.Size = New System.Drawing.Size(64, 20)
        Me.txtProposed2Ufactor.TabIndex = 12
        Me.txtProposed2Ufactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(264, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(48, 17)
        Me.Label13.TabIndex = 67
        Me.Label13.Text = "Ufactor:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbProposed2PerfData
        '
        Me.cmbProposed2PerfData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProposed2PerfData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProposed2PerfData.Items.AddRange(New Object() {"NFRC Rated", "Glass Manufacturer"})
        Me.cmbProposed2PerfData.Location = New System.Drawing.Point(112, 40)
        Me.cmbProposed2PerfData.Name = "cmbProposed2PerfData"
        Me.cmbProposed2PerfData.Size = New System.Drawing.Size(121, 22)
        Me.cmbProposed2PerfData.TabIndex = 11
        '
        'cbxProposed2West
        '
        Me.cbxProposed2West.Location = New System.Drawing.Point(80, 40)
        Me.cbxProposed2West.Name = "cbxProposed2West"
        Me.cbxProposed2West.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed2West.TabIndex = 10
        '
        'cbxProposed2East
        '
        Me.cbxProposed2East.Location = New System.Drawing.Point(64, 40)
        Me.cbxProposed2East.Name = "cbxProposed2East"
        Me.cbxProposed2East.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed2East.TabIndex = 9
        '
        'cbxProposed2South
        '
        Me.cbxProposed2South.Location = New System.Drawing.Point(48, 40)
        Me.cbxProposed2South.Name = "cbxProposed2South"
        Me.cbxProposed2South.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed2South.TabIndex = 8
        '
        'cbxProposed2North
        '
        Me.cbxProposed2North.Location = New System.Drawing.Point(32, 40)
        Me.cbxProposed2North.Name = "cbxProposed2North"
        Me.cbxProposed2North.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed2North.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(16, 17)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "2:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtProposed1SHGC
        '
        Me.txtProposed1SHGC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposed1SHGC.Location = New System.Drawing.Point(464, 16)
        Me.txtProposed1SHGC.Name = "txtProposed1SHGC"
        Me.txtProposed1SHGC.Size = New System.Drawing.Size(64, 20)
        Me.txtProposed1SHGC.TabIndex = 6
        Me.txtProposed1SHGC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(408, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(48, 17)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "SHGC:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProposed1Ufactor
        '
        Me.txtProposed1Ufactor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposed1Ufactor.Location = New System.Drawing.Point(320, 16)
        Me.txtProposed1Ufactor.Name = "txtProposed1Ufactor"
        Me.txtProposed1Ufactor.Size = New System.Drawing.Size(64, 20)
        Me.txtProposed1Ufactor.TabIndex = 5
        Me.txtProposed1Ufactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(264, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(48, 17)
        Me.Label16.TabIndex = 57
        Me.Label16.Text = "Ufactor:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbProposed1PerfData
        '
        Me.cmbProposed1PerfData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProposed1PerfData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProposed1PerfData.Items.AddRange(New Object() {"NFRC Rated", "Glass Manufacturer"})
        Me.cmbProposed1PerfData.Location = New System.Drawing.Point(112, 16)
        Me.cmbProposed1PerfData.Name = "cmbProposed1PerfData"
        Me.cmbProposed1PerfData.Size = New System.Drawing.Size(121, 22)
        Me.cmbProposed1PerfData.TabIndex = 4
        '
        'cbxProposed1West
        '
        Me.cbxProposed1West.Location = New System.Drawing.Point(80, 16)
        Me.cbxProposed1West.Name = "cbxProposed1West"
        Me.cbxProposed1West.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed1West.TabIndex = 3
        '
        'cbxProposed1East
        '
        Me.cbxProposed1East.Location = New System.Drawing.Point(64, 16)
        Me.cbxProposed1East.Name = "cbxProposed1East"
        Me.cbxProposed1East.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed1East.TabIndex = 2
        '
        'cbxProposed1South
        '
        Me.cbxProposed1South.Location = New System.Drawing.Point(48, 16)
        Me.cbxProposed1South.Name = "cbxProposed1South"
        Me.cbxProposed1South.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed1South.TabIndex = 1
        '
        'cbxProposed1North
        '
        Me.cbxProposed1North.Location = New System.Drawing.Point(32, 16)
        Me.cbxProposed1North.Name = "cbxProposed1North"
        Me.cbxProposed1North.Size = New System.Drawing.Size(16, 24)
        Me.cbxProposed1North.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(16, 17)
        Me.Label22.TabIndex = 46
        Me.Label22.Text = "1:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.txtWindowArea)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 112)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Total Window Area"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(264, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(16, 17)
        Me.Label35.TabIndex = 73
        Me.Label35.Text = "ft²"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWindowArea
        '
        Me.txtWindowArea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWindowArea.Location = New System.Drawing.Point(120, 40)
        Me.txtWindowArea.Name = "txtWindowArea"
        Me.txtWindowArea.Size = New System.Drawing.Size(144, 20)
        Me.txtWindowArea.TabIndex = 0
        Me.txtWindowArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(112, 17)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "Window Area:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblTotal)
        Me.GroupBox4.Controls.Add(Me.lblWestTotal)
        Me.GroupBox4.Controls.Add(Me.lblEastTotal)
        Me.GroupBox4.Controls.Add(Me.lblSouthTotal)
        Me.GroupBox4.Controls.Add(Me.lblNorthTotal)
        Me.GroupBox4.Controls.Add(Me.lbl2Total)
        Me.GroupBox4.Controls.Add(Me.txt2West)
        Me.GroupBox4.Controls.Add(Me.txt2East)
        Me.GroupBox4.Controls.Add(Me.txt2South)
        Me.GroupBox4.Controls.Add(Me.txt2North)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.lbl1Total)
        Me.GroupBox4.Controls.Add(Me.txt1West)
        Me.GroupBox4.Controls.Add(Me.txt1East)
        Me.GroupBox4.Controls.Add(Me.txt1South)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.txt1North)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(296, 272)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 112)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Replacement Window Areas"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotal.Location = New System.Drawing.Point(272, 88)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotal.Size = New System.Drawing.Size(48, 17)
        Me.lblTotal.TabIndex = 80
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWestTotal
        '
        Me.lblWestTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblWestTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWestTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWestTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWestTotal.Location = New System.Drawing.Point(200, 88)
        Me.lblWestTotal.Name = "lblWestTotal"
        Me.lblWestTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWestTotal.Size = New System.Drawing.Size(48, 17)
        Me.lblWestTotal.TabIndex = 79
        Me.lblWestTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEastTotal
        '
        Me.lblEastTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEastTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEastTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEastTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEastTotal.Location = New System.Drawing.Point(144, 88)
        Me.lblEastTotal.Name = "lblEastTotal"
        Me.lblEastTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEastTotal.Size = New System.Drawing.Size(48, 17)
        Me.lblEastTotal.TabIndex = 78
        Me.lblEastTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSouthTotal
        '
        Me.lblSouthTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSouthTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSouthTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSouthTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSouthTotal.Location = New System.Drawing.Point(88, 88)
        Me.lblSouthTotal.Name = "lblSouthTotal"
        Me.lblSouthTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSouthTotal.Size = New System.Drawing.Size(48, 17)
        Me.lblSouthTotal.TabIndex = 77
        Me.lblSouthTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNorthTotal
        '
        Me.lblNorthTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNorthTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNorthTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNorthTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNorthTotal.Location = New System.Drawing.Point(32, 88)
        Me.lblNorthTotal.Name = "lblNorthTotal"
        Me.lblNorthTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNorthTotal.Size = New System.Drawing.Size(48, 17)
        Me.lblNorthTotal.TabIndex = 76
        Me.lblNorthTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl2Total
        '
        Me.lbl2Total.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl2Total.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl2Total.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2Total.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl2Total.Location = New System.Drawing.Point(272, 66)
        Me.lbl2Total.Name = "lbl2Total"
        Me.lbl2Total.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl2Total.Size = New System.Drawing.Size(48, 17)
        Me.lbl2Total.TabIndex = 75
        Me.lbl2Total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt2West
        '
        Me.txt2West.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2West.Location = New System.Drawing.Point(200, 64)
        Me.txt2West.Name = "txt2West"
        Me.txt2West.Size = New System.Drawing.Size(48, 20)
        Me.txt2West.TabIndex = 7
        Me.txt2West.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt2West.Visible = False
        '
        'txt2East
        '
        Me.txt2East.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2East.Location = New System.Drawing.Point(144, 64)
        Me.txt2East.Name = "txt2East"
        Me.txt2East.Size = New System.Drawing.Size(48, 20)
        Me.txt2East.TabIndex = 6
        Me.txt2East.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt2East.Visible = False
        '
        'txt2South
        '
        Me.txt2South.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2South.Location = New System.Drawing.Point(88, 64)
        Me.txt2South.Name = "txt2South"
        Me.txt2South.Size = New System.Drawing.Size(48, 20)
        Me.txt2South.TabIndex = 5
        Me.txt2South.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt2South.Visible = False
        '
        'txt2North
        '
        Me.txt2North.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2North.Location = New System.Drawing.Point(32, 64)
        Me.txt2North.Name = "txt2North"
        Me.txt2North.Size = New System.Drawing.Size(48, 20)
        Me.txt2North.TabIndex = 4
        Me.txt2North.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt2North.Visible = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 66)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(16, 17)
        Me.Label33.TabIndex = 70
        Me.Label33.Text = "2:"
        '
        'lbl1Total
        '
        Me.lbl1Total.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl1Total.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl1Total.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1Total.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1Total.Location = New System.Drawing.Point(272, 42)
        Me.lbl1Total.Name = "lbl1Total"
        Me.lbl1Total.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl1Total.Size = New System.Drawing.Size(48, 17)
        Me.lbl1Total.TabIndex = 69
        Me.lbl1Total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt1West
        '
        Me.txt1West.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1West.Location = New System.Drawing.Point(200, 40)
        Me.txt1West.Name = "txt1West"
        Me.txt1West.Size = New System.Drawing.Size(48, 20)
        Me.txt1West.TabIndex = 3
        Me.txt1West.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt1West.Visible = False
        '
        'txt1East
        '
        Me.txt1East.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1East.Location = New System.Drawing.Point(144, 40)
        Me.txt1East.Name = "txt1East"
        Me.txt1East.Size = New System.Drawing.Size(48, 20)
        Me.txt1East.TabIndex = 2
        Me.txt1East.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt1East.Visible = False
        '
        'txt1South
        '
        Me.txt1South.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1South.Location = New System.Drawing.Point(88, 40)
        Me.txt1South.Name = "txt1South"
        Me.txt1South.Size = New System.Drawing.Size(48, 20)
        Me.txt1South.TabIndex = 1
        Me.txt1South.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt1South.Visible = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(272, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(48, 17)
        Me.Label30.TabIndex = 65
        Me.Label30.Text = "Totals"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(200, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(48, 17)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "West"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(144, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(48, 17)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "East"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(88, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(48, 17)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "South"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(32, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(48, 17)
        Me.Label26.TabIndex = 61
        Me.Label26.Text = "North"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt1North
        '
        Me.txt1North.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1North.Location = New System.Drawing.Point(32, 40)
        Me.txt1North.Name = "txt1North"
        Me.txt1North.Size = New System.Drawing.Size(48, 20)
        Me.txt1North.TabIndex = 0
        Me.txt1North.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt1North.Visible = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 42)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(16, 17)
        Me.Label25.TabIndex = 59
        Me.Label25.Text = "1:"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(288, 99)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(120, 17)
        Me.Label40.TabIndex = 76
        Me.Label40.Text = "HVAC System Type:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbHVACSystemType
        '
        Me.cmbHVACSystemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHVACSystemType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHVACSystemType.Location = New System.Drawing.Point(416, 96)
        Me.cmbHVACSystemType.Name = "cmbHVACSystemType"
        Me.cmbHVACSystemType.Size = New System.Drawing.Size(208, 22)
        Me.cmbHVACSystemType.TabIndex = 1
        '
        'cboBuildingType
        '
        Me.cboBuildingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuildingType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBuildingType.Location = New System.Drawing.Point(136, 96)
        Me.cboBuildingType.Name = "cboBuildingType"
        Me.cboBuildingType.Size = New System.Drawing.Size(144, 22)
        Me.cboBuildingType.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 99)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(120, 17)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "Building Type:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 390)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 79
        '
        'LowSHGCWindows1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 427)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.cboBuildingType)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbHVACSystemType)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.fraHeader)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "LowSHGCWindows1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LowSHGCWindows1"
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
