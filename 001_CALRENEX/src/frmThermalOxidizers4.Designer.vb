Partial Class frmThermalOxidizers4
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThermalOxidizers4))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblIncentiveDesc = New System.Windows.Forms.Label
        Me.lblConstSp = New System.Windows.Forms.Label
        Me.lblIncentiveDesc2 = New System.Windows.Forms.Label
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me._lblIncentiveTitle_3 = New System.Windows.Forms.Label
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label
        Me.lblPropDemEner = New System.Windows.Forms.Label
        Me.lblSavingsResults = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblDemEnerSvgs = New System.Windows.Forms.Label
        Me.lblIncentiveTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPropTherms = New System.Windows.Forms.Label
        Me.lblBaseTherms = New System.Windows.Forms.Label
        Me.lblSaveTherms = New System.Windows.Forms.Label
        Me.lblIncentiveTherms = New System.Windows.Forms.Label
        Me.grpElectrical = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblIncentiveKWh = New System.Windows.Forms.Label
        Me.lblkW = New System.Windows.Forms.Label
        Me.lblkWhperyr = New System.Windows.Forms.Label
        Me.lblSaveKWh = New System.Windows.Forms.Label
        Me.lblSaveKW = New System.Windows.Forms.Label
        Me.lblPropKWh = New System.Windows.Forms.Label
        Me.lblBaseKWh = New System.Windows.Forms.Label
        Me.lblPropKW = New System.Windows.Forms.Label
        Me.lblBaseKW = New System.Windows.Forms.Label
        Me.grpFanIncrease = New System.Windows.Forms.Panel
        Me.lblNetSaveTherms = New System.Windows.Forms.Label
        Me.lblFanTherms = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.lblPaybackCalc = New System.Windows.Forms.Label
        Me.lblPaybackCalcDesc = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpElectrical.SuspendLayout()
        Me.grpFanIncrease.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblIncentiveDesc
        '
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(8, 312)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(249, 17)
        Me.lblIncentiveDesc.TabIndex = 31
        Me.lblIncentiveDesc.Text = "Incentive  (@ $XXXX kWh/yr)"
        Me.lblIncentiveDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblIncentiveDesc, "kWh/yr saved X $.0185/kWh")
        '
        'lblConstSp
        '
        Me.lblConstSp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblConstSp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConstSp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConstSp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConstSp.Location = New System.Drawing.Point(8, 152)
        Me.lblConstSp.Name = "lblConstSp"
        Me.lblConstSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConstSp.Size = New System.Drawing.Size(249, 17)
        Me.lblConstSp.TabIndex = 24
        Me.lblConstSp.Text = "Existing Equipment"
        Me.lblConstSp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblConstSp, "System Type determines baseline")
        '
        'lblIncentiveDesc2
        '
        Me.lblIncentiveDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc2.Location = New System.Drawing.Point(8, 200)
        Me.lblIncentiveDesc2.Name = "lblIncentiveDesc2"
        Me.lblIncentiveDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc2.Size = New System.Drawing.Size(104, 17)
        Me.lblIncentiveDesc2.TabIndex = 62
        Me.lblIncentiveDesc2.Text = "Incentive  (@ $XXXX kWh/yr)"
        Me.lblIncentiveDesc2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblIncentiveDesc2, "kWh/yr saved X $.0185/kWh")
        '
        'fraHeader
        '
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
        Me.fraHeader.TabIndex = 7
        Me.fraHeader.TabStop = False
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
        Me.lblSheetID.TabIndex = 12
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblFormTitle.TabIndex = 11
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSubmitLevel.TabIndex = 10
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
        Me.lblProjSponsor.TabIndex = 9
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
        Me.lblProjName.TabIndex = 8
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblIncentiveTitle_3
        '
        Me._lblIncentiveTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblIncentiveTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIncentiveTitle_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIncentiveTitle_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveTitle.SetIndex(Me._lblIncentiveTitle_3, CType(3, Short))
        Me._lblIncentiveTitle_3.Location = New System.Drawing.Point(192, 288)
        Me._lblIncentiveTitle_3.Name = "_lblIncentiveTitle_3"
        Me._lblIncentiveTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIncentiveTitle_3.Size = New System.Drawing.Size(248, 17)
        Me._lblIncentiveTitle_3.TabIndex = 30
        Me._lblIncentiveTitle_3.Text = "Incentive"
        Me._lblIncentiveTitle_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMeasEnerSvgs
        '
        Me.lblMeasEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasEnerSvgs.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasEnerSvgs.Location = New System.Drawing.Point(83, 56)
        Me.lblMeasEnerSvgs.Name = "lblMeasEnerSvgs"
        Me.lblMeasEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasEnerSvgs.Size = New System.Drawing.Size(465, 25)
        Me.lblMeasEnerSvgs.TabIndex = 25
        Me.lblMeasEnerSvgs.Text = "Measure Energy Savings, Runtime Hours && Incentive "
        Me.lblMeasEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPropDemEner
        '
        Me.lblPropDemEner.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPropDemEner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropDemEner.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropDemEner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropDemEner.Location = New System.Drawing.Point(8, 168)
        Me.lblPropDemEner.Name = "lblPropDemEner"
        Me.lblPropDemEner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropDemEner.Size = New System.Drawing.Size(249, 17)
        Me.lblPropDemEner.TabIndex = 22
        Me.lblPropDemEner.Text = "Proposed Equipment"
        Me.lblPropDemEner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSavingsResults
        '
        Me.lblSavingsResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSavingsResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSavingsResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSavingsResults.Location = New System.Drawing.Point(144, 200)
        Me.lblSavingsResults.Name = "lblSavingsResults"
        Me.lblSavingsResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSavingsResults.Size = New System.Drawing.Size(113, 17)
        Me.lblSavingsResults.TabIndex = 21
        Me.lblSavingsResults.Text = "Savings"
        Me.lblSavingsResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(272, 192)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(88, 2)
        Me.Line1.TabIndex = 36
        '
        'lblDemEnerSvgs
        '
        Me.lblDemEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDemEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemEnerSvgs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemEnerSvgs.Location = New System.Drawing.Point(192, 96)
        Me.lblDemEnerSvgs.Name = "lblDemEnerSvgs"
        Me.lblDemEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemEnerSvgs.Size = New System.Drawing.Size(248, 17)
        Me.lblDemEnerSvgs.TabIndex = 20
        Me.lblDemEnerSvgs.Text = "Demand && Energy Savings Estimate"
        Me.lblDemEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(272, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(88, 17)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Therms/yr"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPropTherms
        '
        Me.lblPropTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropTherms.Location = New System.Drawing.Point(272, 168)
        Me.lblPropTherms.Name = "lblPropTherms"
        Me.lblPropTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropTherms.Size = New System.Drawing.Size(88, 17)
        Me.lblPropTherms.TabIndex = 38
        Me.lblPropTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseTherms
        '
        Me.lblBaseTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseTherms.Location = New System.Drawing.Point(272, 152)
        Me.lblBaseTherms.Name = "lblBaseTherms"
        Me.lblBaseTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseTherms.Size = New System.Drawing.Size(88, 17)
        Me.lblBaseTherms.TabIndex = 37
        Me.lblBaseTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveTherms
        '
        Me.lblSaveTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveTherms.Location = New System.Drawing.Point(272, 200)
        Me.lblSaveTherms.Name = "lblSaveTherms"
        Me.lblSaveTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveTherms.Size = New System.Drawing.Size(88, 17)
        Me.lblSaveTherms.TabIndex = 40
        Me.lblSaveTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncentiveTherms
        '
        Me.lblIncentiveTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentiveTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveTherms.Location = New System.Drawing.Point(272, 312)
        Me.lblIncentiveTherms.Name = "lblIncentiveTherms"
        Me.lblIncentiveTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveTherms.Size = New System.Drawing.Size(88, 17)
        Me.lblIncentiveTherms.TabIndex = 41
        Me.lblIncentiveTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpElectrical
        '
        Me.grpElectrical.Controls.Add(Me.lblIncentiveDesc2)
        Me.grpElectrical.Controls.Add(Me.Label2)
        Me.grpElectrical.Controls.Add(Me.lblIncentiveKWh)
        Me.grpElectrical.Controls.Add(Me.lblkW)
        Me.grpElectrical.Controls.Add(Me.lblkWhperyr)
        Me.grpElectrical.Controls.Add(Me.lblSaveKWh)
        Me.grpElectrical.Controls.Add(Me.lblSaveKW)
        Me.grpElectrical.Controls.Add(Me.lblPropKWh)
        Me.grpElectrical.Controls.Add(Me.lblBaseKWh)
        Me.grpElectrical.Controls.Add(Me.lblPropKW)
        Me.grpElectrical.Controls.Add(Me.lblBaseKW)
        Me.ScaleLayout1.SetEnabled(Me.grpElectrical, True)
        Me.grpElectrical.Location = New System.Drawing.Point(360, 112)
        Me.grpElectrical.Name = "grpElectrical"
        Me.grpElectrical.Size = New System.Drawing.Size(208, 232)
        Me.grpElectrical.TabIndex = 57
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(0, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 2)
        Me.Label2.TabIndex = 61
        '
        'lblIncentiveKWh
        '
        Me.lblIncentiveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentiveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveKWh.Location = New System.Drawing.Point(112, 200)
        Me.lblIncentiveKWh.Name = "lblIncentiveKWh"
        Me.lblIncentiveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveKWh.Size = New System.Drawing.Size(88, 17)
        Me.lblIncentiveKWh.TabIndex = 60
        Me.lblIncentiveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblkW
        '
        Me.lblkW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkW.Location = New System.Drawing.Point(12, 16)
        Me.lblkW.Name = "lblkW"
        Me.lblkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkW.Size = New System.Drawing.Size(84, 17)
        Me.lblkW.TabIndex = 59
        Me.lblkW.Text = "kW"
        Me.lblkW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblkWhperyr
        '
        Me.lblkWhperyr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkWhperyr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWhperyr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWhperyr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWhperyr.Location = New System.Drawing.Point(112, 16)
        Me.lblkWhperyr.Name = "lblkWhperyr"
        Me.lblkWhperyr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWhperyr.Size = New System.Drawing.Size(88, 17)
        Me.lblkWhperyr.TabIndex = 58
        Me.lblkWhperyr.Text = "kWh/yr"
        Me.lblkWhperyr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSaveKWh
        '
        Me.lblSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWh.Location = New System.Drawing.Point(112, 88)
        Me.lblSaveKWh.Name = "lblSaveKWh"
        Me.lblSaveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWh.Size = New System.Drawing.Size(88, 17)
        Me.lblSaveKWh.TabIndex = 57
        Me.lblSaveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveKW
        '
        Me.lblSaveKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKW.Location = New System.Drawing.Point(12, 88)
        Me.lblSaveKW.Name = "lblSaveKW"
        Me.lblSaveKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKW.Size = New System.Drawing.Size(84, 17)
        Me.lblSaveKW.TabIndex = 56
        Me.lblSaveKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKWh
        '
        Me.lblPropKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWh.Location = New System.Drawing.Point(112, 56)
        Me.lblPropKWh.Name = "lblPropKWh"
        Me.lblPropKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWh.Size = New System.Drawing.Size(88, 17)
        Me.lblPropKWh.TabIndex = 55
        Me.lblPropKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKWh
        '
        Me.lblBaseKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWh.Location = New System.Drawing.Point(112, 40)
        Me.lblBaseKWh.Name = "lblBaseKWh"
        Me.lblBaseKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWh.Size = New System.Drawing.Size(88, 17)
        Me.lblBaseKWh.TabIndex = 54
        Me.lblBaseKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKW
        '
        Me.lblPropKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKW.Location = New System.Drawing.Point(12, 56)
        Me.lblPropKW.Name = "lblPropKW"
        Me.lblPropKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKW.Size = New System.Drawing.Size(84, 17)
        Me.lblPropKW.TabIndex = 53
        Me.lblPropKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKW
        '
        Me.lblBaseKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKW.Location = New System.Drawing.Point(12, 40)
        Me.lblBaseKW.Name = "lblBaseKW"
        Me.lblBaseKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKW.Size = New System.Drawing.Size(84, 17)
        Me.lblBaseKW.TabIndex = 52
        Me.lblBaseKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpFanIncrease
        '
        Me.grpFanIncrease.Controls.Add(Me.lblNetSaveTherms)
        Me.grpFanIncrease.Controls.Add(Me.lblFanTherms)
        Me.grpFanIncrease.Controls.Add(Me.Label4)
        Me.grpFanIncrease.Controls.Add(Me.Label5)
        Me.grpFanIncrease.Controls.Add(Me.Label6)
        Me.ScaleLayout1.SetEnabled(Me.grpFanIncrease, True)
        Me.grpFanIncrease.Location = New System.Drawing.Point(0, 216)
        Me.grpFanIncrease.Name = "grpFanIncrease"
        Me.grpFanIncrease.Size = New System.Drawing.Size(376, 72)
        Me.grpFanIncrease.TabIndex = 58
        '
        'lblNetSaveTherms
        '
        Me.lblNetSaveTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNetSaveTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNetSaveTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNetSaveTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetSaveTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNetSaveTherms.Location = New System.Drawing.Point(272, 48)
        Me.lblNetSaveTherms.Name = "lblNetSaveTherms"
        Me.lblNetSaveTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNetSaveTherms.Size = New System.Drawing.Size(81, 17)
        Me.lblNetSaveTherms.TabIndex = 61
        Me.lblNetSaveTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFanTherms
        '
        Me.lblFanTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblFanTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFanTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFanTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFanTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFanTherms.Location = New System.Drawing.Point(272, 8)
        Me.lblFanTherms.Name = "lblFanTherms"
        Me.lblFanTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFanTherms.Size = New System.Drawing.Size(81, 17)
        Me.lblFanTherms.TabIndex = 60
        Me.lblFanTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(249, 32)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Increased Fan Electrical Consumption (equivalent therms)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(144, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 17)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Net Savings"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(272, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 2)
        Me.Label6.TabIndex = 59
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.stretchToCover
        Me.ScaleLayout1.IsSPCForm = True
        '
        'lblPaybackCalc
        '
        Me.lblPaybackCalc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPaybackCalc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPaybackCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackCalc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackCalc.Location = New System.Drawing.Point(272, 336)
        Me.lblPaybackCalc.Name = "lblPaybackCalc"
        Me.lblPaybackCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackCalc.Size = New System.Drawing.Size(88, 17)
        Me.lblPaybackCalc.TabIndex = 132
        Me.lblPaybackCalc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaybackCalcDesc
        '
        Me.lblPaybackCalcDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPaybackCalcDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackCalcDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackCalcDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackCalcDesc.Location = New System.Drawing.Point(8, 336)
        Me.lblPaybackCalcDesc.Name = "lblPaybackCalcDesc"
        Me.lblPaybackCalcDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackCalcDesc.Size = New System.Drawing.Size(248, 17)
        Me.lblPaybackCalcDesc.TabIndex = 131
        Me.lblPaybackCalcDesc.Text = "Simple Payback, estimated (@ $XXX /kWh)"
        Me.lblPaybackCalcDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 375)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 133
        '
        'frmThermalOxidizers4
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 429)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblPaybackCalc)
        Me.Controls.Add(Me.lblPaybackCalcDesc)
        Me.Controls.Add(Me.lblIncentiveTherms)
        Me.Controls.Add(Me.lblSaveTherms)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPropTherms)
        Me.Controls.Add(Me.lblBaseTherms)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblIncentiveDesc)
        Me.Controls.Add(Me._lblIncentiveTitle_3)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Controls.Add(Me.lblConstSp)
        Me.Controls.Add(Me.lblPropDemEner)
        Me.Controls.Add(Me.lblSavingsResults)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblDemEnerSvgs)
        Me.Controls.Add(Me.grpElectrical)
        Me.Controls.Add(Me.grpFanIncrease)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 456)
        Me.Name = "frmThermalOxidizers4"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CMMotor_2"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpElectrical.ResumeLayout(False)
        Me.grpFanIncrease.ResumeLayout(False)
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
	Public WithEvents _lblIncentiveTitle_3 As System.Windows.Forms.Label
	Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
	Public WithEvents lblConstSp As System.Windows.Forms.Label
	Public WithEvents lblPropDemEner As System.Windows.Forms.Label
	Public WithEvents lblSavingsResults As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents lblDemEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblIncentiveTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblPropTherms As System.Windows.Forms.Label
	Public WithEvents lblBaseTherms As System.Windows.Forms.Label
	Public WithEvents lblSaveTherms As System.Windows.Forms.Label
	Public WithEvents lblIncentiveTherms As System.Windows.Forms.Label
	Friend WithEvents grpElectrical As System.Windows.Forms.Panel
	Public WithEvents lblIncentiveKWh As System.Windows.Forms.Label
	Public WithEvents lblkW As System.Windows.Forms.Label
	Public WithEvents lblkWhperyr As System.Windows.Forms.Label
	Public WithEvents lblSaveKWh As System.Windows.Forms.Label
	Public WithEvents lblSaveKW As System.Windows.Forms.Label
	Public WithEvents lblPropKWh As System.Windows.Forms.Label
    Public WithEvents lblBaseKWh As System.Windows.Forms.Label
	Public WithEvents lblPropKW As System.Windows.Forms.Label
	Public WithEvents lblBaseKW As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpFanIncrease As System.Windows.Forms.Panel
    Public WithEvents lblNetSaveTherms As System.Windows.Forms.Label
	Public WithEvents lblFanTherms As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblIncentiveDesc2 As System.Windows.Forms.Label
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Public WithEvents lblPaybackCalc As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Public WithEvents lblPaybackCalcDesc As System.Windows.Forms.Label
End Class
