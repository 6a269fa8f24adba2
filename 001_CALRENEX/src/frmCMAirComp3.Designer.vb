Partial Class frmCMAirComp3
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblConstSp = New System.Windows.Forms.Label
        Me.lblIncentiveDesc = New System.Windows.Forms.Label
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.fraBaseline = New System.Windows.Forms.GroupBox
        Me.lblBase8 = New System.Windows.Forms.Label
        Me.lblOperPress = New System.Windows.Forms.Label
        Me.lblCMethod = New System.Windows.Forms.Label
        Me.lblEPACTEffcy = New System.Windows.Forms.Label
        Me.lblUnits = New System.Windows.Forms.Label
        Me.lblBase1 = New System.Windows.Forms.Label
        Me.lblBase2 = New System.Windows.Forms.Label
        Me.lblBase3 = New System.Windows.Forms.Label
        Me.lblBase4 = New System.Windows.Forms.Label
        Me.lblBase5 = New System.Windows.Forms.Label
        Me.lblBase6 = New System.Windows.Forms.Label
        Me.lblBase7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lblProp7 = New System.Windows.Forms.Label
        Me.lblProp6 = New System.Windows.Forms.Label
        Me.lblProp5 = New System.Windows.Forms.Label
        Me.lblProp4 = New System.Windows.Forms.Label
        Me.lblProp3 = New System.Windows.Forms.Label
        Me.lblProp2 = New System.Windows.Forms.Label
        Me.lblProp1 = New System.Windows.Forms.Label
        Me.lblUnits2 = New System.Windows.Forms.Label
        Me.lblMotorEffcy = New System.Windows.Forms.Label
        Me.lblCMethod2 = New System.Windows.Forms.Label
        Me.lblOperPress2 = New System.Windows.Forms.Label
        Me.lblProp8 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me._lblEstimatedSavings_2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblAnnEnergy = New System.Windows.Forms.Label
        Me.lblTotIncentive = New System.Windows.Forms.Label
        Me.labkW = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me._lblBaselineEnergy_0 = New System.Windows.Forms.Label
        Me._lblProposedEnery_1 = New System.Windows.Forms.Label
        Me.lblAvgkW = New System.Windows.Forms.Label
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label
        Me.lblkW = New System.Windows.Forms.Label
        Me.lblPropDemEner = New System.Windows.Forms.Label
        Me.lblSavingsResults = New System.Windows.Forms.Label
        Me.lblSupFanRunTimehrs = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblSysRunTime = New System.Windows.Forms.Label
        Me.lblDemEnerSvgs = New System.Windows.Forms.Label
        Me._lblIncentiveTitle_3 = New System.Windows.Forms.Label
        Me.lblHoursperYr = New System.Windows.Forms.Label
        Me.lblkWhperyr = New System.Windows.Forms.Label
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.lblSaveKWh = New System.Windows.Forms.Label
        Me.lblSaveKW = New System.Windows.Forms.Label
        Me.lblPropKWh = New System.Windows.Forms.Label
        Me.lblBaseKWh = New System.Windows.Forms.Label
        Me.lblPropKW = New System.Windows.Forms.Label
        Me.lblBaseKW = New System.Windows.Forms.Label
        Me.lblBaselineEnergy = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.lblEstimatedSavings = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.lblIncentiveTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.lblProposedEnery = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(components)
        Me.lblPaybackCalc = New System.Windows.Forms.Label
        Me.lblPaybackCalcDesc = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.fraBaseline.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.lblBaselineEnergy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEstimatedSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProposedEnery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblConstSp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblConstSp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConstSp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConstSp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConstSp.Location = New System.Drawing.Point(8, 152)
        Me.lblConstSp.Name = "lblConstSp"
        Me.lblConstSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConstSp.Size = New System.Drawing.Size(249, 17)
        Me.lblConstSp.TabIndex = 90
        Me.lblConstSp.Text = "Baseline Air Compressor"
        Me.lblConstSp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblConstSp, "System Type determines baseline")
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(8, 336)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(288, 17)
        Me.lblIncentiveDesc.TabIndex = 86
        Me.lblIncentiveDesc.Text = "Incentive  (@ $XXXX kWh/yr)"
        Me.lblIncentiveDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblIncentiveDesc, "kWh/yr saved X $.0185/kWh")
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
        Me.fraHeader.TabIndex = 10
        Me.fraHeader.TabStop = False
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 15
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 14
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSubmitLevel.AutoSize = True
        Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSubmitLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmitLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 8)
        Me.lblSubmitLevel.Name = "lblSubmitLevel"
        Me.lblSubmitLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
        Me.lblSubmitLevel.TabIndex = 13
        Me.lblSubmitLevel.Text = "**"
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 12
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(615, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 11
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.fraBaseline)
        Me.Frame2.Controls.Add(Me.Frame1)
        Me.Frame2.Controls.Add(Me._lblEstimatedSavings_2)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.lblAnnEnergy)
        Me.Frame2.Controls.Add(Me.lblTotIncentive)
        Me.Frame2.Controls.Add(Me.labkW)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me._lblBaselineEnergy_0)
        Me.Frame2.Controls.Add(Me._lblProposedEnery_1)
        Me.Frame2.Controls.Add(Me.lblAvgkW)
        Me.ScaleLayout1.SetEnabled(Me.Frame2, True)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 376)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(617, 313)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Frame2"
        Me.Frame2.Visible = False
        Me.fraBaseline.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fraBaseline.Controls.Add(Me.lblBase8)
        Me.fraBaseline.Controls.Add(Me.lblOperPress)
        Me.fraBaseline.Controls.Add(Me.lblCMethod)
        Me.fraBaseline.Controls.Add(Me.lblEPACTEffcy)
        Me.fraBaseline.Controls.Add(Me.lblUnits)
        Me.fraBaseline.Controls.Add(Me.lblBase1)
        Me.fraBaseline.Controls.Add(Me.lblBase2)
        Me.fraBaseline.Controls.Add(Me.lblBase3)
        Me.fraBaseline.Controls.Add(Me.lblBase4)
        Me.fraBaseline.Controls.Add(Me.lblBase5)
        Me.fraBaseline.Controls.Add(Me.lblBase6)
        Me.fraBaseline.Controls.Add(Me.lblBase7)
        Me.fraBaseline.Controls.Add(Me.Label2)
        Me.fraBaseline.Controls.Add(Me.Label17)
        Me.fraBaseline.Controls.Add(Me.Label18)
        Me.fraBaseline.Controls.Add(Me.Label19)
        Me.fraBaseline.Controls.Add(Me.Label20)
        Me.fraBaseline.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBaseline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBaseline.Location = New System.Drawing.Point(186, 33)
        Me.fraBaseline.Name = "fraBaseline"
        Me.fraBaseline.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraBaseline.Size = New System.Drawing.Size(215, 140)
        Me.fraBaseline.TabIndex = 35
        Me.fraBaseline.TabStop = False
        Me.lblBase8.AutoSize = True
        Me.lblBase8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase8.Location = New System.Drawing.Point(136, 15)
        Me.lblBase8.Name = "lblBase8"
        Me.lblBase8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase8.Size = New System.Drawing.Size(13, 14)
        Me.lblBase8.TabIndex = 52
        Me.lblBase8.Text = "0"
        Me.lblBase8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblOperPress.AutoSize = True
        Me.lblOperPress.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblOperPress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOperPress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperPress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOperPress.Location = New System.Drawing.Point(136, 32)
        Me.lblOperPress.Name = "lblOperPress"
        Me.lblOperPress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOperPress.Size = New System.Drawing.Size(13, 14)
        Me.lblOperPress.TabIndex = 51
        Me.lblOperPress.Text = "0"
        Me.lblOperPress.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCMethod.AutoSize = True
        Me.lblCMethod.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCMethod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCMethod.Location = New System.Drawing.Point(69, 48)
        Me.lblCMethod.Name = "lblCMethod"
        Me.lblCMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCMethod.Size = New System.Drawing.Size(79, 14)
        Me.lblCMethod.TabIndex = 50
        Me.lblCMethod.Text = "Control Method"
        Me.lblCMethod.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblEPACTEffcy.AutoSize = True
        Me.lblEPACTEffcy.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEPACTEffcy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEPACTEffcy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEPACTEffcy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEPACTEffcy.Location = New System.Drawing.Point(132, 82)
        Me.lblEPACTEffcy.Name = "lblEPACTEffcy"
        Me.lblEPACTEffcy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEPACTEffcy.Size = New System.Drawing.Size(17, 14)
        Me.lblEPACTEffcy.TabIndex = 49
        Me.lblEPACTEffcy.Text = "%"
        Me.lblEPACTEffcy.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblUnits.AutoSize = True
        Me.lblUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits.Location = New System.Drawing.Point(136, 116)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits.Size = New System.Drawing.Size(13, 14)
        Me.lblUnits.TabIndex = 48
        Me.lblUnits.Text = "0"
        Me.lblUnits.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBase1.AutoSize = True
        Me.lblBase1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase1.Location = New System.Drawing.Point(46, 15)
        Me.lblBase1.Name = "lblBase1"
        Me.lblBase1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase1.Size = New System.Drawing.Size(13, 14)
        Me.lblBase1.TabIndex = 47
        Me.lblBase1.Text = "0"
        Me.lblBase1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBase2.AutoSize = True
        Me.lblBase2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase2.Location = New System.Drawing.Point(46, 32)
        Me.lblBase2.Name = "lblBase2"
        Me.lblBase2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase2.Size = New System.Drawing.Size(13, 14)
        Me.lblBase2.TabIndex = 46
        Me.lblBase2.Text = "0"
        Me.lblBase2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBase3.AutoSize = True
        Me.lblBase3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase3.Location = New System.Drawing.Point(46, 48)
        Me.lblBase3.Name = "lblBase3"
        Me.lblBase3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase3.Size = New System.Drawing.Size(13, 14)
        Me.lblBase3.TabIndex = 45
        Me.lblBase3.Text = "0"
        Me.lblBase3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBase4.AutoSize = True
        Me.lblBase4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase4.Location = New System.Drawing.Point(46, 65)
        Me.lblBase4.Name = "lblBase4"
        Me.lblBase4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase4.Size = New System.Drawing.Size(13, 14)
        Me.lblBase4.TabIndex = 44
        Me.lblBase4.Text = "0"
        Me.lblBase4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBase5.AutoSize = True
        Me.lblBase5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase5.Location = New System.Drawing.Point(46, 82)
        Me.lblBase5.Name = "lblBase5"
        Me.lblBase5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase5.Size = New System.Drawing.Size(13, 14)
        Me.lblBase5.TabIndex = 43
        Me.lblBase5.Text = "0"
        Me.lblBase5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBase6.AutoSize = True
        Me.lblBase6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase6.Location = New System.Drawing.Point(46, 99)
        Me.lblBase6.Name = "lblBase6"
        Me.lblBase6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase6.Size = New System.Drawing.Size(13, 14)
        Me.lblBase6.TabIndex = 42
        Me.lblBase6.Text = "0"
        Me.lblBase6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBase7.AutoSize = True
        Me.lblBase7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBase7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBase7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBase7.Location = New System.Drawing.Point(46, 116)
        Me.lblBase7.Name = "lblBase7"
        Me.lblBase7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBase7.Size = New System.Drawing.Size(13, 14)
        Me.lblBase7.TabIndex = 41
        Me.lblBase7.Text = "0"
        Me.lblBase7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(147, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(27, 14)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "psig"
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(147, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(65, 14)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "psig (Oper.)"
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(147, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(55, 14)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "C. Method"
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(147, 82)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(69, 14)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "EPACT Effcy"
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(147, 116)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(31, 14)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Units"
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame1.Controls.Add(Me.lblProp7)
        Me.Frame1.Controls.Add(Me.lblProp6)
        Me.Frame1.Controls.Add(Me.lblProp5)
        Me.Frame1.Controls.Add(Me.lblProp4)
        Me.Frame1.Controls.Add(Me.lblProp3)
        Me.Frame1.Controls.Add(Me.lblProp2)
        Me.Frame1.Controls.Add(Me.lblProp1)
        Me.Frame1.Controls.Add(Me.lblUnits2)
        Me.Frame1.Controls.Add(Me.lblMotorEffcy)
        Me.Frame1.Controls.Add(Me.lblCMethod2)
        Me.Frame1.Controls.Add(Me.lblOperPress2)
        Me.Frame1.Controls.Add(Me.lblProp8)
        Me.Frame1.Controls.Add(Me.Label21)
        Me.Frame1.Controls.Add(Me.Label22)
        Me.Frame1.Controls.Add(Me.Label23)
        Me.Frame1.Controls.Add(Me.Label24)
        Me.Frame1.Controls.Add(Me.Label25)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(400, 33)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(212, 140)
        Me.Frame1.TabIndex = 17
        Me.Frame1.TabStop = False
        Me.lblProp7.AutoSize = True
        Me.lblProp7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp7.Location = New System.Drawing.Point(48, 116)
        Me.lblProp7.Name = "lblProp7"
        Me.lblProp7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp7.Size = New System.Drawing.Size(13, 14)
        Me.lblProp7.TabIndex = 34
        Me.lblProp7.Text = "0"
        Me.lblProp7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProp6.AutoSize = True
        Me.lblProp6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp6.Location = New System.Drawing.Point(48, 99)
        Me.lblProp6.Name = "lblProp6"
        Me.lblProp6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp6.Size = New System.Drawing.Size(13, 14)
        Me.lblProp6.TabIndex = 33
        Me.lblProp6.Text = "0"
        Me.lblProp6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProp5.AutoSize = True
        Me.lblProp5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp5.Location = New System.Drawing.Point(48, 82)
        Me.lblProp5.Name = "lblProp5"
        Me.lblProp5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp5.Size = New System.Drawing.Size(13, 14)
        Me.lblProp5.TabIndex = 32
        Me.lblProp5.Text = "0"
        Me.lblProp5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProp4.AutoSize = True
        Me.lblProp4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp4.Location = New System.Drawing.Point(48, 65)
        Me.lblProp4.Name = "lblProp4"
        Me.lblProp4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp4.Size = New System.Drawing.Size(13, 14)
        Me.lblProp4.TabIndex = 31
        Me.lblProp4.Text = "0"
        Me.lblProp4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProp3.AutoSize = True
        Me.lblProp3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp3.Location = New System.Drawing.Point(48, 48)
        Me.lblProp3.Name = "lblProp3"
        Me.lblProp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp3.Size = New System.Drawing.Size(13, 14)
        Me.lblProp3.TabIndex = 30
        Me.lblProp3.Text = "0"
        Me.lblProp3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProp2.AutoSize = True
        Me.lblProp2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp2.Location = New System.Drawing.Point(48, 32)
        Me.lblProp2.Name = "lblProp2"
        Me.lblProp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp2.Size = New System.Drawing.Size(13, 14)
        Me.lblProp2.TabIndex = 29
        Me.lblProp2.Text = "0"
        Me.lblProp2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProp1.AutoSize = True
        Me.lblProp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp1.Location = New System.Drawing.Point(48, 15)
        Me.lblProp1.Name = "lblProp1"
        Me.lblProp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp1.Size = New System.Drawing.Size(13, 14)
        Me.lblProp1.TabIndex = 28
        Me.lblProp1.Text = "0"
        Me.lblProp1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblUnits2.AutoSize = True
        Me.lblUnits2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUnits2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits2.Location = New System.Drawing.Point(137, 116)
        Me.lblUnits2.Name = "lblUnits2"
        Me.lblUnits2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits2.Size = New System.Drawing.Size(13, 14)
        Me.lblUnits2.TabIndex = 27
        Me.lblUnits2.Text = "0"
        Me.lblUnits2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMotorEffcy.AutoSize = True
        Me.lblMotorEffcy.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMotorEffcy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMotorEffcy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotorEffcy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMotorEffcy.Location = New System.Drawing.Point(135, 82)
        Me.lblMotorEffcy.Name = "lblMotorEffcy"
        Me.lblMotorEffcy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMotorEffcy.Size = New System.Drawing.Size(17, 14)
        Me.lblMotorEffcy.TabIndex = 26
        Me.lblMotorEffcy.Text = "%"
        Me.lblMotorEffcy.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCMethod2.AutoSize = True
        Me.lblCMethod2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCMethod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCMethod2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCMethod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCMethod2.Location = New System.Drawing.Point(73, 48)
        Me.lblCMethod2.Name = "lblCMethod2"
        Me.lblCMethod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCMethod2.Size = New System.Drawing.Size(79, 14)
        Me.lblCMethod2.TabIndex = 25
        Me.lblCMethod2.Text = "Control Method"
        Me.lblCMethod2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblOperPress2.AutoSize = True
        Me.lblOperPress2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblOperPress2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOperPress2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperPress2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOperPress2.Location = New System.Drawing.Point(138, 32)
        Me.lblOperPress2.Name = "lblOperPress2"
        Me.lblOperPress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOperPress2.Size = New System.Drawing.Size(13, 14)
        Me.lblOperPress2.TabIndex = 24
        Me.lblOperPress2.Text = "0"
        Me.lblOperPress2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProp8.AutoSize = True
        Me.lblProp8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProp8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp8.Location = New System.Drawing.Point(137, 15)
        Me.lblProp8.Name = "lblProp8"
        Me.lblProp8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp8.Size = New System.Drawing.Size(13, 14)
        Me.lblProp8.TabIndex = 23
        Me.lblProp8.Text = "0"
        Me.lblProp8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(149, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(27, 14)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "psig"
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(149, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(62, 14)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "psig(Oper.)"
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(149, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(55, 14)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "C. Method"
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(149, 82)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(63, 14)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Motor Effcy"
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(149, 116)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(31, 14)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "Units"
        Me._lblEstimatedSavings_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblEstimatedSavings_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEstimatedSavings_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEstimatedSavings_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEstimatedSavings.SetIndex(Me._lblEstimatedSavings_2, CType(2, Short))
        Me._lblEstimatedSavings_2.Location = New System.Drawing.Point(2, 187)
        Me._lblEstimatedSavings_2.Name = "_lblEstimatedSavings_2"
        Me._lblEstimatedSavings_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEstimatedSavings_2.Size = New System.Drawing.Size(180, 23)
        Me._lblEstimatedSavings_2.TabIndex = 71
        Me._lblEstimatedSavings_2.Text = "Estimated Savings"
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(188, 191)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(67, 14)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Average kW"
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(188, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(78, 14)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Annual Energy"
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(188, 231)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(76, 14)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "Total Incentive"
        Me.lblAnnEnergy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAnnEnergy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnnEnergy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnnEnergy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnnEnergy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAnnEnergy.Location = New System.Drawing.Point(304, 209)
        Me.lblAnnEnergy.Name = "lblAnnEnergy"
        Me.lblAnnEnergy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnnEnergy.Size = New System.Drawing.Size(74, 16)
        Me.lblAnnEnergy.TabIndex = 67
        Me.lblAnnEnergy.Text = "0"
        Me.lblAnnEnergy.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTotIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTotIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotIncentive.Location = New System.Drawing.Point(304, 231)
        Me.lblTotIncentive.Name = "lblTotIncentive"
        Me.lblTotIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotIncentive.Size = New System.Drawing.Size(74, 16)
        Me.lblTotIncentive.TabIndex = 66
        Me.lblTotIncentive.Text = "0"
        Me.lblTotIncentive.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labkW.AutoSize = True
        Me.labkW.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.labkW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labkW.Location = New System.Drawing.Point(386, 188)
        Me.labkW.Name = "labkW"
        Me.labkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labkW.Size = New System.Drawing.Size(22, 14)
        Me.labkW.TabIndex = 65
        Me.labkW.Text = "kW"
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(386, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(53, 14)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "kWh/year"
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(386, 231)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(93, 14)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "@  $ 0.09   $/kWh"
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(0, 150)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(180, 13)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Total Energy Usage/kWh/year"
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(0, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(180, 13)
        Me.Label15.TabIndex = 61
        Me.Label15.Text = "Annual Energy Usage/unit/kWh/year"
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(0, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(180, 13)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "Motor Average kW"
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(0, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(180, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "3/4 Load, Flow/ACFM"
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(0, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(180, 13)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "3/4 Load, bhp/100 ACFM"
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(0, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(180, 13)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Corrected Full Load bhp/100 ACFM"
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(0, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(180, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Full Load bhp/100 CSFM"
        Me._lblBaselineEnergy_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblBaselineEnergy_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBaselineEnergy_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBaselineEnergy_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaselineEnergy.SetIndex(Me._lblBaselineEnergy_0, CType(0, Short))
        Me._lblBaselineEnergy_0.Location = New System.Drawing.Point(186, 8)
        Me._lblBaselineEnergy_0.Name = "_lblBaselineEnergy_0"
        Me._lblBaselineEnergy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBaselineEnergy_0.Size = New System.Drawing.Size(180, 23)
        Me._lblBaselineEnergy_0.TabIndex = 55
        Me._lblBaselineEnergy_0.Text = "Baseline Energy"
        Me._lblProposedEnery_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblProposedEnery_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblProposedEnery_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblProposedEnery_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProposedEnery.SetIndex(Me._lblProposedEnery_1, CType(1, Short))
        Me._lblProposedEnery_1.Location = New System.Drawing.Point(402, 8)
        Me._lblProposedEnery_1.Name = "_lblProposedEnery_1"
        Me._lblProposedEnery_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblProposedEnery_1.Size = New System.Drawing.Size(180, 23)
        Me._lblProposedEnery_1.TabIndex = 54
        Me._lblProposedEnery_1.Text = "Proposed Energy"
        Me.lblAvgkW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAvgkW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAvgkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAvgkW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvgkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAvgkW.Location = New System.Drawing.Point(304, 188)
        Me.lblAvgkW.Name = "lblAvgkW"
        Me.lblAvgkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAvgkW.Size = New System.Drawing.Size(74, 16)
        Me.lblAvgkW.TabIndex = 53
        Me.lblAvgkW.Text = "0"
        Me.lblAvgkW.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMeasEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasEnerSvgs.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasEnerSvgs.Location = New System.Drawing.Point(88, 56)
        Me.lblMeasEnerSvgs.Name = "lblMeasEnerSvgs"
        Me.lblMeasEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasEnerSvgs.Size = New System.Drawing.Size(465, 25)
        Me.lblMeasEnerSvgs.TabIndex = 91
        Me.lblMeasEnerSvgs.Text = "Measure Energy Savings, Runtime Hours && Incentive "
        Me.lblMeasEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblkW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkW.Location = New System.Drawing.Point(272, 128)
        Me.lblkW.Name = "lblkW"
        Me.lblkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkW.Size = New System.Drawing.Size(81, 17)
        Me.lblkW.TabIndex = 89
        Me.lblkW.Text = "kW"
        Me.lblkW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPropDemEner.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPropDemEner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropDemEner.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropDemEner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropDemEner.Location = New System.Drawing.Point(8, 168)
        Me.lblPropDemEner.Name = "lblPropDemEner"
        Me.lblPropDemEner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropDemEner.Size = New System.Drawing.Size(249, 17)
        Me.lblPropDemEner.TabIndex = 88
        Me.lblPropDemEner.Text = "Proposed Air Compressor"
        Me.lblPropDemEner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSavingsResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSavingsResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSavingsResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSavingsResults.Location = New System.Drawing.Point(144, 200)
        Me.lblSavingsResults.Name = "lblSavingsResults"
        Me.lblSavingsResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSavingsResults.Size = New System.Drawing.Size(113, 17)
        Me.lblSavingsResults.TabIndex = 87
        Me.lblSavingsResults.Text = "Savings"
        Me.lblSavingsResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSupFanRunTimehrs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSupFanRunTimehrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupFanRunTimehrs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupFanRunTimehrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSupFanRunTimehrs.Location = New System.Drawing.Point(8, 280)
        Me.lblSupFanRunTimehrs.Name = "lblSupFanRunTimehrs"
        Me.lblSupFanRunTimehrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSupFanRunTimehrs.Size = New System.Drawing.Size(249, 17)
        Me.lblSupFanRunTimehrs.TabIndex = 85
        Me.lblSupFanRunTimehrs.Text = "Air Compressor Runtime"
        Me.lblSupFanRunTimehrs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(272, 192)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(168, 2)
        Me.Line1.TabIndex = 92
        Me.lblSysRunTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSysRunTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSysRunTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSysRunTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSysRunTime.Location = New System.Drawing.Point(192, 232)
        Me.lblSysRunTime.Name = "lblSysRunTime"
        Me.lblSysRunTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSysRunTime.Size = New System.Drawing.Size(248, 17)
        Me.lblSysRunTime.TabIndex = 84
        Me.lblSysRunTime.Text = "System Runtime Hours"
        Me.lblSysRunTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDemEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDemEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemEnerSvgs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemEnerSvgs.Location = New System.Drawing.Point(192, 96)
        Me.lblDemEnerSvgs.Name = "lblDemEnerSvgs"
        Me.lblDemEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemEnerSvgs.Size = New System.Drawing.Size(248, 17)
        Me.lblDemEnerSvgs.TabIndex = 83
        Me.lblDemEnerSvgs.Text = "Demand && Energy Savings Estimate"
        Me.lblDemEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblIncentiveTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblIncentiveTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIncentiveTitle_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIncentiveTitle_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveTitle.SetIndex(Me._lblIncentiveTitle_3, CType(3, Short))
        Me._lblIncentiveTitle_3.Location = New System.Drawing.Point(192, 312)
        Me._lblIncentiveTitle_3.Name = "_lblIncentiveTitle_3"
        Me._lblIncentiveTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIncentiveTitle_3.Size = New System.Drawing.Size(248, 17)
        Me._lblIncentiveTitle_3.TabIndex = 82
        Me._lblIncentiveTitle_3.Text = "Incentive"
        Me._lblIncentiveTitle_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHoursperYr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHoursperYr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHoursperYr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoursperYr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHoursperYr.Location = New System.Drawing.Point(272, 256)
        Me.lblHoursperYr.Name = "lblHoursperYr"
        Me.lblHoursperYr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHoursperYr.Size = New System.Drawing.Size(81, 17)
        Me.lblHoursperYr.TabIndex = 81
        Me.lblHoursperYr.Text = "Hours/Year"
        Me.lblHoursperYr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblkWhperyr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkWhperyr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWhperyr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWhperyr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWhperyr.Location = New System.Drawing.Point(360, 128)
        Me.lblkWhperyr.Name = "lblkWhperyr"
        Me.lblkWhperyr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWhperyr.Size = New System.Drawing.Size(81, 17)
        Me.lblkWhperyr.TabIndex = 80
        Me.lblkWhperyr.Text = "kWh/yr"
        Me.lblkWhperyr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(304, 336)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentive.TabIndex = 79
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHours.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHours.Location = New System.Drawing.Point(272, 280)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHours.Size = New System.Drawing.Size(81, 17)
        Me.lblHours.TabIndex = 78
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWh.Location = New System.Drawing.Point(360, 200)
        Me.lblSaveKWh.Name = "lblSaveKWh"
        Me.lblSaveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKWh.TabIndex = 77
        Me.lblSaveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSaveKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKW.Location = New System.Drawing.Point(272, 200)
        Me.lblSaveKW.Name = "lblSaveKW"
        Me.lblSaveKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKW.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKW.TabIndex = 76
        Me.lblSaveKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPropKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWh.Location = New System.Drawing.Point(360, 168)
        Me.lblPropKWh.Name = "lblPropKWh"
        Me.lblPropKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKWh.TabIndex = 75
        Me.lblPropKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWh.Location = New System.Drawing.Point(360, 152)
        Me.lblBaseKWh.Name = "lblBaseKWh"
        Me.lblBaseKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKWh.TabIndex = 74
        Me.lblBaseKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPropKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKW.Location = New System.Drawing.Point(272, 168)
        Me.lblPropKW.Name = "lblPropKW"
        Me.lblPropKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKW.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKW.TabIndex = 73
        Me.lblPropKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKW.Location = New System.Drawing.Point(272, 152)
        Me.lblBaseKW.Name = "lblBaseKW"
        Me.lblBaseKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKW.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKW.TabIndex = 72
        Me.lblBaseKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Invisible
        Me.lblPaybackCalc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPaybackCalc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPaybackCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackCalc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackCalc.Location = New System.Drawing.Point(304, 360)
        Me.lblPaybackCalc.Name = "lblPaybackCalc"
        Me.lblPaybackCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackCalc.Size = New System.Drawing.Size(81, 17)
        Me.lblPaybackCalc.TabIndex = 94
        Me.lblPaybackCalc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPaybackCalcDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPaybackCalcDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackCalcDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackCalcDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackCalcDesc.Location = New System.Drawing.Point(8, 360)
        Me.lblPaybackCalcDesc.Name = "lblPaybackCalcDesc"
        Me.lblPaybackCalcDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackCalcDesc.Size = New System.Drawing.Size(288, 17)
        Me.lblPaybackCalcDesc.TabIndex = 93
        Me.lblPaybackCalcDesc.Text = "Simple Payback, estimated (@ $XXX /kWh)"
        Me.lblPaybackCalcDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 380)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(626, 41)
        Me.SpcNavBar1.TabIndex = 95
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(626, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblPaybackCalc)
        Me.Controls.Add(Me.lblPaybackCalcDesc)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Controls.Add(Me.lblConstSp)
        Me.Controls.Add(Me.lblkW)
        Me.Controls.Add(Me.lblPropDemEner)
        Me.Controls.Add(Me.lblSavingsResults)
        Me.Controls.Add(Me.lblIncentiveDesc)
        Me.Controls.Add(Me.lblSupFanRunTimehrs)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblSysRunTime)
        Me.Controls.Add(Me.lblDemEnerSvgs)
        Me.Controls.Add(Me._lblIncentiveTitle_3)
        Me.Controls.Add(Me.lblHoursperYr)
        Me.Controls.Add(Me.lblkWhperyr)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.lblSaveKWh)
        Me.Controls.Add(Me.lblSaveKW)
        Me.Controls.Add(Me.lblPropKWh)
        Me.Controls.Add(Me.lblBaseKWh)
        Me.Controls.Add(Me.lblPropKW)
        Me.Controls.Add(Me.lblBaseKW)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frmCMAirComp3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.fraBaseline.ResumeLayout(False)
        Me.fraBaseline.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.lblBaselineEnergy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEstimatedSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProposedEnery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblBase8 As System.Windows.Forms.Label
    Public WithEvents lblOperPress As System.Windows.Forms.Label
    Public WithEvents lblCMethod As System.Windows.Forms.Label
    Public WithEvents lblEPACTEffcy As System.Windows.Forms.Label
    Public WithEvents lblUnits As System.Windows.Forms.Label
    Public WithEvents lblBase1 As System.Windows.Forms.Label
    Public WithEvents lblBase2 As System.Windows.Forms.Label
    Public WithEvents lblBase3 As System.Windows.Forms.Label
    Public WithEvents lblBase4 As System.Windows.Forms.Label
    Public WithEvents lblBase5 As System.Windows.Forms.Label
    Public WithEvents lblBase6 As System.Windows.Forms.Label
    Public WithEvents lblBase7 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents fraBaseline As System.Windows.Forms.GroupBox
    Public WithEvents lblProp7 As System.Windows.Forms.Label
    Public WithEvents lblProp6 As System.Windows.Forms.Label
    Public WithEvents lblProp5 As System.Windows.Forms.Label
    Public WithEvents lblProp4 As System.Windows.Forms.Label
    Public WithEvents lblProp3 As System.Windows.Forms.Label
    Public WithEvents lblProp2 As System.Windows.Forms.Label
    Public WithEvents lblProp1 As System.Windows.Forms.Label
    Public WithEvents lblUnits2 As System.Windows.Forms.Label
    Public WithEvents lblMotorEffcy As System.Windows.Forms.Label
    Public WithEvents lblCMethod2 As System.Windows.Forms.Label
    Public WithEvents lblOperPress2 As System.Windows.Forms.Label
    Public WithEvents lblProp8 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _lblEstimatedSavings_2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblAnnEnergy As System.Windows.Forms.Label
    Public WithEvents lblTotIncentive As System.Windows.Forms.Label
    Public WithEvents labkW As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _lblBaselineEnergy_0 As System.Windows.Forms.Label
    Public WithEvents _lblProposedEnery_1 As System.Windows.Forms.Label
    Public WithEvents lblAvgkW As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblConstSp As System.Windows.Forms.Label
    Public WithEvents lblkW As System.Windows.Forms.Label
    Public WithEvents lblPropDemEner As System.Windows.Forms.Label
    Public WithEvents lblSavingsResults As System.Windows.Forms.Label
    Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
    Public WithEvents lblSupFanRunTimehrs As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblSysRunTime As System.Windows.Forms.Label
    Public WithEvents lblDemEnerSvgs As System.Windows.Forms.Label
    Public WithEvents _lblIncentiveTitle_3 As System.Windows.Forms.Label
    Public WithEvents lblHoursperYr As System.Windows.Forms.Label
    Public WithEvents lblkWhperyr As System.Windows.Forms.Label
    Public WithEvents lblIncentive As System.Windows.Forms.Label
    Public WithEvents lblHours As System.Windows.Forms.Label
    Public WithEvents lblSaveKWh As System.Windows.Forms.Label
    Public WithEvents lblSaveKW As System.Windows.Forms.Label
    Public WithEvents lblPropKWh As System.Windows.Forms.Label
    Public WithEvents lblBaseKWh As System.Windows.Forms.Label
    Public WithEvents lblPropKW As System.Windows.Forms.Label
    Public WithEvents lblBaseKW As System.Windows.Forms.Label
    Public WithEvents lblBaselineEnergy As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblEstimatedSavings As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblIncentiveTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblProposedEnery As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents lblPaybackCalc As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblPaybackCalcDesc As System.Windows.Forms.Label
#End Region 
End Class
