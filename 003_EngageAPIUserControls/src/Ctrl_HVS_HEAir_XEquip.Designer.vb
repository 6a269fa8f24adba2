<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVS_HEAir_XEquip
    Inherits EngageAPI.UserControls.Ctrl_RootDialog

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
        Me.lblXUnit_ClSize = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_CLSizeUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_Count = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_Type = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_ClEff = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_ClEffUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_HtEffUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_FanStaticUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_FlowPerTonUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_HtEff = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_FanStatic = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_FlowPerTon = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_FlowPerUnit = New EngageAPI.DataControls.EngageLabel()
        Me.txtFltXUnit_ClSize = New EngageAPI.DataControls.EngageTextBox()
        Me.txtIntXUnit_Count = New EngageAPI.DataControls.EngageTextBox()
        Me.txtFltXUnit_ClEff = New EngageAPI.DataControls.EngageTextBox()
        Me.txtFltXUnit_HtEff = New EngageAPI.DataControls.EngageTextBox()
        Me.txtFltXUnit_FanStatic = New EngageAPI.DataControls.EngageTextBox()
        Me.txtFltXUnit_FlowPerTon = New EngageAPI.DataControls.EngageTextBox()
        Me.cmbLstXUnit_Type = New EngageAPI.DataControls.EngageComboBox()
        Me.lblXRUnt_ManufacYr = New EngageAPI.DataControls.EngageLabel()
        Me.txtIntXRUnt_ManufacYr = New EngageAPI.DataControls.EngageTextBox()
        Me.chkIntXRUnt_Overhauled = New EngageAPI.DataControls.EngageCheckBox()
        Me.lblXRUnt_OverhaulYr = New EngageAPI.DataControls.EngageLabel()
        Me.txtIntXRUnt_OverhaulYr = New EngageAPI.DataControls.EngageTextBox()
        Me.lblXRUnt_PrgQualMsg = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUnit_FlowPerUnitUnits = New EngageAPI.DataControls.EngageLabel()
        Me.SuspendLayout()
        '
        'lblXUnit_ClSize
        '
        Me.lblXUnit_ClSize.EngageDataSource = Nothing
        Me.lblXUnit_ClSize.Location = New System.Drawing.Point(11, 55)
        Me.lblXUnit_ClSize.Name = "lblXUnit_ClSize"
        Me.lblXUnit_ClSize.Size = New System.Drawing.Size(141, 20)
        Me.lblXUnit_ClSize.TabIndex = 6
        Me.lblXUnit_ClSize.Text = "Cooling Capacity (per unit):"
        Me.lblXUnit_ClSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_CLSizeUnits
        '
        Me.lblXUnit_CLSizeUnits.EngageDataSource = Nothing
        Me.lblXUnit_CLSizeUnits.Location = New System.Drawing.Point(233, 55)
        Me.lblXUnit_CLSizeUnits.Name = "lblXUnit_CLSizeUnits"
        Me.lblXUnit_CLSizeUnits.Size = New System.Drawing.Size(88, 20)
        Me.lblXUnit_CLSizeUnits.TabIndex = 8
        Me.lblXUnit_CLSizeUnits.Text = "tons"
        Me.lblXUnit_CLSizeUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXUnit_Count
        '
        Me.lblXUnit_Count.EngageDataSource = Nothing
        Me.lblXUnit_Count.Location = New System.Drawing.Point(11, 81)
        Me.lblXUnit_Count.Name = "lblXUnit_Count"
        Me.lblXUnit_Count.Size = New System.Drawing.Size(141, 20)
        Me.lblXUnit_Count.TabIndex = 9
        Me.lblXUnit_Count.Text = "Number of Units:"
        Me.lblXUnit_Count.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_Type
        '
        Me.lblXUnit_Type.EngageDataSource = Nothing
        Me.lblXUnit_Type.Location = New System.Drawing.Point(11, 107)
        Me.lblXUnit_Type.Name = "lblXUnit_Type"
        Me.lblXUnit_Type.Size = New System.Drawing.Size(141, 20)
        Me.lblXUnit_Type.TabIndex = 11
        Me.lblXUnit_Type.Text = "Unit Type:"
        Me.lblXUnit_Type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_ClEff
        '
        Me.lblXUnit_ClEff.EngageDataSource = Nothing
        Me.lblXUnit_ClEff.Location = New System.Drawing.Point(11, 134)
        Me.lblXUnit_ClEff.Name = "lblXUnit_ClEff"
        Me.lblXUnit_ClEff.Size = New System.Drawing.Size(141, 20)
        Me.lblXUnit_ClEff.TabIndex = 13
        Me.lblXUnit_ClEff.Text = "Cool Efficiency:"
        Me.lblXUnit_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_ClEffUnits
        '
        Me.lblXUnit_ClEffUnits.EngageDataSource = Nothing
        Me.lblXUnit_ClEffUnits.Location = New System.Drawing.Point(233, 134)
        Me.lblXUnit_ClEffUnits.Name = "lblXUnit_ClEffUnits"
        Me.lblXUnit_ClEffUnits.Size = New System.Drawing.Size(58, 20)
        Me.lblXUnit_ClEffUnits.TabIndex = 15
        Me.lblXUnit_ClEffUnits.Text = "SEER"
        Me.lblXUnit_ClEffUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXUnit_HtEffUnits
        '
        Me.lblXUnit_HtEffUnits.EngageDataSource = Nothing
        Me.lblXUnit_HtEffUnits.Location = New System.Drawing.Point(233, 160)
        Me.lblXUnit_HtEffUnits.Name = "lblXUnit_HtEffUnits"
        Me.lblXUnit_HtEffUnits.Size = New System.Drawing.Size(58, 20)
        Me.lblXUnit_HtEffUnits.TabIndex = 18
        Me.lblXUnit_HtEffUnits.Text = "HSPF"
        Me.lblXUnit_HtEffUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXUnit_FanStaticUnits
        '
        Me.lblXUnit_FanStaticUnits.EngageDataSource = Nothing
        Me.lblXUnit_FanStaticUnits.Location = New System.Drawing.Point(233, 186)
        Me.lblXUnit_FanStaticUnits.Name = "lblXUnit_FanStaticUnits"
        Me.lblXUnit_FanStaticUnits.Size = New System.Drawing.Size(58, 20)
        Me.lblXUnit_FanStaticUnits.TabIndex = 21
        Me.lblXUnit_FanStaticUnits.Text = "in. WG"
        Me.lblXUnit_FanStaticUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXUnit_FlowPerTonUnits
        '
        Me.lblXUnit_FlowPerTonUnits.EngageDataSource = Nothing
        Me.lblXUnit_FlowPerTonUnits.Location = New System.Drawing.Point(233, 212)
        Me.lblXUnit_FlowPerTonUnits.Name = "lblXUnit_FlowPerTonUnits"
        Me.lblXUnit_FlowPerTonUnits.Size = New System.Drawing.Size(58, 20)
        Me.lblXUnit_FlowPerTonUnits.TabIndex = 24
        Me.lblXUnit_FlowPerTonUnits.Text = "cfm/ton"
        Me.lblXUnit_FlowPerTonUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXUnit_HtEff
        '
        Me.lblXUnit_HtEff.EngageDataSource = Nothing
        Me.lblXUnit_HtEff.Location = New System.Drawing.Point(11, 160)
        Me.lblXUnit_HtEff.Name = "lblXUnit_HtEff"
        Me.lblXUnit_HtEff.Size = New System.Drawing.Size(141, 20)
        Me.lblXUnit_HtEff.TabIndex = 16
        Me.lblXUnit_HtEff.Text = "Heat Efficiency:"
        Me.lblXUnit_HtEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_FanStatic
        '
        Me.lblXUnit_FanStatic.EngageDataSource = Nothing
        Me.lblXUnit_FanStatic.Location = New System.Drawing.Point(11, 186)
        Me.lblXUnit_FanStatic.Name = "lblXUnit_FanStatic"
        Me.lblXUnit_FanStatic.Size = New System.Drawing.Size(141, 20)
        Me.lblXUnit_FanStatic.TabIndex = 19
        Me.lblXUnit_FanStatic.Text = "Static Pressure:"
        Me.lblXUnit_FanStatic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_FlowPerTon
        '
        Me.lblXUnit_FlowPerTon.EngageDataSource = Nothing
        Me.lblXUnit_FlowPerTon.Location = New System.Drawing.Point(11, 212)
        Me.lblXUnit_FlowPerTon.Name = "lblXUnit_FlowPerTon"
        Me.lblXUnit_FlowPerTon.Size = New System.Drawing.Size(141, 20)
        Me.lblXUnit_FlowPerTon.TabIndex = 22
        Me.lblXUnit_FlowPerTon.Text = "Supply Flow:"
        Me.lblXUnit_FlowPerTon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_FlowPerUnit
        '
        Me.lblXUnit_FlowPerUnit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblXUnit_FlowPerUnit.EngageDataSource = Nothing
        Me.lblXUnit_FlowPerUnit.Location = New System.Drawing.Point(158, 238)
        Me.lblXUnit_FlowPerUnit.Name = "lblXUnit_FlowPerUnit"
        Me.lblXUnit_FlowPerUnit.Size = New System.Drawing.Size(69, 20)
        Me.lblXUnit_FlowPerUnit.TabIndex = 25
        Me.lblXUnit_FlowPerUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFltXUnit_ClSize
        '
        Me.txtFltXUnit_ClSize.EngageDataSource = Nothing
        Me.txtFltXUnit_ClSize.Location = New System.Drawing.Point(158, 55)
        Me.txtFltXUnit_ClSize.Name = "txtFltXUnit_ClSize"
        Me.txtFltXUnit_ClSize.Size = New System.Drawing.Size(69, 20)
        Me.txtFltXUnit_ClSize.TabIndex = 7
        Me.txtFltXUnit_ClSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIntXUnit_Count
        '
        Me.txtIntXUnit_Count.EngageDataSource = Nothing
        Me.txtIntXUnit_Count.Location = New System.Drawing.Point(158, 81)
        Me.txtIntXUnit_Count.Name = "txtIntXUnit_Count"
        Me.txtIntXUnit_Count.Size = New System.Drawing.Size(69, 20)
        Me.txtIntXUnit_Count.TabIndex = 10
        Me.txtIntXUnit_Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltXUnit_ClEff
        '
        Me.txtFltXUnit_ClEff.EngageDataSource = Nothing
        Me.txtFltXUnit_ClEff.Location = New System.Drawing.Point(158, 134)
        Me.txtFltXUnit_ClEff.Name = "txtFltXUnit_ClEff"
        Me.txtFltXUnit_ClEff.Size = New System.Drawing.Size(69, 20)
        Me.txtFltXUnit_ClEff.TabIndex = 14
        Me.txtFltXUnit_ClEff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltXUnit_HtEff
        '
        Me.txtFltXUnit_HtEff.EngageDataSource = Nothing
        Me.txtFltXUnit_HtEff.Location = New System.Drawing.Point(158, 160)
        Me.txtFltXUnit_HtEff.Name = "txtFltXUnit_HtEff"
        Me.txtFltXUnit_HtEff.Size = New System.Drawing.Size(69, 20)
        Me.txtFltXUnit_HtEff.TabIndex = 17
        Me.txtFltXUnit_HtEff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltXUnit_FanStatic
        '
        Me.txtFltXUnit_FanStatic.EngageDataSource = Nothing
        Me.txtFltXUnit_FanStatic.Location = New System.Drawing.Point(158, 186)
        Me.txtFltXUnit_FanStatic.Name = "txtFltXUnit_FanStatic"
        Me.txtFltXUnit_FanStatic.Size = New System.Drawing.Size(69, 20)
        Me.txtFltXUnit_FanStatic.TabIndex = 20
        Me.txtFltXUnit_FanStatic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltXUnit_FlowPerTon
        '
        Me.txtFltXUnit_FlowPerTon.EngageDataSource = Nothing
        Me.txtFltXUnit_FlowPerTon.Location = New System.Drawing.Point(158, 212)
        Me.txtFltXUnit_FlowPerTon.Name = "txtFltXUnit_FlowPerTon"
        Me.txtFltXUnit_FlowPerTon.Size = New System.Drawing.Size(69, 20)
        Me.txtFltXUnit_FlowPerTon.TabIndex = 23
        Me.txtFltXUnit_FlowPerTon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbLstXUnit_Type
        '
        Me.cmbLstXUnit_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLstXUnit_Type.EngageDataSource = Nothing
        Me.cmbLstXUnit_Type.FormattingEnabled = True
        Me.cmbLstXUnit_Type.Location = New System.Drawing.Point(158, 107)
        Me.cmbLstXUnit_Type.MaxDropDownItems = 20
        Me.cmbLstXUnit_Type.Name = "cmbLstXUnit_Type"
        Me.cmbLstXUnit_Type.Size = New System.Drawing.Size(388, 21)
        Me.cmbLstXUnit_Type.TabIndex = 12
        '
        'lblXRUnt_ManufacYr
        '
        Me.lblXRUnt_ManufacYr.EngageDataSource = Nothing
        Me.lblXRUnt_ManufacYr.Location = New System.Drawing.Point(11, 8)
        Me.lblXRUnt_ManufacYr.Name = "lblXRUnt_ManufacYr"
        Me.lblXRUnt_ManufacYr.Size = New System.Drawing.Size(141, 20)
        Me.lblXRUnt_ManufacYr.TabIndex = 0
        Me.lblXRUnt_ManufacYr.Text = "Year Manufactured:"
        Me.lblXRUnt_ManufacYr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIntXRUnt_ManufacYr
        '
        Me.txtIntXRUnt_ManufacYr.EngageDataSource = Nothing
        Me.txtIntXRUnt_ManufacYr.Location = New System.Drawing.Point(158, 8)
        Me.txtIntXRUnt_ManufacYr.Name = "txtIntXRUnt_ManufacYr"
        Me.txtIntXRUnt_ManufacYr.Size = New System.Drawing.Size(69, 20)
        Me.txtIntXRUnt_ManufacYr.TabIndex = 1
        Me.txtIntXRUnt_ManufacYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkIntXRUnt_Overhauled
        '
        Me.chkIntXRUnt_Overhauled.EngageDataSource = Nothing
        Me.chkIntXRUnt_Overhauled.Location = New System.Drawing.Point(282, 8)
        Me.chkIntXRUnt_Overhauled.Name = "chkIntXRUnt_Overhauled"
        Me.chkIntXRUnt_Overhauled.Size = New System.Drawing.Size(85, 20)
        Me.chkIntXRUnt_Overhauled.TabIndex = 2
        Me.chkIntXRUnt_Overhauled.Text = "Overhauled"
        Me.chkIntXRUnt_Overhauled.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkIntXRUnt_Overhauled.UseVisualStyleBackColor = True
        '
        'lblXRUnt_OverhaulYr
        '
        Me.lblXRUnt_OverhaulYr.EngageDataSource = Nothing
        Me.lblXRUnt_OverhaulYr.Location = New System.Drawing.Point(373, 8)
        Me.lblXRUnt_OverhaulYr.Name = "lblXRUnt_OverhaulYr"
        Me.lblXRUnt_OverhaulYr.Size = New System.Drawing.Size(98, 20)
        Me.lblXRUnt_OverhaulYr.TabIndex = 3
        Me.lblXRUnt_OverhaulYr.Text = "Year Overhauled:"
        Me.lblXRUnt_OverhaulYr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIntXRUnt_OverhaulYr
        '
        Me.txtIntXRUnt_OverhaulYr.EngageDataSource = Nothing
        Me.txtIntXRUnt_OverhaulYr.Location = New System.Drawing.Point(477, 8)
        Me.txtIntXRUnt_OverhaulYr.Name = "txtIntXRUnt_OverhaulYr"
        Me.txtIntXRUnt_OverhaulYr.Size = New System.Drawing.Size(69, 20)
        Me.txtIntXRUnt_OverhaulYr.TabIndex = 4
        Me.txtIntXRUnt_OverhaulYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblXRUnt_PrgQualMsg
        '
        Me.lblXRUnt_PrgQualMsg.EngageDataSource = Nothing
        Me.lblXRUnt_PrgQualMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXRUnt_PrgQualMsg.Location = New System.Drawing.Point(386, 34)
        Me.lblXRUnt_PrgQualMsg.Margin = New System.Windows.Forms.Padding(3)
        Me.lblXRUnt_PrgQualMsg.Name = "lblXRUnt_PrgQualMsg"
        Me.lblXRUnt_PrgQualMsg.Size = New System.Drawing.Size(160, 20)
        Me.lblXRUnt_PrgQualMsg.TabIndex = 5
        Me.lblXRUnt_PrgQualMsg.Text = "(Qualification)"
        Me.lblXRUnt_PrgQualMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUnit_FlowPerUnitUnits
        '
        Me.lblXUnit_FlowPerUnitUnits.EngageDataSource = Nothing
        Me.lblXUnit_FlowPerUnitUnits.Location = New System.Drawing.Point(233, 237)
        Me.lblXUnit_FlowPerUnitUnits.Name = "lblXUnit_FlowPerUnitUnits"
        Me.lblXUnit_FlowPerUnitUnits.Size = New System.Drawing.Size(58, 23)
        Me.lblXUnit_FlowPerUnitUnits.TabIndex = 26
        Me.lblXUnit_FlowPerUnitUnits.Text = "cfm/unit"
        Me.lblXUnit_FlowPerUnitUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ctrl_HVS_HEAir_XEquip
        '
        Me.Controls.Add(Me.lblXUnit_FlowPerUnitUnits)
        Me.Controls.Add(Me.lblXRUnt_PrgQualMsg)
        Me.Controls.Add(Me.txtIntXRUnt_OverhaulYr)
        Me.Controls.Add(Me.lblXRUnt_OverhaulYr)
        Me.Controls.Add(Me.chkIntXRUnt_Overhauled)
        Me.Controls.Add(Me.txtIntXRUnt_ManufacYr)
        Me.Controls.Add(Me.lblXRUnt_ManufacYr)
        Me.Controls.Add(Me.cmbLstXUnit_Type)
        Me.Controls.Add(Me.txtFltXUnit_FlowPerTon)
        Me.Controls.Add(Me.txtFltXUnit_FanStatic)
        Me.Controls.Add(Me.txtFltXUnit_HtEff)
        Me.Controls.Add(Me.txtFltXUnit_ClEff)
        Me.Controls.Add(Me.txtIntXUnit_Count)
        Me.Controls.Add(Me.txtFltXUnit_ClSize)
        Me.Controls.Add(Me.lblXUnit_FlowPerUnit)
        Me.Controls.Add(Me.lblXUnit_FlowPerTon)
        Me.Controls.Add(Me.lblXUnit_FanStatic)
        Me.Controls.Add(Me.lblXUnit_HtEff)
        Me.Controls.Add(Me.lblXUnit_FlowPerTonUnits)
        Me.Controls.Add(Me.lblXUnit_FanStaticUnits)
        Me.Controls.Add(Me.lblXUnit_HtEffUnits)
        Me.Controls.Add(Me.lblXUnit_ClEffUnits)
        Me.Controls.Add(Me.lblXUnit_ClEff)
        Me.Controls.Add(Me.lblXUnit_Type)
        Me.Controls.Add(Me.lblXUnit_Count)
        Me.Controls.Add(Me.lblXUnit_CLSizeUnits)
        Me.Controls.Add(Me.lblXUnit_ClSize)
        Me.Margin = New System.Windows.Forms.Padding(8)
        Me.Name = "Ctrl_HVS_HEAir_XEquip"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.Size = New System.Drawing.Size(567, 299)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblXUnit_ClSize As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_CLSizeUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_Count As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_Type As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_ClEffUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_HtEffUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_FanStaticUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_FlowPerTonUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_HtEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_FanStatic As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_FlowPerTon As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_FlowPerUnit As EngageAPI.DataControls.EngageLabel
    Friend WithEvents txtFltXUnit_ClSize As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtIntXUnit_Count As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltXUnit_ClEff As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltXUnit_HtEff As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltXUnit_FanStatic As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltXUnit_FlowPerTon As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cmbLstXUnit_Type As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblXRUnt_ManufacYr As EngageAPI.DataControls.EngageLabel
    Friend WithEvents txtIntXRUnt_ManufacYr As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents chkIntXRUnt_Overhauled As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents lblXRUnt_OverhaulYr As EngageAPI.DataControls.EngageLabel
    Friend WithEvents txtIntXRUnt_OverhaulYr As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblXRUnt_PrgQualMsg As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUnit_FlowPerUnitUnits As EngageAPI.DataControls.EngageLabel

End Class
