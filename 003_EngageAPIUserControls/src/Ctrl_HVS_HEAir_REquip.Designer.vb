<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVS_HEAir_REquip
    Inherits EngageAPI.UserControls.Ctrl_RootDialog

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRUnit_ClSize = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_CLSizeUnits = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_Count = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_Type = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_ClEff = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_ClEffUnits = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_HtEffUnits = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_FanStaticUnits = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_FlowPerTonUnits = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_HtEff = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_FanStatic = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_FlowPerTon = New EngageAPI.DataControls.EngageLabel
        Me.lblRUnit_FlowPerUnit = New EngageAPI.DataControls.EngageLabel
        Me.txtFltRUnit_ClSize = New EngageAPI.DataControls.EngageTextBox
        Me.txtIntRUnit_Count = New EngageAPI.DataControls.EngageTextBox
        Me.txtFltRUnit_ClEff = New EngageAPI.DataControls.EngageTextBox
        Me.txtFltRUnit_HtEff = New EngageAPI.DataControls.EngageTextBox
        Me.txtFltRUnit_FanStatic = New EngageAPI.DataControls.EngageTextBox
        Me.txtFltRUnit_FlowPerTon = New EngageAPI.DataControls.EngageTextBox
        Me.cmbLstRUnit_Type = New EngageAPI.DataControls.EngageComboBox
        Me.lblRUnit_FlowPerUnitUnits = New EngageAPI.DataControls.EngageLabel
        Me.SuspendLayout()
        '
        'lblRUnit_ClSize
        '
        Me.lblRUnit_ClSize.EngageDataSource = Nothing
        Me.lblRUnit_ClSize.Location = New System.Drawing.Point(11, 27)
        Me.lblRUnit_ClSize.Name = "lblRUnit_ClSize"
        Me.lblRUnit_ClSize.Size = New System.Drawing.Size(147, 21)
        Me.lblRUnit_ClSize.TabIndex = 0
        Me.lblRUnit_ClSize.Text = "Cooling Capacity (per unit):"
        Me.lblRUnit_ClSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUnit_CLSizeUnits
        '
        Me.lblRUnit_CLSizeUnits.EngageDataSource = Nothing
        Me.lblRUnit_CLSizeUnits.Location = New System.Drawing.Point(239, 27)
        Me.lblRUnit_CLSizeUnits.Name = "lblRUnit_CLSizeUnits"
        Me.lblRUnit_CLSizeUnits.Size = New System.Drawing.Size(88, 21)
        Me.lblRUnit_CLSizeUnits.TabIndex = 2
        Me.lblRUnit_CLSizeUnits.Text = "tons"
        Me.lblRUnit_CLSizeUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRUnit_Count
        '
        Me.lblRUnit_Count.EngageDataSource = Nothing
        Me.lblRUnit_Count.Location = New System.Drawing.Point(11, 53)
        Me.lblRUnit_Count.Name = "lblRUnit_Count"
        Me.lblRUnit_Count.Size = New System.Drawing.Size(147, 21)
        Me.lblRUnit_Count.TabIndex = 3
        Me.lblRUnit_Count.Text = "Number of Units:"
        Me.lblRUnit_Count.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUnit_Type
        '
        Me.lblRUnit_Type.EngageDataSource = Nothing
        Me.lblRUnit_Type.Location = New System.Drawing.Point(11, 79)
        Me.lblRUnit_Type.Name = "lblRUnit_Type"
        Me.lblRUnit_Type.Size = New System.Drawing.Size(147, 21)
        Me.lblRUnit_Type.TabIndex = 5
        Me.lblRUnit_Type.Text = "Unit Type:"
        Me.lblRUnit_Type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUnit_ClEff
        '
        Me.lblRUnit_ClEff.EngageDataSource = Nothing
        Me.lblRUnit_ClEff.Location = New System.Drawing.Point(11, 106)
        Me.lblRUnit_ClEff.Name = "lblRUnit_ClEff"
        Me.lblRUnit_ClEff.Size = New System.Drawing.Size(147, 21)
        Me.lblRUnit_ClEff.TabIndex = 7
        Me.lblRUnit_ClEff.Text = "Cool Efficiency:"
        Me.lblRUnit_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUnit_ClEffUnits
        '
        Me.lblRUnit_ClEffUnits.EngageDataSource = Nothing
        Me.lblRUnit_ClEffUnits.Location = New System.Drawing.Point(239, 106)
        Me.lblRUnit_ClEffUnits.Name = "lblRUnit_ClEffUnits"
        Me.lblRUnit_ClEffUnits.Size = New System.Drawing.Size(58, 21)
        Me.lblRUnit_ClEffUnits.TabIndex = 9
        Me.lblRUnit_ClEffUnits.Text = "SEER"
        Me.lblRUnit_ClEffUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRUnit_HtEffUnits
        '
        Me.lblRUnit_HtEffUnits.EngageDataSource = Nothing
        Me.lblRUnit_HtEffUnits.Location = New System.Drawing.Point(239, 132)
        Me.lblRUnit_HtEffUnits.Name = "lblRUnit_HtEffUnits"
        Me.lblRUnit_HtEffUnits.Size = New System.Drawing.Size(58, 21)
        Me.lblRUnit_HtEffUnits.TabIndex = 12
        Me.lblRUnit_HtEffUnits.Text = "HSPF"
        Me.lblRUnit_HtEffUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRUnit_FanStaticUnits
        '
        Me.lblRUnit_FanStaticUnits.EngageDataSource = Nothing
        Me.lblRUnit_FanStaticUnits.Location = New System.Drawing.Point(239, 158)
        Me.lblRUnit_FanStaticUnits.Name = "lblRUnit_FanStaticUnits"
        Me.lblRUnit_FanStaticUnits.Size = New System.Drawing.Size(58, 21)
        Me.lblRUnit_FanStaticUnits.TabIndex = 15
        Me.lblRUnit_FanStaticUnits.Text = "in. WG"
        Me.lblRUnit_FanStaticUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRUnit_FlowPerTonUnits
        '
        Me.lblRUnit_FlowPerTonUnits.EngageDataSource = Nothing
        Me.lblRUnit_FlowPerTonUnits.Location = New System.Drawing.Point(239, 184)
        Me.lblRUnit_FlowPerTonUnits.Name = "lblRUnit_FlowPerTonUnits"
        Me.lblRUnit_FlowPerTonUnits.Size = New System.Drawing.Size(58, 21)
        Me.lblRUnit_FlowPerTonUnits.TabIndex = 18
        Me.lblRUnit_FlowPerTonUnits.Text = "cfm/ton"
        Me.lblRUnit_FlowPerTonUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRUnit_HtEff
        '
        Me.lblRUnit_HtEff.EngageDataSource = Nothing
        Me.lblRUnit_HtEff.Location = New System.Drawing.Point(11, 132)
        Me.lblRUnit_HtEff.Name = "lblRUnit_HtEff"
        Me.lblRUnit_HtEff.Size = New System.Drawing.Size(147, 21)
        Me.lblRUnit_HtEff.TabIndex = 10
        Me.lblRUnit_HtEff.Text = "Heat Efficiency:"
        Me.lblRUnit_HtEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUnit_FanStatic
        '
        Me.lblRUnit_FanStatic.EngageDataSource = Nothing
        Me.lblRUnit_FanStatic.Location = New System.Drawing.Point(11, 158)
        Me.lblRUnit_FanStatic.Name = "lblRUnit_FanStatic"
        Me.lblRUnit_FanStatic.Size = New System.Drawing.Size(147, 21)
        Me.lblRUnit_FanStatic.TabIndex = 13
        Me.lblRUnit_FanStatic.Text = "Static Pressure:"
        Me.lblRUnit_FanStatic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUnit_FlowPerTon
        '
        Me.lblRUnit_FlowPerTon.EngageDataSource = Nothing
        Me.lblRUnit_FlowPerTon.Location = New System.Drawing.Point(11, 184)
        Me.lblRUnit_FlowPerTon.Name = "lblRUnit_FlowPerTon"
        Me.lblRUnit_FlowPerTon.Size = New System.Drawing.Size(147, 21)
        Me.lblRUnit_FlowPerTon.TabIndex = 16
        Me.lblRUnit_FlowPerTon.Text = "Supply Flow:"
        Me.lblRUnit_FlowPerTon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUnit_FlowPerUnit
        '
        Me.lblRUnit_FlowPerUnit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRUnit_FlowPerUnit.EngageDataSource = Nothing
        Me.lblRUnit_FlowPerUnit.Location = New System.Drawing.Point(164, 210)
        Me.lblRUnit_FlowPerUnit.Name = "lblRUnit_FlowPerUnit"
        Me.lblRUnit_FlowPerUnit.Size = New System.Drawing.Size(69, 21)
        Me.lblRUnit_FlowPerUnit.TabIndex = 19
        Me.lblRUnit_FlowPerUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFltRUnit_ClSize
        '
        Me.txtFltRUnit_ClSize.EngageDataSource = Nothing
        Me.txtFltRUnit_ClSize.Location = New System.Drawing.Point(164, 27)
        Me.txtFltRUnit_ClSize.Name = "txtFltRUnit_ClSize"
        Me.txtFltRUnit_ClSize.Size = New System.Drawing.Size(69, 20)
        Me.txtFltRUnit_ClSize.TabIndex = 1
        Me.txtFltRUnit_ClSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIntRUnit_Count
        '
        Me.txtIntRUnit_Count.EngageDataSource = Nothing
        Me.txtIntRUnit_Count.Location = New System.Drawing.Point(164, 53)
        Me.txtIntRUnit_Count.Name = "txtIntRUnit_Count"
        Me.txtIntRUnit_Count.Size = New System.Drawing.Size(69, 20)
        Me.txtIntRUnit_Count.TabIndex = 4
        Me.txtIntRUnit_Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltRUnit_ClEff
        '
        Me.txtFltRUnit_ClEff.EngageDataSource = Nothing
        Me.txtFltRUnit_ClEff.Location = New System.Drawing.Point(164, 106)
        Me.txtFltRUnit_ClEff.Name = "txtFltRUnit_ClEff"
        Me.txtFltRUnit_ClEff.Size = New System.Drawing.Size(69, 20)
        Me.txtFltRUnit_ClEff.TabIndex = 8
        Me.txtFltRUnit_ClEff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltRUnit_HtEff
        '
        Me.txtFltRUnit_HtEff.EngageDataSource = Nothing
        Me.txtFltRUnit_HtEff.Location = New System.Drawing.Point(164, 132)
        Me.txtFltRUnit_HtEff.Name = "txtFltRUnit_HtEff"
        Me.txtFltRUnit_HtEff.Size = New System.Drawing.Size(69, 20)
        Me.txtFltRUnit_HtEff.TabIndex = 11
        Me.txtFltRUnit_HtEff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltRUnit_FanStatic
        '
        Me.txtFltRUnit_FanStatic.EngageDataSource = Nothing
        Me.txtFltRUnit_FanStatic.Location = New System.Drawing.Point(164, 158)
        Me.txtFltRUnit_FanStatic.Name = "txtFltRUnit_FanStatic"
        Me.txtFltRUnit_FanStatic.Size = New System.Drawing.Size(69, 20)
        Me.txtFltRUnit_FanStatic.TabIndex = 14
        Me.txtFltRUnit_FanStatic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFltRUnit_FlowPerTon
        '
        Me.txtFltRUnit_FlowPerTon.EngageDataSource = Nothing
        Me.txtFltRUnit_FlowPerTon.Location = New System.Drawing.Point(164, 184)
        Me.txtFltRUnit_FlowPerTon.Name = "txtFltRUnit_FlowPerTon"
        Me.txtFltRUnit_FlowPerTon.Size = New System.Drawing.Size(69, 20)
        Me.txtFltRUnit_FlowPerTon.TabIndex = 17
        Me.txtFltRUnit_FlowPerTon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbLstRUnit_Type
        '
        Me.cmbLstRUnit_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLstRUnit_Type.EngageDataSource = Nothing
        Me.cmbLstRUnit_Type.FormattingEnabled = True
        Me.cmbLstRUnit_Type.Location = New System.Drawing.Point(164, 79)
        Me.cmbLstRUnit_Type.MaxDropDownItems = 20
        Me.cmbLstRUnit_Type.Name = "cmbLstRUnit_Type"
        Me.cmbLstRUnit_Type.Size = New System.Drawing.Size(388, 21)
        Me.cmbLstRUnit_Type.TabIndex = 6
        '
        'lblRUnit_FlowPerUnitUnits
        '
        Me.lblRUnit_FlowPerUnitUnits.EngageDataSource = Nothing
        Me.lblRUnit_FlowPerUnitUnits.Location = New System.Drawing.Point(239, 210)
        Me.lblRUnit_FlowPerUnitUnits.Name = "lblRUnit_FlowPerUnitUnits"
        Me.lblRUnit_FlowPerUnitUnits.Size = New System.Drawing.Size(58, 21)
        Me.lblRUnit_FlowPerUnitUnits.TabIndex = 20
        Me.lblRUnit_FlowPerUnitUnits.Text = "cfm/unit"
        Me.lblRUnit_FlowPerUnitUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ctrl_HVS_HEAir_REquip
        '
        Me.Controls.Add(Me.lblRUnit_FlowPerUnitUnits)
        Me.Controls.Add(Me.cmbLstRUnit_Type)
        Me.Controls.Add(Me.txtFltRUnit_FlowPerTon)
        Me.Controls.Add(Me.txtFltRUnit_FanStatic)
        Me.Controls.Add(Me.txtFltRUnit_HtEff)
        Me.Controls.Add(Me.txtFltRUnit_ClEff)
        Me.Controls.Add(Me.txtIntRUnit_Count)
        Me.Controls.Add(Me.txtFltRUnit_ClSize)
        Me.Controls.Add(Me.lblRUnit_FlowPerUnit)
        Me.Controls.Add(Me.lblRUnit_FlowPerTon)
        Me.Controls.Add(Me.lblRUnit_FanStatic)
        Me.Controls.Add(Me.lblRUnit_HtEff)
        Me.Controls.Add(Me.lblRUnit_FlowPerTonUnits)
        Me.Controls.Add(Me.lblRUnit_FanStaticUnits)
        Me.Controls.Add(Me.lblRUnit_HtEffUnits)
        Me.Controls.Add(Me.lblRUnit_ClEffUnits)
        Me.Controls.Add(Me.lblRUnit_ClEff)
        Me.Controls.Add(Me.lblRUnit_Type)
        Me.Controls.Add(Me.lblRUnit_Count)
        Me.Controls.Add(Me.lblRUnit_CLSizeUnits)
        Me.Controls.Add(Me.lblRUnit_ClSize)
        Me.Margin = New System.Windows.Forms.Padding(8)
        Me.Name = "Ctrl_HVS_HEAir_REquip"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRUnit_ClSize As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_CLSizeUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_Count As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_Type As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_ClEffUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_HtEffUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_FanStaticUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_FlowPerTonUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_HtEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_FanStatic As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_FlowPerTon As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUnit_FlowPerUnit As EngageAPI.DataControls.EngageLabel
    Friend WithEvents txtFltRUnit_ClSize As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtIntRUnit_Count As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltRUnit_ClEff As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltRUnit_HtEff As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltRUnit_FanStatic As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtFltRUnit_FlowPerTon As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cmbLstRUnit_Type As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblRUnit_FlowPerUnitUnits As EngageAPI.DataControls.EngageLabel
End Class
