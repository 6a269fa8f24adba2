Partial Class RCDoors4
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
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblBaseKW = New System.Windows.Forms.Label
		Me.lblPropKW = New System.Windows.Forms.Label
		Me.lblSaveKW = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lblBaseKWh = New System.Windows.Forms.Label
		Me.lblPropKWh = New System.Windows.Forms.Label
		Me.lblSaveKWh = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblHours = New System.Windows.Forms.Label
		Me.lblIncentiveDesc = New System.Windows.Forms.Label
		Me.lblIncentive = New System.Windows.Forms.Label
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
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(168, 80)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(100, 19)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Baseline"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(280, 80)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(100, 19)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Proposed"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(392, 80)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(100, 19)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "Savings"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(8, 104)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(150, 19)
		Me.Label4.TabIndex = 5
		Me.Label4.Text = "Demand (kW)"
		'
		'lblBaseKW
		'
		Me.lblBaseKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblBaseKW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBaseKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblBaseKW.Location = New System.Drawing.Point(168, 104)
		Me.lblBaseKW.Name = "lblBaseKW"
		Me.lblBaseKW.Size = New System.Drawing.Size(100, 19)
		Me.lblBaseKW.TabIndex = 6
		'
		'lblPropKW
		'
		Me.lblPropKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPropKW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPropKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPropKW.Location = New System.Drawing.Point(280, 104)
		Me.lblPropKW.Name = "lblPropKW"
		Me.lblPropKW.Size = New System.Drawing.Size(100, 19)
		Me.lblPropKW.TabIndex = 7
		'
		'lblSaveKW
		'
		Me.lblSaveKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSaveKW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSaveKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSaveKW.Location = New System.Drawing.Point(392, 104)
		Me.lblSaveKW.Name = "lblSaveKW"
		Me.lblSaveKW.Size = New System.Drawing.Size(100, 19)
		Me.lblSaveKW.TabIndex = 8
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(8, 128)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(150, 19)
		Me.Label5.TabIndex = 9
		Me.Label5.Text = "Energy (kWh/yr)"
		'
		'lblBaseKWh
		'
		Me.lblBaseKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblBaseKWh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBaseKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblBaseKWh.Location = New System.Drawing.Point(168, 128)
		Me.lblBaseKWh.Name = "lblBaseKWh"
		Me.lblBaseKWh.Size = New System.Drawing.Size(100, 19)
		Me.lblBaseKWh.TabIndex = 10
		'
		'lblPropKWh
		'
		Me.lblPropKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPropKWh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPropKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPropKWh.Location = New System.Drawing.Point(280, 128)
		Me.lblPropKWh.Name = "lblPropKWh"
		Me.lblPropKWh.Size = New System.Drawing.Size(100, 19)
		Me.lblPropKWh.TabIndex = 11
		'
		'lblSaveKWh
		'
		Me.lblSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSaveKWh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSaveKWh.Location = New System.Drawing.Point(392, 128)
		Me.lblSaveKWh.Name = "lblSaveKWh"
		Me.lblSaveKWh.Size = New System.Drawing.Size(100, 19)
		Me.lblSaveKWh.TabIndex = 12
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(8, 152)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(150, 19)
		Me.Label6.TabIndex = 13
		Me.Label6.Text = "Operating Hours"
		'
		'lblHours
		'
		Me.lblHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblHours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblHours.Location = New System.Drawing.Point(168, 152)
		Me.lblHours.Name = "lblHours"
		Me.lblHours.Size = New System.Drawing.Size(100, 19)
		Me.lblHours.TabIndex = 14
		'
		'lblIncentiveDesc
		'
		Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIncentiveDesc.Location = New System.Drawing.Point(8, 184)
		Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
		Me.lblIncentiveDesc.Size = New System.Drawing.Size(250, 19)
		Me.lblIncentiveDesc.TabIndex = 15
		Me.lblIncentiveDesc.Text = "Incentive"
		'
		'lblIncentive
		'
		Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblIncentive.Location = New System.Drawing.Point(392, 184)
		Me.lblIncentive.Name = "lblIncentive"
		Me.lblIncentive.Size = New System.Drawing.Size(100, 19)
		Me.lblIncentive.TabIndex = 16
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
		'RCDoors4
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 300)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.lblBaseKW)
		Me.Controls.Add(Me.lblPropKW)
		Me.Controls.Add(Me.lblSaveKW)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.lblBaseKWh)
		Me.Controls.Add(Me.lblPropKWh)
		Me.Controls.Add(Me.lblSaveKWh)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.lblHours)
		Me.Controls.Add(Me.lblIncentiveDesc)
		Me.Controls.Add(Me.lblIncentive)
		Me.Controls.Add(Me.fraHeader)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 334)
		Me.Name = "RCDoors4"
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
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblBaseKW As System.Windows.Forms.Label
	Public WithEvents lblPropKW As System.Windows.Forms.Label
	Public WithEvents lblSaveKW As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblBaseKWh As System.Windows.Forms.Label
	Public WithEvents lblPropKWh As System.Windows.Forms.Label
	Public WithEvents lblSaveKWh As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblHours As System.Windows.Forms.Label
	Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
	Public WithEvents lblIncentive As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
