<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarketTransformation
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblMeasureType As System.Windows.Forms.Label
	Public WithEvents lblIncentiveAmount As System.Windows.Forms.Label
	Public WithEvents lblIncentiveRate As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txtPropUsage As System.Windows.Forms.TextBox
	Public WithEvents txtBaseUsage As System.Windows.Forms.TextBox
	Public WithEvents lblBaselineUsage As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents txtPropDemand As System.Windows.Forms.TextBox
	Public WithEvents txtBaseDemand As System.Windows.Forms.TextBox
	Public WithEvents lblProposedUsage As System.Windows.Forms.Label
	Public WithEvents lblProposedDemand As System.Windows.Forms.Label
	Public WithEvents lblBaselineDemand As System.Windows.Forms.Label
	Public WithEvents lblSavingsDemand As System.Windows.Forms.Label
	Public WithEvents lblSavingsUsage As System.Windows.Forms.Label
	Public WithEvents lblDemandSavings As System.Windows.Forms.Label
	Public WithEvents lblUsageSavings As System.Windows.Forms.Label
	Friend WithEvents wbTerms As System.Windows.Forms.WebBrowser
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblIncentiveRate = New System.Windows.Forms.Label
        Me.lblIncentiveAmount = New System.Windows.Forms.Label
        Me.lblMeasureType = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPropUsage = New System.Windows.Forms.TextBox
        Me.txtBaseUsage = New System.Windows.Forms.TextBox
        Me.lblBaselineUsage = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPropDemand = New System.Windows.Forms.TextBox
        Me.txtBaseDemand = New System.Windows.Forms.TextBox
        Me.lblProposedUsage = New System.Windows.Forms.Label
        Me.lblProposedDemand = New System.Windows.Forms.Label
        Me.lblBaselineDemand = New System.Windows.Forms.Label
        Me.lblSavingsDemand = New System.Windows.Forms.Label
        Me.lblSavingsUsage = New System.Windows.Forms.Label
        Me.lblDemandSavings = New System.Windows.Forms.Label
        Me.lblUsageSavings = New System.Windows.Forms.Label
        Me.wbTerms = New System.Windows.Forms.WebBrowser
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = CType(3, AESC_LayoutEngine.ItemScaleMode)
        Me.ScaleLayout1.IsSPCForm = True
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
        Me.fraHeader.Location = New System.Drawing.Point(-1, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 45)
        Me.fraHeader.TabIndex = 140
        Me.fraHeader.TabStop = False
        '
        'lblSheetID
        '
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(304, 26)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 19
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
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 9)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 18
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
        Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 9)
        Me.lblSubmitLevel.Name = "lblSubmitLevel"
        Me.lblSubmitLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
        Me.lblSubmitLevel.TabIndex = 17
        Me.lblSubmitLevel.Text = "**"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(608, 9)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 16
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
        Me.lblProjName.Location = New System.Drawing.Point(608, 26)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 15
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(7, 396)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(209, 18)
        Me.Label7.TabIndex = 151
        Me.Label7.Text = "Incentive Amount"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 426)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(107, 18)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "Measure Type"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 477)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(107, 18)
        Me.Label15.TabIndex = 158
        Me.Label15.Text = "Incentive Amount"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(6, 451)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(107, 18)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "Incentive Rate"
        '
        'lblIncentiveRate
        '
        Me.lblIncentiveRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveRate.Location = New System.Drawing.Point(120, 451)
        Me.lblIncentiveRate.Name = "lblIncentiveRate"
        Me.lblIncentiveRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveRate.Size = New System.Drawing.Size(154, 18)
        Me.lblIncentiveRate.TabIndex = 161
        '
        'lblIncentiveAmount
        '
        Me.lblIncentiveAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveAmount.Location = New System.Drawing.Point(120, 477)
        Me.lblIncentiveAmount.Name = "lblIncentiveAmount"
        Me.lblIncentiveAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveAmount.Size = New System.Drawing.Size(154, 18)
        Me.lblIncentiveAmount.TabIndex = 162
        '
        'lblMeasureType
        '
        Me.lblMeasureType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasureType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeasureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureType.Location = New System.Drawing.Point(120, 426)
        Me.lblMeasureType.Name = "lblMeasureType"
        Me.lblMeasureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureType.Size = New System.Drawing.Size(326, 18)
        Me.lblMeasureType.TabIndex = 163
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(7, 260)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(208, 18)
        Me.Label5.TabIndex = 148
        Me.Label5.Text = "Energy Savings Estimation"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(208, 18)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "Terms and Conditions"
        '
        'txtPropUsage
        '
        Me.txtPropUsage.AcceptsReturn = True
        Me.txtPropUsage.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropUsage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPropUsage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropUsage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropUsage.Location = New System.Drawing.Point(291, 334)
        Me.txtPropUsage.MaxLength = 0
        Me.txtPropUsage.Name = "txtPropUsage"
        Me.txtPropUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPropUsage.Size = New System.Drawing.Size(97, 20)
        Me.txtPropUsage.TabIndex = 3
        '
        'txtBaseUsage
        '
        Me.txtBaseUsage.AcceptsReturn = True
        Me.txtBaseUsage.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseUsage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseUsage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseUsage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseUsage.Location = New System.Drawing.Point(291, 311)
        Me.txtBaseUsage.MaxLength = 0
        Me.txtBaseUsage.Name = "txtBaseUsage"
        Me.txtBaseUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseUsage.Size = New System.Drawing.Size(97, 20)
        Me.txtBaseUsage.TabIndex = 2
        '
        'lblBaselineUsage
        '
        Me.lblBaselineUsage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBaselineUsage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaselineUsage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaselineUsage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaselineUsage.Location = New System.Drawing.Point(394, 314)
        Me.lblBaselineUsage.Name = "lblBaselineUsage"
        Me.lblBaselineUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaselineUsage.Size = New System.Drawing.Size(49, 18)
        Me.lblBaselineUsage.TabIndex = 171
        Me.lblBaselineUsage.Text = "kWh"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(291, 289)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 18)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "Energy Usage"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(121, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(95, 18)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "Demand"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(7, 361)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(107, 18)
        Me.Label6.TabIndex = 168
        Me.Label6.Text = "Savings"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 338)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(107, 18)
        Me.Label8.TabIndex = 167
        Me.Label8.Text = "Proposed"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(7, 314)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(107, 18)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "Baseline "
        '
        'txtPropDemand
        '
        Me.txtPropDemand.AcceptsReturn = True
        Me.txtPropDemand.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropDemand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPropDemand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropDemand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropDemand.Location = New System.Drawing.Point(120, 334)
        Me.txtPropDemand.MaxLength = 0
        Me.txtPropDemand.Name = "txtPropDemand"
        Me.txtPropDemand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPropDemand.Size = New System.Drawing.Size(96, 20)
        Me.txtPropDemand.TabIndex = 1
        '
        'txtBaseDemand
        '
        Me.txtBaseDemand.AcceptsReturn = True
        Me.txtBaseDemand.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseDemand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseDemand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseDemand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseDemand.Location = New System.Drawing.Point(120, 311)
        Me.txtBaseDemand.MaxLength = 0
        Me.txtBaseDemand.Name = "txtBaseDemand"
        Me.txtBaseDemand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseDemand.Size = New System.Drawing.Size(96, 20)
        Me.txtBaseDemand.TabIndex = 0
        '
        'lblProposedUsage
        '
        Me.lblProposedUsage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProposedUsage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProposedUsage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProposedUsage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProposedUsage.Location = New System.Drawing.Point(394, 338)
        Me.lblProposedUsage.Name = "lblProposedUsage"
        Me.lblProposedUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProposedUsage.Size = New System.Drawing.Size(49, 18)
        Me.lblProposedUsage.TabIndex = 184
        Me.lblProposedUsage.Text = "kWh"
        '
        'lblProposedDemand
        '
        Me.lblProposedDemand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProposedDemand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProposedDemand.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProposedDemand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProposedDemand.Location = New System.Drawing.Point(220, 338)
        Me.lblProposedDemand.Name = "lblProposedDemand"
        Me.lblProposedDemand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProposedDemand.Size = New System.Drawing.Size(55, 18)
        Me.lblProposedDemand.TabIndex = 185
        Me.lblProposedDemand.Text = "Peak kW"
        '
        'lblBaselineDemand
        '
        Me.lblBaselineDemand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBaselineDemand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaselineDemand.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaselineDemand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaselineDemand.Location = New System.Drawing.Point(220, 314)
        Me.lblBaselineDemand.Name = "lblBaselineDemand"
        Me.lblBaselineDemand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaselineDemand.Size = New System.Drawing.Size(55, 18)
        Me.lblBaselineDemand.TabIndex = 186
        Me.lblBaselineDemand.Text = "Peak kW"
        '
        'lblSavingsDemand
        '
        Me.lblSavingsDemand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSavingsDemand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSavingsDemand.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsDemand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSavingsDemand.Location = New System.Drawing.Point(220, 361)
        Me.lblSavingsDemand.Name = "lblSavingsDemand"
        Me.lblSavingsDemand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSavingsDemand.Size = New System.Drawing.Size(55, 18)
        Me.lblSavingsDemand.TabIndex = 189
        Me.lblSavingsDemand.Text = "Peak kW"
        '
        'lblSavingsUsage
        '
        Me.lblSavingsUsage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSavingsUsage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSavingsUsage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsUsage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSavingsUsage.Location = New System.Drawing.Point(394, 361)
        Me.lblSavingsUsage.Name = "lblSavingsUsage"
        Me.lblSavingsUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSavingsUsage.Size = New System.Drawing.Size(49, 18)
        Me.lblSavingsUsage.TabIndex = 190
        Me.lblSavingsUsage.Text = "kWh"
        '
        'lblDemandSavings
        '
        Me.lblDemandSavings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDemandSavings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDemandSavings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemandSavings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandSavings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemandSavings.Location = New System.Drawing.Point(121, 361)
        Me.lblDemandSavings.Name = "lblDemandSavings"
        Me.lblDemandSavings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemandSavings.Size = New System.Drawing.Size(95, 18)
        Me.lblDemandSavings.TabIndex = 193
        '
        'lblUsageSavings
        '
        Me.lblUsageSavings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUsageSavings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUsageSavings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUsageSavings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsageSavings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUsageSavings.Location = New System.Drawing.Point(291, 361)
        Me.lblUsageSavings.Name = "lblUsageSavings"
        Me.lblUsageSavings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUsageSavings.Size = New System.Drawing.Size(97, 18)
        Me.lblUsageSavings.TabIndex = 194
        '
        'wbTerms
        '
        Me.wbTerms.AllowNavigation = False
        Me.ScaleLayout1.SetEnabled(Me.wbTerms, True)
        Me.wbTerms.IsWebBrowserContextMenuEnabled = False
        Me.wbTerms.Location = New System.Drawing.Point(9, 82)
        Me.wbTerms.Name = "wbTerms"
        Me.wbTerms.Size = New System.Drawing.Size(608, 159)
        Me.wbTerms.TabIndex = 195
        Me.wbTerms.WebBrowserShortcutsEnabled = False
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 502)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(629, 41)
        Me.SpcNavBar1.TabIndex = 196
        '
        'frmMarketTransformation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(629, 560)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.wbTerms)
        Me.Controls.Add(Me.lblUsageSavings)
        Me.Controls.Add(Me.lblDemandSavings)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblSavingsUsage)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblSavingsDemand)
        Me.Controls.Add(Me.lblIncentiveRate)
        Me.Controls.Add(Me.lblIncentiveAmount)
        Me.Controls.Add(Me.lblMeasureType)
        Me.Controls.Add(Me.lblBaselineDemand)
        Me.Controls.Add(Me.lblProposedDemand)
        Me.Controls.Add(Me.lblProposedUsage)
        Me.Controls.Add(Me.txtPropDemand)
        Me.Controls.Add(Me.txtBaseDemand)
        Me.Controls.Add(Me.txtPropUsage)
        Me.Controls.Add(Me.txtBaseUsage)
        Me.Controls.Add(Me.lblBaselineUsage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(637, 547)
        Me.Name = "frmMarketTransformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
