<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmYear1Scope
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmdEditProjNumber As System.Windows.Forms.Button
	Public WithEvents lblMessage As System.Windows.Forms.Label
	Public WithEvents picMessage As System.Windows.Forms.Panel
	Public WithEvents cmdCalc As System.Windows.Forms.Button
	Public WithEvents cmdMeasure As System.Windows.Forms.Button
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents cmbNumCust As System.Windows.Forms.ComboBox
	Public WithEvents cmbNumSite As System.Windows.Forms.ComboBox
	Public WithEvents cmdEditSponsor As System.Windows.Forms.Button
	Public WithEvents cmdEditCustomer As System.Windows.Forms.Button
	Public WithEvents cmdEditSite As System.Windows.Forms.Button
	Public WithEvents cmdGenReport As System.Windows.Forms.Button
	Public WithEvents cmdGenSubmittal As System.Windows.Forms.Button
	Public WithEvents cmdEditProjName As System.Windows.Forms.Button
	Public WithEvents cmdExpressEntry As System.Windows.Forms.Button
	Public WithEvents lblProjectNumber As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lblLoadVer As System.Windows.Forms.Label
	Public WithEvents lblIncentive As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblSponsorName As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblProjectName As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdEditProjNumber = New System.Windows.Forms.Button
        Me.cmdCalc = New System.Windows.Forms.Button
        Me.cmdMeasure = New System.Windows.Forms.Button
        Me.cmdEditSponsor = New System.Windows.Forms.Button
        Me.cmdEditCustomer = New System.Windows.Forms.Button
        Me.cmdEditSite = New System.Windows.Forms.Button
        Me.cmdGenReport = New System.Windows.Forms.Button
        Me.cmdGenSubmittal = New System.Windows.Forms.Button
        Me.cmdEditProjName = New System.Windows.Forms.Button
        Me.cmdExpressEntry = New System.Windows.Forms.Button
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.picMessage = New System.Windows.Forms.Panel
        Me.lblMessage = New System.Windows.Forms.Label
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.cmbNumCust = New System.Windows.Forms.ComboBox
        Me.cmbNumSite = New System.Windows.Forms.ComboBox
        Me.lblProjectNumber = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblLoadVer = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblSponsorName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblProjectName = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.picMessage.SuspendLayout()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdEditProjNumber
        '
        Me.cmdEditProjNumber.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditProjNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditProjNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditProjNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditProjNumber.Location = New System.Drawing.Point(480, 88)
        Me.cmdEditProjNumber.Name = "cmdEditProjNumber"
        Me.cmdEditProjNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditProjNumber.Size = New System.Drawing.Size(144, 17)
        Me.cmdEditProjNumber.TabIndex = 39
        Me.cmdEditProjNumber.Text = "Edit Project Number"
        Me.ToolTip1.SetToolTip(Me.cmdEditProjNumber, "View/Edit the sponsor data")
        Me.cmdEditProjNumber.UseVisualStyleBackColor = False
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Location = New System.Drawing.Point(480, 248)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalc.Size = New System.Drawing.Size(144, 17)
        Me.cmdCalc.TabIndex = 7
        Me.cmdCalc.Text = "View Incentive Summary"
        Me.ToolTip1.SetToolTip(Me.cmdCalc, "View incentive calculation data")
        Me.cmdCalc.UseVisualStyleBackColor = False
        '
        'cmdMeasure
        '
        Me.cmdMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeasure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeasure.Location = New System.Drawing.Point(480, 216)
        Me.cmdMeasure.Name = "cmdMeasure"
        Me.cmdMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeasure.Size = New System.Drawing.Size(144, 17)
        Me.cmdMeasure.TabIndex = 6
        Me.cmdMeasure.Text = "Edit Load Verification"
        Me.ToolTip1.SetToolTip(Me.cmdMeasure, "View/Edit measure operating hour verfication")
        Me.cmdMeasure.UseVisualStyleBackColor = False
        '
        'cmdEditSponsor
        '
        Me.cmdEditSponsor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditSponsor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditSponsor.Location = New System.Drawing.Point(480, 120)
        Me.cmdEditSponsor.Name = "cmdEditSponsor"
        Me.cmdEditSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditSponsor.Size = New System.Drawing.Size(144, 17)
        Me.cmdEditSponsor.TabIndex = 1
        Me.cmdEditSponsor.Text = "Edit Sponsor"
        Me.ToolTip1.SetToolTip(Me.cmdEditSponsor, "View/Edit the sponsor data")
        Me.cmdEditSponsor.UseVisualStyleBackColor = False
        '
        'cmdEditCustomer
        '
        Me.cmdEditCustomer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditCustomer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditCustomer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditCustomer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditCustomer.Location = New System.Drawing.Point(480, 152)
        Me.cmdEditCustomer.Name = "cmdEditCustomer"
        Me.cmdEditCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditCustomer.Size = New System.Drawing.Size(144, 17)
        Me.cmdEditCustomer.TabIndex = 3
        Me.cmdEditCustomer.Text = "Edit Customers"
        Me.ToolTip1.SetToolTip(Me.cmdEditCustomer, "View/Edit the host customers data")
        Me.cmdEditCustomer.UseVisualStyleBackColor = False
        '
        'cmdEditSite
        '
        Me.cmdEditSite.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditSite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditSite.Location = New System.Drawing.Point(480, 184)
        Me.cmdEditSite.Name = "cmdEditSite"
        Me.cmdEditSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditSite.Size = New System.Drawing.Size(144, 17)
        Me.cmdEditSite.TabIndex = 5
        Me.cmdEditSite.Text = "Edit Customer Sites"
        Me.ToolTip1.SetToolTip(Me.cmdEditSite, "View/Edit the customer sites data")
        Me.cmdEditSite.UseVisualStyleBackColor = False
        '
        'cmdGenReport
        '
        Me.cmdGenReport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGenReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGenReport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGenReport.Location = New System.Drawing.Point(480, 344)
        Me.cmdGenReport.Name = "cmdGenReport"
        Me.cmdGenReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGenReport.Size = New System.Drawing.Size(144, 17)
        Me.cmdGenReport.TabIndex = 9
        Me.cmdGenReport.Text = "Preview Operating Report"
        Me.ToolTip1.SetToolTip(Me.cmdGenReport, "View first year submittal as HTML")
        Me.cmdGenReport.UseVisualStyleBackColor = False
        Me.cmdGenReport.Visible = False
        '
        'cmdGenSubmittal
        '
        Me.cmdGenSubmittal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGenSubmittal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGenSubmittal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenSubmittal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGenSubmittal.Location = New System.Drawing.Point(480, 312)
        Me.cmdGenSubmittal.Name = "cmdGenSubmittal"
        Me.cmdGenSubmittal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGenSubmittal.Size = New System.Drawing.Size(144, 17)
        Me.cmdGenSubmittal.TabIndex = 10
        Me.cmdGenSubmittal.Text = "Generate Submittal"
        Me.ToolTip1.SetToolTip(Me.cmdGenSubmittal, "Generate final first year submittal")
        Me.cmdGenSubmittal.UseVisualStyleBackColor = False
        '
        'cmdEditProjName
        '
        Me.cmdEditProjName.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditProjName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditProjName.Location = New System.Drawing.Point(480, 56)
        Me.cmdEditProjName.Name = "cmdEditProjName"
        Me.cmdEditProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditProjName.Size = New System.Drawing.Size(144, 17)
        Me.cmdEditProjName.TabIndex = 0
        Me.cmdEditProjName.Text = "Edit Project Name"
        Me.ToolTip1.SetToolTip(Me.cmdEditProjName, "Change the project name")
        Me.cmdEditProjName.UseVisualStyleBackColor = False
        '
        'cmdExpressEntry
        '
        Me.cmdExpressEntry.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExpressEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExpressEntry.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExpressEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExpressEntry.Location = New System.Drawing.Point(480, 280)
        Me.cmdExpressEntry.Name = "cmdExpressEntry"
        Me.cmdExpressEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExpressEntry.Size = New System.Drawing.Size(144, 17)
        Me.cmdExpressEntry.TabIndex = 8
        Me.cmdExpressEntry.Text = "Express Edit"
        Me.ToolTip1.SetToolTip(Me.cmdExpressEntry, "Automate generating the first year application")
        Me.cmdExpressEntry.UseVisualStyleBackColor = False
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.SystemColors.Control
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(336, 248)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(137, 17)
        Me.lblIncentive.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.lblIncentive, "Total Incentive Payment")
        '
        'picMessage
        '
        Me.picMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.picMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMessage.Controls.Add(Me.lblMessage)
        Me.picMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picMessage.Location = New System.Drawing.Point(216, 152)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMessage.Size = New System.Drawing.Size(257, 73)
        Me.picMessage.TabIndex = 37
        Me.picMessage.TabStop = True
        Me.picMessage.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(0, 24)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(249, 17)
        Me.lblMessage.TabIndex = 38
        Me.lblMessage.Text = "Initializing data, please wait ..."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.fraHeader.TabIndex = 21
        Me.fraHeader.TabStop = False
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
        Me.lblProjName.TabIndex = 26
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
        Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 25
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
        Me.lblSubmitLevel.TabIndex = 24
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
        Me.lblFormTitle.TabIndex = 23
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
        Me.lblSheetID.TabIndex = 22
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbNumCust
        '
        Me.cmbNumCust.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumCust.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumCust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCust.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCust.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumCust.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbNumCust.Location = New System.Drawing.Point(384, 152)
        Me.cmbNumCust.Name = "cmbNumCust"
        Me.cmbNumCust.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumCust.Size = New System.Drawing.Size(89, 22)
        Me.cmbNumCust.TabIndex = 2
        '
        'cmbNumSite
        '
        Me.cmbNumSite.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumSite.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumSite.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.cmbNumSite.Location = New System.Drawing.Point(384, 184)
        Me.cmbNumSite.Name = "cmbNumSite"
        Me.cmbNumSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumSite.Size = New System.Drawing.Size(89, 22)
        Me.cmbNumSite.TabIndex = 4
        '
        'lblProjectNumber
        '
        Me.lblProjectNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblProjectNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProjectNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjectNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjectNumber.Location = New System.Drawing.Point(192, 88)
        Me.lblProjectNumber.Name = "lblProjectNumber"
        Me.lblProjectNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjectNumber.Size = New System.Drawing.Size(281, 17)
        Me.lblProjectNumber.TabIndex = 41
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(167, 17)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Project Number"
        '
        'lblLoadVer
        '
        Me.lblLoadVer.BackColor = System.Drawing.SystemColors.Control
        Me.lblLoadVer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLoadVer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoadVer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoadVer.Location = New System.Drawing.Point(336, 216)
        Me.lblLoadVer.Name = "lblLoadVer"
        Me.lblLoadVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoadVer.Size = New System.Drawing.Size(137, 17)
        Me.lblLoadVer.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(313, 17)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Application Incentive Calculation"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(313, 17)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Measure Load Verification"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(361, 17)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "How many customers does this project include"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(361, 17)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "How many customer sites does this project include"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(167, 17)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Project Sponsor"
        '
        'lblSponsorName
        '
        Me.lblSponsorName.BackColor = System.Drawing.SystemColors.Control
        Me.lblSponsorName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSponsorName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSponsorName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSponsorName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSponsorName.Location = New System.Drawing.Point(192, 120)
        Me.lblSponsorName.Name = "lblSponsorName"
        Me.lblSponsorName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSponsorName.Size = New System.Drawing.Size(281, 17)
        Me.lblSponsorName.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(167, 17)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Project Name"
        '
        'lblProjectName
        '
        Me.lblProjectName.BackColor = System.Drawing.SystemColors.Control
        Me.lblProjectName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProjectName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjectName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjectName.Location = New System.Drawing.Point(192, 56)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjectName.Size = New System.Drawing.Size(281, 17)
        Me.lblProjectName.TabIndex = 27
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.PercentOfOriginal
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
        Me.SpcNavBar1.TabIndex = 42
        '
        'frmYear1Scope
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.cmdEditProjNumber)
        Me.Controls.Add(Me.picMessage)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.cmdMeasure)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.cmbNumCust)
        Me.Controls.Add(Me.cmbNumSite)
        Me.Controls.Add(Me.cmdEditSponsor)
        Me.Controls.Add(Me.cmdEditCustomer)
        Me.Controls.Add(Me.cmdEditSite)
        Me.Controls.Add(Me.cmdGenReport)
        Me.Controls.Add(Me.cmdGenSubmittal)
        Me.Controls.Add(Me.cmdEditProjName)
        Me.Controls.Add(Me.cmdExpressEntry)
        Me.Controls.Add(Me.lblProjectNumber)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblLoadVer)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblSponsorName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblProjectName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmYear1Scope"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMessage.ResumeLayout(False)
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
