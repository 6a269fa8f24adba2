Option Strict Off
Option Explicit On

Imports AESC_LayoutEngine
Partial Class frmEconoCycle1
#Region "Windows Form Designer generated code "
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
    Public WithEvents cboEconoType As System.Windows.Forms.ComboBox
    Public WithEvents cboModOnOff As System.Windows.Forms.ComboBox
    Public WithEvents cboClgSysType As System.Windows.Forms.ComboBox
    Public WithEvents cboEffUnits As System.Windows.Forms.ComboBox
    Public WithEvents txtEffciency As System.Windows.Forms.TextBox
    Public WithEvents txtSizeTons As System.Windows.Forms.TextBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents txtNumberofUnits As System.Windows.Forms.TextBox
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblModOnOff As System.Windows.Forms.Label
    Public WithEvents lblClgSysType As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents _lbldfsfsda_0 As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents lblClgUnitEff As System.Windows.Forms.Label
    Public WithEvents _lblEfficiency_1 As System.Windows.Forms.Label
    Public WithEvents _LblEconoType_1 As System.Windows.Forms.Label
    Public WithEvents _lblNumofClgUnits_0 As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents _lblSizeTons_0 As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents LblEconoType As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblEfficiency As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblNumofClgUnits As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblSizeTons As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lbldfsfsda As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblModOnOff = New System.Windows.Forms.Label
        Me.cboEconoType = New System.Windows.Forms.ComboBox
        Me.cboModOnOff = New System.Windows.Forms.ComboBox
        Me.cboClgSysType = New System.Windows.Forms.ComboBox
        Me.cboEffUnits = New System.Windows.Forms.ComboBox
        Me.txtEffciency = New System.Windows.Forms.TextBox
        Me.txtSizeTons = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.txtNumberofUnits = New System.Windows.Forms.TextBox
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblClgSysType = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me._lbldfsfsda_0 = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblClgUnitEff = New System.Windows.Forms.Label
        Me._lblEfficiency_1 = New System.Windows.Forms.Label
        Me._LblEconoType_1 = New System.Windows.Forms.Label
        Me._lblNumofClgUnits_0 = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me._lblSizeTons_0 = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.LblEconoType = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblEfficiency = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblNumofClgUnits = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblSizeTons = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbldfsfsda = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.LblEconoType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEfficiency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumofClgUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSizeTons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbldfsfsda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblModOnOff
        '
        Me.lblModOnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblModOnOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModOnOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModOnOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModOnOff.Location = New System.Drawing.Point(8, 240)
        Me.lblModOnOff.Name = "lblModOnOff"
        Me.lblModOnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModOnOff.Size = New System.Drawing.Size(209, 17)
        Me.lblModOnOff.TabIndex = 34
        Me.lblModOnOff.Text = "Modulating or On/Off"
        Me.ToolTip1.SetToolTip(Me.lblModOnOff, "Modulating like Chillers or ON/OFF like Package Units")
        '
        'cboEconoType
        '
        Me.cboEconoType.BackColor = System.Drawing.SystemColors.Window
        Me.cboEconoType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboEconoType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEconoType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEconoType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEconoType.Items.AddRange(New Object() {"Compressor runs with Economizer", "Compressor does not run with Economizer"})
        Me.cboEconoType.Location = New System.Drawing.Point(224, 264)
        Me.cboEconoType.Name = "cboEconoType"
        Me.cboEconoType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboEconoType.Size = New System.Drawing.Size(265, 22)
        Me.cboEconoType.TabIndex = 6
        '
        'cboModOnOff
        '
        Me.cboModOnOff.BackColor = System.Drawing.SystemColors.Window
        Me.cboModOnOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboModOnOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModOnOff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModOnOff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboModOnOff.Items.AddRange(New Object() {"On/Off", "Modulating"})
        Me.cboModOnOff.Location = New System.Drawing.Point(224, 240)
        Me.cboModOnOff.Name = "cboModOnOff"
        Me.cboModOnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboModOnOff.Size = New System.Drawing.Size(265, 22)
        Me.cboModOnOff.TabIndex = 5
        '
        'cboClgSysType
        '
        Me.cboClgSysType.BackColor = System.Drawing.SystemColors.Window
        Me.cboClgSysType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboClgSysType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClgSysType.DropDownWidth = 440
        Me.cboClgSysType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboClgSysType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboClgSysType.Location = New System.Drawing.Point(224, 216)
        Me.cboClgSysType.Name = "cboClgSysType"
        Me.cboClgSysType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboClgSysType.Size = New System.Drawing.Size(400, 22)
        Me.cboClgSysType.TabIndex = 4
        '
        'cboEffUnits
        '
        Me.cboEffUnits.BackColor = System.Drawing.SystemColors.Window
        Me.cboEffUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboEffUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEffUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEffUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEffUnits.Items.AddRange(New Object() {"COP", "EER", "SEER", "kW/Ton"})
        Me.cboEffUnits.Location = New System.Drawing.Point(224, 192)
        Me.cboEffUnits.Name = "cboEffUnits"
        Me.cboEffUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboEffUnits.Size = New System.Drawing.Size(97, 22)
        Me.cboEffUnits.TabIndex = 2
        '
        'txtEffciency
        '
        Me.txtEffciency.AcceptsReturn = True
        Me.txtEffciency.BackColor = System.Drawing.SystemColors.Window
        Me.txtEffciency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEffciency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEffciency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEffciency.Location = New System.Drawing.Point(424, 192)
        Me.txtEffciency.MaxLength = 0
        Me.txtEffciency.Name = "txtEffciency"
        Me.txtEffciency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEffciency.Size = New System.Drawing.Size(65, 19)
        Me.txtEffciency.TabIndex = 3
        '
        'txtSizeTons
        '
        Me.txtSizeTons.AcceptsReturn = True
        Me.txtSizeTons.BackColor = System.Drawing.SystemColors.Window
        Me.txtSizeTons.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSizeTons.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSizeTons.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSizeTons.Location = New System.Drawing.Point(576, 152)
        Me.txtSizeTons.MaxLength = 0
        Me.txtSizeTons.Name = "txtSizeTons"
        Me.txtSizeTons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSizeTons.Size = New System.Drawing.Size(49, 19)
        Me.txtSizeTons.TabIndex = 1
        Me.txtSizeTons.Text = "0"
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
        'txtNumberofUnits
        '
        Me.txtNumberofUnits.AcceptsReturn = True
        Me.txtNumberofUnits.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumberofUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumberofUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumberofUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumberofUnits.Location = New System.Drawing.Point(424, 152)
        Me.txtNumberofUnits.MaxLength = 0
        Me.txtNumberofUnits.Name = "txtNumberofUnits"
        Me.txtNumberofUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumberofUnits.Size = New System.Drawing.Size(65, 19)
        Me.txtNumberofUnits.TabIndex = 0
        Me.txtNumberofUnits.Text = "0"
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
        'lblClgSysType
        '
        Me.lblClgSysType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblClgSysType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClgSysType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClgSysType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClgSysType.Location = New System.Drawing.Point(8, 216)
        Me.lblClgSysType.Name = "lblClgSysType"
        Me.lblClgSysType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClgSysType.Size = New System.Drawing.Size(209, 17)
        Me.lblClgSysType.TabIndex = 33
        Me.lblClgSysType.Text = "Cooling System Type"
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
        '_lbldfsfsda_0
        '
        Me._lbldfsfsda_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lbldfsfsda_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbldfsfsda_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbldfsfsda_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbldfsfsda.SetIndex(Me._lbldfsfsda_0, CType(0, Short))
        Me._lbldfsfsda_0.Location = New System.Drawing.Point(496, 152)
        Me._lbldfsfsda_0.Name = "_lbldfsfsda_0"
        Me._lbldfsfsda_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbldfsfsda_0.Size = New System.Drawing.Size(65, 17)
        Me._lbldfsfsda_0.TabIndex = 29
        Me._lbldfsfsda_0.Text = "Total Tons"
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
        'lblClgUnitEff
        '
        Me.lblClgUnitEff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblClgUnitEff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClgUnitEff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClgUnitEff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClgUnitEff.Location = New System.Drawing.Point(8, 192)
        Me.lblClgUnitEff.Name = "lblClgUnitEff"
        Me.lblClgUnitEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClgUnitEff.Size = New System.Drawing.Size(209, 17)
        Me.lblClgUnitEff.TabIndex = 27
        Me.lblClgUnitEff.Text = "Cooling Unit Efficiency Units"
        '
        '_lblEfficiency_1
        '
        Me._lblEfficiency_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblEfficiency_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEfficiency_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEfficiency_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEfficiency.SetIndex(Me._lblEfficiency_1, CType(1, Short))
        Me._lblEfficiency_1.Location = New System.Drawing.Point(328, 192)
        Me._lblEfficiency_1.Name = "_lblEfficiency_1"
        Me._lblEfficiency_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEfficiency_1.Size = New System.Drawing.Size(81, 17)
        Me._lblEfficiency_1.TabIndex = 26
        Me._lblEfficiency_1.Text = "Efficiency"
        '
        '_LblEconoType_1
        '
        Me._LblEconoType_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LblEconoType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblEconoType_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LblEconoType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEconoType.SetIndex(Me._LblEconoType_1, CType(1, Short))
        Me._LblEconoType_1.Location = New System.Drawing.Point(8, 264)
        Me._LblEconoType_1.Name = "_LblEconoType_1"
        Me._LblEconoType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblEconoType_1.Size = New System.Drawing.Size(209, 17)
        Me._LblEconoType_1.TabIndex = 25
        Me._LblEconoType_1.Text = "New  Economy Cycle"
        '
        '_lblNumofClgUnits_0
        '
        Me._lblNumofClgUnits_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblNumofClgUnits_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNumofClgUnits_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNumofClgUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumofClgUnits.SetIndex(Me._lblNumofClgUnits_0, CType(0, Short))
        Me._lblNumofClgUnits_0.Location = New System.Drawing.Point(8, 152)
        Me._lblNumofClgUnits_0.Name = "_lblNumofClgUnits_0"
        Me._lblNumofClgUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNumofClgUnits_0.Size = New System.Drawing.Size(401, 17)
        Me._lblNumofClgUnits_0.TabIndex = 24
        Me._lblNumofClgUnits_0.Text = "Number of Cooling Units / Air Handling Units to be Retrofitted"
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
        '_lblSizeTons_0
        '
        Me._lblSizeTons_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblSizeTons_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSizeTons_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSizeTons_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSizeTons.SetIndex(Me._lblSizeTons_0, CType(0, Short))
        Me._lblSizeTons_0.Location = New System.Drawing.Point(416, 328)
        Me._lblSizeTons_0.Name = "_lblSizeTons_0"
        Me._lblSizeTons_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSizeTons_0.Size = New System.Drawing.Size(81, 17)
        Me._lblSizeTons_0.TabIndex = 22
        Me._lblSizeTons_0.Text = "Size (Tons):"
        Me._lblSizeTons_0.Visible = False
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(80, 80)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 21
        Me.lblEquipDescp.Text = "Economy Cycle Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.AutoSize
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
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 36
        '
        'frmEconoCycle1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.cboEconoType)
        Me.Controls.Add(Me.cboModOnOff)
        Me.Controls.Add(Me.cboClgSysType)
        Me.Controls.Add(Me.cboEffUnits)
        Me.Controls.Add(Me.txtEffciency)
        Me.Controls.Add(Me.txtSizeTons)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.txtNumberofUnits)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblModOnOff)
        Me.Controls.Add(Me.lblClgSysType)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me._lbldfsfsda_0)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblClgUnitEff)
        Me.Controls.Add(Me._lblEfficiency_1)
        Me.Controls.Add(Me._LblEconoType_1)
        Me.Controls.Add(Me._lblNumofClgUnits_0)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me._lblSizeTons_0)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmEconoCycle1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EconomyCycle1"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.LblEconoType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEfficiency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumofClgUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSizeTons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbldfsfsda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
End Class
