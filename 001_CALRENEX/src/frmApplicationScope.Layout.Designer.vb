Partial Class frmApplicationScope
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdEditUtility = New System.Windows.Forms.Button()
        Me.cmdEditProjType = New System.Windows.Forms.Button()
        Me.cmdExpressEntry = New System.Windows.Forms.Button()
        Me.cmdEditProjName = New System.Windows.Forms.Button()
        Me.cmdGenSubmittal = New System.Windows.Forms.Button()
        Me.cmdEditMeasure = New System.Windows.Forms.Button()
        Me.cmdEditSite = New System.Windows.Forms.Button()
        Me.cmdEditCustomer = New System.Windows.Forms.Button()
        Me.cmdEditSponsor = New System.Windows.Forms.Button()
        Me.cmdImportMeasure = New System.Windows.Forms.Button()
        Me.cmdEditInstallDate = New System.Windows.Forms.Button()
        Me.cmdEditPayee = New System.Windows.Forms.Button()
        Me.picMessage = New System.Windows.Forms.Panel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cmbNumMeasure = New System.Windows.Forms.ComboBox()
        Me.cmbNumSite = New System.Windows.Forms.ComboBox()
        Me.cmbNumCust = New System.Windows.Forms.ComboBox()
        Me.fraHeader = New System.Windows.Forms.GroupBox()
        Me.lblSheetID = New System.Windows.Forms.Label()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.lblSubmitLevel = New System.Windows.Forms.Label()
        Me.lblProjSponsor = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.lblUtility = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblProjType = New System.Windows.Forms.Label()
        Me.lblProjectType = New System.Windows.Forms.Label()
        Me.lblInstallReport = New System.Windows.Forms.Label()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSponsorName = New System.Windows.Forms.Label()
        Me.lblSponsor = New System.Windows.Forms.Label()
        Me.lblNumMeasure = New System.Windows.Forms.Label()
        Me.lblSite = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.lblAnticipatedInstallDate = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblMeasureNumber = New System.Windows.Forms.Label()
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.lblPaybackCalc = New System.Windows.Forms.Label()
        Me.cbFinancials = New System.Windows.Forms.CheckBox()
        Me.cmbUtilityRate = New System.Windows.Forms.ComboBox()
        Me.lblPaybackDisclaimer = New System.Windows.Forms.Label()
        Me.cmbPayee = New System.Windows.Forms.ComboBox()
        Me.lblPayee = New System.Windows.Forms.Label()
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
        Me.lblDiscountRate = New System.Windows.Forms.Label()
        Me.chkDiscountRate = New System.Windows.Forms.CheckBox()
        Me.txtDiscountRate = New System.Windows.Forms.TextBox()
        Me.lblCustomerType = New System.Windows.Forms.Label()
        Me.pnlCustomerType = New System.Windows.Forms.Panel()
        Me.cmbCustomerType = New System.Windows.Forms.ComboBox()
        Me.txtSEPProject = New System.Windows.Forms.TextBox()
        Me.lblSEPProject = New System.Windows.Forms.Label()
        Me.cbUCFinance = New System.Windows.Forms.CheckBox()
        Me.picMessage.SuspendLayout()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCustomerType.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdEditUtility
        '
        Me.cmdEditUtility.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditUtility.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditUtility.Enabled = False
        Me.cmdEditUtility.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditUtility.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditUtility.Location = New System.Drawing.Point(488, 65)
        Me.cmdEditUtility.Name = "cmdEditUtility"
        Me.cmdEditUtility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditUtility.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditUtility.TabIndex = 1
        Me.cmdEditUtility.Text = "Edit Utility"
        Me.ToolTip1.SetToolTip(Me.cmdEditUtility, "Change the project utility")
        Me.cmdEditUtility.UseVisualStyleBackColor = False
        Me.cmdEditUtility.Visible = False
        '
        'cmdEditProjType
        '
        Me.cmdEditProjType.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditProjType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditProjType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditProjType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditProjType.Location = New System.Drawing.Point(488, 368)
        Me.cmdEditProjType.Name = "cmdEditProjType"
        Me.cmdEditProjType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditProjType.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditProjType.TabIndex = 22
        Me.cmdEditProjType.Text = "Edit Project Type"
        Me.ToolTip1.SetToolTip(Me.cmdEditProjType, "Change the project type")
        Me.cmdEditProjType.UseVisualStyleBackColor = False
        Me.cmdEditProjType.Visible = False
        '
        'cmdExpressEntry
        '
        Me.cmdExpressEntry.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExpressEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExpressEntry.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExpressEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExpressEntry.Location = New System.Drawing.Point(488, 306)
        Me.cmdExpressEntry.Name = "cmdExpressEntry"
        Me.cmdExpressEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExpressEntry.Size = New System.Drawing.Size(137, 17)
        Me.cmdExpressEntry.TabIndex = 20
        Me.cmdExpressEntry.Text = "Express Edit"
        Me.ToolTip1.SetToolTip(Me.cmdExpressEntry, "Automate generating the application")
        Me.cmdExpressEntry.UseVisualStyleBackColor = False
        '
        'cmdEditProjName
        '
        Me.cmdEditProjName.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditProjName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditProjName.Location = New System.Drawing.Point(488, 44)
        Me.cmdEditProjName.Name = "cmdEditProjName"
        Me.cmdEditProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditProjName.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditProjName.TabIndex = 0
        Me.cmdEditProjName.Text = "Edit Project Name"
        Me.ToolTip1.SetToolTip(Me.cmdEditProjName, "Change the project name")
        Me.cmdEditProjName.UseVisualStyleBackColor = False
        '
        'cmdGenSubmittal
        '
        Me.cmdGenSubmittal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGenSubmittal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGenSubmittal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenSubmittal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGenSubmittal.Location = New System.Drawing.Point(488, 330)
        Me.cmdGenSubmittal.Name = "cmdGenSubmittal"
        Me.cmdGenSubmittal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGenSubmittal.Size = New System.Drawing.Size(137, 17)
        Me.cmdGenSubmittal.TabIndex = 21
        Me.cmdGenSubmittal.Text = "Generate Submittal"
        Me.ToolTip1.SetToolTip(Me.cmdGenSubmittal, "Generate final application submittal")
        Me.cmdGenSubmittal.UseVisualStyleBackColor = False
        '
        'cmdEditMeasure
        '
        Me.cmdEditMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditMeasure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditMeasure.Location = New System.Drawing.Point(488, 216)
        Me.cmdEditMeasure.Name = "cmdEditMeasure"
        Me.cmdEditMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditMeasure.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditMeasure.TabIndex = 14
        Me.cmdEditMeasure.Text = "Create / Edit Measure"
        Me.ToolTip1.SetToolTip(Me.cmdEditMeasure, "View/Edit the measure data")
        Me.cmdEditMeasure.UseVisualStyleBackColor = False
        '
        'cmdEditSite
        '
        Me.cmdEditSite.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditSite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditSite.Location = New System.Drawing.Point(488, 194)
        Me.cmdEditSite.Name = "cmdEditSite"
        Me.cmdEditSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditSite.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditSite.TabIndex = 12
        Me.cmdEditSite.Text = "Edit Customer Sites"
        Me.ToolTip1.SetToolTip(Me.cmdEditSite, "View/Edit the customer sites data")
        Me.cmdEditSite.UseVisualStyleBackColor = False
        '
        'cmdEditCustomer
        '
        Me.cmdEditCustomer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditCustomer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditCustomer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditCustomer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditCustomer.Location = New System.Drawing.Point(488, 129)
        Me.cmdEditCustomer.Name = "cmdEditCustomer"
        Me.cmdEditCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditCustomer.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditCustomer.TabIndex = 5
        Me.cmdEditCustomer.Text = "Edit Customers"
        Me.ToolTip1.SetToolTip(Me.cmdEditCustomer, "View/Edit the host customers data")
        Me.cmdEditCustomer.UseVisualStyleBackColor = False
        '
        'cmdEditSponsor
        '
        Me.cmdEditSponsor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditSponsor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditSponsor.Location = New System.Drawing.Point(488, 107)
        Me.cmdEditSponsor.Name = "cmdEditSponsor"
        Me.cmdEditSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditSponsor.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditSponsor.TabIndex = 3
        Me.cmdEditSponsor.Text = "Edit Sponsor"
        Me.ToolTip1.SetToolTip(Me.cmdEditSponsor, "View/Edit the sponsor data")
        Me.cmdEditSponsor.UseVisualStyleBackColor = False
        '
        'cmdImportMeasure
        '
        Me.cmdImportMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImportMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImportMeasure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImportMeasure.Location = New System.Drawing.Point(488, 282)
        Me.cmdImportMeasure.Name = "cmdImportMeasure"
        Me.cmdImportMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImportMeasure.Size = New System.Drawing.Size(137, 17)
        Me.cmdImportMeasure.TabIndex = 19
        Me.cmdImportMeasure.Text = "Import Existing Measure"
        Me.ToolTip1.SetToolTip(Me.cmdImportMeasure, "View/Edit the measure data")
        Me.cmdImportMeasure.UseVisualStyleBackColor = False
        '
        'cmdEditInstallDate
        '
        Me.cmdEditInstallDate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditInstallDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditInstallDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditInstallDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditInstallDate.Location = New System.Drawing.Point(488, 86)
        Me.cmdEditInstallDate.Name = "cmdEditInstallDate"
        Me.cmdEditInstallDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditInstallDate.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditInstallDate.TabIndex = 2
        Me.cmdEditInstallDate.Text = "Enter / Edit Install Date"
        Me.ToolTip1.SetToolTip(Me.cmdEditInstallDate, "Change the project utility")
        Me.cmdEditInstallDate.UseVisualStyleBackColor = False
        '
        'cmdEditPayee
        '
        Me.cmdEditPayee.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditPayee.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditPayee.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditPayee.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditPayee.Location = New System.Drawing.Point(488, 171)
        Me.cmdEditPayee.Name = "cmdEditPayee"
        Me.cmdEditPayee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditPayee.Size = New System.Drawing.Size(137, 17)
        Me.cmdEditPayee.TabIndex = 10
        Me.cmdEditPayee.Text = "Edit Payee"
        Me.ToolTip1.SetToolTip(Me.cmdEditPayee, "View/Edit the payee")
        Me.cmdEditPayee.UseVisualStyleBackColor = False
        '
        'picMessage
        '
        Me.picMessage.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.picMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMessage.Controls.Add(Me.lblMessage)
        Me.picMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picMessage.Location = New System.Drawing.Point(208, 167)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMessage.Size = New System.Drawing.Size(265, 73)
        Me.picMessage.TabIndex = 36
        Me.picMessage.TabStop = True
        Me.picMessage.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(8, 24)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(249, 17)
        Me.lblMessage.TabIndex = 37
        Me.lblMessage.Text = "**"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbNumMeasure
        '
        Me.cmbNumMeasure.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumMeasure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumMeasure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumMeasure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumMeasure.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.cmbNumMeasure.Location = New System.Drawing.Point(392, 214)
        Me.cmbNumMeasure.Name = "cmbNumMeasure"
        Me.cmbNumMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumMeasure.Size = New System.Drawing.Size(89, 22)
        Me.cmbNumMeasure.TabIndex = 13
        '
        'cmbNumSite
        '
        Me.cmbNumSite.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumSite.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumSite.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.cmbNumSite.Location = New System.Drawing.Point(392, 192)
        Me.cmbNumSite.Name = "cmbNumSite"
        Me.cmbNumSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumSite.Size = New System.Drawing.Size(89, 22)
        Me.cmbNumSite.TabIndex = 11
        '
        'cmbNumCust
        '
        Me.cmbNumCust.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumCust.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumCust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCust.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumCust.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumCust.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbNumCust.Location = New System.Drawing.Point(392, 128)
        Me.cmbNumCust.Name = "cmbNumCust"
        Me.cmbNumCust.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumCust.Size = New System.Drawing.Size(89, 22)
        Me.cmbNumCust.TabIndex = 4
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
        Me.fraHeader.TabIndex = 20
        Me.fraHeader.TabStop = False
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
        Me.lblSheetID.TabIndex = 25
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 24
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSubmitLevel
        '
        Me.lblSubmitLevel.AutoSize = True
        Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblSubmitLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmitLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 8)
        Me.lblSubmitLevel.Name = "lblSubmitLevel"
        Me.lblSubmitLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
        Me.lblSubmitLevel.TabIndex = 23
        Me.lblSubmitLevel.Text = "**"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(605, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 22
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjName
        '
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(607, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 21
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUtility
        '
        Me.lblUtility.BackColor = System.Drawing.SystemColors.Control
        Me.lblUtility.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUtility.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUtility.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUtility.Location = New System.Drawing.Point(224, 65)
        Me.lblUtility.Name = "lblUtility"
        Me.lblUtility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUtility.Size = New System.Drawing.Size(257, 17)
        Me.lblUtility.TabIndex = 42
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(200, 17)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Utility"
        '
        'lblProjType
        '
        Me.lblProjType.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblProjType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjType.Location = New System.Drawing.Point(16, 368)
        Me.lblProjType.Name = "lblProjType"
        Me.lblProjType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjType.Size = New System.Drawing.Size(200, 17)
        Me.lblProjType.TabIndex = 40
        Me.lblProjType.Text = "Project Type"
        Me.lblProjType.Visible = False
        '
        'lblProjectType
        '
        Me.lblProjectType.BackColor = System.Drawing.SystemColors.Control
        Me.lblProjectType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjectType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjectType.Location = New System.Drawing.Point(224, 368)
        Me.lblProjectType.Name = "lblProjectType"
        Me.lblProjectType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjectType.Size = New System.Drawing.Size(257, 17)
        Me.lblProjectType.TabIndex = 39
        Me.lblProjectType.Visible = False
        '
        'lblInstallReport
        '
        Me.lblInstallReport.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblInstallReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstallReport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstallReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstallReport.Location = New System.Drawing.Point(16, 344)
        Me.lblInstallReport.Name = "lblInstallReport"
        Me.lblInstallReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstallReport.Size = New System.Drawing.Size(464, 48)
        Me.lblInstallReport.TabIndex = 38
        Me.lblInstallReport.Visible = False
        '
        'lblProjectName
        '
        Me.lblProjectName.BackColor = System.Drawing.SystemColors.Control
        Me.lblProjectName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjectName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjectName.Location = New System.Drawing.Point(224, 44)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjectName.Size = New System.Drawing.Size(257, 17)
        Me.lblProjectName.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(200, 17)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Project Name"
        '
        'lblSponsorName
        '
        Me.lblSponsorName.BackColor = System.Drawing.SystemColors.Control
        Me.lblSponsorName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSponsorName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSponsorName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSponsorName.Location = New System.Drawing.Point(224, 107)
        Me.lblSponsorName.Name = "lblSponsorName"
        Me.lblSponsorName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSponsorName.Size = New System.Drawing.Size(257, 17)
        Me.lblSponsorName.TabIndex = 33
        '
        'lblSponsor
        '
        Me.lblSponsor.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSponsor.Location = New System.Drawing.Point(16, 107)
        Me.lblSponsor.Name = "lblSponsor"
        Me.lblSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSponsor.Size = New System.Drawing.Size(200, 17)
        Me.lblSponsor.TabIndex = 32
        Me.lblSponsor.Text = "Project Sponsor"
        '
        'lblNumMeasure
        '
        Me.lblNumMeasure.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblNumMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNumMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumMeasure.Location = New System.Drawing.Point(16, 215)
        Me.lblNumMeasure.Name = "lblNumMeasure"
        Me.lblNumMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNumMeasure.Size = New System.Drawing.Size(368, 17)
        Me.lblNumMeasure.TabIndex = 31
        Me.lblNumMeasure.Text = "Total number of measures project includes:"
        '
        'lblSite
        '
        Me.lblSite.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSite.Location = New System.Drawing.Point(16, 193)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSite.Size = New System.Drawing.Size(368, 17)
        Me.lblSite.TabIndex = 30
        Me.lblSite.Text = "Total number of customer sites project includes:"
        '
        'lblCustomer
        '
        Me.lblCustomer.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblCustomer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomer.Location = New System.Drawing.Point(16, 128)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomer.Size = New System.Drawing.Size(368, 17)
        Me.lblCustomer.TabIndex = 29
        Me.lblCustomer.Text = "Total number of customers project includes:"
        '
        'lblCustName
        '
        Me.lblCustName.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustName.Location = New System.Drawing.Point(224, 128)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustName.Size = New System.Drawing.Size(256, 17)
        Me.lblCustName.TabIndex = 43
        '
        'lblAnticipatedInstallDate
        '
        Me.lblAnticipatedInstallDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblAnticipatedInstallDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnticipatedInstallDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnticipatedInstallDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAnticipatedInstallDate.Location = New System.Drawing.Point(224, 86)
        Me.lblAnticipatedInstallDate.Name = "lblAnticipatedInstallDate"
        Me.lblAnticipatedInstallDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnticipatedInstallDate.Size = New System.Drawing.Size(257, 17)
        Me.lblAnticipatedInstallDate.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(200, 17)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Anticipated Installation Date"
        '
        'lblMeasureNumber
        '
        Me.lblMeasureNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeasureNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureNumber.Location = New System.Drawing.Point(392, 215)
        Me.lblMeasureNumber.Name = "lblMeasureNumber"
        Me.lblMeasureNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureNumber.Size = New System.Drawing.Size(88, 17)
        Me.lblMeasureNumber.TabIndex = 47
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleAll
        Me.ScaleLayout1.IsSPCForm = True
        '
        'lblPaybackCalc
        '
        Me.lblPaybackCalc.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblPaybackCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackCalc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackCalc.Location = New System.Drawing.Point(16, 239)
        Me.lblPaybackCalc.Name = "lblPaybackCalc"
        Me.lblPaybackCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackCalc.Size = New System.Drawing.Size(368, 17)
        Me.lblPaybackCalc.TabIndex = 48
        Me.lblPaybackCalc.Text = "Financial Analysis Tool"
        '
        'cbFinancials
        '
        Me.cbFinancials.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.cbFinancials.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFinancials.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFinancials.Location = New System.Drawing.Point(208, 238)
        Me.cbFinancials.Name = "cbFinancials"
        Me.cbFinancials.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbFinancials.Size = New System.Drawing.Size(199, 18)
        Me.cbFinancials.TabIndex = 15
        Me.cbFinancials.Text = "        Include Financial Analysis?"
        Me.cbFinancials.UseVisualStyleBackColor = False
        '
        'cmbUtilityRate
        '
        Me.cmbUtilityRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUtilityRate.Items.AddRange(New Object() {"$0.13/kWh", "$0.14/kWh", "$0.15/kWh", "$0.16/kWh", "$0.17/kWh", "$0.18/kWh"})
        Me.cmbUtilityRate.Location = New System.Drawing.Point(408, 237)
        Me.cmbUtilityRate.Name = "cmbUtilityRate"
        Me.cmbUtilityRate.Size = New System.Drawing.Size(72, 22)
        Me.cmbUtilityRate.TabIndex = 16
        '
        'lblPaybackDisclaimer
        '
        Me.lblPaybackDisclaimer.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblPaybackDisclaimer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackDisclaimer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackDisclaimer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackDisclaimer.Location = New System.Drawing.Point(16, 279)
        Me.lblPaybackDisclaimer.Name = "lblPaybackDisclaimer"
        Me.lblPaybackDisclaimer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackDisclaimer.Size = New System.Drawing.Size(464, 64)
        Me.lblPaybackDisclaimer.TabIndex = 51
        Me.lblPaybackDisclaimer.Visible = False
        '
        'cmbPayee
        '
        Me.cmbPayee.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayee.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPayee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayee.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPayee.Items.AddRange(New Object() {"Sponsor", "Customer", "Third Party", "Credit Customer Account"})
        Me.cmbPayee.Location = New System.Drawing.Point(224, 169)
        Me.cmbPayee.Name = "cmbPayee"
        Me.cmbPayee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPayee.Size = New System.Drawing.Size(256, 22)
        Me.cmbPayee.TabIndex = 9
        '
        'lblPayee
        '
        Me.lblPayee.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblPayee.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayee.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPayee.Location = New System.Drawing.Point(16, 171)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayee.Size = New System.Drawing.Size(200, 17)
        Me.lblPayee.TabIndex = 54
        Me.lblPayee.Text = "Payee"
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 358)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 55
        '
        'lblDiscountRate
        '
        Me.lblDiscountRate.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblDiscountRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDiscountRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscountRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiscountRate.Location = New System.Drawing.Point(16, 261)
        Me.lblDiscountRate.Name = "lblDiscountRate"
        Me.lblDiscountRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDiscountRate.Size = New System.Drawing.Size(200, 17)
        Me.lblDiscountRate.TabIndex = 56
        Me.lblDiscountRate.Text = "Discount Rate"
        '
        'chkDiscountRate
        '
        Me.chkDiscountRate.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.chkDiscountRate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDiscountRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiscountRate.Location = New System.Drawing.Point(202, 259)
        Me.chkDiscountRate.Name = "chkDiscountRate"
        Me.chkDiscountRate.Size = New System.Drawing.Size(205, 18)
        Me.chkDiscountRate.TabIndex = 17
        Me.chkDiscountRate.Text = "          Use Discount Rate (6.25%)?"
        Me.chkDiscountRate.UseVisualStyleBackColor = False
        '
        'txtDiscountRate
        '
        Me.txtDiscountRate.Location = New System.Drawing.Point(408, 260)
        Me.txtDiscountRate.Name = "txtDiscountRate"
        Me.txtDiscountRate.Size = New System.Drawing.Size(72, 20)
        Me.txtDiscountRate.TabIndex = 18
        '
        'lblCustomerType
        '
        Me.lblCustomerType.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblCustomerType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerType.Location = New System.Drawing.Point(16, 148)
        Me.lblCustomerType.Name = "lblCustomerType"
        Me.lblCustomerType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerType.Size = New System.Drawing.Size(172, 17)
        Me.lblCustomerType.TabIndex = 60
        Me.lblCustomerType.Text = "Customer Type"
        '
        'pnlCustomerType
        '
        Me.pnlCustomerType.BackColor = System.Drawing.Color.Transparent
        Me.pnlCustomerType.Controls.Add(Me.cmbCustomerType)
        Me.pnlCustomerType.Location = New System.Drawing.Point(224, 142)
        Me.pnlCustomerType.Name = "pnlCustomerType"
        Me.pnlCustomerType.Size = New System.Drawing.Size(257, 25)
        Me.pnlCustomerType.TabIndex = 6
        '
        'cmbCustomerType
        '
        Me.cmbCustomerType.FormattingEnabled = True
        Me.cmbCustomerType.Items.AddRange(New Object() {"Unknown", "Commercial", "Industrial"})
        Me.cmbCustomerType.Location = New System.Drawing.Point(0, 3)
        Me.cmbCustomerType.Name = "cmbCustomerType"
        Me.cmbCustomerType.Size = New System.Drawing.Size(256, 22)
        Me.cmbCustomerType.TabIndex = 8
        '
        'txtSEPProject
        '
        Me.txtSEPProject.Location = New System.Drawing.Point(408, 282)
        Me.txtSEPProject.MaxLength = 10
        Me.txtSEPProject.Name = "txtSEPProject"
        Me.txtSEPProject.Size = New System.Drawing.Size(72, 20)
        Me.txtSEPProject.TabIndex = 20
        Me.txtSEPProject.Visible = False
        '
        'lblSEPProject
        '
        Me.lblSEPProject.AutoSize = True
        Me.lblSEPProject.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblSEPProject.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSEPProject.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSEPProject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSEPProject.Location = New System.Drawing.Point(328, 282)
        Me.lblSEPProject.Name = "lblSEPProject"
        Me.lblSEPProject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSEPProject.Size = New System.Drawing.Size(81, 14)
        Me.lblSEPProject.TabIndex = 63
        Me.lblSEPProject.Text = "SEP Project #:"
        Me.lblSEPProject.Visible = False
        '
        'cbUCFinance
        '
        Me.cbUCFinance.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.cbUCFinance.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbUCFinance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUCFinance.Location = New System.Drawing.Point(14, 282)
        Me.cbUCFinance.Name = "cbUCFinance"
        Me.cbUCFinance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbUCFinance.Size = New System.Drawing.Size(314, 36)
        Me.cbUCFinance.TabIndex = 19
        Me.cbUCFinance.Text = "Will financing from UC Office of the President or CSU Chancellor's Office be requested for this project?"
        Me.cbUCFinance.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbUCFinance.UseVisualStyleBackColor = False
        Me.cbUCFinance.Visible = False
        '
        'frmApplicationScope
        '
        Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.cbUCFinance)
        Me.Controls.Add(Me.lblSEPProject)
        Me.Controls.Add(Me.txtSEPProject)
        Me.Controls.Add(Me.lblCustomerType)
        Me.Controls.Add(Me.txtDiscountRate)
        Me.Controls.Add(Me.chkDiscountRate)
        Me.Controls.Add(Me.lblDiscountRate)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.cmdEditPayee)
        Me.Controls.Add(Me.cmbPayee)
        Me.Controls.Add(Me.lblPayee)
        Me.Controls.Add(Me.lblPaybackDisclaimer)
        Me.Controls.Add(Me.cmbUtilityRate)
        Me.Controls.Add(Me.cbFinancials)
        Me.Controls.Add(Me.lblPaybackCalc)
        Me.Controls.Add(Me.lblMeasureNumber)
        Me.Controls.Add(Me.cmdEditInstallDate)
        Me.Controls.Add(Me.lblAnticipatedInstallDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.cmdEditUtility)
        Me.Controls.Add(Me.cmdEditProjType)
        Me.Controls.Add(Me.cmdExpressEntry)
        Me.Controls.Add(Me.cmdEditProjName)
        Me.Controls.Add(Me.cmdGenSubmittal)
        Me.Controls.Add(Me.cmdImportMeasure)
        Me.Controls.Add(Me.cmdEditMeasure)
        Me.Controls.Add(Me.cmdEditSite)
        Me.Controls.Add(Me.cmdEditCustomer)
        Me.Controls.Add(Me.cmdEditSponsor)
        Me.Controls.Add(Me.cmbNumMeasure)
        Me.Controls.Add(Me.cmbNumSite)
        Me.Controls.Add(Me.cmbNumCust)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblUtility)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblProjType)
        Me.Controls.Add(Me.lblProjectType)
        Me.Controls.Add(Me.lblInstallReport)
        Me.Controls.Add(Me.lblProjectName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSponsorName)
        Me.Controls.Add(Me.lblSponsor)
        Me.Controls.Add(Me.lblNumMeasure)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.picMessage)
        Me.Controls.Add(Me.pnlCustomerType)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmApplicationScope"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picMessage.ResumeLayout(False)
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCustomerType.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
