<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVM_VSDTowerFans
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
        Me.EngageLabel4 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel5 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel6 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel7 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel8 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel9 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel10 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel11 = New EngageAPI.DataControls.EngageLabel
        Me.cmbTempControlBase = New EngageAPI.DataControls.EngageComboBox
        Me.cmbTempControlMsr = New EngageAPI.DataControls.EngageComboBox
        Me.cmbCapContBase = New EngageAPI.DataControls.EngageComboBox
        Me.cmbCapContMsr = New EngageAPI.DataControls.EngageComboBox
        Me.tbFltTempBase = New EngageAPI.DataControls.EngageTextBox
        Me.tbFltTempBaseCode = New EngageAPI.DataControls.EngageTextBox
        Me.tbFltTempMsr = New EngageAPI.DataControls.EngageTextBox
        Me.GroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        Me.GroupBox2 = New EngageAPI.DataControls.EngageGroupBox
        Me.tbCapContBaseCode = New EngageAPI.DataControls.EngageTextBox
        Me.tbTempControlBaseCode = New EngageAPI.DataControls.EngageTextBox
        Me.EngageLabel1 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel13 = New EngageAPI.DataControls.EngageLabel
        Me.GroupBox3 = New EngageAPI.DataControls.EngageGroupBox
        Me.EngageLabel2 = New EngageAPI.DataControls.EngageLabel
        Me.EngageLabel3 = New EngageAPI.DataControls.EngageLabel
        Me.GroupBox5 = New EngageAPI.DataControls.EngageGroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblVMtr_CountSum = New EngageAPI.DataControls.EngageLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFltVMtr_CountSum = New EngageAPI.DataControls.EngageLabel
        Me.txtMotorCount = New EngageAPI.DataControls.EngageTextBox
        Me.lblVMtr_HPxCntSum = New EngageAPI.DataControls.EngageLabel
        Me.txtMotorHP = New EngageAPI.DataControls.EngageTextBox
        Me.lblFltVMtr_HPxCntSum = New EngageAPI.DataControls.EngageLabel
        Me.cmbMotorIndex = New System.Windows.Forms.ComboBox
        Me.lblHPLabel = New EngageAPI.DataControls.EngageLabel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'EngageLabel4
        '
        Me.EngageLabel4.EngageDataSource = Nothing
        Me.EngageLabel4.Location = New System.Drawing.Point(15, 23)
        Me.EngageLabel4.Name = "EngageLabel4"
        Me.EngageLabel4.Size = New System.Drawing.Size(106, 21)
        Me.EngageLabel4.TabIndex = 103
        Me.EngageLabel4.Text = "Temperature Control:"
        Me.EngageLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngageLabel5
        '
        Me.EngageLabel5.EngageDataSource = Nothing
        Me.EngageLabel5.Location = New System.Drawing.Point(166, 50)
        Me.EngageLabel5.Name = "EngageLabel5"
        Me.EngageLabel5.Size = New System.Drawing.Size(49, 13)
        Me.EngageLabel5.TabIndex = 104
        Me.EngageLabel5.Text = "Setpoint:"
        Me.EngageLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngageLabel6
        '
        Me.EngageLabel6.EngageDataSource = Nothing
        Me.EngageLabel6.Location = New System.Drawing.Point(275, 50)
        Me.EngageLabel6.Name = "EngageLabel6"
        Me.EngageLabel6.Size = New System.Drawing.Size(17, 13)
        Me.EngageLabel6.TabIndex = 105
        Me.EngageLabel6.Text = "°F"
        Me.EngageLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EngageLabel7
        '
        Me.EngageLabel7.EngageDataSource = Nothing
        Me.EngageLabel7.Location = New System.Drawing.Point(166, 46)
        Me.EngageLabel7.Name = "EngageLabel7"
        Me.EngageLabel7.Size = New System.Drawing.Size(49, 13)
        Me.EngageLabel7.TabIndex = 106
        Me.EngageLabel7.Text = "Setpoint:"
        Me.EngageLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngageLabel8
        '
        Me.EngageLabel8.EngageDataSource = Nothing
        Me.EngageLabel8.Location = New System.Drawing.Point(275, 46)
        Me.EngageLabel8.Name = "EngageLabel8"
        Me.EngageLabel8.Size = New System.Drawing.Size(17, 13)
        Me.EngageLabel8.TabIndex = 107
        Me.EngageLabel8.Text = "°F"
        Me.EngageLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EngageLabel9
        '
        Me.EngageLabel9.EngageDataSource = Nothing
        Me.EngageLabel9.Location = New System.Drawing.Point(164, 46)
        Me.EngageLabel9.Name = "EngageLabel9"
        Me.EngageLabel9.Size = New System.Drawing.Size(49, 13)
        Me.EngageLabel9.TabIndex = 108
        Me.EngageLabel9.Text = "Setpoint:"
        Me.EngageLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngageLabel10
        '
        Me.EngageLabel10.EngageDataSource = Nothing
        Me.EngageLabel10.Location = New System.Drawing.Point(275, 46)
        Me.EngageLabel10.Name = "EngageLabel10"
        Me.EngageLabel10.Size = New System.Drawing.Size(17, 13)
        Me.EngageLabel10.TabIndex = 109
        Me.EngageLabel10.Text = "°F"
        Me.EngageLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EngageLabel11
        '
        Me.EngageLabel11.EngageDataSource = Nothing
        Me.EngageLabel11.Location = New System.Drawing.Point(15, 76)
        Me.EngageLabel11.Name = "EngageLabel11"
        Me.EngageLabel11.Size = New System.Drawing.Size(87, 13)
        Me.EngageLabel11.TabIndex = 110
        Me.EngageLabel11.Text = "Capacity Control:"
        Me.EngageLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTempControlBase
        '
        Me.cmbTempControlBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempControlBase.EngageDataSource = Nothing
        Me.cmbTempControlBase.FormattingEnabled = True
        Me.cmbTempControlBase.Location = New System.Drawing.Point(127, 23)
        Me.cmbTempControlBase.MaxDropDownItems = 20
        Me.cmbTempControlBase.Name = "cmbTempControlBase"
        Me.cmbTempControlBase.Size = New System.Drawing.Size(157, 21)
        Me.cmbTempControlBase.TabIndex = 4
        '
        'cmbTempControlMsr
        '
        Me.cmbTempControlMsr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempControlMsr.EngageDataSource = Nothing
        Me.cmbTempControlMsr.FormattingEnabled = True
        Me.cmbTempControlMsr.Location = New System.Drawing.Point(127, 19)
        Me.cmbTempControlMsr.MaxDropDownItems = 20
        Me.cmbTempControlMsr.Name = "cmbTempControlMsr"
        Me.cmbTempControlMsr.Size = New System.Drawing.Size(157, 21)
        Me.cmbTempControlMsr.TabIndex = 10
        '
        'cmbCapContBase
        '
        Me.cmbCapContBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCapContBase.EngageDataSource = Nothing
        Me.cmbCapContBase.FormattingEnabled = True
        Me.cmbCapContBase.Location = New System.Drawing.Point(127, 76)
        Me.cmbCapContBase.MaxDropDownItems = 20
        Me.cmbCapContBase.Name = "cmbCapContBase"
        Me.cmbCapContBase.Size = New System.Drawing.Size(157, 21)
        Me.cmbCapContBase.TabIndex = 6
        '
        'cmbCapContMsr
        '
        Me.cmbCapContMsr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCapContMsr.EngageDataSource = Nothing
        Me.cmbCapContMsr.FormattingEnabled = True
        Me.cmbCapContMsr.Location = New System.Drawing.Point(127, 72)
        Me.cmbCapContMsr.MaxDropDownItems = 20
        Me.cmbCapContMsr.Name = "cmbCapContMsr"
        Me.cmbCapContMsr.Size = New System.Drawing.Size(157, 21)
        Me.cmbCapContMsr.TabIndex = 12
        '
        'tbFltTempBase
        '
        Me.tbFltTempBase.EngageDataSource = Nothing
        Me.tbFltTempBase.Location = New System.Drawing.Point(221, 50)
        Me.tbFltTempBase.Name = "tbFltTempBase"
        Me.tbFltTempBase.Size = New System.Drawing.Size(48, 20)
        Me.tbFltTempBase.TabIndex = 5
        Me.tbFltTempBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbFltTempBaseCode
        '
        Me.tbFltTempBaseCode.EngageDataSource = Nothing
        Me.tbFltTempBaseCode.Location = New System.Drawing.Point(221, 46)
        Me.tbFltTempBaseCode.Name = "tbFltTempBaseCode"
        Me.tbFltTempBaseCode.ReadOnly = True
        Me.tbFltTempBaseCode.Size = New System.Drawing.Size(48, 20)
        Me.tbFltTempBaseCode.TabIndex = 7
        Me.tbFltTempBaseCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbFltTempMsr
        '
        Me.tbFltTempMsr.EngageDataSource = Nothing
        Me.tbFltTempMsr.Location = New System.Drawing.Point(221, 46)
        Me.tbFltTempMsr.Name = "tbFltTempMsr"
        Me.tbFltTempMsr.Size = New System.Drawing.Size(48, 20)
        Me.tbFltTempMsr.TabIndex = 10
        Me.tbFltTempMsr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.EngageLabel4)
        Me.GroupBox1.Controls.Add(Me.EngageLabel5)
        Me.GroupBox1.Controls.Add(Me.EngageLabel6)
        Me.GroupBox1.Controls.Add(Me.EngageLabel11)
        Me.GroupBox1.Controls.Add(Me.tbFltTempBase)
        Me.GroupBox1.Controls.Add(Me.cmbTempControlBase)
        Me.GroupBox1.Controls.Add(Me.cmbCapContBase)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(327, 108)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Baseline"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbCapContBaseCode)
        Me.GroupBox2.Controls.Add(Me.tbTempControlBaseCode)
        Me.GroupBox2.Controls.Add(Me.EngageLabel1)
        Me.GroupBox2.Controls.Add(Me.EngageLabel13)
        Me.GroupBox2.Controls.Add(Me.EngageLabel7)
        Me.GroupBox2.Controls.Add(Me.EngageLabel8)
        Me.GroupBox2.Controls.Add(Me.tbFltTempBaseCode)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 133)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 108)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Code Baseline"
        '
        'tbCapContBaseCode
        '
        Me.tbCapContBaseCode.EngageDataSource = Nothing
        Me.tbCapContBaseCode.Location = New System.Drawing.Point(127, 77)
        Me.tbCapContBaseCode.Name = "tbCapContBaseCode"
        Me.tbCapContBaseCode.ReadOnly = True
        Me.tbCapContBaseCode.Size = New System.Drawing.Size(157, 20)
        Me.tbCapContBaseCode.TabIndex = 108
        '
        'tbTempControlBaseCode
        '
        Me.tbTempControlBaseCode.EngageDataSource = Nothing
        Me.tbTempControlBaseCode.Location = New System.Drawing.Point(127, 19)
        Me.tbTempControlBaseCode.Name = "tbTempControlBaseCode"
        Me.tbTempControlBaseCode.ReadOnly = True
        Me.tbTempControlBaseCode.Size = New System.Drawing.Size(157, 20)
        Me.tbTempControlBaseCode.TabIndex = 10
        '
        'EngageLabel1
        '
        Me.EngageLabel1.EngageDataSource = Nothing
        Me.EngageLabel1.Location = New System.Drawing.Point(15, 19)
        Me.EngageLabel1.Name = "EngageLabel1"
        Me.EngageLabel1.Size = New System.Drawing.Size(106, 21)
        Me.EngageLabel1.TabIndex = 0
        Me.EngageLabel1.Text = "Temperature Control:"
        Me.EngageLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngageLabel13
        '
        Me.EngageLabel13.EngageDataSource = Nothing
        Me.EngageLabel13.Location = New System.Drawing.Point(15, 76)
        Me.EngageLabel13.Name = "EngageLabel13"
        Me.EngageLabel13.Size = New System.Drawing.Size(106, 21)
        Me.EngageLabel13.TabIndex = 5
        Me.EngageLabel13.Text = "Capacity Control:"
        Me.EngageLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.EngageLabel2)
        Me.GroupBox3.Controls.Add(Me.EngageLabel3)
        Me.GroupBox3.Controls.Add(Me.cmbTempControlMsr)
        Me.GroupBox3.Controls.Add(Me.EngageLabel9)
        Me.GroupBox3.Controls.Add(Me.EngageLabel10)
        Me.GroupBox3.Controls.Add(Me.cmbCapContMsr)
        Me.GroupBox3.Controls.Add(Me.tbFltTempMsr)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 258)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(327, 108)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Measure"
        '
        'EngageLabel2
        '
        Me.EngageLabel2.EngageDataSource = Nothing
        Me.EngageLabel2.Location = New System.Drawing.Point(15, 19)
        Me.EngageLabel2.Name = "EngageLabel2"
        Me.EngageLabel2.Size = New System.Drawing.Size(106, 21)
        Me.EngageLabel2.TabIndex = 0
        Me.EngageLabel2.Text = "Temperature Control:"
        Me.EngageLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngageLabel3
        '
        Me.EngageLabel3.EngageDataSource = Nothing
        Me.EngageLabel3.Location = New System.Drawing.Point(15, 74)
        Me.EngageLabel3.Name = "EngageLabel3"
        Me.EngageLabel3.Size = New System.Drawing.Size(106, 21)
        Me.EngageLabel3.TabIndex = 5
        Me.EngageLabel3.Text = "Capacity Control:"
        Me.EngageLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.GroupBox5.Location = New System.Drawing.Point(367, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(8)
        Me.GroupBox5.Size = New System.Drawing.Size(240, 350)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fan Motors"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Motor"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(156, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Motor Count"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVMtr_CountSum
        '
        Me.lblVMtr_CountSum.EngageDataSource = Nothing
        Me.lblVMtr_CountSum.Location = New System.Drawing.Point(11, 47)
        Me.lblVMtr_CountSum.Name = "lblVMtr_CountSum"
        Me.lblVMtr_CountSum.Size = New System.Drawing.Size(131, 21)
        Me.lblVMtr_CountSum.TabIndex = 0
        Me.lblVMtr_CountSum.Text = "Total Fan Motor Count:"
        Me.lblVMtr_CountSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(84, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Motor HP"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFltVMtr_CountSum
        '
        Me.lblFltVMtr_CountSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltVMtr_CountSum.EngageDataSource = Nothing
        Me.lblFltVMtr_CountSum.Location = New System.Drawing.Point(145, 47)
        Me.lblFltVMtr_CountSum.Name = "lblFltVMtr_CountSum"
        Me.lblFltVMtr_CountSum.Size = New System.Drawing.Size(54, 21)
        Me.lblFltVMtr_CountSum.TabIndex = 1
        Me.lblFltVMtr_CountSum.Text = "0"
        Me.lblFltVMtr_CountSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMotorCount
        '
        Me.txtMotorCount.EngageDataSource = Nothing
        Me.txtMotorCount.Location = New System.Drawing.Point(156, 142)
        Me.txtMotorCount.Name = "txtMotorCount"
        Me.txtMotorCount.Size = New System.Drawing.Size(66, 20)
        Me.txtMotorCount.TabIndex = 3
        Me.txtMotorCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVMtr_HPxCntSum
        '
        Me.lblVMtr_HPxCntSum.EngageDataSource = Nothing
        Me.lblVMtr_HPxCntSum.Location = New System.Drawing.Point(8, 73)
        Me.lblVMtr_HPxCntSum.Name = "lblVMtr_HPxCntSum"
        Me.lblVMtr_HPxCntSum.Size = New System.Drawing.Size(131, 21)
        Me.lblVMtr_HPxCntSum.TabIndex = 2
        Me.lblVMtr_HPxCntSum.Text = "Total Fan Motor Power:"
        Me.lblVMtr_HPxCntSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMotorHP
        '
        Me.txtMotorHP.EngageDataSource = Nothing
        Me.txtMotorHP.Location = New System.Drawing.Point(84, 142)
        Me.txtMotorHP.Name = "txtMotorHP"
        Me.txtMotorHP.Size = New System.Drawing.Size(66, 20)
        Me.txtMotorHP.TabIndex = 2
        Me.txtMotorHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFltVMtr_HPxCntSum
        '
        Me.lblFltVMtr_HPxCntSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltVMtr_HPxCntSum.EngageDataSource = Nothing
        Me.lblFltVMtr_HPxCntSum.Location = New System.Drawing.Point(145, 73)
        Me.lblFltVMtr_HPxCntSum.Name = "lblFltVMtr_HPxCntSum"
        Me.lblFltVMtr_HPxCntSum.Size = New System.Drawing.Size(54, 21)
        Me.lblFltVMtr_HPxCntSum.TabIndex = 3
        Me.lblFltVMtr_HPxCntSum.Text = "0.0"
        Me.lblFltVMtr_HPxCntSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMotorIndex
        '
        Me.cmbMotorIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMotorIndex.FormattingEnabled = True
        Me.cmbMotorIndex.Location = New System.Drawing.Point(11, 141)
        Me.cmbMotorIndex.Name = "cmbMotorIndex"
        Me.cmbMotorIndex.Size = New System.Drawing.Size(66, 21)
        Me.cmbMotorIndex.TabIndex = 1
        '
        'lblHPLabel
        '
        Me.lblHPLabel.EngageDataSource = Nothing
        Me.lblHPLabel.Location = New System.Drawing.Point(205, 75)
        Me.lblHPLabel.Name = "lblHPLabel"
        Me.lblHPLabel.Size = New System.Drawing.Size(22, 21)
        Me.lblHPLabel.TabIndex = 4
        Me.lblHPLabel.Text = "HP"
        Me.lblHPLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ctrl_HVM_VSDTowerFans
        '
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Ctrl_HVM_VSDTowerFans"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EngageLabel4 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel5 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel6 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel7 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel8 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel9 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel10 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel11 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cmbTempControlBase As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cmbTempControlMsr As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cmbCapContBase As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cmbCapContMsr As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbFltTempBase As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbFltTempBaseCode As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbFltTempMsr As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents GroupBox1 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents GroupBox2 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents EngageLabel1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel13 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents GroupBox3 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents EngageLabel2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents GroupBox5 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblVMtr_CountSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFltVMtr_CountSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents txtMotorCount As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblVMtr_HPxCntSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents txtMotorHP As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblFltVMtr_HPxCntSum As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cmbMotorIndex As System.Windows.Forms.ComboBox
    Friend WithEvents lblHPLabel As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbCapContBaseCode As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbTempControlBaseCode As EngageAPI.DataControls.EngageTextBox
End Class
