Partial Class frmPeak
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtJustify = New System.Windows.Forms.TextBox
        Me.lblIncentiveDesc = New System.Windows.Forms.Label
        Me.txtQualRed = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblTotalIncentive = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPeakRate = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPeak = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.pnlPeak = New System.Windows.Forms.Panel
        Me.cmbCity = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblkWSavings = New System.Windows.Forms.Label
        Me.lblCalculatedSavings = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkDEEREligible = New System.Windows.Forms.CheckBox
        Me.pnlFAT = New System.Windows.Forms.Panel
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.lblNPVLable = New System.Windows.Forms.Label
        Me.lblNPV = New System.Windows.Forms.Label
        Me.lblPBPlabel = New System.Windows.Forms.Label
        Me.lblIRR = New System.Windows.Forms.Label
        Me.lblPBP = New System.Windows.Forms.Label
        Me.lblIRRlabel = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPeak.SuspendLayout()
        Me.pnlFAT.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtJustify
        '
        Me.ScaleLayout1.SetEnabled(Me.txtJustify, True)
        Me.txtJustify.Location = New System.Drawing.Point(6, 184)
        Me.txtJustify.Multiline = True
        Me.txtJustify.Name = "txtJustify"
        Me.ScaleLayout1.SetScaleMode(Me.txtJustify, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.txtJustify.Size = New System.Drawing.Size(591, 52)
        Me.txtJustify.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtJustify, "Please indicate why eligible DEER savings exceed calculated savings.")
        '
        'lblIncentiveDesc
        '
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(7, 8)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblIncentiveDesc, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(213, 17)
        Me.lblIncentiveDesc.TabIndex = 154
        Me.lblIncentiveDesc.Text = "Total Incentive"
        Me.lblIncentiveDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQualRed
        '
        Me.txtQualRed.AcceptsReturn = True
        Me.txtQualRed.BackColor = System.Drawing.SystemColors.Window
        Me.txtQualRed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQualRed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQualRed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQualRed.Location = New System.Drawing.Point(230, 132)
        Me.txtQualRed.MaxLength = 0
        Me.txtQualRed.Name = "txtQualRed"
        Me.txtQualRed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.txtQualRed, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.txtQualRed.Size = New System.Drawing.Size(106, 20)
        Me.txtQualRed.TabIndex = 3
        Me.txtQualRed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.fraHeader.Size = New System.Drawing.Size(628, 42)
        Me.fraHeader.TabIndex = 0
        Me.fraHeader.TabStop = False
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
        Me.lblProjName.TabIndex = 5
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
        Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 4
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
        Me.lblSubmitLevel.TabIndex = 3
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
        Me.lblFormTitle.TabIndex = 2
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
        Me.lblSheetID.TabIndex = 1
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line1.Location = New System.Drawing.Point(230, 273)
        Me.Line1.Name = "Line1"
        Me.ScaleLayout1.SetScaleMode(Me.Line1, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.Line1.Size = New System.Drawing.Size(106, 1)
        Me.Line1.TabIndex = 18
        '
        'lblTotalIncentive
        '
        Me.lblTotalIncentive.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotalIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.lblTotalIncentive, True)
        Me.lblTotalIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalIncentive.Location = New System.Drawing.Point(230, 282)
        Me.lblTotalIncentive.Name = "lblTotalIncentive"
        Me.lblTotalIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblTotalIncentive, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblTotalIncentive.Size = New System.Drawing.Size(106, 17)
        Me.lblTotalIncentive.TabIndex = 22
        Me.lblTotalIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.Label4, True)
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(7, 282)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.Label4, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.Label4.Size = New System.Drawing.Size(213, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Qualified Peak Demand Incentive"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.Label3, True)
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 248)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.Label3, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.Label3.Size = New System.Drawing.Size(213, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Eligible Incentive Rate"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPeakRate
        '
        Me.lblPeakRate.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeakRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPeakRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeakRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeakRate.Location = New System.Drawing.Point(230, 248)
        Me.lblPeakRate.Name = "lblPeakRate"
        Me.lblPeakRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblPeakRate, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblPeakRate.Size = New System.Drawing.Size(106, 17)
        Me.lblPeakRate.TabIndex = 19
        Me.lblPeakRate.Text = "100"
        Me.lblPeakRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.Label2, True)
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.Label2, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.Label2.Size = New System.Drawing.Size(213, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Eligible Peak Demand Savings (kW)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPeak
        '
        Me.lblPeak.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPeak.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPeak.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeak.Location = New System.Drawing.Point(7, 33)
        Me.lblPeak.Name = "lblPeak"
        Me.lblPeak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblPeak, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblPeak.Size = New System.Drawing.Size(591, 33)
        Me.lblPeak.TabIndex = 16
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.GrowWidth
        Me.ScaleLayout1.IsSPCForm = True
        '
        'pnlPeak
        '
        Me.pnlPeak.Controls.Add(Me.Label3)
        Me.pnlPeak.Controls.Add(Me.lblPeakRate)
        Me.pnlPeak.Controls.Add(Me.cmbCity)
        Me.pnlPeak.Controls.Add(Me.Label1)
        Me.pnlPeak.Controls.Add(Me.txtJustify)
        Me.pnlPeak.Controls.Add(Me.lblkWSavings)
        Me.pnlPeak.Controls.Add(Me.Label4)
        Me.pnlPeak.Controls.Add(Me.lblCalculatedSavings)
        Me.pnlPeak.Controls.Add(Me.Label5)
        Me.pnlPeak.Controls.Add(Me.chkDEEREligible)
        Me.pnlPeak.Controls.Add(Me.lblTotalIncentive)
        Me.pnlPeak.Controls.Add(Me.Line1)
        Me.pnlPeak.Controls.Add(Me.Label2)
        Me.pnlPeak.Controls.Add(Me.lblPeak)
        Me.pnlPeak.Controls.Add(Me.txtQualRed)
        Me.ScaleLayout1.SetEnabled(Me.pnlPeak, True)
        Me.pnlPeak.Location = New System.Drawing.Point(0, 48)
        Me.pnlPeak.Name = "pnlPeak"
        Me.ScaleLayout1.SetScaleMode(Me.pnlPeak, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.pnlPeak.Size = New System.Drawing.Size(623, 316)
        Me.pnlPeak.TabIndex = 168
        '
        'cmbCity
        '
        Me.cmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScaleLayout1.SetEnabled(Me.cmbCity, True)
        Me.cmbCity.FormattingEnabled = True
        Me.cmbCity.Location = New System.Drawing.Point(44, 3)
        Me.cmbCity.Name = "cmbCity"
        Me.ScaleLayout1.SetScaleMode(Me.cmbCity, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.cmbCity.Size = New System.Drawing.Size(190, 22)
        Me.cmbCity.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 17)
        Me.Label1.TabIndex = 162
        Me.Label1.Text = "City:"
        '
        'lblkWSavings
        '
        Me.lblkWSavings.BackColor = System.Drawing.SystemColors.Control
        Me.ScaleLayout1.SetEnabled(Me.lblkWSavings, True)
        Me.lblkWSavings.Location = New System.Drawing.Point(230, 108)
        Me.lblkWSavings.Name = "lblkWSavings"
        Me.ScaleLayout1.SetScaleMode(Me.lblkWSavings, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblkWSavings.Size = New System.Drawing.Size(106, 17)
        Me.lblkWSavings.TabIndex = 26
        Me.lblkWSavings.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCalculatedSavings
        '
        Me.lblCalculatedSavings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ScaleLayout1.SetEnabled(Me.lblCalculatedSavings, True)
        Me.lblCalculatedSavings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCalculatedSavings.Location = New System.Drawing.Point(7, 108)
        Me.lblCalculatedSavings.Name = "lblCalculatedSavings"
        Me.ScaleLayout1.SetScaleMode(Me.lblCalculatedSavings, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblCalculatedSavings.Size = New System.Drawing.Size(213, 17)
        Me.lblCalculatedSavings.TabIndex = 25
        Me.lblCalculatedSavings.Text = "Calculated kW Savings"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(7, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.Label5, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.Label5.Size = New System.Drawing.Size(321, 21)
        Me.Label5.TabIndex = 166
        Me.Label5.Text = "Reason calculated savings differs from eligible savings:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDEEREligible
        '
        Me.chkDEEREligible.AutoSize = True
        Me.chkDEEREligible.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkDEEREligible.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEEREligible.Checked = True
        Me.chkDEEREligible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDEEREligible.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDEEREligible.Location = New System.Drawing.Point(7, 81)
        Me.chkDEEREligible.Name = "chkDEEREligible"
        Me.ScaleLayout1.SetScaleMode(Me.chkDEEREligible, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.chkDEEREligible.Size = New System.Drawing.Size(403, 18)
        Me.chkDEEREligible.TabIndex = 2
        Me.chkDEEREligible.Text = "Equipment operates during the peak demand period defined above?"
        Me.chkDEEREligible.UseVisualStyleBackColor = False
        '
        'pnlFAT
        '
        Me.pnlFAT.Controls.Add(Me.lblIncentiveDesc)
        Me.pnlFAT.Controls.Add(Me.lblIncentive)
        Me.pnlFAT.Controls.Add(Me.lblNPVLable)
        Me.pnlFAT.Controls.Add(Me.lblNPV)
        Me.pnlFAT.Controls.Add(Me.lblPBPlabel)
        Me.pnlFAT.Controls.Add(Me.lblIRR)
        Me.pnlFAT.Controls.Add(Me.lblPBP)
        Me.pnlFAT.Controls.Add(Me.lblIRRlabel)
        Me.ScaleLayout1.SetEnabled(Me.pnlFAT, True)
        Me.pnlFAT.Location = New System.Drawing.Point(0, 370)
        Me.pnlFAT.Name = "pnlFAT"
        Me.ScaleLayout1.SetScaleMode(Me.pnlFAT, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.pnlFAT.Size = New System.Drawing.Size(622, 55)
        Me.pnlFAT.TabIndex = 167
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(230, 8)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblIncentive, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblIncentive.Size = New System.Drawing.Size(106, 17)
        Me.lblIncentive.TabIndex = 155
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNPVLable
        '
        Me.lblNPVLable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNPVLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPVLable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPVLable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPVLable.Location = New System.Drawing.Point(7, 31)
        Me.lblNPVLable.Name = "lblNPVLable"
        Me.lblNPVLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblNPVLable, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblNPVLable.Size = New System.Drawing.Size(213, 17)
        Me.lblNPVLable.TabIndex = 156
        Me.lblNPVLable.Text = "Net Present Value"
        Me.lblNPVLable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNPV
        '
        Me.lblNPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNPV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNPV.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.lblNPV, True)
        Me.lblNPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPV.Location = New System.Drawing.Point(230, 31)
        Me.lblNPV.Name = "lblNPV"
        Me.lblNPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblNPV, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblNPV.Size = New System.Drawing.Size(106, 17)
        Me.lblNPV.TabIndex = 157
        Me.lblNPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPBPlabel
        '
        Me.lblPBPlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPBPlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.lblPBPlabel, True)
        Me.lblPBPlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBPlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBPlabel.Location = New System.Drawing.Point(350, 8)
        Me.lblPBPlabel.Name = "lblPBPlabel"
        Me.lblPBPlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblPBPlabel, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblPBPlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblPBPlabel.TabIndex = 158
        Me.lblPBPlabel.Text = "Payback Period"
        Me.lblPBPlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIRR
        '
        Me.lblIRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIRR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRR.Location = New System.Drawing.Point(492, 31)
        Me.lblIRR.Name = "lblIRR"
        Me.lblIRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblIRR, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblIRR.Size = New System.Drawing.Size(105, 17)
        Me.lblIRR.TabIndex = 161
        Me.lblIRR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPBP
        '
        Me.lblPBP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPBP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPBP.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.lblPBP, True)
        Me.lblPBP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBP.Location = New System.Drawing.Point(492, 8)
        Me.lblPBP.Name = "lblPBP"
        Me.lblPBP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblPBP, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblPBP.Size = New System.Drawing.Size(105, 17)
        Me.lblPBP.TabIndex = 159
        Me.lblPBP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIRRlabel
        '
        Me.lblIRRlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIRRlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRRlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRlabel.Location = New System.Drawing.Point(349, 31)
        Me.lblIRRlabel.Name = "lblIRRlabel"
        Me.lblIRRlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleLayout1.SetScaleMode(Me.lblIRRlabel, AESC_LayoutEngine.ItemScaleMode.GrowWidth)
        Me.lblIRRlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblIRRlabel.TabIndex = 160
        Me.lblIRRlabel.Text = "Internal Rate of Return"
        Me.lblIRRlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.ButtonHeight = 28
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 477)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(631, 60)
        Me.SpcNavBar1.TabIndex = 23
        '
        'frmPeak
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(631, 537)
        Me.Controls.Add(Me.pnlPeak)
        Me.Controls.Add(Me.pnlFAT)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.fraHeader)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MinimumSize = New System.Drawing.Size(639, 571)
        Me.Name = "frmPeak"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Form1"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPeak.ResumeLayout(False)
        Me.pnlPeak.PerformLayout()
        Me.pnlFAT.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents txtQualRed As System.Windows.Forms.TextBox
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblTotalIncentive As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblPeakRate As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblPeak As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents chkDEEREligible As System.Windows.Forms.CheckBox
    Friend WithEvents lblCalculatedSavings As System.Windows.Forms.Label
    Friend WithEvents lblkWSavings As System.Windows.Forms.Label
    Public WithEvents lblIRR As System.Windows.Forms.Label
    Public WithEvents lblIRRlabel As System.Windows.Forms.Label
    Public WithEvents lblPBP As System.Windows.Forms.Label
    Public WithEvents lblPBPlabel As System.Windows.Forms.Label
    Public WithEvents lblNPV As System.Windows.Forms.Label
    Public WithEvents lblNPVLable As System.Windows.Forms.Label
    Public WithEvents lblIncentive As System.Windows.Forms.Label
    Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbCity As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtJustify As System.Windows.Forms.TextBox
    Friend WithEvents pnlFAT As System.Windows.Forms.Panel
    Friend WithEvents pnlPeak As System.Windows.Forms.Panel
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
