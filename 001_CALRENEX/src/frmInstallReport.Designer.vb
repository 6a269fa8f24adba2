<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmInstallReport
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
	Public WithEvents grdCalc As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblIncentiveAdjCap As System.Windows.Forms.Label
	Public WithEvents lblIncentiveAdj As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents lblFirstTime As System.Windows.Forms.Label
	Public WithEvents lblFirstTimeCap As System.Windows.Forms.Label
	Public WithEvents lblBonusCap As System.Windows.Forms.Label
	Public WithEvents lblBonus As System.Windows.Forms.Label
	Public WithEvents lblTotal As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblIncentive As System.Windows.Forms.Label
	Public WithEvents lblIncentiveCap As System.Windows.Forms.Label
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Public WithEvents lblRow1 As System.Windows.Forms.Label
	Public WithEvents lblRow2 As System.Windows.Forms.Label
	Public WithEvents lblRow3 As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Public WithEvents lblRow4 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInstallReport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdCalc = New AxMSFlexGridLib.AxMSFlexGrid
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblIncentiveAdjCap = New System.Windows.Forms.Label
        Me.lblIncentiveAdj = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblFirstTime = New System.Windows.Forms.Label
        Me.lblFirstTimeCap = New System.Windows.Forms.Label
        Me.lblBonusCap = New System.Windows.Forms.Label
        Me.lblBonus = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.lblIncentiveCap = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.lblRow1 = New System.Windows.Forms.Label
        Me.lblRow2 = New System.Windows.Forms.Label
        Me.lblRow3 = New System.Windows.Forms.Label
        Me.lblRow4 = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        CType(Me.grdCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdCalc
        '
        Me.grdCalc.Location = New System.Drawing.Point(16, 56)
        Me.grdCalc.Name = "grdCalc"
        Me.grdCalc.OcxState = CType(resources.GetObject("grdCalc.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdCalc.Size = New System.Drawing.Size(601, 129)
        Me.grdCalc.TabIndex = 0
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
        Me.fraHeader.TabIndex = 11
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
        Me.lblProjName.TabIndex = 16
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
        Me.lblProjSponsor.TabIndex = 15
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
        Me.lblSubmitLevel.TabIndex = 14
        Me.lblSubmitLevel.Text = "**"
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 13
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
        Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 12
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIncentiveAdjCap
        '
        Me.lblIncentiveAdjCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveAdjCap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveAdjCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveAdjCap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveAdjCap.Location = New System.Drawing.Point(24, 240)
        Me.lblIncentiveAdjCap.Name = "lblIncentiveAdjCap"
        Me.lblIncentiveAdjCap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveAdjCap.Size = New System.Drawing.Size(313, 17)
        Me.lblIncentiveAdjCap.TabIndex = 26
        Me.lblIncentiveAdjCap.Text = "Energy Savings Incentive Adjustment"
        '
        'lblIncentiveAdj
        '
        Me.lblIncentiveAdj.BackColor = System.Drawing.SystemColors.Control
        Me.lblIncentiveAdj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveAdj.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveAdj.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveAdj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveAdj.Location = New System.Drawing.Point(344, 240)
        Me.lblIncentiveAdj.Name = "lblIncentiveAdj"
        Me.lblIncentiveAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveAdj.Size = New System.Drawing.Size(145, 17)
        Me.lblIncentiveAdj.TabIndex = 25
        Me.lblIncentiveAdj.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(344, 328)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(144, 2)
        Me.Line1.TabIndex = 27
        '
        'lblFirstTime
        '
        Me.lblFirstTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblFirstTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirstTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFirstTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFirstTime.Location = New System.Drawing.Point(344, 304)
        Me.lblFirstTime.Name = "lblFirstTime"
        Me.lblFirstTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFirstTime.Size = New System.Drawing.Size(145, 17)
        Me.lblFirstTime.TabIndex = 24
        Me.lblFirstTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFirstTimeCap
        '
        Me.lblFirstTimeCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFirstTimeCap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFirstTimeCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstTimeCap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFirstTimeCap.Location = New System.Drawing.Point(24, 304)
        Me.lblFirstTimeCap.Name = "lblFirstTimeCap"
        Me.lblFirstTimeCap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFirstTimeCap.Size = New System.Drawing.Size(313, 17)
        Me.lblFirstTimeCap.TabIndex = 23
        Me.lblFirstTimeCap.Text = "Small Customer Incentive"
        '
        'lblBonusCap
        '
        Me.lblBonusCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBonusCap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBonusCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBonusCap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBonusCap.Location = New System.Drawing.Point(24, 272)
        Me.lblBonusCap.Name = "lblBonusCap"
        Me.lblBonusCap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBonusCap.Size = New System.Drawing.Size(313, 17)
        Me.lblBonusCap.TabIndex = 22
        Me.lblBonusCap.Text = "Peak Demand Reduction Incentive"
        '
        'lblBonus
        '
        Me.lblBonus.BackColor = System.Drawing.SystemColors.Control
        Me.lblBonus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBonus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBonus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBonus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBonus.Location = New System.Drawing.Point(344, 272)
        Me.lblBonus.Name = "lblBonus"
        Me.lblBonus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBonus.Size = New System.Drawing.Size(145, 17)
        Me.lblBonus.TabIndex = 21
        Me.lblBonus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotal.Location = New System.Drawing.Point(344, 344)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotal.Size = New System.Drawing.Size(145, 17)
        Me.lblTotal.TabIndex = 20
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 344)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(313, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Total Incentive"
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.SystemColors.Control
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(344, 208)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(145, 17)
        Me.lblIncentive.TabIndex = 18
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIncentiveCap
        '
        Me.lblIncentiveCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveCap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveCap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveCap.Location = New System.Drawing.Point(24, 208)
        Me.lblIncentiveCap.Name = "lblIncentiveCap"
        Me.lblIncentiveCap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveCap.Size = New System.Drawing.Size(313, 17)
        Me.lblIncentiveCap.TabIndex = 17
        Me.lblIncentiveCap.Text = "Energy Savings Incentive"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.TwipsPerPixel
        Me.ScaleLayout1.IsSPCForm = True
        '
        'lblRow1
        '
        Me.lblRow1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRow1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRow1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRow1.Location = New System.Drawing.Point(8, 208)
        Me.lblRow1.Name = "lblRow1"
        Me.lblRow1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRow1.Size = New System.Drawing.Size(8, 17)
        Me.lblRow1.TabIndex = 28
        Me.lblRow1.Text = "1"
        Me.lblRow1.Visible = False
        '
        'lblRow2
        '
        Me.lblRow2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRow2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRow2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRow2.Location = New System.Drawing.Point(8, 240)
        Me.lblRow2.Name = "lblRow2"
        Me.lblRow2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRow2.Size = New System.Drawing.Size(8, 17)
        Me.lblRow2.TabIndex = 29
        Me.lblRow2.Text = "2"
        Me.lblRow2.Visible = False
        '
        'lblRow3
        '
        Me.lblRow3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRow3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRow3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRow3.Location = New System.Drawing.Point(8, 272)
        Me.lblRow3.Name = "lblRow3"
        Me.lblRow3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRow3.Size = New System.Drawing.Size(8, 17)
        Me.lblRow3.TabIndex = 30
        Me.lblRow3.Text = "3"
        Me.lblRow3.Visible = False
        '
        'lblRow4
        '
        Me.lblRow4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRow4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRow4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRow4.Location = New System.Drawing.Point(8, 304)
        Me.lblRow4.Name = "lblRow4"
        Me.lblRow4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRow4.Size = New System.Drawing.Size(8, 17)
        Me.lblRow4.TabIndex = 31
        Me.lblRow4.Text = "4"
        Me.lblRow4.Visible = False
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 373)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 32
        '
        'frmInstallReport
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 427)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblRow4)
        Me.Controls.Add(Me.lblRow3)
        Me.Controls.Add(Me.lblRow2)
        Me.Controls.Add(Me.lblRow1)
        Me.Controls.Add(Me.grdCalc)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblIncentiveAdjCap)
        Me.Controls.Add(Me.lblIncentiveAdj)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblFirstTime)
        Me.Controls.Add(Me.lblFirstTimeCap)
        Me.Controls.Add(Me.lblBonusCap)
        Me.Controls.Add(Me.lblBonus)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.lblIncentiveCap)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmInstallReport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(Me.grdCalc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
