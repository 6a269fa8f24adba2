<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVM_VAVRetrofit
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
        Me.lblHPLabel = New EngageAPI.DataControls.EngageLabel
        Me.lblFltVMtr_HPxCntSum = New EngageAPI.DataControls.EngageLabel
        Me.lblVMtr_HPxCntSum = New EngageAPI.DataControls.EngageLabel
        Me.lblFltVMtr_CountSum = New EngageAPI.DataControls.EngageLabel
        Me.lblVMtr_CountSum = New EngageAPI.DataControls.EngageLabel
        Me.lblMsrCZUnits = New EngageAPI.DataControls.EngageLabel
        Me.tbFltMsrCoreVAVMinFlw2 = New EngageAPI.DataControls.EngageTextBox
        Me.lblMsrCoreVAVMinFlw2 = New EngageAPI.DataControls.EngageLabel
        Me.lblMsrPZUnits = New EngageAPI.DataControls.EngageLabel
        Me.tbFltMsrPerimVAVMinFlw2 = New EngageAPI.DataControls.EngageTextBox
        Me.lblMsrPerimVAVMinFlw2 = New EngageAPI.DataControls.EngageLabel
        Me.lblBaseCZUnits = New EngageAPI.DataControls.EngageLabel
        Me.tbFltMsrCoreVAVMinFlw1 = New EngageAPI.DataControls.EngageTextBox
        Me.lblMsrCoreVAVMinFlw1 = New EngageAPI.DataControls.EngageLabel
        Me.lblBasePZUnits = New EngageAPI.DataControls.EngageLabel
        Me.tbFltMsrPerimVAVMinFlw1 = New EngageAPI.DataControls.EngageTextBox
        Me.lblMsrPerimVAVMinFlw1 = New EngageAPI.DataControls.EngageLabel
        Me.cmbMsrSupFanTypeMsr = New EngageAPI.DataControls.EngageComboBox
        Me.cmbMsrSupFanTypeBase = New EngageAPI.DataControls.EngageComboBox
        Me.lblMsrSupFanTypeBase = New EngageAPI.DataControls.EngageLabel
        Me.GroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        Me.GroupBox3 = New EngageAPI.DataControls.EngageGroupBox
        Me.GroupBox2 = New EngageAPI.DataControls.EngageGroupBox
        Me.GroupBox4 = New EngageAPI.DataControls.EngageGroupBox
        Me.lblMsrSupFanTypeBase2 = New EngageAPI.DataControls.EngageLabel
        Me.GroupBox5 = New EngageAPI.DataControls.EngageGroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMotorCount = New EngageAPI.DataControls.EngageTextBox
        Me.txtMotorHP = New EngageAPI.DataControls.EngageTextBox
        Me.cmbMotorIndex = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHPLabel
        '
        Me.lblHPLabel.EngageDataSource = Nothing
        Me.lblHPLabel.Location = New System.Drawing.Point(196, 108)
        Me.lblHPLabel.Name = "lblHPLabel"
        Me.lblHPLabel.Size = New System.Drawing.Size(22, 21)
        Me.lblHPLabel.TabIndex = 4
        Me.lblHPLabel.Text = "HP"
        Me.lblHPLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFltVMtr_HPxCntSum
        '
        Me.lblFltVMtr_HPxCntSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltVMtr_HPxCntSum.EngageDataSource = Nothing
        Me.lblFltVMtr_HPxCntSum.Location = New System.Drawing.Point(151, 108)
        Me.lblFltVMtr_HPxCntSum.Name = "lblFltVMtr_HPxCntSum"
        Me.lblFltVMtr_HPxCntSum.Size = New System.Drawing.Size(39, 21)
        Me.lblFltVMtr_HPxCntSum.TabIndex = 3
        Me.lblFltVMtr_HPxCntSum.Text = "0.0"
        Me.lblFltVMtr_HPxCntSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVMtr_HPxCntSum
        '
        Me.lblVMtr_HPxCntSum.EngageDataSource = Nothing
        Me.lblVMtr_HPxCntSum.Location = New System.Drawing.Point(19, 108)
        Me.lblVMtr_HPxCntSum.Name = "lblVMtr_HPxCntSum"
        Me.lblVMtr_HPxCntSum.Size = New System.Drawing.Size(123, 21)
        Me.lblVMtr_HPxCntSum.TabIndex = 2
        Me.lblVMtr_HPxCntSum.Text = "Total Fan Motor Power:"
        Me.lblVMtr_HPxCntSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFltVMtr_CountSum
        '
        Me.lblFltVMtr_CountSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltVMtr_CountSum.EngageDataSource = Nothing
        Me.lblFltVMtr_CountSum.Location = New System.Drawing.Point(151, 76)
        Me.lblFltVMtr_CountSum.Name = "lblFltVMtr_CountSum"
        Me.lblFltVMtr_CountSum.Size = New System.Drawing.Size(39, 21)
        Me.lblFltVMtr_CountSum.TabIndex = 1
        Me.lblFltVMtr_CountSum.Text = "0"
        Me.lblFltVMtr_CountSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVMtr_CountSum
        '
        Me.lblVMtr_CountSum.EngageDataSource = Nothing
        Me.lblVMtr_CountSum.Location = New System.Drawing.Point(19, 76)
        Me.lblVMtr_CountSum.Name = "lblVMtr_CountSum"
        Me.lblVMtr_CountSum.Size = New System.Drawing.Size(123, 21)
        Me.lblVMtr_CountSum.TabIndex = 0
        Me.lblVMtr_CountSum.Text = "Total Fan Motor Count:"
        Me.lblVMtr_CountSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMsrCZUnits
        '
        Me.lblMsrCZUnits.EngageDataSource = Nothing
        Me.lblMsrCZUnits.Location = New System.Drawing.Point(220, 49)
        Me.lblMsrCZUnits.Name = "lblMsrCZUnits"
        Me.lblMsrCZUnits.Size = New System.Drawing.Size(15, 21)
        Me.lblMsrCZUnits.TabIndex = 5
        Me.lblMsrCZUnits.Text = "%"
        Me.lblMsrCZUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbFltMsrCoreVAVMinFlw2
        '
        Me.tbFltMsrCoreVAVMinFlw2.EngageDataSource = Nothing
        Me.tbFltMsrCoreVAVMinFlw2.Location = New System.Drawing.Point(148, 50)
        Me.tbFltMsrCoreVAVMinFlw2.Name = "tbFltMsrCoreVAVMinFlw2"
        Me.tbFltMsrCoreVAVMinFlw2.Size = New System.Drawing.Size(66, 20)
        Me.tbFltMsrCoreVAVMinFlw2.TabIndex = 4
        Me.tbFltMsrCoreVAVMinFlw2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMsrCoreVAVMinFlw2
        '
        Me.lblMsrCoreVAVMinFlw2.EngageDataSource = Nothing
        Me.lblMsrCoreVAVMinFlw2.Location = New System.Drawing.Point(55, 49)
        Me.lblMsrCoreVAVMinFlw2.Name = "lblMsrCoreVAVMinFlw2"
        Me.lblMsrCoreVAVMinFlw2.Size = New System.Drawing.Size(87, 21)
        Me.lblMsrCoreVAVMinFlw2.TabIndex = 3
        Me.lblMsrCoreVAVMinFlw2.Text = "Core Zones:"
        Me.lblMsrCoreVAVMinFlw2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMsrPZUnits
        '
        Me.lblMsrPZUnits.EngageDataSource = Nothing
        Me.lblMsrPZUnits.Location = New System.Drawing.Point(220, 23)
        Me.lblMsrPZUnits.Name = "lblMsrPZUnits"
        Me.lblMsrPZUnits.Size = New System.Drawing.Size(15, 21)
        Me.lblMsrPZUnits.TabIndex = 2
        Me.lblMsrPZUnits.Text = "%"
        Me.lblMsrPZUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbFltMsrPerimVAVMinFlw2
        '
        Me.tbFltMsrPerimVAVMinFlw2.EngageDataSource = Nothing
        Me.tbFltMsrPerimVAVMinFlw2.Location = New System.Drawing.Point(148, 24)
        Me.tbFltMsrPerimVAVMinFlw2.Name = "tbFltMsrPerimVAVMinFlw2"
        Me.tbFltMsrPerimVAVMinFlw2.Size = New System.Drawing.Size(66, 20)
        Me.tbFltMsrPerimVAVMinFlw2.TabIndex = 1
        Me.tbFltMsrPerimVAVMinFlw2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMsrPerimVAVMinFlw2
        '
        Me.lblMsrPerimVAVMinFlw2.EngageDataSource = Nothing
        Me.lblMsrPerimVAVMinFlw2.Location = New System.Drawing.Point(55, 24)
        Me.lblMsrPerimVAVMinFlw2.Name = "lblMsrPerimVAVMinFlw2"
        Me.lblMsrPerimVAVMinFlw2.Size = New System.Drawing.Size(87, 21)
        Me.lblMsrPerimVAVMinFlw2.TabIndex = 0
        Me.lblMsrPerimVAVMinFlw2.Text = "Perimeter Zones:"
        Me.lblMsrPerimVAVMinFlw2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseCZUnits
        '
        Me.lblBaseCZUnits.EngageDataSource = Nothing
        Me.lblBaseCZUnits.Location = New System.Drawing.Point(220, 48)
        Me.lblBaseCZUnits.Name = "lblBaseCZUnits"
        Me.lblBaseCZUnits.Size = New System.Drawing.Size(15, 21)
        Me.lblBaseCZUnits.TabIndex = 5
        Me.lblBaseCZUnits.Text = "%"
        Me.lblBaseCZUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbFltMsrCoreVAVMinFlw1
        '
        Me.tbFltMsrCoreVAVMinFlw1.EngageDataSource = Nothing
        Me.tbFltMsrCoreVAVMinFlw1.Location = New System.Drawing.Point(148, 49)
        Me.tbFltMsrCoreVAVMinFlw1.Name = "tbFltMsrCoreVAVMinFlw1"
        Me.tbFltMsrCoreVAVMinFlw1.Size = New System.Drawing.Size(66, 20)
        Me.tbFltMsrCoreVAVMinFlw1.TabIndex = 4
        Me.tbFltMsrCoreVAVMinFlw1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMsrCoreVAVMinFlw1
        '
        Me.lblMsrCoreVAVMinFlw1.EngageDataSource = Nothing
        Me.lblMsrCoreVAVMinFlw1.Location = New System.Drawing.Point(55, 48)
        Me.lblMsrCoreVAVMinFlw1.Name = "lblMsrCoreVAVMinFlw1"
        Me.lblMsrCoreVAVMinFlw1.Size = New System.Drawing.Size(87, 21)
        Me.lblMsrCoreVAVMinFlw1.TabIndex = 3
        Me.lblMsrCoreVAVMinFlw1.Text = "Core Zones:"
        Me.lblMsrCoreVAVMinFlw1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBasePZUnits
        '
        Me.lblBasePZUnits.EngageDataSource = Nothing
        Me.lblBasePZUnits.Location = New System.Drawing.Point(220, 23)
        Me.lblBasePZUnits.Name = "lblBasePZUnits"
        Me.lblBasePZUnits.Size = New System.Drawing.Size(15, 21)
        Me.lblBasePZUnits.TabIndex = 2
        Me.lblBasePZUnits.Text = "%"
        Me.lblBasePZUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbFltMsrPerimVAVMinFlw1
        '
        Me.tbFltMsrPerimVAVMinFlw1.EngageDataSource = Nothing
        Me.tbFltMsrPerimVAVMinFlw1.Location = New System.Drawing.Point(148, 23)
        Me.tbFltMsrPerimVAVMinFlw1.Name = "tbFltMsrPerimVAVMinFlw1"
        Me.tbFltMsrPerimVAVMinFlw1.Size = New System.Drawing.Size(66, 20)
        Me.tbFltMsrPerimVAVMinFlw1.TabIndex = 1
        Me.tbFltMsrPerimVAVMinFlw1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMsrPerimVAVMinFlw1
        '
        Me.lblMsrPerimVAVMinFlw1.EngageDataSource = Nothing
        Me.lblMsrPerimVAVMinFlw1.Location = New System.Drawing.Point(55, 23)
        Me.lblMsrPerimVAVMinFlw1.Name = "lblMsrPerimVAVMinFlw1"
        Me.lblMsrPerimVAVMinFlw1.Size = New System.Drawing.Size(87, 21)
        Me.lblMsrPerimVAVMinFlw1.TabIndex = 0
        Me.lblMsrPerimVAVMinFlw1.Text = "Perimeter Zones:"
        Me.lblMsrPerimVAVMinFlw1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMsrSupFanTypeMsr
        '
        Me.cmbMsrSupFanTypeMsr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMsrSupFanTypeMsr.EngageDataSource = Nothing
        Me.cmbMsrSupFanTypeMsr.FormattingEnabled = True
        Me.cmbMsrSupFanTypeMsr.Location = New System.Drawing.Point(121, 22)
        Me.cmbMsrSupFanTypeMsr.MaxDropDownItems = 20
        Me.cmbMsrSupFanTypeMsr.Name = "cmbMsrSupFanTypeMsr"
        Me.cmbMsrSupFanTypeMsr.Size = New System.Drawing.Size(249, 21)
        Me.cmbMsrSupFanTypeMsr.TabIndex = 1
        '
        'cmbMsrSupFanTypeBase
        '
        Me.cmbMsrSupFanTypeBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMsrSupFanTypeBase.EngageDataSource = Nothing
        Me.cmbMsrSupFanTypeBase.FormattingEnabled = True
        Me.cmbMsrSupFanTypeBase.Location = New System.Drawing.Point(121, 22)
        Me.cmbMsrSupFanTypeBase.MaxDropDownItems = 20
        Me.cmbMsrSupFanTypeBase.Name = "cmbMsrSupFanTypeBase"
        Me.cmbMsrSupFanTypeBase.Size = New System.Drawing.Size(249, 21)
        Me.cmbMsrSupFanTypeBase.TabIndex = 1
        '
        'lblMsrSupFanTypeBase
        '
        Me.lblMsrSupFanTypeBase.EngageDataSource = Nothing
        Me.lblMsrSupFanTypeBase.Location = New System.Drawing.Point(11, 22)
        Me.lblMsrSupFanTypeBase.Name = "lblMsrSupFanTypeBase"
        Me.lblMsrSupFanTypeBase.Size = New System.Drawing.Size(104, 21)
        Me.lblMsrSupFanTypeBase.TabIndex = 0
        Me.lblMsrSupFanTypeBase.Text = "Supply Fan Type:"
        Me.lblMsrSupFanTypeBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.cmbMsrSupFanTypeBase)
        Me.GroupBox1.Controls.Add(Me.lblMsrSupFanTypeBase)
        Me.GroupBox1.EngageDataSource = Nothing
        Me.GroupBox1.Location = New System.Drawing.Point(8, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(8)
        Me.GroupBox1.Size = New System.Drawing.Size(381, 162)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Baseline"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tbFltMsrPerimVAVMinFlw1)
        Me.GroupBox3.Controls.Add(Me.lblBaseCZUnits)
        Me.GroupBox3.Controls.Add(Me.lblMsrPerimVAVMinFlw1)
        Me.GroupBox3.Controls.Add(Me.tbFltMsrCoreVAVMinFlw1)
        Me.GroupBox3.Controls.Add(Me.lblMsrCoreVAVMinFlw1)
        Me.GroupBox3.Controls.Add(Me.lblBasePZUnits)
        Me.GroupBox3.EngageDataSource = Nothing
        Me.GroupBox3.Location = New System.Drawing.Point(121, 59)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(249, 84)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "VAV Minimum Flow"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.lblMsrSupFanTypeBase2)
        Me.GroupBox2.Controls.Add(Me.cmbMsrSupFanTypeMsr)
        Me.GroupBox2.EngageDataSource = Nothing
        Me.GroupBox2.Location = New System.Drawing.Point(8, 185)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(8)
        Me.GroupBox2.Size = New System.Drawing.Size(381, 162)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Measure"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblMsrPerimVAVMinFlw2)
        Me.GroupBox4.Controls.Add(Me.lblMsrCZUnits)
        Me.GroupBox4.Controls.Add(Me.tbFltMsrPerimVAVMinFlw2)
        Me.GroupBox4.Controls.Add(Me.tbFltMsrCoreVAVMinFlw2)
        Me.GroupBox4.Controls.Add(Me.lblMsrPZUnits)
        Me.GroupBox4.Controls.Add(Me.lblMsrCoreVAVMinFlw2)
        Me.GroupBox4.EngageDataSource = Nothing
        Me.GroupBox4.Location = New System.Drawing.Point(121, 59)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(249, 84)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "VAV Minimum Flow"
        '
        'lblMsrSupFanTypeBase2
        '
        Me.lblMsrSupFanTypeBase2.EngageDataSource = Nothing
        Me.lblMsrSupFanTypeBase2.Location = New System.Drawing.Point(11, 22)
        Me.lblMsrSupFanTypeBase2.Name = "lblMsrSupFanTypeBase2"
        Me.lblMsrSupFanTypeBase2.Size = New System.Drawing.Size(104, 21)
        Me.lblMsrSupFanTypeBase2.TabIndex = 0
        Me.lblMsrSupFanTypeBase2.Text = "Supply Fan Type:"
        Me.lblMsrSupFanTypeBase2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.lblVMtr_CountSum)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.lblFltVMtr_CountSum)
        Me.GroupBox5.Controls.Add(Me.txtMotorCount)
        Me.GroupBox5.Controls.Add(Me.lblVMtr_HPxCntSum)
        Me.GroupBox5.Controls.Add(Me.txtMotorHP)
        Me.GroupBox5.Controls.Add(Me.lblFltVMtr_HPxCntSum)
        Me.GroupBox5.Controls.Add(Me.cmbMotorIndex)
        Me.GroupBox5.Controls.Add(Me.lblHPLabel)
        Me.GroupBox5.EngageDataSource = Nothing
        Me.GroupBox5.Location = New System.Drawing.Point(395, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(8)
        Me.GroupBox5.Size = New System.Drawing.Size(227, 329)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fan Motors"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Motor"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(152, 167)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Motor Count"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(80, 167)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Motor HP"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMotorCount
        '
        Me.txtMotorCount.EngageDataSource = Nothing
        Me.txtMotorCount.Location = New System.Drawing.Point(152, 191)
        Me.txtMotorCount.Name = "txtMotorCount"
        Me.txtMotorCount.Size = New System.Drawing.Size(66, 20)
        Me.txtMotorCount.TabIndex = 10
        Me.txtMotorCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMotorHP
        '
        Me.txtMotorHP.EngageDataSource = Nothing
        Me.txtMotorHP.Location = New System.Drawing.Point(80, 191)
        Me.txtMotorHP.Name = "txtMotorHP"
        Me.txtMotorHP.Size = New System.Drawing.Size(66, 20)
        Me.txtMotorHP.TabIndex = 9
        Me.txtMotorHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMotorIndex
        '
        Me.cmbMotorIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMotorIndex.FormattingEnabled = True
        Me.cmbMotorIndex.Location = New System.Drawing.Point(8, 190)
        Me.cmbMotorIndex.Name = "cmbMotorIndex"
        Me.cmbMotorIndex.Size = New System.Drawing.Size(66, 21)
        Me.cmbMotorIndex.TabIndex = 8
        '
        'Ctrl_HVM_VAVRetrofit
        '
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Ctrl_HVM_VAVRetrofit"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHPLabel As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblFltVMtr_HPxCntSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblVMtr_HPxCntSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblFltVMtr_CountSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblVMtr_CountSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblMsrCZUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbFltMsrCoreVAVMinFlw2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblMsrCoreVAVMinFlw2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblMsrPZUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbFltMsrPerimVAVMinFlw2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblMsrPerimVAVMinFlw2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBaseCZUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbFltMsrCoreVAVMinFlw1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblMsrCoreVAVMinFlw1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBasePZUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbFltMsrPerimVAVMinFlw1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblMsrPerimVAVMinFlw1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cmbMsrSupFanTypeMsr As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cmbMsrSupFanTypeBase As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblMsrSupFanTypeBase As EngageAPI.DataControls.EngageLabel
    Friend WithEvents GroupBox1 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents GroupBox2 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents lblMsrSupFanTypeBase2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents GroupBox3 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents GroupBox4 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents GroupBox5 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents cmbMotorIndex As System.Windows.Forms.ComboBox
    Friend WithEvents txtMotorHP As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents txtMotorCount As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
