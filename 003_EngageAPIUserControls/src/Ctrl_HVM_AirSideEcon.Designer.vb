<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVM_AirSideEcon
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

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
        Me.labelft2 = New System.Windows.Forms.Label
        Me.lbAreaServed = New System.Windows.Forms.Label
        Me.cmbMsrEcoType = New EngageAPI.DataControls.EngageComboBox
        Me.cmbBaseEcoType = New EngageAPI.DataControls.EngageComboBox
        Me.lblMeasEcoType = New System.Windows.Forms.Label
        Me.tbMsrHLInputEnth = New EngageAPI.DataControls.EngageTextBox
        Me.lblMsrVAV = New EngageAPI.DataControls.EngageLabel
        Me.lblMsrHighLimit = New EngageAPI.DataControls.EngageLabel
        Me.lblMsrUnits = New EngageAPI.DataControls.EngageLabel
        Me.tbMsrHLInputTemp = New EngageAPI.DataControls.EngageTextBox
        Me.cmbMsrVAV = New EngageAPI.DataControls.EngageComboBox
        Me.tbBaseHLInputEnth = New EngageAPI.DataControls.EngageTextBox
        Me.lblBaseVAV = New EngageAPI.DataControls.EngageLabel
        Me.lblBaseUnits = New EngageAPI.DataControls.EngageLabel
        Me.lblBaseHighLimit = New EngageAPI.DataControls.EngageLabel
        Me.cmbBaseVAV = New EngageAPI.DataControls.EngageComboBox
        Me.tbBaseHLInputTemp = New EngageAPI.DataControls.EngageTextBox
        Me.lblBaseEcoType = New System.Windows.Forms.Label
        Me.tbAreaServed = New EngageAPI.DataControls.EngageTextBox
        Me.GroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        Me.grpBaseline = New EngageAPI.DataControls.EngageGroupBox
        Me.cmbBasePVAV = New EngageAPI.DataControls.EngageComboBox
        Me.GroupBox2 = New EngageAPI.DataControls.EngageGroupBox
        Me.grpMeasure = New EngageAPI.DataControls.EngageGroupBox
        Me.cmbMsrPVAV = New EngageAPI.DataControls.EngageComboBox
        Me.GroupBox1.SuspendLayout()
        Me.grpBaseline.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpMeasure.SuspendLayout()
        Me.SuspendLayout()
        '
        'labelft2
        '
        Me.labelft2.AutoSize = True
        Me.labelft2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelft2.Location = New System.Drawing.Point(275, 24)
        Me.labelft2.Name = "labelft2"
        Me.labelft2.Size = New System.Drawing.Size(31, 13)
        Me.labelft2.TabIndex = 2
        Me.labelft2.Text = "tons"
        Me.labelft2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAreaServed
        '
        Me.lbAreaServed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAreaServed.Location = New System.Drawing.Point(7, 20)
        Me.lbAreaServed.Name = "lbAreaServed"
        Me.lbAreaServed.Size = New System.Drawing.Size(181, 20)
        Me.lbAreaServed.TabIndex = 0
        Me.lbAreaServed.Text = "Cooling Equipment Served:"
        Me.lbAreaServed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMsrEcoType
        '
        Me.cmbMsrEcoType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMsrEcoType.EngageDataSource = Nothing
        Me.cmbMsrEcoType.FormattingEnabled = True
        Me.cmbMsrEcoType.Location = New System.Drawing.Point(117, 44)
        Me.cmbMsrEcoType.MaxDropDownItems = 20
        Me.cmbMsrEcoType.Name = "cmbMsrEcoType"
        Me.cmbMsrEcoType.Size = New System.Drawing.Size(162, 21)
        Me.cmbMsrEcoType.TabIndex = 6
        '
        'cmbBaseEcoType
        '
        Me.cmbBaseEcoType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseEcoType.EngageDataSource = Nothing
        Me.cmbBaseEcoType.FormattingEnabled = True
        Me.cmbBaseEcoType.Location = New System.Drawing.Point(116, 44)
        Me.cmbBaseEcoType.MaxDropDownItems = 20
        Me.cmbBaseEcoType.Name = "cmbBaseEcoType"
        Me.cmbBaseEcoType.Size = New System.Drawing.Size(162, 21)
        Me.cmbBaseEcoType.TabIndex = 2
        '
        'lblMeasEcoType
        '
        Me.lblMeasEcoType.AutoSize = True
        Me.lblMeasEcoType.Location = New System.Drawing.Point(19, 47)
        Me.lblMeasEcoType.Name = "lblMeasEcoType"
        Me.lblMeasEcoType.Size = New System.Drawing.Size(92, 13)
        Me.lblMeasEcoType.TabIndex = 0
        Me.lblMeasEcoType.Text = "Economizer Type:"
        Me.lblMeasEcoType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbMsrHLInputEnth
        '
        Me.tbMsrHLInputEnth.EngageDataSource = Nothing
        Me.tbMsrHLInputEnth.Location = New System.Drawing.Point(200, 74)
        Me.tbMsrHLInputEnth.Name = "tbMsrHLInputEnth"
        Me.tbMsrHLInputEnth.Size = New System.Drawing.Size(50, 20)
        Me.tbMsrHLInputEnth.TabIndex = 7
        Me.tbMsrHLInputEnth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMsrVAV
        '
        Me.lblMsrVAV.AutoSize = True
        Me.lblMsrVAV.EngageDataSource = Nothing
        Me.lblMsrVAV.Location = New System.Drawing.Point(11, 33)
        Me.lblMsrVAV.Name = "lblMsrVAV"
        Me.lblMsrVAV.Size = New System.Drawing.Size(77, 13)
        Me.lblMsrVAV.TabIndex = 6
        Me.lblMsrVAV.Text = "Standard VAV:"
        Me.lblMsrVAV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMsrHighLimit
        '
        Me.lblMsrHighLimit.AutoSize = True
        Me.lblMsrHighLimit.EngageDataSource = Nothing
        Me.lblMsrHighLimit.Location = New System.Drawing.Point(94, 77)
        Me.lblMsrHighLimit.Name = "lblMsrHighLimit"
        Me.lblMsrHighLimit.Size = New System.Drawing.Size(100, 13)
        Me.lblMsrHighLimit.TabIndex = 2
        Me.lblMsrHighLimit.Text = "High Limit Enthalpy:"
        Me.lblMsrHighLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMsrUnits
        '
        Me.lblMsrUnits.AutoSize = True
        Me.lblMsrUnits.EngageDataSource = Nothing
        Me.lblMsrUnits.Location = New System.Drawing.Point(256, 77)
        Me.lblMsrUnits.Name = "lblMsrUnits"
        Me.lblMsrUnits.Size = New System.Drawing.Size(23, 13)
        Me.lblMsrUnits.TabIndex = 4
        Me.lblMsrUnits.Text = "Btu"
        Me.lblMsrUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbMsrHLInputTemp
        '
        Me.tbMsrHLInputTemp.EngageDataSource = Nothing
        Me.tbMsrHLInputTemp.Location = New System.Drawing.Point(200, 74)
        Me.tbMsrHLInputTemp.Name = "tbMsrHLInputTemp"
        Me.tbMsrHLInputTemp.Size = New System.Drawing.Size(50, 20)
        Me.tbMsrHLInputTemp.TabIndex = 6
        Me.tbMsrHLInputTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMsrVAV
        '
        Me.cmbMsrVAV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMsrVAV.EngageDataSource = Nothing
        Me.cmbMsrVAV.FormattingEnabled = True
        Me.cmbMsrVAV.Location = New System.Drawing.Point(102, 30)
        Me.cmbMsrVAV.MaxDropDownItems = 20
        Me.cmbMsrVAV.Name = "cmbMsrVAV"
        Me.cmbMsrVAV.Size = New System.Drawing.Size(162, 21)
        Me.cmbMsrVAV.TabIndex = 8
        '
        'tbBaseHLInputEnth
        '
        Me.tbBaseHLInputEnth.EngageDataSource = Nothing
        Me.tbBaseHLInputEnth.Location = New System.Drawing.Point(205, 71)
        Me.tbBaseHLInputEnth.Name = "tbBaseHLInputEnth"
        Me.tbBaseHLInputEnth.Size = New System.Drawing.Size(50, 20)
        Me.tbBaseHLInputEnth.TabIndex = 3
        Me.tbBaseHLInputEnth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBaseVAV
        '
        Me.lblBaseVAV.AutoSize = True
        Me.lblBaseVAV.EngageDataSource = Nothing
        Me.lblBaseVAV.Location = New System.Drawing.Point(16, 32)
        Me.lblBaseVAV.Name = "lblBaseVAV"
        Me.lblBaseVAV.Size = New System.Drawing.Size(77, 13)
        Me.lblBaseVAV.TabIndex = 6
        Me.lblBaseVAV.Text = "Standard VAV:"
        Me.lblBaseVAV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseUnits
        '
        Me.lblBaseUnits.AutoSize = True
        Me.lblBaseUnits.EngageDataSource = Nothing
        Me.lblBaseUnits.Location = New System.Drawing.Point(261, 78)
        Me.lblBaseUnits.Name = "lblBaseUnits"
        Me.lblBaseUnits.Size = New System.Drawing.Size(17, 13)
        Me.lblBaseUnits.TabIndex = 4
        Me.lblBaseUnits.Text = "°F"
        Me.lblBaseUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBaseHighLimit
        '
        Me.lblBaseHighLimit.AutoSize = True
        Me.lblBaseHighLimit.EngageDataSource = Nothing
        Me.lblBaseHighLimit.Location = New System.Drawing.Point(94, 74)
        Me.lblBaseHighLimit.Name = "lblBaseHighLimit"
        Me.lblBaseHighLimit.Size = New System.Drawing.Size(105, 13)
        Me.lblBaseHighLimit.TabIndex = 2
        Me.lblBaseHighLimit.Text = "High Limit Drybulb T:"
        Me.lblBaseHighLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbBaseVAV
        '
        Me.cmbBaseVAV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseVAV.EngageDataSource = Nothing
        Me.cmbBaseVAV.FormattingEnabled = True
        Me.cmbBaseVAV.Location = New System.Drawing.Point(106, 29)
        Me.cmbBaseVAV.MaxDropDownItems = 20
        Me.cmbBaseVAV.Name = "cmbBaseVAV"
        Me.cmbBaseVAV.Size = New System.Drawing.Size(162, 21)
        Me.cmbBaseVAV.TabIndex = 4
        '
        'tbBaseHLInputTemp
        '
        Me.tbBaseHLInputTemp.EngageDataSource = Nothing
        Me.tbBaseHLInputTemp.Location = New System.Drawing.Point(205, 71)
        Me.tbBaseHLInputTemp.Name = "tbBaseHLInputTemp"
        Me.tbBaseHLInputTemp.Size = New System.Drawing.Size(50, 20)
        Me.tbBaseHLInputTemp.TabIndex = 4
        Me.tbBaseHLInputTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBaseEcoType
        '
        Me.lblBaseEcoType.AutoSize = True
        Me.lblBaseEcoType.Location = New System.Drawing.Point(23, 44)
        Me.lblBaseEcoType.Name = "lblBaseEcoType"
        Me.lblBaseEcoType.Size = New System.Drawing.Size(92, 13)
        Me.lblBaseEcoType.TabIndex = 0
        Me.lblBaseEcoType.Text = "Economizer Type:"
        Me.lblBaseEcoType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbAreaServed
        '
        Me.tbAreaServed.EngageDataSource = Nothing
        Me.tbAreaServed.Location = New System.Drawing.Point(194, 21)
        Me.tbAreaServed.Name = "tbAreaServed"
        Me.tbAreaServed.Size = New System.Drawing.Size(75, 20)
        Me.tbAreaServed.TabIndex = 1
        Me.tbAreaServed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbBaseEcoType)
        Me.GroupBox1.Controls.Add(Me.grpBaseline)
        Me.GroupBox1.Controls.Add(Me.tbBaseHLInputEnth)
        Me.GroupBox1.Controls.Add(Me.tbBaseHLInputTemp)
        Me.GroupBox1.Controls.Add(Me.lblBaseEcoType)
        Me.GroupBox1.Controls.Add(Me.lblBaseHighLimit)
        Me.GroupBox1.Controls.Add(Me.lblBaseUnits)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(303, 223)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Baseline"
        '
        'grpBaseline
        '
        Me.grpBaseline.Controls.Add(Me.cmbBasePVAV)
        Me.grpBaseline.Controls.Add(Me.lblBaseVAV)
        Me.grpBaseline.Controls.Add(Me.cmbBaseVAV)
        Me.grpBaseline.EngageDataSource = Nothing
        Me.grpBaseline.Location = New System.Drawing.Point(10, 132)
        Me.grpBaseline.Name = "grpBaseline"
        Me.grpBaseline.Size = New System.Drawing.Size(280, 78)
        Me.grpBaseline.TabIndex = 3
        Me.grpBaseline.TabStop = False
        Me.grpBaseline.Text = "Minimum OA Control Method"
        '
        'cmbBasePVAV
        '
        Me.cmbBasePVAV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBasePVAV.EngageDataSource = Nothing
        Me.cmbBasePVAV.FormattingEnabled = True
        Me.cmbBasePVAV.Location = New System.Drawing.Point(106, 29)
        Me.cmbBasePVAV.MaxDropDownItems = 20
        Me.cmbBasePVAV.Name = "cmbBasePVAV"
        Me.cmbBasePVAV.Size = New System.Drawing.Size(162, 21)
        Me.cmbBasePVAV.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grpMeasure)
        Me.GroupBox2.Controls.Add(Me.cmbMsrEcoType)
        Me.GroupBox2.Controls.Add(Me.tbMsrHLInputEnth)
        Me.GroupBox2.Controls.Add(Me.tbMsrHLInputTemp)
        Me.GroupBox2.Controls.Add(Me.lblMeasEcoType)
        Me.GroupBox2.Controls.Add(Me.lblMsrUnits)
        Me.GroupBox2.Controls.Add(Me.lblMsrHighLimit)
        Me.GroupBox2.Location = New System.Drawing.Point(320, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(303, 223)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Measure"
        '
        'grpMeasure
        '
        Me.grpMeasure.Controls.Add(Me.cmbMsrPVAV)
        Me.grpMeasure.Controls.Add(Me.cmbMsrVAV)
        Me.grpMeasure.Controls.Add(Me.lblMsrVAV)
        Me.grpMeasure.EngageDataSource = Nothing
        Me.grpMeasure.Location = New System.Drawing.Point(16, 132)
        Me.grpMeasure.Name = "grpMeasure"
        Me.grpMeasure.Size = New System.Drawing.Size(280, 78)
        Me.grpMeasure.TabIndex = 3
        Me.grpMeasure.TabStop = False
        Me.grpMeasure.Text = "Minimum OA Control Method"
        '
        'cmbMsrPVAV
        '
        Me.cmbMsrPVAV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMsrPVAV.EngageDataSource = Nothing
        Me.cmbMsrPVAV.FormattingEnabled = True
        Me.cmbMsrPVAV.Location = New System.Drawing.Point(102, 30)
        Me.cmbMsrPVAV.MaxDropDownItems = 20
        Me.cmbMsrPVAV.Name = "cmbMsrPVAV"
        Me.cmbMsrPVAV.Size = New System.Drawing.Size(162, 21)
        Me.cmbMsrPVAV.TabIndex = 9
        '
        'Ctrl_HVM_AirSideEcon
        '
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tbAreaServed)
        Me.Controls.Add(Me.labelft2)
        Me.Controls.Add(Me.lbAreaServed)
        Me.Name = "Ctrl_HVM_AirSideEcon"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpBaseline.ResumeLayout(False)
        Me.grpBaseline.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpMeasure.ResumeLayout(False)
        Me.grpMeasure.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labelft2 As System.Windows.Forms.Label
    Friend WithEvents lbAreaServed As System.Windows.Forms.Label
    Friend WithEvents lblBaseEcoType As System.Windows.Forms.Label
    Friend WithEvents lblMeasEcoType As System.Windows.Forms.Label
    Friend WithEvents cmbBaseEcoType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbAreaServed As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cmbBaseVAV As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbBaseHLInputTemp As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cmbMsrEcoType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblMsrUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblMsrVAV As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblMsrHighLimit As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbMsrHLInputTemp As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cmbMsrVAV As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblBaseVAV As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBaseUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBaseHighLimit As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbMsrHLInputEnth As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbBaseHLInputEnth As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents GroupBox1 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents GroupBox2 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents grpBaseline As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents grpMeasure As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents cmbBasePVAV As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cmbMsrPVAV As EngageAPI.DataControls.EngageComboBox

End Class
