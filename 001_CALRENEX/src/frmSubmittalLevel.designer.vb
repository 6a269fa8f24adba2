<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSubmittalLevel
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._optSubmittal_4 = New System.Windows.Forms.RadioButton
		Me._optSubmittal_3 = New System.Windows.Forms.RadioButton
		Me._optSubmittal_2 = New System.Windows.Forms.RadioButton
		Me._optSubmittal_1 = New System.Windows.Forms.RadioButton
		Me._optMethod_0 = New System.Windows.Forms.RadioButton
		Me._optMethod_1 = New System.Windows.Forms.RadioButton
		Me._optMethod_2 = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.Panel
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblEntryMethod = New System.Windows.Forms.Label
		Me.lblSubmittelLevel = New System.Windows.Forms.Label
		Me.optMethod = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
		Me.optSubmittal = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.Frame1.SuspendLayout()
		Me.fraHeader.SuspendLayout()
		CType(Me.optMethod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSubmittal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me._optSubmittal_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optSubmittal_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSubmittal_4.Enabled = False
		Me._optSubmittal_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSubmittal_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSubmittal.SetIndex(Me._optSubmittal_4, CType(4, Short))
		Me._optSubmittal_4.Location = New System.Drawing.Point(232, 168)
		Me._optSubmittal_4.Name = "_optSubmittal_4"
		Me._optSubmittal_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSubmittal_4.Size = New System.Drawing.Size(169, 17)
		Me._optSubmittal_4.TabIndex = 2
		Me._optSubmittal_4.TabStop = True
		Me._optSubmittal_4.Text = "Operating Report"
		Me.ToolTip1.SetToolTip(Me._optSubmittal_4, "Prepare the first year operations report")
		Me._optSubmittal_4.UseVisualStyleBackColor = False
		Me._optSubmittal_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optSubmittal_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSubmittal_3.Enabled = False
		Me._optSubmittal_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSubmittal_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSubmittal.SetIndex(Me._optSubmittal_3, CType(3, Short))
		Me._optSubmittal_3.Location = New System.Drawing.Point(232, 136)
		Me._optSubmittal_3.Name = "_optSubmittal_3"
		Me._optSubmittal_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSubmittal_3.Size = New System.Drawing.Size(169, 17)
		Me._optSubmittal_3.TabIndex = 1
		Me._optSubmittal_3.TabStop = True
		Me._optSubmittal_3.Text = "Installation Report"
		Me.ToolTip1.SetToolTip(Me._optSubmittal_3, "Prepare the installation report")
		Me._optSubmittal_3.UseVisualStyleBackColor = False
		Me._optSubmittal_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optSubmittal_2.Checked = True
		Me._optSubmittal_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSubmittal_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSubmittal_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSubmittal.SetIndex(Me._optSubmittal_2, CType(2, Short))
		Me._optSubmittal_2.Location = New System.Drawing.Point(232, 104)
		Me._optSubmittal_2.Name = "_optSubmittal_2"
		Me._optSubmittal_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSubmittal_2.Size = New System.Drawing.Size(169, 17)
		Me._optSubmittal_2.TabIndex = 0
		Me._optSubmittal_2.TabStop = True
		Me._optSubmittal_2.Text = "Project Application"
		Me.ToolTip1.SetToolTip(Me._optSubmittal_2, "Prepare the application report")
		Me._optSubmittal_2.UseVisualStyleBackColor = False
		Me._optSubmittal_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._optSubmittal_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSubmittal_1.Enabled = False
		Me._optSubmittal_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSubmittal_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSubmittal.SetIndex(Me._optSubmittal_1, CType(1, Short))
		Me._optSubmittal_1.Location = New System.Drawing.Point(232, 200)
		Me._optSubmittal_1.Name = "_optSubmittal_1"
		Me._optSubmittal_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSubmittal_1.Size = New System.Drawing.Size(169, 17)
		Me._optSubmittal_1.TabIndex = 3
		Me._optSubmittal_1.TabStop = True
		Me._optSubmittal_1.Text = "Pre-Application (Optional)"
		Me.ToolTip1.SetToolTip(Me._optSubmittal_1, "Prepare the optional Pre-Application report to reserve incentive funding")
		Me._optSubmittal_1.UseVisualStyleBackColor = False
		Me._optSubmittal_1.Visible = False
		Me._optMethod_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optMethod_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optMethod_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optMethod_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMethod.SetIndex(Me._optMethod_0, CType(0, Short))
		Me._optMethod_0.Location = New System.Drawing.Point(232, 0)
		Me._optMethod_0.Name = "_optMethod_0"
		Me._optMethod_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optMethod_0.Size = New System.Drawing.Size(169, 17)
		Me._optMethod_0.TabIndex = 4
		Me._optMethod_0.TabStop = True
		Me._optMethod_0.Text = "Complete Application"
		Me.ToolTip1.SetToolTip(Me._optMethod_0, "Steps through each input of entire application")
		Me._optMethod_0.UseVisualStyleBackColor = False
		Me._optMethod_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optMethod_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optMethod_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optMethod_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMethod.SetIndex(Me._optMethod_1, CType(1, Short))
		Me._optMethod_1.Location = New System.Drawing.Point(232, 32)
		Me._optMethod_1.Name = "_optMethod_1"
		Me._optMethod_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optMethod_1.Size = New System.Drawing.Size(169, 17)
		Me._optMethod_1.TabIndex = 5
		Me._optMethod_1.TabStop = True
		Me._optMethod_1.Text = "Step-by-Step"
		Me.ToolTip1.SetToolTip(Me._optMethod_1, "Steps through inputs of sections selected, select Express Entry to process all st" & _
		"eps ")
		Me._optMethod_1.UseVisualStyleBackColor = False
		Me._optMethod_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optMethod_2.Checked = True
		Me._optMethod_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optMethod_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optMethod_2.ForeColor = System.Drawing.Color.Black
		Me.optMethod.SetIndex(Me._optMethod_2, CType(2, Short))
		Me._optMethod_2.Location = New System.Drawing.Point(232, 64)
		Me._optMethod_2.Name = "_optMethod_2"
		Me._optMethod_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optMethod_2.Size = New System.Drawing.Size(169, 17)
		Me._optMethod_2.TabIndex = 6
		Me._optMethod_2.TabStop = True
		Me._optMethod_2.Text = "Screen Edit"
		Me.ToolTip1.SetToolTip(Me._optMethod_2, "Manually enter all data")
		Me._optMethod_2.UseVisualStyleBackColor = False
		Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Frame1.Controls.Add(Me._optMethod_0)
		Me.Frame1.Controls.Add(Me._optMethod_1)
		Me.Frame1.Controls.Add(Me._optMethod_2)
		Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(CType(Me.Frame1, System.Windows.Forms.Control), True)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 264)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(633, 89)
		Me.Frame1.TabIndex = 25
		Me.Frame1.Text = "Frame1"
		Me.fraHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.ScaleLayout1.SetEnabled(CType(Me.fraHeader, System.Windows.Forms.Control), True)
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(631, 42)
		Me.fraHeader.TabIndex = 14
		Me.fraHeader.TabStop = False
		Me.lblSheetID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblSheetID.AutoSize = True
		Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
		Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
		Me.lblSheetID.TabIndex = 19
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblFormTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblFormTitle.AutoSize = True
		Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFormTitle.Location = New System.Drawing.Point(309, 8)
		Me.lblFormTitle.Name = "lblFormTitle"
		Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
		Me.lblFormTitle.TabIndex = 18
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
		Me.lblSubmitLevel.TabIndex = 17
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
		Me.lblProjSponsor.TabIndex = 16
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
		Me.lblProjName.TabIndex = 15
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblEntryMethod.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblEntryMethod.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEntryMethod.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEntryMethod.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEntryMethod.Location = New System.Drawing.Point(160, 224)
		Me.lblEntryMethod.Name = "lblEntryMethod"
		Me.lblEntryMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEntryMethod.Size = New System.Drawing.Size(313, 25)
		Me.lblEntryMethod.TabIndex = 24
		Me.lblEntryMethod.Text = "Selection of Data Entry Method"
		Me.lblEntryMethod.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblSubmittelLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSubmittelLevel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSubmittelLevel.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSubmittelLevel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSubmittelLevel.Location = New System.Drawing.Point(124, 64)
		Me.lblSubmittelLevel.Name = "lblSubmittelLevel"
		Me.lblSubmittelLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSubmittelLevel.Size = New System.Drawing.Size(385, 25)
		Me.lblSubmittelLevel.TabIndex = 23
		Me.lblSubmittelLevel.Text = "Choose the Submittal Level you Wish to Enter"
		Me.lblSubmittelLevel.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleProperties
		Me.ScaleLayout1.IsSPCForm = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 376)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.Size = New System.Drawing.Size(632, 41)
		Me.SpcNavBar1.TabIndex = 26
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(632, 422)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me._optSubmittal_4)
		Me.Controls.Add(Me._optSubmittal_3)
		Me.Controls.Add(Me._optSubmittal_2)
		Me.Controls.Add(Me._optSubmittal_1)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.lblEntryMethod)
		Me.Controls.Add(Me.lblSubmittelLevel)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(CType(Me, System.Windows.Forms.Control), True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmSubmittalLevel"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Frame1.ResumeLayout(False)
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.optMethod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.optSubmittal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _optSubmittal_4 As System.Windows.Forms.RadioButton
    Public WithEvents _optSubmittal_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optSubmittal_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optSubmittal_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optMethod_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optMethod_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optMethod_2 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.Panel
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblEntryMethod As System.Windows.Forms.Label
    Public WithEvents lblSubmittelLevel As System.Windows.Forms.Label
	Public WithEvents optMethod As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents optSubmittal As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region 
End Class
