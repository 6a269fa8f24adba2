Partial Class frmPumpOffController2
	Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents gridSummary As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblIRR As System.Windows.Forms.Label
    Public WithEvents lblIRRlabel As System.Windows.Forms.Label
    Public WithEvents lblPBP As System.Windows.Forms.Label
    Public WithEvents lblPBPlabel As System.Windows.Forms.Label
    Public WithEvents lblNPV As System.Windows.Forms.Label
    Public WithEvents lblNPVLable As System.Windows.Forms.Label
    Public WithEvents lblMsgWarning As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPumpOffController2))
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gridSummary = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label()
        Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
        Me.lblMsgWarning = New System.Windows.Forms.Label()
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        Me.lblIRR = New System.Windows.Forms.Label()
        Me.lblIRRlabel = New System.Windows.Forms.Label()
        Me.lblPBP = New System.Windows.Forms.Label()
        Me.lblPBPlabel = New System.Windows.Forms.Label()
        Me.lblNPV = New System.Windows.Forms.Label()
        Me.lblNPVLable = New System.Windows.Forms.Label()
        Me.fraHeader.SuspendLayout()
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 1)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 19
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
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
        Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
        'gridSummary
        '
        Me.gridSummary.Location = New System.Drawing.Point(8, 89)
        Me.gridSummary.Name = "gridSummary"
        Me.gridSummary.OcxState = CType(resources.GetObject("gridSummary.OcxState"), System.Windows.Forms.AxHost.State)
        Me.gridSummary.Rows = 3
        Me.gridSummary.Cols = 9
        Me.gridSummary.FixedRows = 2
        Me.gridSummary.Size = New System.Drawing.Size(617, 222)
        Me.gridSummary.TabIndex = 18
        '
        'lblMeasEnerSvgs
        '
        Me.lblMeasEnerSvgs.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblMeasEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasEnerSvgs.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasEnerSvgs.Location = New System.Drawing.Point(83, 57)
        Me.lblMeasEnerSvgs.Name = "lblMeasEnerSvgs"
        Me.lblMeasEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasEnerSvgs.Size = New System.Drawing.Size(465, 25)
        Me.lblMeasEnerSvgs.TabIndex = 23
        Me.lblMeasEnerSvgs.Text = "Measure Energy Savings, Runtime Hours && Incentive "
        Me.lblMeasEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.PositionAndSize
        Me.ScaleLayout1.IsSPCForm = True
        '
        'lblMsgWarning
        '
        Me.lblMsgWarning.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblMsgWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsgWarning.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgWarning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMsgWarning.Location = New System.Drawing.Point(8, 304)
        Me.lblMsgWarning.Name = "lblMsgWarning"
        Me.lblMsgWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsgWarning.Size = New System.Drawing.Size(616, 32)
        Me.lblMsgWarning.TabIndex = 55
        Me.lblMsgWarning.Text = resources.GetString("lblMsgWarning.Text")
        Me.lblMsgWarning.Visible = False
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 372)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 56
        '
        'lblIRR
        '
        Me.lblIRR.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lblIRR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRR.Location = New System.Drawing.Point(515, 356)
        Me.lblIRR.Name = "lblIRR"
        Me.lblIRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRR.Size = New System.Drawing.Size(80, 17)
        Me.lblIRR.TabIndex = 217
        Me.lblIRR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIRRlabel
        '
        Me.lblIRRlabel.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblIRRlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRRlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRlabel.Location = New System.Drawing.Point(361, 356)
        Me.lblIRRlabel.Name = "lblIRRlabel"
        Me.lblIRRlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRRlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblIRRlabel.TabIndex = 216
        Me.lblIRRlabel.Text = "Internal Rate of Return"
        Me.lblIRRlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPBP
        '
        Me.lblPBP.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lblPBP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPBP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBP.Location = New System.Drawing.Point(515, 336)
        Me.lblPBP.Name = "lblPBP"
        Me.lblPBP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBP.Size = New System.Drawing.Size(80, 17)
        Me.lblPBP.TabIndex = 215
        Me.lblPBP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPBPlabel
        '
        Me.lblPBPlabel.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblPBPlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBPlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBPlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBPlabel.Location = New System.Drawing.Point(361, 336)
        Me.lblPBPlabel.Name = "lblPBPlabel"
        Me.lblPBPlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBPlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblPBPlabel.TabIndex = 214
        Me.lblPBPlabel.Text = "Payback Period"
        Me.lblPBPlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNPV
        '
        Me.lblNPV.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.lblNPV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNPV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPV.Location = New System.Drawing.Point(273, 356)
        Me.lblNPV.Name = "lblNPV"
        Me.lblNPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPV.Size = New System.Drawing.Size(81, 17)
        Me.lblNPV.TabIndex = 213
        Me.lblNPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNPVLable
        '
        Me.lblNPVLable.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblNPVLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPVLable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPVLable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPVLable.Location = New System.Drawing.Point(9, 356)
        Me.lblNPVLable.Name = "lblNPVLable"
        Me.lblNPVLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPVLable.Size = New System.Drawing.Size(248, 17)
        Me.lblNPVLable.TabIndex = 212
        Me.lblNPVLable.Text = "Net Present Value"
        Me.lblNPVLable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPumpOffController2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.ClientSize = New System.Drawing.Size(630, 427)
        Me.Controls.Add(Me.lblIRR)
        Me.Controls.Add(Me.lblIRRlabel)
        Me.Controls.Add(Me.lblPBP)
        Me.Controls.Add(Me.lblPBPlabel)
        Me.Controls.Add(Me.lblNPV)
        Me.Controls.Add(Me.lblNPVLable)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblMsgWarning)
        Me.Controls.Add(Me.gridSummary)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Controls.Add(Me.fraHeader)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmPumpOffController2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
