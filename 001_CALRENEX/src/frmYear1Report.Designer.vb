Partial Class frmYear1Report
#Region "Windows Form Designer generated code "
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYear1Report))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.grdCalc = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblCapitalCostAdjCap = New System.Windows.Forms.Label
		Me.lblCapitalCostAdj = New System.Windows.Forms.Label
		Me.lblContingencyAdjCap = New System.Windows.Forms.Label
		Me.lblContingencyAdj = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblTotal = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.lblIncentiveAdj = New System.Windows.Forms.Label
		Me.lblIncentiveAdjCap = New System.Windows.Forms.Label
		Me.lblCap = New System.Windows.Forms.Label
		Me.lblIncentive = New System.Windows.Forms.Label
		Me.lblIncentiveCap = New System.Windows.Forms.Label
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.grdCalc, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(628, 42)
		Me.fraHeader.TabIndex = 8
		Me.fraHeader.TabStop = False
		Me.lblSheetID.AutoSize = True
		Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
		Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
		Me.lblSheetID.TabIndex = 13
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblFormTitle.AutoSize = True
		Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
		Me.lblFormTitle.Name = "lblFormTitle"
		Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
		Me.lblFormTitle.TabIndex = 12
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
		Me.lblSubmitLevel.TabIndex = 11
		Me.lblSubmitLevel.Text = "**"
		Me.lblProjSponsor.AutoSize = True
		Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
		Me.lblProjSponsor.Name = "lblProjSponsor"
		Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
		Me.lblProjSponsor.TabIndex = 10
		Me.lblProjSponsor.Text = "**"
		Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblProjName.AutoSize = True
		Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjName.Location = New System.Drawing.Point(608, 24)
		Me.lblProjName.Name = "lblProjName"
		Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjName.Size = New System.Drawing.Size(15, 14)
		Me.lblProjName.TabIndex = 9
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.grdCalc.Location = New System.Drawing.Point(16, 56)
		Me.grdCalc.Name = "grdCalc"
		Me.grdCalc.OcxState = CType(resources.GetObject("grdCalc.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdCalc.Size = New System.Drawing.Size(601, 153)
		Me.grdCalc.TabIndex = 7
		Me.lblCapitalCostAdjCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblCapitalCostAdjCap.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCapitalCostAdjCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCapitalCostAdjCap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCapitalCostAdjCap.Location = New System.Drawing.Point(24, 312)
		Me.lblCapitalCostAdjCap.Name = "lblCapitalCostAdjCap"
		Me.lblCapitalCostAdjCap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCapitalCostAdjCap.Size = New System.Drawing.Size(313, 17)
		Me.lblCapitalCostAdjCap.TabIndex = 27
		Me.lblCapitalCostAdjCap.Text = "Capital Cost Rule Adjustment"
		Me.lblCapitalCostAdj.BackColor = System.Drawing.SystemColors.Control
		Me.lblCapitalCostAdj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblCapitalCostAdj.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCapitalCostAdj.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCapitalCostAdj.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCapitalCostAdj.Location = New System.Drawing.Point(344, 312)
		Me.lblCapitalCostAdj.Name = "lblCapitalCostAdj"
		Me.lblCapitalCostAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCapitalCostAdj.Size = New System.Drawing.Size(145, 17)
		Me.lblCapitalCostAdj.TabIndex = 26
		Me.lblCapitalCostAdj.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblContingencyAdjCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblContingencyAdjCap.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblContingencyAdjCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblContingencyAdjCap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblContingencyAdjCap.Location = New System.Drawing.Point(24, 288)
		Me.lblContingencyAdjCap.Name = "lblContingencyAdjCap"
		Me.lblContingencyAdjCap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblContingencyAdjCap.Size = New System.Drawing.Size(313, 17)
		Me.lblContingencyAdjCap.TabIndex = 25
		Me.lblContingencyAdjCap.Text = "Measured Savings Contingency Adjustment"
		Me.lblContingencyAdj.BackColor = System.Drawing.SystemColors.Control
		Me.lblContingencyAdj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblContingencyAdj.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblContingencyAdj.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblContingencyAdj.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblContingencyAdj.Location = New System.Drawing.Point(344, 288)
		Me.lblContingencyAdj.Name = "lblContingencyAdj"
		Me.lblContingencyAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblContingencyAdj.Size = New System.Drawing.Size(145, 17)
		Me.lblContingencyAdj.TabIndex = 24
		Me.lblContingencyAdj.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(24, 344)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(313, 17)
		Me.Label4.TabIndex = 23
		Me.Label4.Text = "Total Incentive"
		Me.lblTotal.BackColor = System.Drawing.SystemColors.Control
		Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotal.Location = New System.Drawing.Point(344, 344)
		Me.lblTotal.Name = "lblTotal"
		Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotal.Size = New System.Drawing.Size(145, 17)
		Me.lblTotal.TabIndex = 22
		Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Line1.Location = New System.Drawing.Point(344, 336)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(144, 2)
		Me.Line1.TabIndex = 28
		Me.lblIncentiveAdj.BackColor = System.Drawing.SystemColors.Control
		Me.lblIncentiveAdj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblIncentiveAdj.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIncentiveAdj.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIncentiveAdj.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIncentiveAdj.Location = New System.Drawing.Point(344, 264)
		Me.lblIncentiveAdj.Name = "lblIncentiveAdj"
		Me.lblIncentiveAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIncentiveAdj.Size = New System.Drawing.Size(145, 17)
		Me.lblIncentiveAdj.TabIndex = 21
		Me.lblIncentiveAdj.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblIncentiveAdjCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblIncentiveAdjCap.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIncentiveAdjCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIncentiveAdjCap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIncentiveAdjCap.Location = New System.Drawing.Point(24, 264)
		Me.lblIncentiveAdjCap.Name = "lblIncentiveAdjCap"
		Me.lblIncentiveAdjCap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIncentiveAdjCap.Size = New System.Drawing.Size(313, 17)
		Me.lblIncentiveAdjCap.TabIndex = 20
		Me.lblIncentiveAdjCap.Text = "Energy Savings Incentive Adjustment"
		Me.lblCap.BackColor = System.Drawing.SystemColors.Control
		Me.lblCap.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCap.Location = New System.Drawing.Point(24, 216)
		Me.lblCap.Name = "lblCap"
		Me.lblCap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCap.Size = New System.Drawing.Size(577, 17)
		Me.lblCap.TabIndex = 19
		Me.lblCap.Text = "Revised project incentive is limited to 110% of approved application incentive. "
		Me.lblCap.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblCap.Visible = False
		Me.lblIncentive.BackColor = System.Drawing.SystemColors.Control
		Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIncentive.Location = New System.Drawing.Point(344, 240)
		Me.lblIncentive.Name = "lblIncentive"
		Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIncentive.Size = New System.Drawing.Size(145, 17)
		Me.lblIncentive.TabIndex = 18
		Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblIncentiveCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblIncentiveCap.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIncentiveCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIncentiveCap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIncentiveCap.Location = New System.Drawing.Point(24, 240)
		Me.lblIncentiveCap.Name = "lblIncentiveCap"
		Me.lblIncentiveCap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIncentiveCap.Size = New System.Drawing.Size(313, 17)
		Me.lblIncentiveCap.TabIndex = 17
		Me.lblIncentiveCap.Text = "Energy Savings Incentive"
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Both
		Me.ScaleLayout1.IsSPCForm = True
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 364)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(628, 41)
		Me.SpcNavBar1.TabIndex = 29
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(628, 418)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.grdCalc)
		Me.Controls.Add(Me.lblCapitalCostAdjCap)
		Me.Controls.Add(Me.lblCapitalCostAdj)
		Me.Controls.Add(Me.lblContingencyAdjCap)
		Me.Controls.Add(Me.lblContingencyAdj)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.lblTotal)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me.lblIncentiveAdj)
		Me.Controls.Add(Me.lblIncentiveAdjCap)
		Me.Controls.Add(Me.lblCap)
		Me.Controls.Add(Me.lblIncentive)
		Me.Controls.Add(Me.lblIncentiveCap)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(636, 452)
		Me.Name = "frmYear1Report"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.grdCalc, System.ComponentModel.ISupportInitialize).EndInit()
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
   Public WithEvents grdCalc As AxMSFlexGridLib.AxMSFlexGrid
   Public WithEvents lblCapitalCostAdjCap As System.Windows.Forms.Label
   Public WithEvents lblCapitalCostAdj As System.Windows.Forms.Label
   Public WithEvents lblContingencyAdjCap As System.Windows.Forms.Label
   Public WithEvents lblContingencyAdj As System.Windows.Forms.Label
   Public WithEvents Label4 As System.Windows.Forms.Label
   Public WithEvents lblTotal As System.Windows.Forms.Label
   Public WithEvents Line1 As System.Windows.Forms.Label
   Public WithEvents lblIncentiveAdj As System.Windows.Forms.Label
   Public WithEvents lblIncentiveAdjCap As System.Windows.Forms.Label
   Public WithEvents lblCap As System.Windows.Forms.Label
   Public WithEvents lblIncentive As System.Windows.Forms.Label
   Public WithEvents lblIncentiveCap As System.Windows.Forms.Label
   Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
   Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region 
End Class
