Partial Class frmHVACClgUnit1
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
		Me.cmbUnitType = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtNumUnits = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtRatedCap = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtEfficiency = New System.Windows.Forms.TextBox
		Me.cmbEffType = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.cmbEconomizer = New System.Windows.Forms.ComboBox
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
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
		Me.Label1.Size = New System.Drawing.Size(200, 19)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Unit Type"
		'
		'cmbUnitType
		'
		Me.cmbUnitType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUnitType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUnitType.Location = New System.Drawing.Point(216, 80)
		Me.cmbUnitType.Name = "cmbUnitType"
		Me.cmbUnitType.Size = New System.Drawing.Size(300, 21)
		Me.cmbUnitType.TabIndex = 3
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(8, 106)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(200, 19)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Number of Units"
		'
		'txtNumUnits
		'
		Me.txtNumUnits.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumUnits.Location = New System.Drawing.Point(216, 106)
		Me.txtNumUnits.Name = "txtNumUnits"
		Me.txtNumUnits.Size = New System.Drawing.Size(120, 20)
		Me.txtNumUnits.TabIndex = 5
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(8, 130)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(200, 19)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "Rated Capacity (tons)"
		'
		'txtRatedCap
		'
		Me.txtRatedCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRatedCap.Location = New System.Drawing.Point(216, 130)
		Me.txtRatedCap.Name = "txtRatedCap"
		Me.txtRatedCap.Size = New System.Drawing.Size(120, 20)
		Me.txtRatedCap.TabIndex = 7
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(8, 154)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(200, 19)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "Efficiency"
		'
		'txtEfficiency
		'
		Me.txtEfficiency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEfficiency.Location = New System.Drawing.Point(216, 154)
		Me.txtEfficiency.Name = "txtEfficiency"
		Me.txtEfficiency.Size = New System.Drawing.Size(120, 20)
		Me.txtEfficiency.TabIndex = 9
		'
		'cmbEffType
		'
		Me.cmbEffType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbEffType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbEffType.Items.AddRange(New Object() {"COP", "EER", "SEER", "kW/Ton"})
		Me.cmbEffType.Location = New System.Drawing.Point(344, 154)
		Me.cmbEffType.Name = "cmbEffType"
		Me.cmbEffType.Size = New System.Drawing.Size(100, 21)
		Me.cmbEffType.TabIndex = 10
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(8, 180)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(200, 19)
		Me.Label5.TabIndex = 11
		Me.Label5.Text = "Economizer"
		'
		'cmbEconomizer
		'
		Me.cmbEconomizer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbEconomizer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbEconomizer.Location = New System.Drawing.Point(216, 180)
		Me.cmbEconomizer.Name = "cmbEconomizer"
		Me.cmbEconomizer.Size = New System.Drawing.Size(300, 21)
		Me.cmbEconomizer.TabIndex = 12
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
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 259)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 99
		'
		'frmHVACClgUnit1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 300)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmbUnitType)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtNumUnits)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtRatedCap)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.txtEfficiency)
		Me.Controls.Add(Me.cmbEffType)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cmbEconomizer)
		Me.Controls.Add(Me.fraHeader)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 334)
		Me.Name = "frmHVACClgUnit1"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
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
	Public WithEvents cmbUnitType As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtNumUnits As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents txtRatedCap As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents txtEfficiency As System.Windows.Forms.TextBox
	Public WithEvents cmbEffType As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents cmbEconomizer As System.Windows.Forms.ComboBox
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
