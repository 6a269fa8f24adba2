Partial Class frmProcessChiller2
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
	Public ToolTip1 As System.Windows.Forms.ToolTip

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lblTotalSavingsDesc = New System.Windows.Forms.Label
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.lblSaveKWh = New System.Windows.Forms.Label
        Me.lblSaveKW = New System.Windows.Forms.Label
        Me.lblPropKWh = New System.Windows.Forms.Label
        Me.lblBaseKWh = New System.Windows.Forms.Label
        Me.lblPropKW = New System.Windows.Forms.Label
        Me.lblBaseKW = New System.Windows.Forms.Label
        Me.lblkWhperyr = New System.Windows.Forms.Label
        Me._lblIncentiveTitle_3 = New System.Windows.Forms.Label
        Me.lblDemEnerSvgs = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblIncentiveDesc = New System.Windows.Forms.Label
        Me.lblProp = New System.Windows.Forms.Label
        Me.lblkW = New System.Windows.Forms.Label
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label
        Me.lblIncentiveTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTotalSaveKWh = New System.Windows.Forms.Label
        Me.lblTotalIncentive = New System.Windows.Forms.Label
        Me.lblTotalIncentiveDesc = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.lblIRR = New System.Windows.Forms.Label
        Me.lblIRRlabel = New System.Windows.Forms.Label
        Me.lblPBP = New System.Windows.Forms.Label
        Me.lblPBPlabel = New System.Windows.Forms.Label
        Me.lblNPV = New System.Windows.Forms.Label
        Me.lblNPVLable = New System.Windows.Forms.Label
        Me.fraHeader.SuspendLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl3
        '
        Me.lbl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl3.Location = New System.Drawing.Point(16, 208)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl3.Size = New System.Drawing.Size(248, 17)
        Me.lbl3.TabIndex = 11
        Me.lbl3.Text = "Annual Savings"
        Me.ToolTip1.SetToolTip(Me.lbl3, "Includes savings for an Economizer")
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1.Location = New System.Drawing.Point(16, 152)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl1.Size = New System.Drawing.Size(248, 17)
        Me.lbl1.TabIndex = 8
        Me.lbl1.Text = "Baseline Demand and Energy"
        Me.ToolTip1.SetToolTip(Me.lbl1, "System Type determines baseline")
        '
        'lblTotalSavingsDesc
        '
        Me.lblTotalSavingsDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalSavingsDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalSavingsDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSavingsDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalSavingsDesc.Location = New System.Drawing.Point(16, 232)
        Me.lblTotalSavingsDesc.Name = "lblTotalSavingsDesc"
        Me.lblTotalSavingsDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalSavingsDesc.Size = New System.Drawing.Size(248, 17)
        Me.lblTotalSavingsDesc.TabIndex = 44
        Me.lblTotalSavingsDesc.Text = "Total Savings"
        Me.ToolTip1.SetToolTip(Me.lblTotalSavingsDesc, "Includes savings for an Economizer")
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSheetID)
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
        Me.lblProjName.TabIndex = 19
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblProjSponsor.TabIndex = 18
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblFormTitle.TabIndex = 16
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSheetID
        '
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(312, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 15
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(280, 295)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentive.TabIndex = 35
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveKWh
        '
        Me.lblSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWh.Location = New System.Drawing.Point(392, 208)
        Me.lblSaveKWh.Name = "lblSaveKWh"
        Me.lblSaveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKWh.TabIndex = 33
        Me.lblSaveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveKW
        '
        Me.lblSaveKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKW.Location = New System.Drawing.Point(280, 207)
        Me.lblSaveKW.Name = "lblSaveKW"
        Me.lblSaveKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKW.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKW.TabIndex = 32
        Me.lblSaveKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKWh
        '
        Me.lblPropKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWh.Location = New System.Drawing.Point(392, 176)
        Me.lblPropKWh.Name = "lblPropKWh"
        Me.lblPropKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKWh.TabIndex = 31
        Me.lblPropKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKWh
        '
        Me.lblBaseKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWh.Location = New System.Drawing.Point(392, 152)
        Me.lblBaseKWh.Name = "lblBaseKWh"
        Me.lblBaseKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKWh.TabIndex = 30
        Me.lblBaseKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKW
        '
        Me.lblPropKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKW.Location = New System.Drawing.Point(280, 175)
        Me.lblPropKW.Name = "lblPropKW"
        Me.lblPropKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKW.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKW.TabIndex = 29
        Me.lblPropKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKW
        '
        Me.lblBaseKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKW.Location = New System.Drawing.Point(280, 151)
        Me.lblBaseKW.Name = "lblBaseKW"
        Me.lblBaseKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKW.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKW.TabIndex = 28
        Me.lblBaseKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblkWhperyr
        '
        Me.lblkWhperyr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkWhperyr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWhperyr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWhperyr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWhperyr.Location = New System.Drawing.Point(392, 128)
        Me.lblkWhperyr.Name = "lblkWhperyr"
        Me.lblkWhperyr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWhperyr.Size = New System.Drawing.Size(81, 17)
        Me.lblkWhperyr.TabIndex = 24
        Me.lblkWhperyr.Text = "kWh/yr"
        Me.lblkWhperyr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIncentiveTitle_3
        '
        Me._lblIncentiveTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblIncentiveTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIncentiveTitle_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIncentiveTitle_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveTitle.SetIndex(Me._lblIncentiveTitle_3, CType(3, Short))
        Me._lblIncentiveTitle_3.Location = New System.Drawing.Point(192, 272)
        Me._lblIncentiveTitle_3.Name = "_lblIncentiveTitle_3"
        Me._lblIncentiveTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIncentiveTitle_3.Size = New System.Drawing.Size(248, 17)
        Me._lblIncentiveTitle_3.TabIndex = 22
        Me._lblIncentiveTitle_3.Text = "Incentive"
        Me._lblIncentiveTitle_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDemEnerSvgs
        '
        Me.lblDemEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDemEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemEnerSvgs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemEnerSvgs.Location = New System.Drawing.Point(191, 96)
        Me.lblDemEnerSvgs.Name = "lblDemEnerSvgs"
        Me.lblDemEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemEnerSvgs.Size = New System.Drawing.Size(248, 17)
        Me.lblDemEnerSvgs.TabIndex = 21
        Me.lblDemEnerSvgs.Text = "Demand && Energy Savings Estimate"
        Me.lblDemEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(291, 198)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(168, 2)
        Me.Line1.TabIndex = 43
        '
        'lblIncentiveDesc
        '
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(16, 296)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(248, 17)
        Me.lblIncentiveDesc.TabIndex = 12
        Me.lblIncentiveDesc.Text = "Incentive  (@ $XXXX kWh/yr)"
        '
        'lblProp
        '
        Me.lblProp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProp.Location = New System.Drawing.Point(16, 176)
        Me.lblProp.Name = "lblProp"
        Me.lblProp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProp.Size = New System.Drawing.Size(248, 17)
        Me.lblProp.TabIndex = 10
        Me.lblProp.Text = "Proposed Demand and Energy"
        '
        'lblkW
        '
        Me.lblkW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkW.Location = New System.Drawing.Point(304, 128)
        Me.lblkW.Name = "lblkW"
        Me.lblkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkW.Size = New System.Drawing.Size(81, 17)
        Me.lblkW.TabIndex = 9
        Me.lblkW.Text = "kW"
        Me.lblkW.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblMeasEnerSvgs.TabIndex = 7
        Me.lblMeasEnerSvgs.Text = "Measure Energy Savings && Incentive "
        Me.lblMeasEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTotalSaveKWh
        '
        Me.lblTotalSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTotalSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalSaveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalSaveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSaveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalSaveKWh.Location = New System.Drawing.Point(392, 232)
        Me.lblTotalSaveKWh.Name = "lblTotalSaveKWh"
        Me.lblTotalSaveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalSaveKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblTotalSaveKWh.TabIndex = 45
        Me.lblTotalSaveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalIncentive
        '
        Me.lblTotalIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTotalIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalIncentive.Location = New System.Drawing.Point(280, 319)
        Me.lblTotalIncentive.Name = "lblTotalIncentive"
        Me.lblTotalIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalIncentive.Size = New System.Drawing.Size(81, 17)
        Me.lblTotalIncentive.TabIndex = 47
        Me.lblTotalIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalIncentiveDesc
        '
        Me.lblTotalIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalIncentiveDesc.Location = New System.Drawing.Point(16, 320)
        Me.lblTotalIncentiveDesc.Name = "lblTotalIncentiveDesc"
        Me.lblTotalIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalIncentiveDesc.Size = New System.Drawing.Size(248, 17)
        Me.lblTotalIncentiveDesc.TabIndex = 46
        Me.lblTotalIncentiveDesc.Text = "Incentive  (@ $XXXX kWh/yr)"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleBoth
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 368)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 55
        '
        'lblIRR
        '
        Me.lblIRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIRR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRR.Location = New System.Drawing.Point(510, 345)
        Me.lblIRR.Name = "lblIRR"
        Me.lblIRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRR.Size = New System.Drawing.Size(80, 17)
        Me.lblIRR.TabIndex = 135
        Me.lblIRR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIRRlabel
        '
        Me.lblIRRlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIRRlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRRlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRlabel.Location = New System.Drawing.Point(367, 345)
        Me.lblIRRlabel.Name = "lblIRRlabel"
        Me.lblIRRlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRRlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblIRRlabel.TabIndex = 134
        Me.lblIRRlabel.Text = "Internal Rate of Return"
        Me.lblIRRlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPBP
        '
        Me.lblPBP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPBP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPBP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBP.Location = New System.Drawing.Point(510, 295)
        Me.lblPBP.Name = "lblPBP"
        Me.lblPBP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBP.Size = New System.Drawing.Size(80, 17)
        Me.lblPBP.TabIndex = 133
        Me.lblPBP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPBPlabel
        '
        Me.lblPBPlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPBPlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBPlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBPlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBPlabel.Location = New System.Drawing.Point(367, 295)
        Me.lblPBPlabel.Name = "lblPBPlabel"
        Me.lblPBPlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBPlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblPBPlabel.TabIndex = 132
        Me.lblPBPlabel.Text = "Payback Period"
        Me.lblPBPlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNPV
        '
        Me.lblNPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNPV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNPV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPV.Location = New System.Drawing.Point(280, 345)
        Me.lblNPV.Name = "lblNPV"
        Me.lblNPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPV.Size = New System.Drawing.Size(81, 17)
        Me.lblNPV.TabIndex = 131
        Me.lblNPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNPVLable
        '
        Me.lblNPVLable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNPVLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPVLable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPVLable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPVLable.Location = New System.Drawing.Point(16, 345)
        Me.lblNPVLable.Name = "lblNPVLable"
        Me.lblNPVLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPVLable.Size = New System.Drawing.Size(248, 17)
        Me.lblNPVLable.TabIndex = 130
        Me.lblNPVLable.Text = "Net Present Value"
        Me.lblNPVLable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmProcessChiller2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 430)
        Me.Controls.Add(Me.lblIRR)
        Me.Controls.Add(Me.lblIRRlabel)
        Me.Controls.Add(Me.lblPBP)
        Me.Controls.Add(Me.lblPBPlabel)
        Me.Controls.Add(Me.lblNPV)
        Me.Controls.Add(Me.lblNPVLable)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblTotalIncentive)
        Me.Controls.Add(Me.lblTotalIncentiveDesc)
        Me.Controls.Add(Me.lblTotalSaveKWh)
        Me.Controls.Add(Me.lblTotalSavingsDesc)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.lblSaveKWh)
        Me.Controls.Add(Me.lblSaveKW)
        Me.Controls.Add(Me.lblPropKWh)
        Me.Controls.Add(Me.lblBaseKWh)
        Me.Controls.Add(Me.lblPropKW)
        Me.Controls.Add(Me.lblBaseKW)
        Me.Controls.Add(Me.lblkWhperyr)
        Me.Controls.Add(Me._lblIncentiveTitle_3)
        Me.Controls.Add(Me.lblDemEnerSvgs)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblIncentiveDesc)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lblProp)
        Me.Controls.Add(Me.lblkW)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmProcessChiller2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Process Cooling"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region 

	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblIncentive As System.Windows.Forms.Label
	Public WithEvents lblSaveKWh As System.Windows.Forms.Label
	Public WithEvents lblSaveKW As System.Windows.Forms.Label
	Public WithEvents lblPropKWh As System.Windows.Forms.Label
	Public WithEvents lblBaseKWh As System.Windows.Forms.Label
	Public WithEvents lblPropKW As System.Windows.Forms.Label
	Public WithEvents lblBaseKW As System.Windows.Forms.Label
	Public WithEvents lblkWhperyr As System.Windows.Forms.Label
	Public WithEvents _lblIncentiveTitle_3 As System.Windows.Forms.Label
	Public WithEvents lblDemEnerSvgs As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
	Public WithEvents lbl3 As System.Windows.Forms.Label
	Public WithEvents lblkW As System.Windows.Forms.Label
	Public WithEvents lbl1 As System.Windows.Forms.Label
	Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
	Public WithEvents lblIncentiveTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblTotalSaveKWh As System.Windows.Forms.Label
	Public WithEvents lblTotalSavingsDesc As System.Windows.Forms.Label
	Public WithEvents lblTotalIncentive As System.Windows.Forms.Label
	Public WithEvents lblTotalIncentiveDesc As System.Windows.Forms.Label
	Public WithEvents lblProp As System.Windows.Forms.Label
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Public WithEvents lblIRR As System.Windows.Forms.Label
	Public WithEvents lblIRRlabel As System.Windows.Forms.Label
	Public WithEvents lblPBP As System.Windows.Forms.Label
	Public WithEvents lblPBPlabel As System.Windows.Forms.Label
	Public WithEvents lblNPV As System.Windows.Forms.Label
	Public WithEvents lblNPVLable As System.Windows.Forms.Label
End Class
