<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeasure
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMeasure))
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdImport = New System.Windows.Forms.Button
        Me.lstMeasures = New System.Windows.Forms.ListBox
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.pnlCreate = New System.Windows.Forms.Panel
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbMeasureType = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMeasureName = New System.Windows.Forms.TextBox
        Me.lblMeasureType = New System.Windows.Forms.Label
        Me.cmbCalcMethod = New System.Windows.Forms.ComboBox
        Me.cmbNewInstall = New System.Windows.Forms.ComboBox
        Me.lblNewInstall = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlMeasures = New System.Windows.Forms.Panel
        Me.cmdNewProject = New System.Windows.Forms.Button
        Me.picMessage = New System.Windows.Forms.Panel
        Me.imgPercent = New System.Windows.Forms.PictureBox
        Me.lblPercent = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        Me.optEmail = New System.Windows.Forms.RadioButton
        Me.optEdit = New System.Windows.Forms.RadioButton
        Me.optCreate = New System.Windows.Forms.RadioButton
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.fraHeader = New System.Windows.Forms.GroupBox
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCreate.SuspendLayout()
        Me.pnlMeasures.SuspendLayout()
        Me.picMessage.SuspendLayout()
        CType(Me.imgPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.fraHeader.SuspendLayout()
        Me.SuspendLayout()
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
        Me.lblSubmitLevel.TabIndex = 21
        Me.lblSubmitLevel.Text = "**"
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImport.Location = New System.Drawing.Point(264, 356)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(103, 28)
        Me.cmdImport.TabIndex = 34
        Me.cmdImport.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.cmdImport, "Imports a project from another file into the database")
        Me.cmdImport.UseVisualStyleBackColor = False
        Me.cmdImport.Visible = False
        '
        'lstMeasures
        '
        Me.lstMeasures.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMeasures.BackColor = System.Drawing.SystemColors.Window
        Me.lstMeasures.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMeasures.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMeasures.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMeasures.ItemHeight = 14
        Me.lstMeasures.Location = New System.Drawing.Point(15, 58)
        Me.lstMeasures.Name = "lstMeasures"
        Me.lstMeasures.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMeasures.Size = New System.Drawing.Size(601, 256)
        Me.lstMeasures.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.lstMeasures, "To delete a measure, select it and press the Delete key.")
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.SCALE_LEFT_TOP
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.ButtonHeight = 28
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ScaleLayout1.SetEnabled(Me.SpcNavBar1, True)
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 495)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(631, 42)
        Me.SpcNavBar1.TabIndex = 198
        '
        'pnlCreate
        '
        Me.pnlCreate.Controls.Add(Me.cmbCategory)
        Me.pnlCreate.Controls.Add(Me.Label1)
        Me.pnlCreate.Controls.Add(Me.cmbMeasureType)
        Me.pnlCreate.Controls.Add(Me.Label7)
        Me.pnlCreate.Controls.Add(Me.txtMeasureName)
        Me.pnlCreate.Controls.Add(Me.lblMeasureType)
        Me.pnlCreate.Controls.Add(Me.cmbCalcMethod)
        Me.pnlCreate.Controls.Add(Me.cmbNewInstall)
        Me.pnlCreate.Controls.Add(Me.lblNewInstall)
        Me.pnlCreate.Controls.Add(Me.Label4)
        Me.pnlCreate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScaleLayout1.SetEnabled(Me.pnlCreate, True)
        Me.pnlCreate.Location = New System.Drawing.Point(0, 0)
        Me.pnlCreate.Name = "pnlCreate"
        Me.pnlCreate.Size = New System.Drawing.Size(629, 387)
        Me.pnlCreate.TabIndex = 0
        '
        'cmbCategory
        '
        Me.cmbCategory.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCategory.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCategory.Location = New System.Drawing.Point(181, 135)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCategory.Size = New System.Drawing.Size(377, 22)
        Me.cmbCategory.TabIndex = 195
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(34, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(139, 22)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Measure Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMeasureType
        '
        Me.cmbMeasureType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMeasureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMeasureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeasureType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMeasureType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMeasureType.Location = New System.Drawing.Point(181, 219)
        Me.cmbMeasureType.MaxDropDownItems = 15
        Me.cmbMeasureType.Name = "cmbMeasureType"
        Me.cmbMeasureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMeasureType.Size = New System.Drawing.Size(377, 22)
        Me.cmbMeasureType.TabIndex = 198
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(34, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(139, 22)
        Me.Label7.TabIndex = 202
        Me.Label7.Text = "Category:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMeasureName
        '
        Me.txtMeasureName.AcceptsReturn = True
        Me.txtMeasureName.BackColor = System.Drawing.SystemColors.Window
        Me.txtMeasureName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeasureName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeasureName.Location = New System.Drawing.Point(181, 69)
        Me.txtMeasureName.MaxLength = 98
        Me.txtMeasureName.Name = "txtMeasureName"
        Me.txtMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMeasureName.Size = New System.Drawing.Size(377, 20)
        Me.txtMeasureName.TabIndex = 171
        '
        'lblMeasureType
        '
        Me.lblMeasureType.BackColor = System.Drawing.Color.Transparent
        Me.lblMeasureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureType.Location = New System.Drawing.Point(34, 219)
        Me.lblMeasureType.Name = "lblMeasureType"
        Me.lblMeasureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureType.Size = New System.Drawing.Size(139, 22)
        Me.lblMeasureType.TabIndex = 199
        Me.lblMeasureType.Text = "Measure Type:"
        Me.lblMeasureType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCalcMethod
        '
        Me.cmbCalcMethod.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCalcMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCalcMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalcMethod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCalcMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCalcMethod.Location = New System.Drawing.Point(181, 163)
        Me.cmbCalcMethod.Name = "cmbCalcMethod"
        Me.cmbCalcMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCalcMethod.Size = New System.Drawing.Size(377, 22)
        Me.cmbCalcMethod.TabIndex = 196
        '
        'cmbNewInstall
        '
        Me.cmbNewInstall.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNewInstall.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNewInstall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewInstall.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNewInstall.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNewInstall.Location = New System.Drawing.Point(181, 191)
        Me.cmbNewInstall.Name = "cmbNewInstall"
        Me.cmbNewInstall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNewInstall.Size = New System.Drawing.Size(377, 22)
        Me.cmbNewInstall.TabIndex = 197
        '
        'lblNewInstall
        '
        Me.lblNewInstall.BackColor = System.Drawing.Color.Transparent
        Me.lblNewInstall.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewInstall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewInstall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewInstall.Location = New System.Drawing.Point(34, 191)
        Me.lblNewInstall.Name = "lblNewInstall"
        Me.lblNewInstall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewInstall.Size = New System.Drawing.Size(139, 22)
        Me.lblNewInstall.TabIndex = 201
        Me.lblNewInstall.Text = "Install Type:"
        Me.lblNewInstall.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(34, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(139, 22)
        Me.Label4.TabIndex = 200
        Me.Label4.Text = "Calculation Method:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlMeasures
        '
        Me.pnlMeasures.Controls.Add(Me.cmdNewProject)
        Me.pnlMeasures.Controls.Add(Me.cmdImport)
        Me.pnlMeasures.Controls.Add(Me.picMessage)
        Me.pnlMeasures.Controls.Add(Me.lstMeasures)
        Me.pnlMeasures.Controls.Add(Me.Label2)
        Me.pnlMeasures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScaleLayout1.SetEnabled(Me.pnlMeasures, True)
        Me.pnlMeasures.Location = New System.Drawing.Point(0, 0)
        Me.pnlMeasures.Name = "pnlMeasures"
        Me.pnlMeasures.Size = New System.Drawing.Size(629, 387)
        Me.pnlMeasures.TabIndex = 158
        '
        'cmdNewProject
        '
        Me.cmdNewProject.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewProject.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewProject.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewProject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewProject.Location = New System.Drawing.Point(264, 322)
        Me.cmdNewProject.Name = "cmdNewProject"
        Me.cmdNewProject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewProject.Size = New System.Drawing.Size(103, 28)
        Me.cmdNewProject.TabIndex = 37
        Me.cmdNewProject.Text = "Make New Project"
        Me.cmdNewProject.UseVisualStyleBackColor = False
        '
        'picMessage
        '
        Me.picMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.picMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMessage.Controls.Add(Me.imgPercent)
        Me.picMessage.Controls.Add(Me.lblPercent)
        Me.picMessage.Controls.Add(Me.lblMessage)
        Me.picMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picMessage.Location = New System.Drawing.Point(181, 140)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMessage.Size = New System.Drawing.Size(265, 73)
        Me.picMessage.TabIndex = 36
        Me.picMessage.TabStop = True
        Me.picMessage.Visible = False
        '
        'imgPercent
        '
        Me.imgPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPercent.Image = CType(resources.GetObject("imgPercent.Image"), System.Drawing.Image)
        Me.imgPercent.Location = New System.Drawing.Point(16, 48)
        Me.imgPercent.Name = "imgPercent"
        Me.imgPercent.Size = New System.Drawing.Size(200, 17)
        Me.imgPercent.TabIndex = 0
        Me.imgPercent.TabStop = False
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPercent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPercent.Location = New System.Drawing.Point(240, 48)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPercent.Size = New System.Drawing.Size(22, 14)
        Me.lblPercent.TabIndex = 21
        Me.lblPercent.Text = "0%"
        Me.lblPercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(-2, 24)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(259, 17)
        Me.lblMessage.TabIndex = 20
        Me.lblMessage.Text = "Label5"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(604, 17)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Select the measure you would like to edit, and click 'Next'."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optEmail)
        Me.GroupBox1.Controls.Add(Me.optEdit)
        Me.GroupBox1.Controls.Add(Me.optCreate)
        Me.ScaleLayout1.SetEnabled(Me.GroupBox1, True)
        Me.GroupBox1.EngageDataSource = Nothing
        Me.GroupBox1.Location = New System.Drawing.Point(5, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 48)
        Me.GroupBox1.TabIndex = 201
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Selection"
        '
        'optEmail
        '
        Me.optEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optEmail.AutoSize = True
        Me.optEmail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.optEmail.Location = New System.Drawing.Point(443, 19)
        Me.optEmail.Name = "optEmail"
        Me.optEmail.Size = New System.Drawing.Size(171, 18)
        Me.optEmail.TabIndex = 2
        Me.optEmail.TabStop = True
        Me.optEmail.Text = "E-Mail an Existing Measure"
        Me.optEmail.UseVisualStyleBackColor = True
        '
        'optEdit
        '
        Me.optEdit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.optEdit.AutoSize = True
        Me.optEdit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.optEdit.Location = New System.Drawing.Point(222, 19)
        Me.optEdit.Name = "optEdit"
        Me.optEdit.Size = New System.Drawing.Size(159, 18)
        Me.optEdit.TabIndex = 1
        Me.optEdit.TabStop = True
        Me.optEdit.Text = "Edit an Existing Measure"
        Me.optEdit.UseVisualStyleBackColor = True
        '
        'optCreate
        '
        Me.optCreate.AutoSize = True
        Me.optCreate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.optCreate.Location = New System.Drawing.Point(10, 19)
        Me.optCreate.Name = "optCreate"
        Me.optCreate.Size = New System.Drawing.Size(150, 18)
        Me.optCreate.TabIndex = 0
        Me.optCreate.TabStop = True
        Me.optCreate.Text = "Create a New Measure"
        Me.optCreate.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.pnlMeasures)
        Me.pnlMain.Controls.Add(Me.pnlCreate)
        Me.pnlMain.Location = New System.Drawing.Point(2, 102)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(629, 387)
        Me.pnlMain.TabIndex = 199
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(609, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 20
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProjName
        '
        Me.lblProjName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(609, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 19
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 11)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 22
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSheetID
        '
        Me.lblSheetID.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(303, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 23
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'fraHeader
        '
        Me.fraHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(2, 1)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(629, 42)
        Me.fraHeader.TabIndex = 152
        Me.fraHeader.TabStop = False
        '
        'frmMeasure
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(631, 537)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.pnlMain)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(639, 571)
        Me.Name = "frmMeasure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCreate.ResumeLayout(False)
        Me.pnlCreate.PerformLayout()
        Me.pnlMeasures.ResumeLayout(False)
        Me.picMessage.ResumeLayout(False)
        Me.picMessage.PerformLayout()
        CType(Me.imgPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txtMeasureName As System.Windows.Forms.TextBox
	Public WithEvents cmbCategory As System.Windows.Forms.ComboBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents cmbNewInstall As System.Windows.Forms.ComboBox
	Public WithEvents cmbCalcMethod As System.Windows.Forms.ComboBox
	Public WithEvents cmbMeasureType As System.Windows.Forms.ComboBox
	Public WithEvents lblNewInstall As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblMeasureType As System.Windows.Forms.Label
	Friend WithEvents pnlCreate As System.Windows.Forms.Panel
	Friend WithEvents pnlMain As System.Windows.Forms.Panel
	Friend WithEvents pnlMeasures As System.Windows.Forms.Panel
	Public WithEvents cmdNewProject As System.Windows.Forms.Button
    Public WithEvents cmdImport As System.Windows.Forms.Button
    Public WithEvents picMessage As System.Windows.Forms.Panel
    Public WithEvents imgPercent As System.Windows.Forms.PictureBox
    Public WithEvents lblPercent As System.Windows.Forms.Label
    Public WithEvents lblMessage As System.Windows.Forms.Label
    Public WithEvents lstMeasures As System.Windows.Forms.ListBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optEmail As System.Windows.Forms.RadioButton
    Friend WithEvents optEdit As System.Windows.Forms.RadioButton
    Friend WithEvents optCreate As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As EngageAPI.DataControls.EngageGroupBox

#End Region
End Class
