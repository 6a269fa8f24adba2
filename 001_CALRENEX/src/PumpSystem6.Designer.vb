Partial Class PumpSystem6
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlFlowController = New System.Windows.Forms.Panel
        Me.lblEfficiencyMinSpeed = New System.Windows.Forms.Label
        Me.lblMinOperatingSpeed = New System.Windows.Forms.Label
        Me.lblFullLoadEfficiency = New System.Windows.Forms.Label
        Me.txtEfficiencyMinSpeed = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMinOperatingSpeed = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFullLoadEfficiency = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.pnlCompressorReplacement = New System.Windows.Forms.Panel
        Me.cmbCompressorChange2 = New System.Windows.Forms.ComboBox
        Me.cmbCompressorChange1 = New System.Windows.Forms.ComboBox
        Me.cmbCompressorChange0 = New System.Windows.Forms.ComboBox
        Me.lblCompressor1 = New System.Windows.Forms.Label
        Me.lblCompressor2 = New System.Windows.Forms.Label
        Me.lblCompressor0 = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.chkHasReplacement = New System.Windows.Forms.CheckBox
        Me.chkHasFlowController = New System.Windows.Forms.CheckBox
        Me.pnlFlowController.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        Me.pnlCompressorReplacement.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFlowController
        '
        Me.pnlFlowController.Controls.Add(Me.lblEfficiencyMinSpeed)
        Me.pnlFlowController.Controls.Add(Me.lblMinOperatingSpeed)
        Me.pnlFlowController.Controls.Add(Me.lblFullLoadEfficiency)
        Me.pnlFlowController.Controls.Add(Me.txtEfficiencyMinSpeed)
        Me.pnlFlowController.Controls.Add(Me.Label10)
        Me.pnlFlowController.Controls.Add(Me.txtMinOperatingSpeed)
        Me.pnlFlowController.Controls.Add(Me.Label2)
        Me.pnlFlowController.Controls.Add(Me.txtFullLoadEfficiency)
        Me.pnlFlowController.Controls.Add(Me.Label19)
        Me.ScaleLayout1.SetEnabled(pnlFlowController, True)
        Me.pnlFlowController.Location = New System.Drawing.Point(8, 225)
        Me.pnlFlowController.Name = "pnlFlowController"
        Me.pnlFlowController.Size = New System.Drawing.Size(616, 104)
        Me.pnlFlowController.TabIndex = 164
        '
        'lblEfficiencyMinSpeed
        '
        Me.lblEfficiencyMinSpeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEfficiencyMinSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEfficiencyMinSpeed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEfficiencyMinSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEfficiencyMinSpeed.Location = New System.Drawing.Point(304, 56)
        Me.lblEfficiencyMinSpeed.Name = "lblEfficiencyMinSpeed"
        Me.lblEfficiencyMinSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEfficiencyMinSpeed.Size = New System.Drawing.Size(88, 17)
        Me.lblEfficiencyMinSpeed.TabIndex = 132
        Me.lblEfficiencyMinSpeed.Text = "XX% (Typical)"
        Me.lblEfficiencyMinSpeed.Visible = False
        '
        'lblMinOperatingSpeed
        '
        Me.lblMinOperatingSpeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMinOperatingSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMinOperatingSpeed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinOperatingSpeed.ForeColor = System.Drawing.Color.Black
        Me.lblMinOperatingSpeed.Location = New System.Drawing.Point(304, 32)
        Me.lblMinOperatingSpeed.Name = "lblMinOperatingSpeed"
        Me.lblMinOperatingSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMinOperatingSpeed.Size = New System.Drawing.Size(88, 17)
        Me.lblMinOperatingSpeed.TabIndex = 131
        Me.lblMinOperatingSpeed.Text = "50% (Typical)"
        '
        'lblFullLoadEfficiency
        '
        Me.lblFullLoadEfficiency.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFullLoadEfficiency.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFullLoadEfficiency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullLoadEfficiency.ForeColor = System.Drawing.Color.Black
        Me.lblFullLoadEfficiency.Location = New System.Drawing.Point(304, 8)
        Me.lblFullLoadEfficiency.Name = "lblFullLoadEfficiency"
        Me.lblFullLoadEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFullLoadEfficiency.Size = New System.Drawing.Size(88, 17)
        Me.lblFullLoadEfficiency.TabIndex = 130
        Me.lblFullLoadEfficiency.Text = "XX% (Typical)"
        '
        'txtEfficiencyMinSpeed
        '
        Me.txtEfficiencyMinSpeed.AcceptsReturn = True
        Me.txtEfficiencyMinSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.txtEfficiencyMinSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEfficiencyMinSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEfficiencyMinSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEfficiencyMinSpeed.Location = New System.Drawing.Point(232, 56)
        Me.txtEfficiencyMinSpeed.MaxLength = 48
        Me.txtEfficiencyMinSpeed.Name = "txtEfficiencyMinSpeed"
        Me.txtEfficiencyMinSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEfficiencyMinSpeed.Size = New System.Drawing.Size(64, 20)
        Me.txtEfficiencyMinSpeed.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtEfficiencyMinSpeed, "Efficiency of the variable speed drive when operatng at minimum speed.")
        Me.txtEfficiencyMinSpeed.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(216, 17)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "Efficiency At Min. Speed (%)"
        Me.Label10.Visible = False
        '
        'txtMinOperatingSpeed
        '
        Me.txtMinOperatingSpeed.AcceptsReturn = True
        Me.txtMinOperatingSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinOperatingSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMinOperatingSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOperatingSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMinOperatingSpeed.Location = New System.Drawing.Point(232, 32)
        Me.txtMinOperatingSpeed.MaxLength = 48
        Me.txtMinOperatingSpeed.Name = "txtMinOperatingSpeed"
        Me.txtMinOperatingSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMinOperatingSpeed.Size = New System.Drawing.Size(64, 20)
        Me.txtMinOperatingSpeed.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtMinOperatingSpeed, "Minimum operating speed of the variable speed drive (as a percentage of full load" & _
                " speed).")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(216, 17)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Minimum Operating Speed (%)"
        '
        'txtFullLoadEfficiency
        '
        Me.txtFullLoadEfficiency.AcceptsReturn = True
        Me.txtFullLoadEfficiency.BackColor = System.Drawing.SystemColors.Window
        Me.txtFullLoadEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFullLoadEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullLoadEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFullLoadEfficiency.Location = New System.Drawing.Point(232, 8)
        Me.txtFullLoadEfficiency.MaxLength = 48
        Me.txtFullLoadEfficiency.Name = "txtFullLoadEfficiency"
        Me.txtFullLoadEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFullLoadEfficiency.Size = New System.Drawing.Size(64, 20)
        Me.txtFullLoadEfficiency.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFullLoadEfficiency, "Full load efficiency of the variable speed drive.")
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(216, 17)
        Me.Label19.TabIndex = 120
        Me.Label19.Text = "Full Load Efficiency (%)"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleAuto
        Me.ScaleLayout1.IsSPCForm = True
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.ScaleLayout1.SetEnabled(fraHeader, True)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 1)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 168
        Me.fraHeader.TabStop = False
        '
        'lblSheetID
        '
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 30
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblProjName.Location = New System.Drawing.Point(615, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 15
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblFormTitle.TabIndex = 31
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlCompressorReplacement
        '
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbCompressorChange2)
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbCompressorChange1)
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbCompressorChange0)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblCompressor1)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblCompressor2)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblCompressor0)
        Me.ScaleLayout1.SetEnabled(pnlCompressorReplacement, True)
        Me.pnlCompressorReplacement.Location = New System.Drawing.Point(8, 129)
        Me.pnlCompressorReplacement.Name = "pnlCompressorReplacement"
        Me.pnlCompressorReplacement.Size = New System.Drawing.Size(616, 80)
        Me.pnlCompressorReplacement.TabIndex = 162
        '
        'cmbCompressorChange2
        '
        Me.cmbCompressorChange2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompressorChange2.Items.AddRange(New Object() {"Pump Only", "Motor Only", "Pump And Motor"})
        Me.cmbCompressorChange2.Location = New System.Drawing.Point(192, 56)
        Me.cmbCompressorChange2.Name = "cmbCompressorChange2"
        Me.cmbCompressorChange2.Size = New System.Drawing.Size(152, 22)
        Me.cmbCompressorChange2.TabIndex = 2
        Me.cmbCompressorChange2.Visible = False
        '
        'cmbCompressorChange1
        '
        Me.cmbCompressorChange1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompressorChange1.Items.AddRange(New Object() {"Pump Only", "Motor Only", "Pump And Motor"})
        Me.cmbCompressorChange1.Location = New System.Drawing.Point(192, 32)
        Me.cmbCompressorChange1.Name = "cmbCompressorChange1"
        Me.cmbCompressorChange1.Size = New System.Drawing.Size(152, 22)
        Me.cmbCompressorChange1.TabIndex = 1
        Me.cmbCompressorChange1.Visible = False
        '
        'cmbCompressorChange0
        '
        Me.cmbCompressorChange0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompressorChange0.Items.AddRange(New Object() {"Pump Only", "Motor Only", "Pump And Motor"})
        Me.cmbCompressorChange0.Location = New System.Drawing.Point(192, 8)
        Me.cmbCompressorChange0.Name = "cmbCompressorChange0"
        Me.cmbCompressorChange0.Size = New System.Drawing.Size(152, 22)
        Me.cmbCompressorChange0.TabIndex = 0
        '
        'lblCompressor1
        '
        Me.lblCompressor1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCompressor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressor1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressor1.ForeColor = System.Drawing.Color.Black
        Me.lblCompressor1.Location = New System.Drawing.Point(8, 32)
        Me.lblCompressor1.Name = "lblCompressor1"
        Me.lblCompressor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressor1.Size = New System.Drawing.Size(176, 17)
        Me.lblCompressor1.TabIndex = 177
        Me.lblCompressor1.Text = "Pump #1"
        Me.lblCompressor1.Visible = False
        '
        'lblCompressor2
        '
        Me.lblCompressor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCompressor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressor2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressor2.ForeColor = System.Drawing.Color.Black
        Me.lblCompressor2.Location = New System.Drawing.Point(8, 56)
        Me.lblCompressor2.Name = "lblCompressor2"
        Me.lblCompressor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressor2.Size = New System.Drawing.Size(176, 17)
        Me.lblCompressor2.TabIndex = 173
        Me.lblCompressor2.Text = "Pump #1"
        Me.lblCompressor2.Visible = False
        '
        'lblCompressor0
        '
        Me.lblCompressor0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCompressor0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressor0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressor0.ForeColor = System.Drawing.Color.Black
        Me.lblCompressor0.Location = New System.Drawing.Point(8, 8)
        Me.lblCompressor0.Name = "lblCompressor0"
        Me.lblCompressor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressor0.Size = New System.Drawing.Size(176, 17)
        Me.lblCompressor0.TabIndex = 169
        Me.lblCompressor0.Text = "Pump #1"
        '
        'lblSite
        '
        Me.lblSite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSite.Location = New System.Drawing.Point(8, 49)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSite.Size = New System.Drawing.Size(113, 17)
        Me.lblSite.TabIndex = 173
        Me.lblSite.Text = "Site Name"
        '
        'lblMeasure
        '
        Me.lblMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasure.Location = New System.Drawing.Point(312, 49)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasure.Size = New System.Drawing.Size(129, 17)
        Me.lblMeasure.TabIndex = 172
        Me.lblMeasure.Text = "Measure Name"
        '
        'lblSiteName
        '
        Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteName.Location = New System.Drawing.Point(128, 49)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteName.Size = New System.Drawing.Size(169, 17)
        Me.lblSiteName.TabIndex = 171
        '
        'lblMeasureName
        '
        Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureName.Location = New System.Drawing.Point(448, 49)
        Me.lblMeasureName.Name = "lblMeasureName"
        Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
        Me.lblMeasureName.TabIndex = 170
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(96, 81)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 169
        Me.lblEquipDescp.Text = "Measure Specification"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 380)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 47)
        Me.SpcNavBar1.TabIndex = 177
        '
        'chkHasReplacement
        '
        Me.chkHasReplacement.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkHasReplacement.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHasReplacement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkHasReplacement.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHasReplacement.Location = New System.Drawing.Point(8, 109)
        Me.chkHasReplacement.Name = "chkHasReplacement"
        Me.chkHasReplacement.Size = New System.Drawing.Size(296, 20)
        Me.chkHasReplacement.TabIndex = 178
        Me.chkHasReplacement.Text = "Pump Replacement/Modification"
        Me.ToolTip1.SetToolTip(Me.chkHasReplacement, "Check if replacing/modifying pump")
        Me.chkHasReplacement.UseVisualStyleBackColor = False
        '
        'chkHasFlowController
        '
        Me.chkHasFlowController.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkHasFlowController.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHasFlowController.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkHasFlowController.Location = New System.Drawing.Point(8, 208)
        Me.chkHasFlowController.Name = "chkHasFlowController"
        Me.chkHasFlowController.Size = New System.Drawing.Size(297, 19)
        Me.chkHasFlowController.TabIndex = 179
        Me.chkHasFlowController.Text = "Variable Speed Drive Installation"
        Me.chkHasFlowController.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.chkHasFlowController, "Check if installing VSD")
        Me.chkHasFlowController.UseVisualStyleBackColor = False
        '
        'PumpSystem6
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 427)
        Me.Controls.Add(Me.chkHasFlowController)
        Me.Controls.Add(Me.chkHasReplacement)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.pnlCompressorReplacement)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.pnlFlowController)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "PumpSystem6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PumpSystem6"
        Me.pnlFlowController.ResumeLayout(False)
        Me.pnlFlowController.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.pnlCompressorReplacement.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Friend WithEvents pnlFlowController As System.Windows.Forms.Panel
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Friend WithEvents pnlCompressorReplacement As System.Windows.Forms.Panel
	Friend WithEvents cmbCompressorChange2 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCompressorChange1 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCompressorChange0 As System.Windows.Forms.ComboBox
	Public WithEvents lblCompressor1 As System.Windows.Forms.Label
	Public WithEvents lblCompressor2 As System.Windows.Forms.Label
	Public WithEvents lblCompressor0 As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents txtFullLoadEfficiency As System.Windows.Forms.TextBox
    Public WithEvents txtMinOperatingSpeed As System.Windows.Forms.TextBox
    Public WithEvents lblEfficiencyMinSpeed As System.Windows.Forms.Label
    Public WithEvents lblMinOperatingSpeed As System.Windows.Forms.Label
	Public WithEvents lblFullLoadEfficiency As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents chkHasReplacement As System.Windows.Forms.CheckBox
	Friend WithEvents chkHasFlowController As System.Windows.Forms.CheckBox
    Public WithEvents txtEfficiencyMinSpeed As System.Windows.Forms.TextBox
#End Region 
End Class
