<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVC_HEChillers
    Inherits Ctrl_RootMeasure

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
        Me.lbAreaServed = New System.Windows.Forms.Label
        Me.labelft2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.gbProgramBaseline = New EngageAPI.DataControls.EngageGroupBox
        Me.lblRetRep = New EngageAPI.DataControls.EngageLabel
        Me.tbSPCChillerEffUnits = New EngageAPI.DataControls.EngageTextBox
        Me.tbSPCChillerEff = New EngageAPI.DataControls.EngageTextBox
        Me.gbMeasure = New EngageAPI.DataControls.EngageGroupBox
        Me.panelMsrSpecifySize = New System.Windows.Forms.Panel
        Me.tbMsrChillerSize = New EngageAPI.DataControls.EngageTextBox
        Me.lblMsrChillerSizeUnit = New EngageAPI.DataControls.EngageLabel
        Me.panelMsrAutoSize = New System.Windows.Forms.Panel
        Me.cbMsrChillerSizeCateg = New EngageAPI.DataControls.EngageComboBox
        Me.tbMsrCapMsg = New EngageAPI.DataControls.EngageLabel
        Me.tbMsrChillerEffUnits = New EngageAPI.DataControls.EngageTextBox
        Me.tbMsrSpecifyChlrCap = New EngageAPI.DataControls.EngageTextBox
        Me.cbMsrChillerCompType = New EngageAPI.DataControls.EngageComboBox
        Me.cbMsrChillerType = New EngageAPI.DataControls.EngageComboBox
        Me.tbMsrChillerEff = New EngageAPI.DataControls.EngageTextBox
        Me.cbMsrCondenserType = New EngageAPI.DataControls.EngageComboBox
        Me.tbMsrChillerCount = New EngageAPI.DataControls.EngageTextBox
        Me.tbAreaServed = New EngageAPI.DataControls.EngageTextBox
        Me.gbBaseline = New EngageAPI.DataControls.EngageGroupBox
        Me.panelBaseSpecifySize = New System.Windows.Forms.Panel
        Me.tbBaseChillerSize = New EngageAPI.DataControls.EngageTextBox
        Me.lblBaseChillerSizeUnit = New EngageAPI.DataControls.EngageLabel
        Me.panelBaseAutoSize = New System.Windows.Forms.Panel
        Me.cbBaseChillerSizeCateg = New EngageAPI.DataControls.EngageComboBox
        Me.tbBaseChlr_CapacityMsg = New EngageAPI.DataControls.EngageLabel
        Me.cbBaseChillerCompType = New EngageAPI.DataControls.EngageComboBox
        Me.cbBaseChillerType = New EngageAPI.DataControls.EngageComboBox
        Me.tbBaseChlr_ManufacYr = New EngageAPI.DataControls.EngageTextBox
        Me.tbBaseChlr_OverhaulYr = New EngageAPI.DataControls.EngageTextBox
        Me.xbBaseChlr_Overhauled = New EngageAPI.DataControls.EngageCheckBox
        Me.cbBaseCondenserType = New EngageAPI.DataControls.EngageComboBox
        Me.cbBaseSpecifyChlrCap = New EngageAPI.DataControls.EngageComboBox
        Me.tbBaseChillerEff = New EngageAPI.DataControls.EngageTextBox
        Me.cbBaseChillerEffUnits = New EngageAPI.DataControls.EngageComboBox
        Me.tbBaseChillerCount = New EngageAPI.DataControls.EngageTextBox
        Me.gbProgramBaseline.SuspendLayout()
        Me.gbMeasure.SuspendLayout()
        Me.panelMsrSpecifySize.SuspendLayout()
        Me.panelMsrAutoSize.SuspendLayout()
        Me.gbBaseline.SuspendLayout()
        Me.panelBaseSpecifySize.SuspendLayout()
        Me.panelBaseAutoSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbAreaServed
        '
        Me.lbAreaServed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAreaServed.Location = New System.Drawing.Point(31, 21)
        Me.lbAreaServed.Name = "lbAreaServed"
        Me.lbAreaServed.Size = New System.Drawing.Size(94, 20)
        Me.lbAreaServed.TabIndex = 0
        Me.lbAreaServed.Text = "Area Served:"
        Me.lbAreaServed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelft2
        '
        Me.labelft2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelft2.Location = New System.Drawing.Point(245, 21)
        Me.labelft2.Name = "labelft2"
        Me.labelft2.Size = New System.Drawing.Size(22, 20)
        Me.labelft2.TabIndex = 2
        Me.labelft2.Text = "ft2"
        Me.labelft2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Year Manufactured:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Chiller Types(s):"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Condenser Types(s):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 229)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Chiller Counts && Sizes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 284)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Chiller Efficiency:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 20)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "YearOverhauled:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 203)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 20)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Compressor(s):"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbProgramBaseline
        '
        Me.gbProgramBaseline.Controls.Add(Me.lblRetRep)
        Me.gbProgramBaseline.Controls.Add(Me.tbSPCChillerEffUnits)
        Me.gbProgramBaseline.Controls.Add(Me.tbSPCChillerEff)
        Me.gbProgramBaseline.EngageDataSource = Nothing
        Me.gbProgramBaseline.Location = New System.Drawing.Point(379, 325)
        Me.gbProgramBaseline.Name = "gbProgramBaseline"
        Me.gbProgramBaseline.Size = New System.Drawing.Size(242, 54)
        Me.gbProgramBaseline.TabIndex = 14
        Me.gbProgramBaseline.TabStop = False
        Me.gbProgramBaseline.Text = "Program Baseline Efficiency"
        '
        'lblRetRep
        '
        Me.lblRetRep.EngageDataSource = Nothing
        Me.lblRetRep.Location = New System.Drawing.Point(140, 22)
        Me.lblRetRep.Name = "lblRetRep"
        Me.lblRetRep.Size = New System.Drawing.Size(98, 20)
        Me.lblRetRep.TabIndex = 16
        Me.lblRetRep.Text = "(early retirement)"
        Me.lblRetRep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSPCChillerEffUnits
        '
        Me.tbSPCChillerEffUnits.EngageDataSource = Nothing
        Me.tbSPCChillerEffUnits.Location = New System.Drawing.Point(62, 22)
        Me.tbSPCChillerEffUnits.Name = "tbSPCChillerEffUnits"
        Me.tbSPCChillerEffUnits.ReadOnly = True
        Me.tbSPCChillerEffUnits.Size = New System.Drawing.Size(73, 20)
        Me.tbSPCChillerEffUnits.TabIndex = 2
        '
        'tbSPCChillerEff
        '
        Me.tbSPCChillerEff.EngageDataSource = Nothing
        Me.tbSPCChillerEff.Location = New System.Drawing.Point(6, 22)
        Me.tbSPCChillerEff.Name = "tbSPCChillerEff"
        Me.tbSPCChillerEff.ReadOnly = True
        Me.tbSPCChillerEff.Size = New System.Drawing.Size(49, 20)
        Me.tbSPCChillerEff.TabIndex = 0
        Me.tbSPCChillerEff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gbMeasure
        '
        Me.gbMeasure.Controls.Add(Me.panelMsrSpecifySize)
        Me.gbMeasure.Controls.Add(Me.panelMsrAutoSize)
        Me.gbMeasure.Controls.Add(Me.tbMsrCapMsg)
        Me.gbMeasure.Controls.Add(Me.tbMsrChillerEffUnits)
        Me.gbMeasure.Controls.Add(Me.tbMsrSpecifyChlrCap)
        Me.gbMeasure.Controls.Add(Me.cbMsrChillerCompType)
        Me.gbMeasure.Controls.Add(Me.cbMsrChillerType)
        Me.gbMeasure.Controls.Add(Me.tbMsrChillerEff)
        Me.gbMeasure.Controls.Add(Me.cbMsrCondenserType)
        Me.gbMeasure.Controls.Add(Me.tbMsrChillerCount)
        Me.gbMeasure.EngageDataSource = Nothing
        Me.gbMeasure.Location = New System.Drawing.Point(379, 69)
        Me.gbMeasure.Name = "gbMeasure"
        Me.gbMeasure.Size = New System.Drawing.Size(242, 246)
        Me.gbMeasure.TabIndex = 13
        Me.gbMeasure.TabStop = False
        Me.gbMeasure.Text = "Measure"
        '
        'panelMsrSpecifySize
        '
        Me.panelMsrSpecifySize.Controls.Add(Me.tbMsrChillerSize)
        Me.panelMsrSpecifySize.Controls.Add(Me.lblMsrChillerSizeUnit)
        Me.panelMsrSpecifySize.Location = New System.Drawing.Point(44, 187)
        Me.panelMsrSpecifySize.Name = "panelMsrSpecifySize"
        Me.panelMsrSpecifySize.Size = New System.Drawing.Size(95, 21)
        Me.panelMsrSpecifySize.TabIndex = 18
        '
        'tbMsrChillerSize
        '
        Me.tbMsrChillerSize.EngageDataSource = Nothing
        Me.tbMsrChillerSize.Location = New System.Drawing.Point(0, 0)
        Me.tbMsrChillerSize.Name = "tbMsrChillerSize"
        Me.tbMsrChillerSize.Size = New System.Drawing.Size(48, 20)
        Me.tbMsrChillerSize.TabIndex = 6
        Me.tbMsrChillerSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMsrChillerSizeUnit
        '
        Me.lblMsrChillerSizeUnit.EngageDataSource = Nothing
        Me.lblMsrChillerSizeUnit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMsrChillerSizeUnit.Location = New System.Drawing.Point(54, 0)
        Me.lblMsrChillerSizeUnit.Name = "lblMsrChillerSizeUnit"
        Me.lblMsrChillerSizeUnit.Size = New System.Drawing.Size(41, 21)
        Me.lblMsrChillerSizeUnit.TabIndex = 13
        Me.lblMsrChillerSizeUnit.Text = "ton"
        Me.lblMsrChillerSizeUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelMsrAutoSize
        '
        Me.panelMsrAutoSize.Controls.Add(Me.cbMsrChillerSizeCateg)
        Me.panelMsrAutoSize.Location = New System.Drawing.Point(140, 160)
        Me.panelMsrAutoSize.Name = "panelMsrAutoSize"
        Me.panelMsrAutoSize.Size = New System.Drawing.Size(95, 21)
        Me.panelMsrAutoSize.TabIndex = 17
        '
        'cbMsrChillerSizeCateg
        '
        Me.cbMsrChillerSizeCateg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMsrChillerSizeCateg.EngageDataSource = Nothing
        Me.cbMsrChillerSizeCateg.FormattingEnabled = True
        Me.cbMsrChillerSizeCateg.Location = New System.Drawing.Point(0, 0)
        Me.cbMsrChillerSizeCateg.MaxDropDownItems = 20
        Me.cbMsrChillerSizeCateg.Name = "cbMsrChillerSizeCateg"
        Me.cbMsrChillerSizeCateg.Size = New System.Drawing.Size(95, 21)
        Me.cbMsrChillerSizeCateg.TabIndex = 5
        '
        'tbMsrCapMsg
        '
        Me.tbMsrCapMsg.EngageDataSource = Nothing
        Me.tbMsrCapMsg.Location = New System.Drawing.Point(141, 186)
        Me.tbMsrCapMsg.Name = "tbMsrCapMsg"
        Me.tbMsrCapMsg.Size = New System.Drawing.Size(95, 23)
        Me.tbMsrCapMsg.TabIndex = 16
        Me.tbMsrCapMsg.Text = "=> xxx ft2/ton"
        Me.tbMsrCapMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMsrChillerEffUnits
        '
        Me.tbMsrChillerEffUnits.BackColor = System.Drawing.SystemColors.Control
        Me.tbMsrChillerEffUnits.EngageDataSource = Nothing
        Me.tbMsrChillerEffUnits.Location = New System.Drawing.Point(63, 215)
        Me.tbMsrChillerEffUnits.Name = "tbMsrChillerEffUnits"
        Me.tbMsrChillerEffUnits.ReadOnly = True
        Me.tbMsrChillerEffUnits.Size = New System.Drawing.Size(72, 20)
        Me.tbMsrChillerEffUnits.TabIndex = 15
        '
        'tbMsrSpecifyChlrCap
        '
        Me.tbMsrSpecifyChlrCap.BackColor = System.Drawing.SystemColors.Control
        Me.tbMsrSpecifyChlrCap.EngageDataSource = Nothing
        Me.tbMsrSpecifyChlrCap.Location = New System.Drawing.Point(44, 160)
        Me.tbMsrSpecifyChlrCap.Name = "tbMsrSpecifyChlrCap"
        Me.tbMsrSpecifyChlrCap.ReadOnly = True
        Me.tbMsrSpecifyChlrCap.Size = New System.Drawing.Size(90, 20)
        Me.tbMsrSpecifyChlrCap.TabIndex = 15
        '
        'cbMsrChillerCompType
        '
        Me.cbMsrChillerCompType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMsrChillerCompType.EngageDataSource = Nothing
        Me.cbMsrChillerCompType.FormattingEnabled = True
        Me.cbMsrChillerCompType.Location = New System.Drawing.Point(7, 133)
        Me.cbMsrChillerCompType.MaxDropDownItems = 20
        Me.cbMsrChillerCompType.Name = "cbMsrChillerCompType"
        Me.cbMsrChillerCompType.Size = New System.Drawing.Size(228, 21)
        Me.cbMsrChillerCompType.TabIndex = 2
        '
        'cbMsrChillerType
        '
        Me.cbMsrChillerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMsrChillerType.EngageDataSource = Nothing
        Me.cbMsrChillerType.FormattingEnabled = True
        Me.cbMsrChillerType.Location = New System.Drawing.Point(7, 79)
        Me.cbMsrChillerType.MaxDropDownItems = 20
        Me.cbMsrChillerType.Name = "cbMsrChillerType"
        Me.cbMsrChillerType.Size = New System.Drawing.Size(228, 21)
        Me.cbMsrChillerType.TabIndex = 0
        '
        'tbMsrChillerEff
        '
        Me.tbMsrChillerEff.EngageDataSource = Nothing
        Me.tbMsrChillerEff.Location = New System.Drawing.Point(7, 215)
        Me.tbMsrChillerEff.Name = "tbMsrChillerEff"
        Me.tbMsrChillerEff.Size = New System.Drawing.Size(49, 20)
        Me.tbMsrChillerEff.TabIndex = 7
        Me.tbMsrChillerEff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbMsrCondenserType
        '
        Me.cbMsrCondenserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMsrCondenserType.EngageDataSource = Nothing
        Me.cbMsrCondenserType.FormattingEnabled = True
        Me.cbMsrCondenserType.Location = New System.Drawing.Point(7, 106)
        Me.cbMsrCondenserType.MaxDropDownItems = 20
        Me.cbMsrCondenserType.Name = "cbMsrCondenserType"
        Me.cbMsrCondenserType.Size = New System.Drawing.Size(228, 21)
        Me.cbMsrCondenserType.TabIndex = 1
        '
        'tbMsrChillerCount
        '
        Me.tbMsrChillerCount.EngageDataSource = Nothing
        Me.tbMsrChillerCount.Location = New System.Drawing.Point(7, 160)
        Me.tbMsrChillerCount.Name = "tbMsrChillerCount"
        Me.tbMsrChillerCount.Size = New System.Drawing.Size(31, 20)
        Me.tbMsrChillerCount.TabIndex = 3
        Me.tbMsrChillerCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbAreaServed
        '
        Me.tbAreaServed.EngageDataSource = Nothing
        Me.tbAreaServed.Location = New System.Drawing.Point(139, 21)
        Me.tbAreaServed.Name = "tbAreaServed"
        Me.tbAreaServed.Size = New System.Drawing.Size(100, 20)
        Me.tbAreaServed.TabIndex = 1
        '
        'gbBaseline
        '
        Me.gbBaseline.Controls.Add(Me.panelBaseSpecifySize)
        Me.gbBaseline.Controls.Add(Me.panelBaseAutoSize)
        Me.gbBaseline.Controls.Add(Me.tbBaseChlr_CapacityMsg)
        Me.gbBaseline.Controls.Add(Me.cbBaseChillerCompType)
        Me.gbBaseline.Controls.Add(Me.cbBaseChillerType)
        Me.gbBaseline.Controls.Add(Me.tbBaseChlr_ManufacYr)
        Me.gbBaseline.Controls.Add(Me.tbBaseChlr_OverhaulYr)
        Me.gbBaseline.Controls.Add(Me.xbBaseChlr_Overhauled)
        Me.gbBaseline.Controls.Add(Me.cbBaseCondenserType)
        Me.gbBaseline.Controls.Add(Me.cbBaseSpecifyChlrCap)
        Me.gbBaseline.Controls.Add(Me.tbBaseChillerEff)
        Me.gbBaseline.Controls.Add(Me.cbBaseChillerEffUnits)
        Me.gbBaseline.Controls.Add(Me.tbBaseChillerCount)
        Me.gbBaseline.EngageDataSource = Nothing
        Me.gbBaseline.Location = New System.Drawing.Point(131, 69)
        Me.gbBaseline.Name = "gbBaseline"
        Me.gbBaseline.Size = New System.Drawing.Size(242, 246)
        Me.gbBaseline.TabIndex = 6
        Me.gbBaseline.TabStop = False
        Me.gbBaseline.Text = "Baseline"
        '
        'panelBaseSpecifySize
        '
        Me.panelBaseSpecifySize.Controls.Add(Me.tbBaseChillerSize)
        Me.panelBaseSpecifySize.Controls.Add(Me.lblBaseChillerSizeUnit)
        Me.panelBaseSpecifySize.Location = New System.Drawing.Point(44, 187)
        Me.panelBaseSpecifySize.Name = "panelBaseSpecifySize"
        Me.panelBaseSpecifySize.Size = New System.Drawing.Size(95, 21)
        Me.panelBaseSpecifySize.TabIndex = 20
        '
        'tbBaseChillerSize
        '
        Me.tbBaseChillerSize.EngageDataSource = Nothing
        Me.tbBaseChillerSize.Location = New System.Drawing.Point(0, 0)
        Me.tbBaseChillerSize.Name = "tbBaseChillerSize"
        Me.tbBaseChillerSize.Size = New System.Drawing.Size(48, 20)
        Me.tbBaseChillerSize.TabIndex = 9
        Me.tbBaseChillerSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBaseChillerSizeUnit
        '
        Me.lblBaseChillerSizeUnit.EngageDataSource = Nothing
        Me.lblBaseChillerSizeUnit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBaseChillerSizeUnit.Location = New System.Drawing.Point(54, 0)
        Me.lblBaseChillerSizeUnit.Name = "lblBaseChillerSizeUnit"
        Me.lblBaseChillerSizeUnit.Size = New System.Drawing.Size(41, 21)
        Me.lblBaseChillerSizeUnit.TabIndex = 12
        Me.lblBaseChillerSizeUnit.Text = "ton"
        Me.lblBaseChillerSizeUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelBaseAutoSize
        '
        Me.panelBaseAutoSize.Controls.Add(Me.cbBaseChillerSizeCateg)
        Me.panelBaseAutoSize.Location = New System.Drawing.Point(140, 161)
        Me.panelBaseAutoSize.Name = "panelBaseAutoSize"
        Me.panelBaseAutoSize.Size = New System.Drawing.Size(95, 21)
        Me.panelBaseAutoSize.TabIndex = 19
        '
        'cbBaseChillerSizeCateg
        '
        Me.cbBaseChillerSizeCateg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaseChillerSizeCateg.EngageDataSource = Nothing
        Me.cbBaseChillerSizeCateg.FormattingEnabled = True
        Me.cbBaseChillerSizeCateg.Location = New System.Drawing.Point(0, 0)
        Me.cbBaseChillerSizeCateg.MaxDropDownItems = 20
        Me.cbBaseChillerSizeCateg.Name = "cbBaseChillerSizeCateg"
        Me.cbBaseChillerSizeCateg.Size = New System.Drawing.Size(95, 21)
        Me.cbBaseChillerSizeCateg.TabIndex = 8
        '
        'tbBaseChlr_CapacityMsg
        '
        Me.tbBaseChlr_CapacityMsg.EngageDataSource = Nothing
        Me.tbBaseChlr_CapacityMsg.Location = New System.Drawing.Point(141, 186)
        Me.tbBaseChlr_CapacityMsg.Name = "tbBaseChlr_CapacityMsg"
        Me.tbBaseChlr_CapacityMsg.Size = New System.Drawing.Size(95, 23)
        Me.tbBaseChlr_CapacityMsg.TabIndex = 15
        Me.tbBaseChlr_CapacityMsg.Text = "=> xxx ft2/ton"
        Me.tbBaseChlr_CapacityMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbBaseChillerCompType
        '
        Me.cbBaseChillerCompType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaseChillerCompType.EngageDataSource = Nothing
        Me.cbBaseChillerCompType.FormattingEnabled = True
        Me.cbBaseChillerCompType.Location = New System.Drawing.Point(7, 133)
        Me.cbBaseChillerCompType.MaxDropDownItems = 20
        Me.cbBaseChillerCompType.Name = "cbBaseChillerCompType"
        Me.cbBaseChillerCompType.Size = New System.Drawing.Size(228, 21)
        Me.cbBaseChillerCompType.TabIndex = 5
        '
        'cbBaseChillerType
        '
        Me.cbBaseChillerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaseChillerType.EngageDataSource = Nothing
        Me.cbBaseChillerType.FormattingEnabled = True
        Me.cbBaseChillerType.Location = New System.Drawing.Point(7, 79)
        Me.cbBaseChillerType.MaxDropDownItems = 20
        Me.cbBaseChillerType.Name = "cbBaseChillerType"
        Me.cbBaseChillerType.Size = New System.Drawing.Size(228, 21)
        Me.cbBaseChillerType.TabIndex = 3
        '
        'tbBaseChlr_ManufacYr
        '
        Me.tbBaseChlr_ManufacYr.EngageDataSource = Nothing
        Me.tbBaseChlr_ManufacYr.Location = New System.Drawing.Point(7, 26)
        Me.tbBaseChlr_ManufacYr.Name = "tbBaseChlr_ManufacYr"
        Me.tbBaseChlr_ManufacYr.Size = New System.Drawing.Size(49, 20)
        Me.tbBaseChlr_ManufacYr.TabIndex = 0
        Me.tbBaseChlr_ManufacYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbBaseChlr_OverhaulYr
        '
        Me.tbBaseChlr_OverhaulYr.EngageDataSource = Nothing
        Me.tbBaseChlr_OverhaulYr.Location = New System.Drawing.Point(7, 53)
        Me.tbBaseChlr_OverhaulYr.Name = "tbBaseChlr_OverhaulYr"
        Me.tbBaseChlr_OverhaulYr.Size = New System.Drawing.Size(49, 20)
        Me.tbBaseChlr_OverhaulYr.TabIndex = 2
        Me.tbBaseChlr_OverhaulYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'xbBaseChlr_Overhauled
        '
        Me.xbBaseChlr_Overhauled.AutoSize = True
        Me.xbBaseChlr_Overhauled.EngageDataSource = Nothing
        Me.xbBaseChlr_Overhauled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xbBaseChlr_Overhauled.Location = New System.Drawing.Point(91, 29)
        Me.xbBaseChlr_Overhauled.Name = "xbBaseChlr_Overhauled"
        Me.xbBaseChlr_Overhauled.Size = New System.Drawing.Size(81, 17)
        Me.xbBaseChlr_Overhauled.TabIndex = 1
        Me.xbBaseChlr_Overhauled.Text = "Overhauled"
        Me.xbBaseChlr_Overhauled.UseVisualStyleBackColor = True
        '
        'cbBaseCondenserType
        '
        Me.cbBaseCondenserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaseCondenserType.EngageDataSource = Nothing
        Me.cbBaseCondenserType.FormattingEnabled = True
        Me.cbBaseCondenserType.Location = New System.Drawing.Point(7, 106)
        Me.cbBaseCondenserType.MaxDropDownItems = 20
        Me.cbBaseCondenserType.Name = "cbBaseCondenserType"
        Me.cbBaseCondenserType.Size = New System.Drawing.Size(228, 21)
        Me.cbBaseCondenserType.TabIndex = 4
        '
        'cbBaseSpecifyChlrCap
        '
        Me.cbBaseSpecifyChlrCap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaseSpecifyChlrCap.EngageDataSource = Nothing
        Me.cbBaseSpecifyChlrCap.FormattingEnabled = True
        Me.cbBaseSpecifyChlrCap.Location = New System.Drawing.Point(44, 160)
        Me.cbBaseSpecifyChlrCap.MaxDropDownItems = 20
        Me.cbBaseSpecifyChlrCap.Name = "cbBaseSpecifyChlrCap"
        Me.cbBaseSpecifyChlrCap.Size = New System.Drawing.Size(90, 21)
        Me.cbBaseSpecifyChlrCap.TabIndex = 7
        '
        'tbBaseChillerEff
        '
        Me.tbBaseChillerEff.EngageDataSource = Nothing
        Me.tbBaseChillerEff.Location = New System.Drawing.Point(7, 216)
        Me.tbBaseChillerEff.Name = "tbBaseChillerEff"
        Me.tbBaseChillerEff.Size = New System.Drawing.Size(49, 20)
        Me.tbBaseChillerEff.TabIndex = 10
        Me.tbBaseChillerEff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbBaseChillerEffUnits
        '
        Me.cbBaseChillerEffUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaseChillerEffUnits.EngageDataSource = Nothing
        Me.cbBaseChillerEffUnits.FormattingEnabled = True
        Me.cbBaseChillerEffUnits.Location = New System.Drawing.Point(63, 215)
        Me.cbBaseChillerEffUnits.MaxDropDownItems = 20
        Me.cbBaseChillerEffUnits.Name = "cbBaseChillerEffUnits"
        Me.cbBaseChillerEffUnits.Size = New System.Drawing.Size(72, 21)
        Me.cbBaseChillerEffUnits.TabIndex = 11
        '
        'tbBaseChillerCount
        '
        Me.tbBaseChillerCount.EngageDataSource = Nothing
        Me.tbBaseChillerCount.Location = New System.Drawing.Point(7, 161)
        Me.tbBaseChillerCount.Name = "tbBaseChillerCount"
        Me.tbBaseChillerCount.Size = New System.Drawing.Size(31, 20)
        Me.tbBaseChillerCount.TabIndex = 6
        Me.tbBaseChillerCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ctrl_HVC_HEChillers
        '
        Me.Controls.Add(Me.gbProgramBaseline)
        Me.Controls.Add(Me.labelft2)
        Me.Controls.Add(Me.gbMeasure)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbAreaServed)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbAreaServed)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.gbBaseline)
        Me.Name = "Ctrl_HVC_HEChillers"
        Me.gbProgramBaseline.ResumeLayout(False)
        Me.gbProgramBaseline.PerformLayout()
        Me.gbMeasure.ResumeLayout(False)
        Me.gbMeasure.PerformLayout()
        Me.panelMsrSpecifySize.ResumeLayout(False)
        Me.panelMsrSpecifySize.PerformLayout()
        Me.panelMsrAutoSize.ResumeLayout(False)
        Me.gbBaseline.ResumeLayout(False)
        Me.gbBaseline.PerformLayout()
        Me.panelBaseSpecifySize.ResumeLayout(False)
        Me.panelBaseSpecifySize.PerformLayout()
        Me.panelBaseAutoSize.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbAreaServed As System.Windows.Forms.Label
    Friend WithEvents tbAreaServed As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents labelft2 As System.Windows.Forms.Label
    Friend WithEvents gbBaseline As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents xbBaseChlr_Overhauled As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents tbBaseChlr_ManufacYr As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbBaseChlr_OverhaulYr As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cbBaseChillerType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbMsrChillerType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbBaseCondenserType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbMsrCondenserType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbBaseSpecifyChlrCap As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbBaseChillerSizeCateg As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbBaseChillerEffUnits As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbBaseChillerCount As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbBaseChillerEff As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbMsrChillerEff As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbSPCChillerEff As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cbMsrChillerSizeCateg As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbMsrChillerCount As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbBaseChillerSize As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbMsrChillerSize As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbBaseChillerCompType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbMsrChillerCompType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents gbMeasure As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents gbProgramBaseline As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents tbSPCChillerEffUnits As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblBaseChillerSizeUnit As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblMsrChillerSizeUnit As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRetRep As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbMsrSpecifyChlrCap As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbMsrChillerEffUnits As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbBaseChlr_CapacityMsg As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbMsrCapMsg As EngageAPI.DataControls.EngageLabel
    Friend WithEvents panelMsrAutoSize As System.Windows.Forms.Panel
    Friend WithEvents panelMsrSpecifySize As System.Windows.Forms.Panel
    Friend WithEvents panelBaseSpecifySize As System.Windows.Forms.Panel
    Friend WithEvents panelBaseAutoSize As System.Windows.Forms.Panel

End Class
