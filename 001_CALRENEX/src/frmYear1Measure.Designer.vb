<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYear1Measure
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblMeasEstSav = New System.Windows.Forms.Label
        Me.lblMeasEstKWh = New System.Windows.Forms.Label
        Me.txtMeasActKWh = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.txtVerification = New System.Windows.Forms.TextBox
        Me.cmdMeasures = New System.Windows.Forms.Button
        Me.cmbMeasures = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCap = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblMeasActSav = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblActualOpHrs = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMeasEstSav
        '
        Me.lblMeasEstSav.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeasEstSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasEstSav.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasEstSav.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasEstSav.Location = New System.Drawing.Point(336, 120)
        Me.lblMeasEstSav.Name = "lblMeasEstSav"
        Me.lblMeasEstSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasEstSav.Size = New System.Drawing.Size(241, 17)
        Me.lblMeasEstSav.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.lblMeasEstSav, "Originally Determined Operationg Hours")
        '
        'lblMeasEstKWh
        '
        Me.lblMeasEstKWh.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeasEstKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasEstKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasEstKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasEstKWh.Location = New System.Drawing.Point(336, 88)
        Me.lblMeasEstKWh.Name = "lblMeasEstKWh"
        Me.lblMeasEstKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasEstKWh.Size = New System.Drawing.Size(241, 17)
        Me.lblMeasEstKWh.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.lblMeasEstKWh, "Originally Determined Operationg Hours")
        '
        'txtMeasActKWh
        '
        Me.txtMeasActKWh.AcceptsReturn = True
        Me.txtMeasActKWh.BackColor = System.Drawing.SystemColors.Window
        Me.txtMeasActKWh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMeasActKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeasActKWh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeasActKWh.Location = New System.Drawing.Point(336, 152)
        Me.txtMeasActKWh.MaxLength = 0
        Me.txtMeasActKWh.Name = "txtMeasActKWh"
        Me.txtMeasActKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMeasActKWh.Size = New System.Drawing.Size(241, 19)
        Me.txtMeasActKWh.TabIndex = 1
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
        Me.fraHeader.Size = New System.Drawing.Size(626, 42)
        Me.fraHeader.TabIndex = 11
        Me.fraHeader.TabStop = False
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
        Me.lblSheetID.TabIndex = 16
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
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 15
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
        Me.lblSubmitLevel.TabIndex = 14
        Me.lblSubmitLevel.Text = "**"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 13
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
        Me.lblProjName.Location = New System.Drawing.Point(608, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 12
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVerification
        '
        Me.txtVerification.AcceptsReturn = True
        Me.txtVerification.BackColor = System.Drawing.SystemColors.Window
        Me.txtVerification.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVerification.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVerification.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVerification.Location = New System.Drawing.Point(16, 240)
        Me.txtVerification.MaxLength = 0
        Me.txtVerification.Multiline = True
        Me.txtVerification.Name = "txtVerification"
        Me.txtVerification.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVerification.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVerification.Size = New System.Drawing.Size(561, 65)
        Me.txtVerification.TabIndex = 2
        '
        'cmdMeasures
        '
        Me.cmdMeasures.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeasures.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeasures.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMeasures.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeasures.Location = New System.Drawing.Point(232, 352)
        Me.cmdMeasures.Name = "cmdMeasures"
        Me.cmdMeasures.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeasures.Size = New System.Drawing.Size(169, 17)
        Me.cmdMeasures.TabIndex = 3
        Me.cmdMeasures.Text = "Edit Measure Parameters"
        Me.cmdMeasures.UseVisualStyleBackColor = False
        '
        'cmbMeasures
        '
        Me.cmbMeasures.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMeasures.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMeasures.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeasures.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMeasures.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMeasures.Location = New System.Drawing.Point(336, 56)
        Me.cmbMeasures.Name = "cmbMeasures"
        Me.cmbMeasures.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMeasures.Size = New System.Drawing.Size(241, 22)
        Me.cmbMeasures.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(313, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Estimated Energy Savings Incentive ($)"
        '
        'lblCap
        '
        Me.lblCap.BackColor = System.Drawing.SystemColors.Control
        Me.lblCap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCap.Location = New System.Drawing.Point(16, 320)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCap.Size = New System.Drawing.Size(561, 17)
        Me.lblCap.TabIndex = 27
        Me.lblCap.Text = "Revised project incentive will be limited to 110% of approved application incenti" & _
            "ve. "
        Me.lblCap.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCap.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(313, 17)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Actual Energy Savings Incentive ($)"
        '
        'lblMeasActSav
        '
        Me.lblMeasActSav.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeasActSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasActSav.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasActSav.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasActSav.Location = New System.Drawing.Point(336, 184)
        Me.lblMeasActSav.Name = "lblMeasActSav"
        Me.lblMeasActSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasActSav.Size = New System.Drawing.Size(241, 17)
        Me.lblMeasActSav.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(313, 17)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Estimated Energy Savings (KWh)"
        '
        'lblActualOpHrs
        '
        Me.lblActualOpHrs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblActualOpHrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblActualOpHrs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActualOpHrs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActualOpHrs.Location = New System.Drawing.Point(16, 152)
        Me.lblActualOpHrs.Name = "lblActualOpHrs"
        Me.lblActualOpHrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblActualOpHrs.Size = New System.Drawing.Size(313, 17)
        Me.lblActualOpHrs.TabIndex = 22
        Me.lblActualOpHrs.Text = "Actual Energy Savings (KWh)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(313, 17)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Select the measure you wish to edit"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(561, 17)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Load Verification (Describe Results)"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Ignore
        Me.ScaleLayout1.IsSPCForm = True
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
        Me.SpcNavBar1.Size = New System.Drawing.Size(626, 41)
        Me.SpcNavBar1.TabIndex = 30
        '
        'frmYear1Measure
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(626, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtMeasActKWh)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.txtVerification)
        Me.Controls.Add(Me.cmdMeasures)
        Me.Controls.Add(Me.cmbMeasures)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblMeasEstSav)
        Me.Controls.Add(Me.lblCap)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblMeasActSav)
        Me.Controls.Add(Me.lblMeasEstKWh)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblActualOpHrs)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(634, 454)
        Me.Name = "frmYear1Measure"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtMeasActKWh As System.Windows.Forms.TextBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents txtVerification As System.Windows.Forms.TextBox
    Public WithEvents cmdMeasures As System.Windows.Forms.Button
    Public WithEvents cmbMeasures As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblMeasEstSav As System.Windows.Forms.Label
    Public WithEvents lblCap As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblMeasActSav As System.Windows.Forms.Label
    Public WithEvents lblMeasEstKWh As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblActualOpHrs As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
