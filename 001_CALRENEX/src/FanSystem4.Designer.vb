Partial Class FanSystem4
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblSiteName = New System.Windows.Forms.Label
		Me.lblMeasureName = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmbDataType = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.cmbNumModes = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmbReplacement1 = New System.Windows.Forms.ComboBox
		Me.lblReplacement2 = New System.Windows.Forms.Label
		Me.cmbReplacement2 = New System.Windows.Forms.ComboBox
		Me.grdModes = New System.Windows.Forms.DataGridView
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.grdModes, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraHeader
		'
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 100
		Me.fraHeader.TabStop = False
		'
		'lblSubmitLevel
		'
		Me.lblSubmitLevel.AutoSize = True
		Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 8)
		Me.lblSubmitLevel.Name = "lblSubmitLevel"
		Me.lblSubmitLevel.TabIndex = 101
		Me.lblSubmitLevel.Text = "**"
		Me.lblSubmitLevel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		'
		'lblFormTitle
		'
		Me.lblFormTitle.AutoSize = True
		Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
		Me.lblFormTitle.Name = "lblFormTitle"
		Me.lblFormTitle.TabIndex = 102
		Me.lblFormTitle.Text = "**"
		Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSheetID
		'
		Me.lblSheetID.AutoSize = True
		Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.TabIndex = 103
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblProjSponsor
		'
		Me.lblProjSponsor.AutoSize = True
		Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
		Me.lblProjSponsor.Name = "lblProjSponsor"
		Me.lblProjSponsor.TabIndex = 104
		Me.lblProjSponsor.Text = "**"
		Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblProjName
		'
		Me.lblProjName.AutoSize = True
		Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjName.Location = New System.Drawing.Point(615, 24)
		Me.lblProjName.Name = "lblProjName"
		Me.lblProjName.TabIndex = 105
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblSiteName
		'
		Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSiteName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSiteName.Location = New System.Drawing.Point(8, 48)
		Me.lblSiteName.Name = "lblSiteName"
		Me.lblSiteName.Size = New System.Drawing.Size(300, 19)
		Me.lblSiteName.TabIndex = 0
		'
		'lblMeasureName
		'
		Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMeasureName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMeasureName.Location = New System.Drawing.Point(320, 48)
		Me.lblMeasureName.Name = "lblMeasureName"
		Me.lblMeasureName.Size = New System.Drawing.Size(300, 19)
		Me.lblMeasureName.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(8, 80)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(150, 19)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Operating Data"
		'
		'cmbDataType
		'
		Me.cmbDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbDataType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbDataType.Location = New System.Drawing.Point(168, 80)
		Me.cmbDataType.Name = "cmbDataType"
		Me.cmbDataType.Size = New System.Drawing.Size(150, 19)
		Me.cmbDataType.TabIndex = 3
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(8, 104)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(150, 19)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Number of Modes"
		'
		'cmbNumModes
		'
		Me.cmbNumModes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbNumModes.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
		Me.cmbNumModes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbNumModes.Location = New System.Drawing.Point(168, 104)
		Me.cmbNumModes.Name = "cmbNumModes"
		Me.cmbNumModes.Size = New System.Drawing.Size(60, 19)
		Me.cmbNumModes.TabIndex = 5
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(8, 128)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(150, 19)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "Fan 1 Replacement"
		'
		'cmbReplacement1
		'
		Me.cmbReplacement1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbReplacement1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbReplacement1.Location = New System.Drawing.Point(168, 128)
		Me.cmbReplacement1.Name = "cmbReplacement1"
		Me.cmbReplacement1.Size = New System.Drawing.Size(150, 19)
		Me.cmbReplacement1.TabIndex = 7
		'
		'lblReplacement2
		'
		Me.lblReplacement2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblReplacement2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblReplacement2.Location = New System.Drawing.Point(330, 128)
		Me.lblReplacement2.Name = "lblReplacement2"
		Me.lblReplacement2.Size = New System.Drawing.Size(130, 19)
		Me.lblReplacement2.TabIndex = 8
		Me.lblReplacement2.Text = "Fan 2 Replacement"
		'
		'cmbReplacement2
		'
		Me.cmbReplacement2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbReplacement2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbReplacement2.Location = New System.Drawing.Point(468, 128)
		Me.cmbReplacement2.Name = "cmbReplacement2"
		Me.cmbReplacement2.Size = New System.Drawing.Size(150, 19)
		Me.cmbReplacement2.TabIndex = 9
		'
		'grdModes
		'
		Me.grdModes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdModes.AllowUserToAddRows = False
		Me.grdModes.Location = New System.Drawing.Point(8, 160)
		Me.grdModes.Name = "grdModes"
		Me.grdModes.Size = New System.Drawing.Size(612, 160)
		Me.grdModes.TabIndex = 10
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleModeLayout
		Me.ScaleLayout1.IsSPCForm = True
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 339)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 99
		'
		'FanSystem4
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 380)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmbDataType)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.cmbNumModes)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.cmbReplacement1)
		Me.Controls.Add(Me.lblReplacement2)
		Me.Controls.Add(Me.cmbReplacement2)
		Me.Controls.Add(Me.grdModes)
		Me.Controls.Add(Me.fraHeader)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 414)
		Me.Name = "FanSystem4"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.grdModes, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmbDataType As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents cmbNumModes As System.Windows.Forms.ComboBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents cmbReplacement1 As System.Windows.Forms.ComboBox
	Public WithEvents lblReplacement2 As System.Windows.Forms.Label
	Public WithEvents cmbReplacement2 As System.Windows.Forms.ComboBox
	Public WithEvents grdModes As System.Windows.Forms.DataGridView
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
