Partial Class frmNewBoiler2b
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtLeavingGasTemp = New System.Windows.Forms.TextBox
        Me.txtEnteringGasTemp = New System.Windows.Forms.TextBox
        Me.txtEnteringWaterTemp = New System.Windows.Forms.TextBox
        Me.txtLeavingWaterTemp = New System.Windows.Forms.TextBox
        Me.txtFlueGasFlow = New System.Windows.Forms.TextBox
        Me.txtWaterFlow = New System.Windows.Forms.TextBox
        Me.txtEnergyTransferred = New System.Windows.Forms.TextBox
        Me.txtAnnualHours = New System.Windows.Forms.TextBox
        Me.txtAnnualLoad = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblCalifEff = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblBoilerEffRating = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.cmbEnergyXferConv = New System.Windows.Forms.ComboBox
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLeavingGasTemp
        '
        Me.txtLeavingGasTemp.AcceptsReturn = True
        Me.txtLeavingGasTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeavingGasTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeavingGasTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeavingGasTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeavingGasTemp.Location = New System.Drawing.Point(504, 136)
        Me.txtLeavingGasTemp.MaxLength = 0
        Me.txtLeavingGasTemp.Name = "txtLeavingGasTemp"
        Me.txtLeavingGasTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeavingGasTemp.Size = New System.Drawing.Size(73, 20)
        Me.txtLeavingGasTemp.TabIndex = 1
        '
        'txtEnteringGasTemp
        '
        Me.txtEnteringGasTemp.AcceptsReturn = True
        Me.txtEnteringGasTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnteringGasTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnteringGasTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnteringGasTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnteringGasTemp.Location = New System.Drawing.Point(328, 136)
        Me.txtEnteringGasTemp.MaxLength = 0
        Me.txtEnteringGasTemp.Name = "txtEnteringGasTemp"
        Me.txtEnteringGasTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnteringGasTemp.Size = New System.Drawing.Size(73, 20)
        Me.txtEnteringGasTemp.TabIndex = 0
        '
        'txtEnteringWaterTemp
        '
        Me.txtEnteringWaterTemp.AcceptsReturn = True
        Me.txtEnteringWaterTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnteringWaterTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnteringWaterTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnteringWaterTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnteringWaterTemp.Location = New System.Drawing.Point(328, 160)
        Me.txtEnteringWaterTemp.MaxLength = 0
        Me.txtEnteringWaterTemp.Name = "txtEnteringWaterTemp"
        Me.txtEnteringWaterTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnteringWaterTemp.Size = New System.Drawing.Size(73, 20)
        Me.txtEnteringWaterTemp.TabIndex = 2
        '
        'txtLeavingWaterTemp
        '
        Me.txtLeavingWaterTemp.AcceptsReturn = True
        Me.txtLeavingWaterTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeavingWaterTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeavingWaterTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeavingWaterTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeavingWaterTemp.Location = New System.Drawing.Point(504, 160)
        Me.txtLeavingWaterTemp.MaxLength = 0
        Me.txtLeavingWaterTemp.Name = "txtLeavingWaterTemp"
        Me.txtLeavingWaterTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeavingWaterTemp.Size = New System.Drawing.Size(73, 20)
        Me.txtLeavingWaterTemp.TabIndex = 3
        '
        'txtFlueGasFlow
        '
        Me.txtFlueGasFlow.AcceptsReturn = True
        Me.txtFlueGasFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtFlueGasFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFlueGasFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlueGasFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFlueGasFlow.Location = New System.Drawing.Point(328, 184)
        Me.txtFlueGasFlow.MaxLength = 0
        Me.txtFlueGasFlow.Name = "txtFlueGasFlow"
        Me.txtFlueGasFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFlueGasFlow.Size = New System.Drawing.Size(72, 20)
        Me.txtFlueGasFlow.TabIndex = 4
        '
        'txtWaterFlow
        '
        Me.txtWaterFlow.AcceptsReturn = True
        Me.txtWaterFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtWaterFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWaterFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaterFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWaterFlow.Location = New System.Drawing.Point(328, 208)
        Me.txtWaterFlow.MaxLength = 0
        Me.txtWaterFlow.Name = "txtWaterFlow"
        Me.txtWaterFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWaterFlow.Size = New System.Drawing.Size(72, 20)
        Me.txtWaterFlow.TabIndex = 5
        '
        'txtEnergyTransferred
        '
        Me.txtEnergyTransferred.AcceptsReturn = True
        Me.txtEnergyTransferred.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnergyTransferred.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnergyTransferred.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnergyTransferred.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnergyTransferred.Location = New System.Drawing.Point(328, 232)
        Me.txtEnergyTransferred.MaxLength = 0
        Me.txtEnergyTransferred.Name = "txtEnergyTransferred"
        Me.txtEnergyTransferred.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnergyTransferred.Size = New System.Drawing.Size(72, 20)
        Me.txtEnergyTransferred.TabIndex = 6
        '
        'txtAnnualHours
        '
        Me.txtAnnualHours.AcceptsReturn = True
        Me.txtAnnualHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnnualHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnnualHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnualHours.Location = New System.Drawing.Point(232, 312)
        Me.txtAnnualHours.MaxLength = 0
        Me.txtAnnualHours.Name = "txtAnnualHours"
        Me.txtAnnualHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnnualHours.Size = New System.Drawing.Size(88, 20)
        Me.txtAnnualHours.TabIndex = 9
        '
        'txtAnnualLoad
        '
        Me.txtAnnualLoad.AcceptsReturn = True
        Me.txtAnnualLoad.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnnualLoad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnnualLoad.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualLoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnnualLoad.Location = New System.Drawing.Point(232, 288)
        Me.txtAnnualLoad.MaxLength = 0
        Me.txtAnnualLoad.Name = "txtAnnualLoad"
        Me.txtAnnualLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnnualLoad.Size = New System.Drawing.Size(88, 20)
        Me.txtAnnualLoad.TabIndex = 8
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
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 16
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
        Me.lblSheetID.TabIndex = 21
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
        Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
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
        Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(232, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(88, 17)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Entering Econ"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(201, 17)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Flue Gas Temperature (Deg F)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(408, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(88, 17)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Leaving Econ"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(201, 17)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Water Temperature (Deg F)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(232, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(88, 17)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Entering Econ"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(408, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(88, 17)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Leaving Econ"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(201, 17)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Flue Gas Flow (lbs/hr)"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(201, 17)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Water Flow (gpm)"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 232)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(224, 17)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Energy Transferred from gas to water "
        '
        'lblCalifEff
        '
        Me.lblCalifEff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCalifEff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCalifEff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalifEff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalifEff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCalifEff.Location = New System.Drawing.Point(16, 336)
        Me.lblCalifEff.Name = "lblCalifEff"
        Me.lblCalifEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalifEff.Size = New System.Drawing.Size(560, 25)
        Me.lblCalifEff.TabIndex = 34
        Me.lblCalifEff.Text = "A copy of the vendor's predicted economizer performance shall be included with the" & _
            " Statewide Customized Offering application."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(0, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(249, 17)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Economizer Operating Data"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(201, 17)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Annual Operating Hours"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(201, 17)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Average Annual Load (%)"
        '
        'lblBoilerEffRating
        '
        Me.lblBoilerEffRating.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBoilerEffRating.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoilerEffRating.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoilerEffRating.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoilerEffRating.Location = New System.Drawing.Point(0, 264)
        Me.lblBoilerEffRating.Name = "lblBoilerEffRating"
        Me.lblBoilerEffRating.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoilerEffRating.Size = New System.Drawing.Size(249, 17)
        Me.lblBoilerEffRating.TabIndex = 30
        Me.lblBoilerEffRating.Text = "Boiler Operation"
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(88, 72)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 29
        Me.lblEquipDescp.Text = "Equipment  Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSite
        '
        Me.lblSite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSite.Location = New System.Drawing.Point(8, 48)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSite.Size = New System.Drawing.Size(113, 17)
        Me.lblSite.TabIndex = 28
        Me.lblSite.Text = "Site Name"
        '
        'lblMeasureName
        '
        Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureName.Location = New System.Drawing.Point(448, 48)
        Me.lblMeasureName.Name = "lblMeasureName"
        Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
        Me.lblMeasureName.TabIndex = 27
        '
        'lblSiteName
        '
        Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteName.Location = New System.Drawing.Point(128, 48)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteName.Size = New System.Drawing.Size(169, 17)
        Me.lblSiteName.TabIndex = 26
        '
        'lblMeasure
        '
        Me.lblMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasure.Location = New System.Drawing.Point(312, 48)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasure.Size = New System.Drawing.Size(129, 17)
        Me.lblMeasure.TabIndex = 25
        Me.lblMeasure.Text = "Measure Name"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.DontScale
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 373)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 47)
        Me.SpcNavBar1.TabIndex = 44
        '
        'cmbEnergyXferConv
        '
        Me.cmbEnergyXferConv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEnergyXferConv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEnergyXferConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnergyXferConv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnergyXferConv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEnergyXferConv.Items.AddRange(New Object() {"BTU/HR", "BHP"})
        Me.cmbEnergyXferConv.Location = New System.Drawing.Point(408, 231)
        Me.cmbEnergyXferConv.Name = "cmbEnergyXferConv"
        Me.cmbEnergyXferConv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEnergyXferConv.Size = New System.Drawing.Size(64, 22)
        Me.cmbEnergyXferConv.TabIndex = 7
        '
        'frmNewBoiler2b
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.cmbEnergyXferConv)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtLeavingGasTemp)
        Me.Controls.Add(Me.txtEnteringGasTemp)
        Me.Controls.Add(Me.txtEnteringWaterTemp)
        Me.Controls.Add(Me.txtLeavingWaterTemp)
        Me.Controls.Add(Me.txtFlueGasFlow)
        Me.Controls.Add(Me.txtWaterFlow)
        Me.Controls.Add(Me.txtEnergyTransferred)
        Me.Controls.Add(Me.txtAnnualHours)
        Me.Controls.Add(Me.txtAnnualLoad)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblCalifEff)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblBoilerEffRating)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmNewBoiler2b"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtLeavingGasTemp As System.Windows.Forms.TextBox
    Public WithEvents txtEnteringGasTemp As System.Windows.Forms.TextBox
    Public WithEvents txtEnteringWaterTemp As System.Windows.Forms.TextBox
    Public WithEvents txtLeavingWaterTemp As System.Windows.Forms.TextBox
    Public WithEvents txtFlueGasFlow As System.Windows.Forms.TextBox
    Public WithEvents txtWaterFlow As System.Windows.Forms.TextBox
    Public WithEvents txtEnergyTransferred As System.Windows.Forms.TextBox
    Public WithEvents txtAnnualHours As System.Windows.Forms.TextBox
    Public WithEvents txtAnnualLoad As System.Windows.Forms.TextBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblCalifEff As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblBoilerEffRating As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents cmbEnergyXferConv As System.Windows.Forms.ComboBox
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region 
End Class
