<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThermalOxidizers3a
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThermalOxidizers3a))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label()
        Me.lblDemEnerSvgs = New System.Windows.Forms.Label()
        Me.lblIncentiveTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.AxMSFlexGrid1 = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        Me.fraHeader.SuspendLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.lblDemEnerSvgs.Text = "Intermediate Calculations"
        Me.lblDemEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AxMSFlexGrid1
        '
        Me.AxMSFlexGrid1.Location = New System.Drawing.Point(32, 120)
        Me.AxMSFlexGrid1.Name = "AxMSFlexGrid1"
        Me.AxMSFlexGrid1.OcxState = CType(resources.GetObject("AxMSFlexGrid1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSFlexGrid1.Size = New System.Drawing.Size(560, 248)
        Me.AxMSFlexGrid1.TabIndex = 30
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.WidthAndHieghtAndLeftAndTop
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 374)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 31
        '
        'frmThermalOxidizers3a
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 422)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.AxMSFlexGrid1)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Controls.Add(Me.lblDemEnerSvgs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 456)
        Me.Name = "frmThermalOxidizers3a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CMMotor_2"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblDemEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblIncentiveTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents AxMSFlexGrid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
End Class
