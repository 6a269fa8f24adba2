<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PeakOccupancySensor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents gridSummary As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents cmbLineItem As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents txtIncentive As System.Windows.Forms.TextBox
    Public WithEvents txtNumTypeB As System.Windows.Forms.TextBox
    Public WithEvents txtNumTypeA As System.Windows.Forms.TextBox
    Public WithEvents txtSiteName As System.Windows.Forms.TextBox
    Public WithEvents txtNumTypeC As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PeakOccupancySensor))
        Me.gridSummary = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.txtIncentive = New System.Windows.Forms.TextBox()
        Me.txtNumTypeB = New System.Windows.Forms.TextBox()
        Me.txtNumTypeA = New System.Windows.Forms.TextBox()
        Me.cmbLineItem = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.txtSiteName = New System.Windows.Forms.TextBox()
        Me.txtNumTypeC = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridSummary
        '
        Me.gridSummary.Location = New System.Drawing.Point(7, 192)
        Me.gridSummary.Name = "gridSummary"
        Me.gridSummary.OcxState = CType(resources.GetObject("gridSummary.OcxState"), System.Windows.Forms.AxHost.State)
        Me.gridSummary.Size = New System.Drawing.Size(617, 177)
        Me.gridSummary.TabIndex = 5
        '
        'txtIncentive
        '
        Me.txtIncentive.AcceptsReturn = True
        Me.txtIncentive.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.txtIncentive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncentive.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIncentive.Location = New System.Drawing.Point(472, 112)
        Me.txtIncentive.MaxLength = 0
        Me.txtIncentive.Name = "txtIncentive"
        Me.txtIncentive.ReadOnly = True
        Me.txtIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIncentive.Size = New System.Drawing.Size(152, 19)
        Me.txtIncentive.TabIndex = 64
        '
        'txtNumTypeB
        '
        Me.txtNumTypeB.AcceptsReturn = True
        Me.txtNumTypeB.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumTypeB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumTypeB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumTypeB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumTypeB.Location = New System.Drawing.Point(224, 136)
        Me.txtNumTypeB.MaxLength = 0
        Me.txtNumTypeB.Name = "txtNumTypeB"
        Me.txtNumTypeB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumTypeB.Size = New System.Drawing.Size(104, 19)
        Me.txtNumTypeB.TabIndex = 2
        '
        'txtNumTypeA
        '
        Me.txtNumTypeA.AcceptsReturn = True
        Me.txtNumTypeA.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumTypeA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumTypeA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumTypeA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumTypeA.Location = New System.Drawing.Point(224, 112)
        Me.txtNumTypeA.MaxLength = 0
        Me.txtNumTypeA.Name = "txtNumTypeA"
        Me.txtNumTypeA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumTypeA.Size = New System.Drawing.Size(104, 19)
        Me.txtNumTypeA.TabIndex = 1
        '
        'cmbLineItem
        '
        Me.cmbLineItem.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLineItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLineItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLineItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLineItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLineItem.Location = New System.Drawing.Point(224, 88)
        Me.cmbLineItem.Name = "cmbLineItem"
        Me.cmbLineItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLineItem.Size = New System.Drawing.Size(104, 22)
        Me.cmbLineItem.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(208, 17)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Num High Bay Sensors"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(208, 17)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Num Wall or Ceiling Mount Sensors"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(208, 17)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Site"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(352, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(112, 17)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Site Name"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(208, 17)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "Num Wallbox Sensors"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(352, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(112, 17)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Incentive"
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
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 65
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
        Me.lblSheetID.TabIndex = 21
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
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 20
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
        Me.lblSubmitLevel.TabIndex = 19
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
        Me.lblProjSponsor.TabIndex = 18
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
        Me.lblProjName.TabIndex = 17
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSiteName
        '
        Me.txtSiteName.AcceptsReturn = True
        Me.txtSiteName.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.txtSiteName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSiteName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiteName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSiteName.Location = New System.Drawing.Point(472, 88)
        Me.txtSiteName.MaxLength = 0
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.ReadOnly = True
        Me.txtSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSiteName.Size = New System.Drawing.Size(152, 19)
        Me.txtSiteName.TabIndex = 66
        '
        'txtNumTypeC
        '
        Me.txtNumTypeC.AcceptsReturn = True
        Me.txtNumTypeC.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumTypeC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumTypeC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumTypeC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumTypeC.Location = New System.Drawing.Point(224, 160)
        Me.txtNumTypeC.MaxLength = 0
        Me.txtNumTypeC.Name = "txtNumTypeC"
        Me.txtNumTypeC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumTypeC.Size = New System.Drawing.Size(104, 19)
        Me.txtNumTypeC.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(179, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(273, 17)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Measure Information"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = CType(3, AESC_LayoutEngine.ItemScaleMode)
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
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 69
        '
        'PeakOccupancySensor
        '
        Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNumTypeC)
        Me.Controls.Add(Me.txtSiteName)
        Me.Controls.Add(Me.txtIncentive)
        Me.Controls.Add(Me.txtNumTypeB)
        Me.Controls.Add(Me.txtNumTypeA)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.cmbLineItem)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.gridSummary)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "PeakOccupancySensor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PeakOccupancySensor"
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
