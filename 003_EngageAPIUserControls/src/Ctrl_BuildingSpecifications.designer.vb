<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_BuildingSpecifications
    Inherits EngageAPI.UserControls.Ctrl_RootStage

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
        Me.lbVintage = New System.Windows.Forms.Label()
        Me.lbProjectName = New System.Windows.Forms.Label()
        Me.lbSelectLocation = New System.Windows.Forms.Label()
        Me.lbBuildingType = New System.Windows.Forms.Label()
        Me.lbHVACSystem = New System.Windows.Forms.Label()
        Me.lbPrimaryBuildingSize = New EngageAPI.DataControls.EngageLabel()
        Me.lbSecondaryBuildingSize = New EngageAPI.DataControls.EngageLabel()
        Me.lbPrimaryNumFloors = New EngageAPI.DataControls.EngageLabel()
        Me.lbSecondaryNumFloors = New EngageAPI.DataControls.EngageLabel()
        Me.cmbLocation = New EngageAPI.DataControls.EngageComboBox()
        Me.cmbSelectLocation = New EngageAPI.DataControls.EngageComboBox()
        Me.cmbBuildingType = New EngageAPI.DataControls.EngageComboBox()
        Me.cmbVintage = New EngageAPI.DataControls.EngageComboBox()
        Me.cmbHVACSystem = New EngageAPI.DataControls.EngageComboBox()
        Me.chkAllowHVACDownsizing = New EngageAPI.DataControls.EngageCheckBox()
        Me.txtPrimaryBuildingSize = New EngageAPI.DataControls.EngageTextBox()
        Me.txtSecondaryBuildingSize = New EngageAPI.DataControls.EngageTextBox()
        Me.txtPrimaryNumFloors = New EngageAPI.DataControls.EngageTextBox()
        Me.txtSecondaryNumFloors = New EngageAPI.DataControls.EngageTextBox()
        Me.txtProjectName = New EngageAPI.DataControls.EngageTextBox()
        Me.lbPrimaryBuildingSizeUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lbSecondaryBuildingSizeUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lbPrimaryNumFloorsUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lbSecondaryNumFloorsUnits = New EngageAPI.DataControls.EngageLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbVintage
        '
        Me.lbVintage.Location = New System.Drawing.Point(374, 80)
        Me.lbVintage.Name = "lbVintage"
        Me.lbVintage.Size = New System.Drawing.Size(79, 21)
        Me.lbVintage.TabIndex = 7
        Me.lbVintage.Text = "Vintage:"
        Me.lbVintage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbProjectName
        '
        Me.lbProjectName.Location = New System.Drawing.Point(5, 31)
        Me.lbProjectName.Name = "lbProjectName"
        Me.lbProjectName.Size = New System.Drawing.Size(136, 20)
        Me.lbProjectName.TabIndex = 0
        Me.lbProjectName.Text = "Project Name:"
        Me.lbProjectName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSelectLocation
        '
        Me.lbSelectLocation.Location = New System.Drawing.Point(5, 53)
        Me.lbSelectLocation.Name = "lbSelectLocation"
        Me.lbSelectLocation.Size = New System.Drawing.Size(136, 20)
        Me.lbSelectLocation.TabIndex = 2
        Me.lbSelectLocation.Text = "Location:"
        Me.lbSelectLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbBuildingType
        '
        Me.lbBuildingType.Location = New System.Drawing.Point(5, 80)
        Me.lbBuildingType.Name = "lbBuildingType"
        Me.lbBuildingType.Size = New System.Drawing.Size(136, 20)
        Me.lbBuildingType.TabIndex = 5
        Me.lbBuildingType.Text = "Building Type:"
        Me.lbBuildingType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbHVACSystem
        '
        Me.lbHVACSystem.Location = New System.Drawing.Point(5, 141)
        Me.lbHVACSystem.Name = "lbHVACSystem"
        Me.lbHVACSystem.Size = New System.Drawing.Size(136, 20)
        Me.lbHVACSystem.TabIndex = 9
        Me.lbHVACSystem.Text = "HVAC System(s):"
        Me.lbHVACSystem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPrimaryBuildingSize
        '
        Me.lbPrimaryBuildingSize.EngageDataSource = Nothing
        Me.lbPrimaryBuildingSize.Location = New System.Drawing.Point(5, 210)
        Me.lbPrimaryBuildingSize.Name = "lbPrimaryBuildingSize"
        Me.lbPrimaryBuildingSize.Size = New System.Drawing.Size(136, 20)
        Me.lbPrimaryBuildingSize.TabIndex = 12
        Me.lbPrimaryBuildingSize.Text = "Primary Building Size:"
        Me.lbPrimaryBuildingSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecondaryBuildingSize
        '
        Me.lbSecondaryBuildingSize.EngageDataSource = Nothing
        Me.lbSecondaryBuildingSize.Location = New System.Drawing.Point(5, 241)
        Me.lbSecondaryBuildingSize.Name = "lbSecondaryBuildingSize"
        Me.lbSecondaryBuildingSize.Size = New System.Drawing.Size(136, 20)
        Me.lbSecondaryBuildingSize.TabIndex = 18
        Me.lbSecondaryBuildingSize.Text = "Secondary Building Size:"
        Me.lbSecondaryBuildingSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPrimaryNumFloors
        '
        Me.lbPrimaryNumFloors.EngageDataSource = Nothing
        Me.lbPrimaryNumFloors.Location = New System.Drawing.Point(260, 210)
        Me.lbPrimaryNumFloors.Name = "lbPrimaryNumFloors"
        Me.lbPrimaryNumFloors.Size = New System.Drawing.Size(180, 20)
        Me.lbPrimaryNumFloors.TabIndex = 15
        Me.lbPrimaryNumFloors.Text = "Primary Number of Floors:"
        Me.lbPrimaryNumFloors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSecondaryNumFloors
        '
        Me.lbSecondaryNumFloors.EngageDataSource = Nothing
        Me.lbSecondaryNumFloors.Location = New System.Drawing.Point(263, 241)
        Me.lbSecondaryNumFloors.Name = "lbSecondaryNumFloors"
        Me.lbSecondaryNumFloors.Size = New System.Drawing.Size(177, 20)
        Me.lbSecondaryNumFloors.TabIndex = 21
        Me.lbSecondaryNumFloors.Text = "Secondary Number of Floors:"
        Me.lbSecondaryNumFloors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.EngageDataSource = Nothing
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Location = New System.Drawing.Point(276, 53)
        Me.cmbLocation.MaxDropDownItems = 20
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(304, 21)
        Me.cmbLocation.TabIndex = 4
        '
        'cmbSelectLocation
        '
        Me.cmbSelectLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelectLocation.EngageDataSource = Nothing
        Me.cmbSelectLocation.FormattingEnabled = True
        Me.cmbSelectLocation.Location = New System.Drawing.Point(148, 53)
        Me.cmbSelectLocation.MaxDropDownItems = 20
        Me.cmbSelectLocation.Name = "cmbSelectLocation"
        Me.cmbSelectLocation.Size = New System.Drawing.Size(121, 21)
        Me.cmbSelectLocation.TabIndex = 3
        '
        'cmbBuildingType
        '
        Me.cmbBuildingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBuildingType.EngageDataSource = Nothing
        Me.cmbBuildingType.FormattingEnabled = True
        Me.cmbBuildingType.Location = New System.Drawing.Point(148, 80)
        Me.cmbBuildingType.MaxDropDownItems = 20
        Me.cmbBuildingType.Name = "cmbBuildingType"
        Me.cmbBuildingType.Size = New System.Drawing.Size(210, 21)
        Me.cmbBuildingType.TabIndex = 6
        '
        'cmbVintage
        '
        Me.cmbVintage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVintage.EngageDataSource = Nothing
        Me.cmbVintage.FormattingEnabled = True
        Me.cmbVintage.Location = New System.Drawing.Point(459, 80)
        Me.cmbVintage.MaxDropDownItems = 20
        Me.cmbVintage.Name = "cmbVintage"
        Me.cmbVintage.Size = New System.Drawing.Size(121, 21)
        Me.cmbVintage.TabIndex = 8
        '
        'cmbHVACSystem
        '
        Me.cmbHVACSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHVACSystem.EngageDataSource = Nothing
        Me.cmbHVACSystem.FormattingEnabled = True
        Me.cmbHVACSystem.Location = New System.Drawing.Point(148, 141)
        Me.cmbHVACSystem.MaxDropDownItems = 20
        Me.cmbHVACSystem.Name = "cmbHVACSystem"
        Me.cmbHVACSystem.Size = New System.Drawing.Size(432, 21)
        Me.cmbHVACSystem.TabIndex = 10
        '
        'chkAllowHVACDownsizing
        '
        Me.chkAllowHVACDownsizing.AutoSize = True
        Me.chkAllowHVACDownsizing.EngageDataSource = Nothing
        Me.chkAllowHVACDownsizing.Location = New System.Drawing.Point(148, 168)
        Me.chkAllowHVACDownsizing.Name = "chkAllowHVACDownsizing"
        Me.chkAllowHVACDownsizing.Size = New System.Drawing.Size(177, 17)
        Me.chkAllowHVACDownsizing.TabIndex = 11
        Me.chkAllowHVACDownsizing.Text = "Allow HVAC System Downsizing"
        Me.chkAllowHVACDownsizing.UseVisualStyleBackColor = True
        '
        'txtPrimaryBuildingSize
        '
        Me.txtPrimaryBuildingSize.EngageDataSource = Nothing
        Me.txtPrimaryBuildingSize.Location = New System.Drawing.Point(148, 210)
        Me.txtPrimaryBuildingSize.Name = "txtPrimaryBuildingSize"
        Me.txtPrimaryBuildingSize.Size = New System.Drawing.Size(71, 20)
        Me.txtPrimaryBuildingSize.TabIndex = 13
        Me.txtPrimaryBuildingSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSecondaryBuildingSize
        '
        Me.txtSecondaryBuildingSize.EngageDataSource = Nothing
        Me.txtSecondaryBuildingSize.Location = New System.Drawing.Point(148, 241)
        Me.txtSecondaryBuildingSize.Name = "txtSecondaryBuildingSize"
        Me.txtSecondaryBuildingSize.Size = New System.Drawing.Size(71, 20)
        Me.txtSecondaryBuildingSize.TabIndex = 19
        Me.txtSecondaryBuildingSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrimaryNumFloors
        '
        Me.txtPrimaryNumFloors.EngageDataSource = Nothing
        Me.txtPrimaryNumFloors.Location = New System.Drawing.Point(446, 210)
        Me.txtPrimaryNumFloors.Name = "txtPrimaryNumFloors"
        Me.txtPrimaryNumFloors.Size = New System.Drawing.Size(47, 20)
        Me.txtPrimaryNumFloors.TabIndex = 16
        Me.txtPrimaryNumFloors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSecondaryNumFloors
        '
        Me.txtSecondaryNumFloors.EngageDataSource = Nothing
        Me.txtSecondaryNumFloors.Location = New System.Drawing.Point(446, 241)
        Me.txtSecondaryNumFloors.Name = "txtSecondaryNumFloors"
        Me.txtSecondaryNumFloors.Size = New System.Drawing.Size(47, 20)
        Me.txtSecondaryNumFloors.TabIndex = 22
        Me.txtSecondaryNumFloors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjectName
        '
        Me.txtProjectName.EngageDataSource = Nothing
        Me.txtProjectName.Location = New System.Drawing.Point(148, 32)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(432, 20)
        Me.txtProjectName.TabIndex = 1
        '
        'lbPrimaryBuildingSizeUnits
        '
        Me.lbPrimaryBuildingSizeUnits.EngageDataSource = Nothing
        Me.lbPrimaryBuildingSizeUnits.Location = New System.Drawing.Point(225, 210)
        Me.lbPrimaryBuildingSizeUnits.Name = "lbPrimaryBuildingSizeUnits"
        Me.lbPrimaryBuildingSizeUnits.Size = New System.Drawing.Size(29, 20)
        Me.lbPrimaryBuildingSizeUnits.TabIndex = 14
        Me.lbPrimaryBuildingSizeUnits.Text = "ft2"
        Me.lbPrimaryBuildingSizeUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbSecondaryBuildingSizeUnits
        '
        Me.lbSecondaryBuildingSizeUnits.EngageDataSource = Nothing
        Me.lbSecondaryBuildingSizeUnits.Location = New System.Drawing.Point(225, 241)
        Me.lbSecondaryBuildingSizeUnits.Name = "lbSecondaryBuildingSizeUnits"
        Me.lbSecondaryBuildingSizeUnits.Size = New System.Drawing.Size(29, 20)
        Me.lbSecondaryBuildingSizeUnits.TabIndex = 20
        Me.lbSecondaryBuildingSizeUnits.Text = "ft2"
        Me.lbSecondaryBuildingSizeUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPrimaryNumFloorsUnits
        '
        Me.lbPrimaryNumFloorsUnits.EngageDataSource = Nothing
        Me.lbPrimaryNumFloorsUnits.Location = New System.Drawing.Point(499, 210)
        Me.lbPrimaryNumFloorsUnits.Name = "lbPrimaryNumFloorsUnits"
        Me.lbPrimaryNumFloorsUnits.Size = New System.Drawing.Size(94, 20)
        Me.lbPrimaryNumFloorsUnits.TabIndex = 17
        Me.lbPrimaryNumFloorsUnits.Text = "(ft2/floor)"
        Me.lbPrimaryNumFloorsUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbSecondaryNumFloorsUnits
        '
        Me.lbSecondaryNumFloorsUnits.EngageDataSource = Nothing
        Me.lbSecondaryNumFloorsUnits.Location = New System.Drawing.Point(499, 241)
        Me.lbSecondaryNumFloorsUnits.Name = "lbSecondaryNumFloorsUnits"
        Me.lbSecondaryNumFloorsUnits.Size = New System.Drawing.Size(94, 20)
        Me.lbSecondaryNumFloorsUnits.TabIndex = 23
        Me.lbSecondaryNumFloorsUnits.Text = "(ft2/floor)"
        Me.lbSecondaryNumFloorsUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtProjectName)
        Me.Panel1.Controls.Add(Me.lbProjectName)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(631, 52)
        Me.Panel1.TabIndex = 24
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbSecondaryNumFloorsUnits)
        Me.Panel2.Controls.Add(Me.cmbSelectLocation)
        Me.Panel2.Controls.Add(Me.lbPrimaryNumFloorsUnits)
        Me.Panel2.Controls.Add(Me.lbSelectLocation)
        Me.Panel2.Controls.Add(Me.lbSecondaryBuildingSizeUnits)
        Me.Panel2.Controls.Add(Me.lbBuildingType)
        Me.Panel2.Controls.Add(Me.lbPrimaryBuildingSizeUnits)
        Me.Panel2.Controls.Add(Me.lbVintage)
        Me.Panel2.Controls.Add(Me.txtSecondaryNumFloors)
        Me.Panel2.Controls.Add(Me.lbHVACSystem)
        Me.Panel2.Controls.Add(Me.txtPrimaryNumFloors)
        Me.Panel2.Controls.Add(Me.lbPrimaryBuildingSize)
        Me.Panel2.Controls.Add(Me.txtSecondaryBuildingSize)
        Me.Panel2.Controls.Add(Me.lbSecondaryBuildingSize)
        Me.Panel2.Controls.Add(Me.txtPrimaryBuildingSize)
        Me.Panel2.Controls.Add(Me.lbPrimaryNumFloors)
        Me.Panel2.Controls.Add(Me.chkAllowHVACDownsizing)
        Me.Panel2.Controls.Add(Me.lbSecondaryNumFloors)
        Me.Panel2.Controls.Add(Me.cmbHVACSystem)
        Me.Panel2.Controls.Add(Me.cmbLocation)
        Me.Panel2.Controls.Add(Me.cmbVintage)
        Me.Panel2.Controls.Add(Me.cmbBuildingType)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(631, 340)
        Me.Panel2.TabIndex = 25
        '
        'Ctrl_BuildingSpecifications
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Ctrl_BuildingSpecifications"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbProjectName As System.Windows.Forms.Label
    Friend WithEvents lbSelectLocation As System.Windows.Forms.Label
    Friend WithEvents lbBuildingType As System.Windows.Forms.Label
    Friend WithEvents lbHVACSystem As System.Windows.Forms.Label
    Friend WithEvents lbPrimaryBuildingSize As DataControls.EngageLabel
    Friend WithEvents lbSecondaryBuildingSize As DataControls.EngageLabel
    Friend WithEvents lbPrimaryNumFloors As DataControls.EngageLabel
    Friend WithEvents lbSecondaryNumFloors As DataControls.EngageLabel
    Friend WithEvents cmbSelectLocation As DataControls.EngageComboBox
    Friend WithEvents cmbLocation As DataControls.EngageComboBox
    Friend WithEvents cmbBuildingType As DataControls.EngageComboBox
    Friend WithEvents cmbVintage As DataControls.EngageComboBox
    Friend WithEvents cmbHVACSystem As DataControls.EngageComboBox
    Friend WithEvents lbVintage As System.Windows.Forms.Label
    Friend WithEvents chkAllowHVACDownsizing As DataControls.EngageCheckBox
    Friend WithEvents txtPrimaryBuildingSize As DataControls.EngageTextBox
    Friend WithEvents txtSecondaryBuildingSize As DataControls.EngageTextBox
    Friend WithEvents txtPrimaryNumFloors As DataControls.EngageTextBox
    Friend WithEvents txtSecondaryNumFloors As DataControls.EngageTextBox
    Friend WithEvents txtProjectName As DataControls.EngageTextBox
    Friend WithEvents lbPrimaryBuildingSizeUnits As DataControls.EngageLabel
    Friend WithEvents lbSecondaryBuildingSizeUnits As DataControls.EngageLabel
    Friend WithEvents lbPrimaryNumFloorsUnits As DataControls.EngageLabel
    Friend WithEvents lbSecondaryNumFloorsUnits As DataControls.EngageLabel
    Protected Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
