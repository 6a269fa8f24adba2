Partial Class frmCoolRoof2
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblBaseKWH As System.Windows.Forms.Label
	Public WithEvents lblPropKWH As System.Windows.Forms.Label
	Public WithEvents lblBaseTherm As System.Windows.Forms.Label
	Public WithEvents lblPropTherm As System.Windows.Forms.Label
	Public WithEvents lblSaveKWH As System.Windows.Forms.Label
	Public WithEvents lblSaveTherm As System.Windows.Forms.Label
	Public WithEvents lblTherm As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents lblSavingsResults As System.Windows.Forms.Label
	Public WithEvents lblProposed As System.Windows.Forms.Label
	Public WithEvents lblkWh As System.Windows.Forms.Label
	Public WithEvents lblExisting As System.Windows.Forms.Label
	Public WithEvents lblIncentive As System.Windows.Forms.Label
	Public WithEvents _lblIncentiveTitle_3 As System.Windows.Forms.Label
	Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
	Public WithEvents lblIncentiveKWH As System.Windows.Forms.Label
	Public WithEvents lblIncent As System.Windows.Forms.Label
	Public WithEvents lblIncentiveTherm As System.Windows.Forms.Label
	Public WithEvents lblDemEnerSvgs As System.Windows.Forms.Label
	Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
	Public WithEvents lblIncentiveTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Public WithEvents lblIRR As System.Windows.Forms.Label
	Public WithEvents lblIRRlabel As System.Windows.Forms.Label
	Public WithEvents lblPBP As System.Windows.Forms.Label
	Public WithEvents lblPBPlabel As System.Windows.Forms.Label
	Public WithEvents lblNPV As System.Windows.Forms.Label
	Public WithEvents lblNPVLable As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblExisting = New System.Windows.Forms.Label()
        Me.lblIncentiveDesc = New System.Windows.Forms.Label()
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblBaseKWH = New System.Windows.Forms.Label()
        Me.lblPropKWH = New System.Windows.Forms.Label()
        Me.lblBaseTherm = New System.Windows.Forms.Label()
        Me.lblPropTherm = New System.Windows.Forms.Label()
        Me.lblSaveKWH = New System.Windows.Forms.Label()
        Me.lblSaveTherm = New System.Windows.Forms.Label()
        Me.lblTherm = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.lblSavingsResults = New System.Windows.Forms.Label()
        Me.lblProposed = New System.Windows.Forms.Label()
        Me.lblkWh = New System.Windows.Forms.Label()
        Me.lblIncentive = New System.Windows.Forms.Label()
        Me._lblIncentiveTitle_3 = New System.Windows.Forms.Label()
        Me.lblIncentiveKWH = New System.Windows.Forms.Label()
        Me.lblIncent = New System.Windows.Forms.Label()
        Me.lblIncentiveTherm = New System.Windows.Forms.Label()
        Me.lblDemEnerSvgs = New System.Windows.Forms.Label()
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label()
        Me.lblIncentiveTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        Me.lblIRR = New System.Windows.Forms.Label()
        Me.lblIRRlabel = New System.Windows.Forms.Label()
        Me.lblPBP = New System.Windows.Forms.Label()
        Me.lblPBPlabel = New System.Windows.Forms.Label()
        Me.lblNPV = New System.Windows.Forms.Label()
        Me.lblNPVLable = New System.Windows.Forms.Label()
        Me.fraHeader.SuspendLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblExisting
        '
        Me.lblExisting.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblExisting.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExisting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExisting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExisting.Location = New System.Drawing.Point(8, 144)
        Me.lblExisting.Name = "lblExisting"
        Me.lblExisting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExisting.Size = New System.Drawing.Size(273, 17)
        Me.lblExisting.TabIndex = 24
        Me.lblExisting.Text = "Existing"
        Me.lblExisting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblExisting, "System Type determines baseline")
        '
        'lblIncentiveDesc
        '
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(8, 256)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(273, 17)
        Me.lblIncentiveDesc.TabIndex = 21
        Me.lblIncentiveDesc.Text = "Incentive (@ $XXXX/kWh and $XXXX/Therm)"
        Me.lblIncentiveDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblIncentiveDesc, "kWh/yr saved X $.0185/kWh")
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
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 12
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
        Me.lblProjName.TabIndex = 17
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
        Me.lblProjSponsor.TabIndex = 16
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
        Me.lblSubmitLevel.TabIndex = 15
        Me.lblSubmitLevel.Text = "**"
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
        Me.lblFormTitle.TabIndex = 14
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
        Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 13
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBaseKWH
        '
        Me.lblBaseKWH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWH.Location = New System.Drawing.Point(288, 144)
        Me.lblBaseKWH.Name = "lblBaseKWH"
        Me.lblBaseKWH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWH.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKWH.TabIndex = 34
        Me.lblBaseKWH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKWH
        '
        Me.lblPropKWH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWH.Location = New System.Drawing.Point(288, 160)
        Me.lblPropKWH.Name = "lblPropKWH"
        Me.lblPropKWH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWH.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKWH.TabIndex = 33
        Me.lblPropKWH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseTherm
        '
        Me.lblBaseTherm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseTherm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseTherm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseTherm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseTherm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseTherm.Location = New System.Drawing.Point(376, 144)
        Me.lblBaseTherm.Name = "lblBaseTherm"
        Me.lblBaseTherm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseTherm.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseTherm.TabIndex = 32
        Me.lblBaseTherm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropTherm
        '
        Me.lblPropTherm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropTherm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropTherm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropTherm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropTherm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropTherm.Location = New System.Drawing.Point(376, 160)
        Me.lblPropTherm.Name = "lblPropTherm"
        Me.lblPropTherm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropTherm.Size = New System.Drawing.Size(81, 17)
        Me.lblPropTherm.TabIndex = 31
        Me.lblPropTherm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveKWH
        '
        Me.lblSaveKWH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWH.Location = New System.Drawing.Point(288, 192)
        Me.lblSaveKWH.Name = "lblSaveKWH"
        Me.lblSaveKWH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWH.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKWH.TabIndex = 30
        Me.lblSaveKWH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveTherm
        '
        Me.lblSaveTherm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveTherm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveTherm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveTherm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveTherm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveTherm.Location = New System.Drawing.Point(376, 192)
        Me.lblSaveTherm.Name = "lblSaveTherm"
        Me.lblSaveTherm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveTherm.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveTherm.TabIndex = 29
        Me.lblSaveTherm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTherm
        '
        Me.lblTherm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTherm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTherm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTherm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTherm.Location = New System.Drawing.Point(376, 120)
        Me.lblTherm.Name = "lblTherm"
        Me.lblTherm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTherm.Size = New System.Drawing.Size(81, 17)
        Me.lblTherm.TabIndex = 28
        Me.lblTherm.Text = "Therm/yr"
        Me.lblTherm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(288, 184)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(168, 2)
        Me.Line1.TabIndex = 35
        '
        'lblSavingsResults
        '
        Me.lblSavingsResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSavingsResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSavingsResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSavingsResults.Location = New System.Drawing.Point(144, 192)
        Me.lblSavingsResults.Name = "lblSavingsResults"
        Me.lblSavingsResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSavingsResults.Size = New System.Drawing.Size(137, 17)
        Me.lblSavingsResults.TabIndex = 27
        Me.lblSavingsResults.Text = "Savings"
        Me.lblSavingsResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProposed
        '
        Me.lblProposed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProposed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProposed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProposed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProposed.Location = New System.Drawing.Point(8, 160)
        Me.lblProposed.Name = "lblProposed"
        Me.lblProposed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProposed.Size = New System.Drawing.Size(273, 17)
        Me.lblProposed.TabIndex = 26
        Me.lblProposed.Text = "Proposed"
        Me.lblProposed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblkWh
        '
        Me.lblkWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWh.Location = New System.Drawing.Point(288, 120)
        Me.lblkWh.Name = "lblkWh"
        Me.lblkWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWh.Size = New System.Drawing.Size(81, 17)
        Me.lblkWh.TabIndex = 25
        Me.lblkWh.Text = "kWh/yr"
        Me.lblkWh.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(288, 288)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentive.TabIndex = 23
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblIncentiveTitle_3
        '
        Me._lblIncentiveTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblIncentiveTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIncentiveTitle_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIncentiveTitle_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveTitle.SetIndex(Me._lblIncentiveTitle_3, CType(3, Short))
        Me._lblIncentiveTitle_3.Location = New System.Drawing.Point(216, 232)
        Me._lblIncentiveTitle_3.Name = "_lblIncentiveTitle_3"
        Me._lblIncentiveTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIncentiveTitle_3.Size = New System.Drawing.Size(241, 17)
        Me._lblIncentiveTitle_3.TabIndex = 22
        Me._lblIncentiveTitle_3.Text = "Incentive"
        Me._lblIncentiveTitle_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIncentiveKWH
        '
        Me.lblIncentiveKWH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentiveKWH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveKWH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveKWH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveKWH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveKWH.Location = New System.Drawing.Point(288, 256)
        Me.lblIncentiveKWH.Name = "lblIncentiveKWH"
        Me.lblIncentiveKWH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveKWH.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentiveKWH.TabIndex = 20
        Me.lblIncentiveKWH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncent
        '
        Me.lblIncent.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIncent.Location = New System.Drawing.Point(144, 288)
        Me.lblIncent.Name = "lblIncent"
        Me.lblIncent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncent.Size = New System.Drawing.Size(137, 17)
        Me.lblIncent.TabIndex = 19
        Me.lblIncent.Text = "Total Incentive"
        Me.lblIncent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIncentiveTherm
        '
        Me.lblIncentiveTherm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentiveTherm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveTherm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveTherm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveTherm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveTherm.Location = New System.Drawing.Point(376, 256)
        Me.lblIncentiveTherm.Name = "lblIncentiveTherm"
        Me.lblIncentiveTherm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveTherm.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentiveTherm.TabIndex = 18
        Me.lblIncentiveTherm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDemEnerSvgs
        '
        Me.lblDemEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDemEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemEnerSvgs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemEnerSvgs.Location = New System.Drawing.Point(216, 88)
        Me.lblDemEnerSvgs.Name = "lblDemEnerSvgs"
        Me.lblDemEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemEnerSvgs.Size = New System.Drawing.Size(241, 17)
        Me.lblDemEnerSvgs.TabIndex = 8
        Me.lblDemEnerSvgs.Text = "Energy Savings Estimate"
        Me.lblDemEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMeasEnerSvgs
        '
        Me.lblMeasEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasEnerSvgs.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasEnerSvgs.Location = New System.Drawing.Point(88, 56)
        Me.lblMeasEnerSvgs.Name = "lblMeasEnerSvgs"
        Me.lblMeasEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasEnerSvgs.Size = New System.Drawing.Size(465, 25)
        Me.lblMeasEnerSvgs.TabIndex = 7
        Me.lblMeasEnerSvgs.Text = "Measure Energy Savings, Runtime Hours && Incentive "
        Me.lblMeasEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.PercentOfFormClientSize
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 372)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 55
        '
        'lblIRR
        '
        Me.lblIRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIRR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRR.Location = New System.Drawing.Point(516, 311)
        Me.lblIRR.Name = "lblIRR"
        Me.lblIRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRR.Size = New System.Drawing.Size(80, 17)
        Me.lblIRR.TabIndex = 171
        Me.lblIRR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIRRlabel
        '
        Me.lblIRRlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIRRlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRRlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRlabel.Location = New System.Drawing.Point(373, 311)
        Me.lblIRRlabel.Name = "lblIRRlabel"
        Me.lblIRRlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRRlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblIRRlabel.TabIndex = 170
        Me.lblIRRlabel.Text = "Internal Rate of Return"
        Me.lblIRRlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPBP
        '
        Me.lblPBP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPBP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPBP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBP.Location = New System.Drawing.Point(516, 288)
        Me.lblPBP.Name = "lblPBP"
        Me.lblPBP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBP.Size = New System.Drawing.Size(80, 17)
        Me.lblPBP.TabIndex = 169
        Me.lblPBP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPBPlabel
        '
        Me.lblPBPlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPBPlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBPlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBPlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBPlabel.Location = New System.Drawing.Point(373, 288)
        Me.lblPBPlabel.Name = "lblPBPlabel"
        Me.lblPBPlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBPlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblPBPlabel.TabIndex = 168
        Me.lblPBPlabel.Text = "Payback Period"
        Me.lblPBPlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNPV
        '
        Me.lblNPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNPV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNPV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPV.Location = New System.Drawing.Point(288, 311)
        Me.lblNPV.Name = "lblNPV"
        Me.lblNPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPV.Size = New System.Drawing.Size(81, 17)
        Me.lblNPV.TabIndex = 167
        Me.lblNPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNPVLable
        '
        Me.lblNPVLable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNPVLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPVLable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPVLable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPVLable.Location = New System.Drawing.Point(144, 311)
        Me.lblNPVLable.Name = "lblNPVLable"
        Me.lblNPVLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPVLable.Size = New System.Drawing.Size(137, 17)
        Me.lblNPVLable.TabIndex = 166
        Me.lblNPVLable.Text = "Net Present Value"
        Me.lblNPVLable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCoolRoof2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 430)
        Me.Controls.Add(Me.lblIRR)
        Me.Controls.Add(Me.lblIRRlabel)
        Me.Controls.Add(Me.lblPBP)
        Me.Controls.Add(Me.lblPBPlabel)
        Me.Controls.Add(Me.lblNPV)
        Me.Controls.Add(Me.lblNPVLable)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblBaseKWH)
        Me.Controls.Add(Me.lblPropKWH)
        Me.Controls.Add(Me.lblBaseTherm)
        Me.Controls.Add(Me.lblPropTherm)
        Me.Controls.Add(Me.lblSaveKWH)
        Me.Controls.Add(Me.lblSaveTherm)
        Me.Controls.Add(Me.lblTherm)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblSavingsResults)
        Me.Controls.Add(Me.lblProposed)
        Me.Controls.Add(Me.lblkWh)
        Me.Controls.Add(Me.lblExisting)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me._lblIncentiveTitle_3)
        Me.Controls.Add(Me.lblIncentiveDesc)
        Me.Controls.Add(Me.lblIncentiveKWH)
        Me.Controls.Add(Me.lblIncent)
        Me.Controls.Add(Me.lblIncentiveTherm)
        Me.Controls.Add(Me.lblDemEnerSvgs)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmCoolRoof2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
