Partial Class frmPCD2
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
		Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPCD2))
      Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.fraHeader = New System.Windows.Forms.GroupBox
      Me.lblSheetID = New System.Windows.Forms.Label
      Me.lblSubmitLevel = New System.Windows.Forms.Label
      Me.lblProjSponsor = New System.Windows.Forms.Label
      Me.lblProjName = New System.Windows.Forms.Label
      Me.lblFormTitle = New System.Windows.Forms.Label
      Me.lblSite = New System.Windows.Forms.Label
      Me.lblMeasure = New System.Windows.Forms.Label
      Me.lblSiteName = New System.Windows.Forms.Label
      Me.lblMeasureName = New System.Windows.Forms.Label
      Me.txtPCDSerial = New System.Windows.Forms.TextBox
      Me.txtPCDModel = New System.Windows.Forms.TextBox
      Me.txtPCDManufacturer = New System.Windows.Forms.TextBox
      Me.Label19 = New System.Windows.Forms.Label
      Me.Label20 = New System.Windows.Forms.Label
      Me.Label21 = New System.Windows.Forms.Label
      Me.Label22 = New System.Windows.Forms.Label
      Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
      Me.SpcNavBar1 = New TalmeZo.SPCNavBar
      Me.fraHeader.SuspendLayout()
      CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'fraHeader
      '
      Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
      Me.fraHeader.Controls.Add(Me.lblSheetID)
      Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
      Me.fraHeader.Controls.Add(Me.lblProjSponsor)
      Me.fraHeader.Controls.Add(Me.lblProjName)
      Me.fraHeader.Controls.Add(Me.lblFormTitle)
      Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
      Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
      Me.fraHeader.Location = New System.Drawing.Point(0, 0)
      Me.fraHeader.Name = "fraHeader"
      Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.fraHeader.Size = New System.Drawing.Size(630, 42)
      Me.fraHeader.TabIndex = 14
      Me.fraHeader.TabStop = False
      '
      'lblSheetID
      '
      Me.lblSheetID.AutoSize = True
      Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
      Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
      Me.lblSheetID.Name = "lblSheetID"
      Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.ScaleLayout1.SetScaleMode(Me.lblSheetID, AESC_LayoutEngine.ItemScaleMode.ScaleHorizontal)
      Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
      Me.lblSheetID.TabIndex = 30
      Me.lblSheetID.Text = "**"
      Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'lblSubmitLevel
      '
      Me.lblSubmitLevel.AutoSize = True
      Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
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
      Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
      Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
      Me.lblProjSponsor.Name = "lblProjSponsor"
      Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.ScaleLayout1.SetScaleMode(Me.lblProjSponsor, AESC_LayoutEngine.ItemScaleMode.ScaleHorizontal)
      Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
      Me.lblProjSponsor.TabIndex = 16
      Me.lblProjSponsor.Text = "**"
      Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'lblProjName
      '
      Me.lblProjName.AutoSize = True
      Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
      Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblProjName.Location = New System.Drawing.Point(615, 24)
      Me.lblProjName.Name = "lblProjName"
      Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.ScaleLayout1.SetScaleMode(Me.lblProjName, AESC_LayoutEngine.ItemScaleMode.ScaleHorizontal)
      Me.lblProjName.Size = New System.Drawing.Size(15, 14)
      Me.lblProjName.TabIndex = 15
      Me.lblProjName.Text = "**"
      Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'lblFormTitle
      '
      Me.lblFormTitle.AutoSize = True
      Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
      Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
      Me.lblFormTitle.Name = "lblFormTitle"
      Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.ScaleLayout1.SetScaleMode(Me.lblFormTitle, AESC_LayoutEngine.ItemScaleMode.ScaleHorizontal)
      Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
      Me.lblFormTitle.TabIndex = 31
      Me.lblFormTitle.Text = "**"
      Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'lblSite
      '
      Me.lblSite.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
      Me.lblSite.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSite.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblSite.Location = New System.Drawing.Point(8, 48)
      Me.lblSite.Name = "lblSite"
      Me.lblSite.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblSite.Size = New System.Drawing.Size(113, 17)
      Me.lblSite.TabIndex = 35
      Me.lblSite.Text = "Site Name"
      '
      'lblMeasure
      '
      Me.lblMeasure.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
      Me.lblMeasure.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblMeasure.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblMeasure.Location = New System.Drawing.Point(312, 48)
      Me.lblMeasure.Name = "lblMeasure"
      Me.lblMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblMeasure.Size = New System.Drawing.Size(129, 17)
      Me.lblMeasure.TabIndex = 32
      Me.lblMeasure.Text = "Measure Name"
      '
      'lblSiteName
      '
      Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
      Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblSiteName.Location = New System.Drawing.Point(128, 48)
      Me.lblSiteName.Name = "lblSiteName"
      Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblSiteName.Size = New System.Drawing.Size(169, 17)
      Me.lblSiteName.TabIndex = 28
      '
      'lblMeasureName
      '
      Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
      Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
      Me.lblMeasureName.Location = New System.Drawing.Point(448, 48)
      Me.lblMeasureName.Name = "lblMeasureName"
      Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
      Me.lblMeasureName.TabIndex = 23
      '
      'txtPCDSerial
      '
      Me.txtPCDSerial.AcceptsReturn = True
      Me.txtPCDSerial.BackColor = System.Drawing.SystemColors.Window
      Me.txtPCDSerial.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtPCDSerial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtPCDSerial.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtPCDSerial.Location = New System.Drawing.Point(496, 104)
      Me.txtPCDSerial.MaxLength = 48
      Me.txtPCDSerial.Name = "txtPCDSerial"
      Me.txtPCDSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtPCDSerial.Size = New System.Drawing.Size(128, 19)
      Me.txtPCDSerial.TabIndex = 2
      '
      'txtPCDModel
      '
      Me.txtPCDModel.AcceptsReturn = True
      Me.txtPCDModel.BackColor = System.Drawing.SystemColors.Window
      Me.txtPCDModel.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtPCDModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtPCDModel.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtPCDModel.Location = New System.Drawing.Point(320, 104)
      Me.txtPCDModel.MaxLength = 48
      Me.txtPCDModel.Name = "txtPCDModel"
      Me.txtPCDModel.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtPCDModel.Size = New System.Drawing.Size(104, 19)
      Me.txtPCDModel.TabIndex = 1
      '
      'txtPCDManufacturer
      '
      Me.txtPCDManufacturer.AcceptsReturn = True
      Me.txtPCDManufacturer.BackColor = System.Drawing.SystemColors.Window
      Me.txtPCDManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtPCDManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtPCDManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtPCDManufacturer.Location = New System.Drawing.Point(96, 104)
      Me.txtPCDManufacturer.MaxLength = 48
      Me.txtPCDManufacturer.Name = "txtPCDManufacturer"
      Me.txtPCDManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtPCDManufacturer.Size = New System.Drawing.Size(152, 19)
      Me.txtPCDManufacturer.TabIndex = 0
      '
      'Label19
      '
      Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
      Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label19.Location = New System.Drawing.Point(8, 104)
      Me.Label19.Name = "Label19"
      Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label19.Size = New System.Drawing.Size(80, 17)
      Me.Label19.TabIndex = 151
      Me.Label19.Text = "Manufacturer"
      '
      'Label20
      '
      Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
      Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label20.Location = New System.Drawing.Point(256, 104)
      Me.Label20.Name = "Label20"
      Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label20.Size = New System.Drawing.Size(56, 17)
      Me.Label20.TabIndex = 150
      Me.Label20.Text = "Model #"
      '
      'Label21
      '
      Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
      Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label21.Location = New System.Drawing.Point(440, 104)
      Me.Label21.Name = "Label21"
      Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label21.Size = New System.Drawing.Size(48, 17)
      Me.Label21.TabIndex = 149
      Me.Label21.Text = "Serial #"
      '
      'Label22
      '
      Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
      Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label22.Location = New System.Drawing.Point(8, 80)
      Me.Label22.Name = "Label22"
      Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label22.Size = New System.Drawing.Size(385, 17)
      Me.Label22.TabIndex = 145
      Me.Label22.Text = "Proposed Pulse Cooling Units"
      '
      'ScaleLayout1
      '
      Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleBoth
      Me.ScaleLayout1.IsSPCForm = True
      '
      'SpcNavBar1
      '
      Me.SpcNavBar1.BackEnabled = True
      Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.SpcNavBar1.FinishEnabled = True
      Me.SpcNavBar1.HelpEnabled = True
      Me.SpcNavBar1.HomeEnabled = True
      Me.SpcNavBar1.Location = New System.Drawing.Point(0, 366)
      Me.SpcNavBar1.Name = "SpcNavBar1"
      Me.SpcNavBar1.NextEnabled = True
      Me.SpcNavBar1.SaveEnabled = True
      Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
      Me.SpcNavBar1.TabIndex = 152
      '
      'frmPCD2
      '
      Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
      Me.ClientSize = New System.Drawing.Size(630, 420)
      Me.Controls.Add(Me.SpcNavBar1)
      Me.Controls.Add(Me.txtPCDSerial)
      Me.Controls.Add(Me.txtPCDModel)
      Me.Controls.Add(Me.txtPCDManufacturer)
      Me.Controls.Add(Me.Label19)
      Me.Controls.Add(Me.Label20)
      Me.Controls.Add(Me.Label21)
      Me.Controls.Add(Me.Label22)
      Me.Controls.Add(Me.fraHeader)
      Me.Controls.Add(Me.lblSite)
      Me.Controls.Add(Me.lblMeasure)
      Me.Controls.Add(Me.lblSiteName)
      Me.Controls.Add(Me.lblMeasureName)
      Me.ScaleLayout1.SetEnabled(Me, True)
      Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Location = New System.Drawing.Point(3, 22)
      Me.MinimumSize = New System.Drawing.Size(638, 454)
      Me.Name = "frmPCD2"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Pulse Cooling Device"
      Me.fraHeader.ResumeLayout(False)
      Me.fraHeader.PerformLayout()
      CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

   End Sub
   Public ToolTip1 As System.Windows.Forms.ToolTip
   Public WithEvents lblSheetID As System.Windows.Forms.Label
   Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
   Public WithEvents lblProjSponsor As System.Windows.Forms.Label
   Public WithEvents lblProjName As System.Windows.Forms.Label
   Public WithEvents lblFormTitle As System.Windows.Forms.Label
   Public WithEvents fraHeader As System.Windows.Forms.GroupBox
   Public WithEvents lblSite As System.Windows.Forms.Label
   Public WithEvents lblMeasure As System.Windows.Forms.Label
   Public WithEvents lblSiteName As System.Windows.Forms.Label
   Public WithEvents lblMeasureName As System.Windows.Forms.Label
   Public WithEvents Label19 As System.Windows.Forms.Label
   Public WithEvents Label20 As System.Windows.Forms.Label
   Public WithEvents Label21 As System.Windows.Forms.Label
   Public WithEvents Label22 As System.Windows.Forms.Label
   Public WithEvents txtPCDSerial As System.Windows.Forms.TextBox
   Public WithEvents txtPCDModel As System.Windows.Forms.TextBox
   Public WithEvents txtPCDManufacturer As System.Windows.Forms.TextBox
   Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
   Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
