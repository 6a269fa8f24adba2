Partial Class frmMeasureData1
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
	Public WithEvents cmbLife As System.Windows.Forms.ComboBox
	Public WithEvents txtCost As System.Windows.Forms.TextBox
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents cmbCalcMethod As System.Windows.Forms.ComboBox
	Public WithEvents cmbMeasureType As System.Windows.Forms.ComboBox
	Public WithEvents cmdMeasureDetails As System.Windows.Forms.Button
	Public WithEvents cmbMeter As System.Windows.Forms.ComboBox
	Public WithEvents txtDescription As System.Windows.Forms.TextBox
	Public WithEvents cmbSelSite As System.Windows.Forms.ComboBox
	Public WithEvents cmbSelMeasure As System.Windows.Forms.ComboBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblGeneralMeasure As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblCustomerSiteName As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblMeasureType As System.Windows.Forms.Label
	Public WithEvents lblMeter As System.Windows.Forms.Label
	Public WithEvents lblSelectedSite As System.Windows.Forms.Label
	Public WithEvents cmbCategory As System.Windows.Forms.ComboBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents cmbNewInstall As System.Windows.Forms.ComboBox
	Public WithEvents lblNewInstall As System.Windows.Forms.Label
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents chkHasDR As System.Windows.Forms.CheckBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents txtSalvageValueExisting As System.Windows.Forms.TextBox
    Public WithEvents lblSalvageEx As System.Windows.Forms.Label
    Public WithEvents lblSalvagePr As System.Windows.Forms.Label
    Public WithEvents txtSalvageValueProposed As System.Windows.Forms.TextBox
    Public WithEvents lblHasDR As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmbNewInstall = New System.Windows.Forms.ComboBox
        Me.cmbLife = New System.Windows.Forms.ComboBox
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cmbCalcMethod = New System.Windows.Forms.ComboBox
        Me.cmbMeasureType = New System.Windows.Forms.ComboBox
        Me.cmdMeasureDetails = New System.Windows.Forms.Button
        Me.cmbMeter = New System.Windows.Forms.ComboBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cmbSelSite = New System.Windows.Forms.ComboBox
        Me.cmbSelMeasure = New System.Windows.Forms.ComboBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblNewInstall = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCost = New System.Windows.Forms.Label
        Me.lblGeneralMeasure = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblMeter = New System.Windows.Forms.Label
        Me.lblMeasureType = New System.Windows.Forms.Label
        Me.lblCustomerSiteName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSelectedSite = New System.Windows.Forms.Label
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.chkHasDR = New System.Windows.Forms.CheckBox
        Me.lblHasDR = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.txtSalvageValueExisting = New System.Windows.Forms.TextBox
        Me.lblSalvageEx = New System.Windows.Forms.Label
        Me.lblSalvagePr = New System.Windows.Forms.Label
        Me.txtSalvageValueProposed = New System.Windows.Forms.TextBox
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbNewInstall
        '
        Me.cmbNewInstall.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNewInstall.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNewInstall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewInstall.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNewInstall.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNewInstall.IntegralHeight = False
        Me.cmbNewInstall.Location = New System.Drawing.Point(251, 197)
        Me.cmbNewInstall.Name = "cmbNewInstall"
        Me.cmbNewInstall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNewInstall.Size = New System.Drawing.Size(367, 22)
        Me.cmbNewInstall.TabIndex = 6
        '
        'cmbLife
        '
        Me.cmbLife.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLife.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLife.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLife.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLife.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLife.Location = New System.Drawing.Point(524, 244)
        Me.cmbLife.Name = "cmbLife"
        Me.cmbLife.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLife.Size = New System.Drawing.Size(94, 22)
        Me.cmbLife.TabIndex = 10
        '
        'txtCost
        '
        Me.txtCost.AcceptsReturn = True
        Me.txtCost.BackColor = System.Drawing.SystemColors.Window
        Me.txtCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCost.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCost.Location = New System.Drawing.Point(251, 245)
        Me.txtCost.MaxLength = 98
        Me.txtCost.Name = "txtCost"
        Me.txtCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCost.Size = New System.Drawing.Size(104, 20)
        Me.txtCost.TabIndex = 9
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(251, 77)
        Me.txtName.MaxLength = 98
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(367, 20)
        Me.txtName.TabIndex = 1
        '
        'cmbCalcMethod
        '
        Me.cmbCalcMethod.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCalcMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCalcMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalcMethod.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCalcMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCalcMethod.Location = New System.Drawing.Point(251, 173)
        Me.cmbCalcMethod.Name = "cmbCalcMethod"
        Me.cmbCalcMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCalcMethod.Size = New System.Drawing.Size(367, 22)
        Me.cmbCalcMethod.TabIndex = 5
        '
        'cmbMeasureType
        '
        Me.cmbMeasureType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMeasureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMeasureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeasureType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMeasureType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMeasureType.IntegralHeight = False
        Me.cmbMeasureType.Location = New System.Drawing.Point(251, 221)
        Me.cmbMeasureType.Name = "cmbMeasureType"
        Me.cmbMeasureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMeasureType.Size = New System.Drawing.Size(165, 22)
        Me.cmbMeasureType.TabIndex = 7
        '
        'cmdMeasureDetails
        '
        Me.cmdMeasureDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeasureDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeasureDetails.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdMeasureDetails.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMeasureDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeasureDetails.Location = New System.Drawing.Point(251, 357)
        Me.cmdMeasureDetails.Name = "cmdMeasureDetails"
        Me.cmdMeasureDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeasureDetails.Size = New System.Drawing.Size(121, 17)
        Me.cmdMeasureDetails.TabIndex = 14
        Me.cmdMeasureDetails.Text = "Enter Measure Details"
        Me.cmdMeasureDetails.UseVisualStyleBackColor = False
        '
        'cmbMeter
        '
        Me.cmbMeter.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMeter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMeter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMeter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMeter.Location = New System.Drawing.Point(251, 125)
        Me.cmbMeter.Name = "cmbMeter"
        Me.cmbMeter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMeter.Size = New System.Drawing.Size(367, 22)
        Me.cmbMeter.TabIndex = 3
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(251, 293)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(367, 59)
        Me.txtDescription.TabIndex = 13
        '
        'cmbSelSite
        '
        Me.cmbSelSite.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSelSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSelSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelSite.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelSite.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSelSite.Location = New System.Drawing.Point(251, 101)
        Me.cmbSelSite.Name = "cmbSelSite"
        Me.cmbSelSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSelSite.Size = New System.Drawing.Size(367, 22)
        Me.cmbSelSite.TabIndex = 2
        '
        'cmbSelMeasure
        '
        Me.cmbSelMeasure.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSelMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSelMeasure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelMeasure.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelMeasure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSelMeasure.Location = New System.Drawing.Point(251, 45)
        Me.cmbSelMeasure.Name = "cmbSelMeasure"
        Me.cmbSelMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSelMeasure.Size = New System.Drawing.Size(367, 22)
        Me.cmbSelMeasure.TabIndex = 0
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
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 18
        Me.fraHeader.TabStop = False
        '
        'lblSheetID
        '
        Me.lblSheetID.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 23
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(304, 11)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 22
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
        Me.lblSubmitLevel.TabIndex = 21
        Me.lblSubmitLevel.Text = "**"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(610, 8)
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
        Me.lblProjName.Location = New System.Drawing.Point(610, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 19
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNewInstall
        '
        Me.lblNewInstall.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNewInstall.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewInstall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewInstall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewInstall.Location = New System.Drawing.Point(12, 200)
        Me.lblNewInstall.Name = "lblNewInstall"
        Me.lblNewInstall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewInstall.Size = New System.Drawing.Size(233, 17)
        Me.lblNewInstall.TabIndex = 37
        Me.lblNewInstall.Text = "Retrofit or New Install"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(374, 246)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(144, 17)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Life of Measure in Years"
        '
        'lblCost
        '
        Me.lblCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCost.Location = New System.Drawing.Point(12, 248)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCost.Size = New System.Drawing.Size(233, 17)
        Me.lblCost.TabIndex = 35
        Me.lblCost.Text = "Cost of Measure (Parts && Labor)"
        '
        'lblGeneralMeasure
        '
        Me.lblGeneralMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGeneralMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneralMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneralMeasure.ForeColor = System.Drawing.Color.Red
        Me.lblGeneralMeasure.Location = New System.Drawing.Point(251, 333)
        Me.lblGeneralMeasure.Name = "lblGeneralMeasure"
        Me.lblGeneralMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneralMeasure.Size = New System.Drawing.Size(313, 49)
        Me.lblGeneralMeasure.TabIndex = 34
        Me.lblGeneralMeasure.Text = "Attach your calculation methodology, savings estimates, and M&&V plan details to " & _
            "the back of the printed submittal."
        Me.lblGeneralMeasure.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(233, 17)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Measure Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(233, 17)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Calculation Method"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 296)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(233, 17)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Enter a brief description of this measure"
        '
        'lblMeter
        '
        Me.lblMeter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeter.Location = New System.Drawing.Point(12, 128)
        Me.lblMeter.Name = "lblMeter"
        Me.lblMeter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeter.Size = New System.Drawing.Size(233, 17)
        Me.lblMeter.TabIndex = 30
        Me.lblMeter.Text = "Meter ID"
        '
        'lblMeasureType
        '
        Me.lblMeasureType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasureType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureType.Location = New System.Drawing.Point(12, 224)
        Me.lblMeasureType.Name = "lblMeasureType"
        Me.lblMeasureType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureType.Size = New System.Drawing.Size(233, 17)
        Me.lblMeasureType.TabIndex = 29
        Me.lblMeasureType.Text = "Measure Type"
        '
        'lblCustomerSiteName
        '
        Me.lblCustomerSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCustomerSiteName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerSiteName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerSiteName.Location = New System.Drawing.Point(12, 104)
        Me.lblCustomerSiteName.Name = "lblCustomerSiteName"
        Me.lblCustomerSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerSiteName.Size = New System.Drawing.Size(233, 17)
        Me.lblCustomerSiteName.TabIndex = 28
        Me.lblCustomerSiteName.Text = "Customer Site for this Measure"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(233, 17)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Select the measure you wish to edit"
        '
        'lblSelectedSite
        '
        Me.lblSelectedSite.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelectedSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectedSite.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelectedSite.Location = New System.Drawing.Point(251, 101)
        Me.lblSelectedSite.Name = "lblSelectedSite"
        Me.lblSelectedSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectedSite.Size = New System.Drawing.Size(328, 17)
        Me.lblSelectedSite.TabIndex = 43
        Me.lblSelectedSite.Visible = False
        '
        'cmbCategory
        '
        Me.cmbCategory.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCategory.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCategory.Location = New System.Drawing.Point(251, 149)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCategory.Size = New System.Drawing.Size(367, 22)
        Me.cmbCategory.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(233, 17)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Category"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Both
        Me.ScaleLayout1.IsSPCForm = True
        '
        'chkHasDR
        '
        Me.chkHasDR.Location = New System.Drawing.Point(603, 224)
        Me.chkHasDR.Name = "chkHasDR"
        Me.chkHasDR.Size = New System.Drawing.Size(16, 16)
        Me.chkHasDR.TabIndex = 8
        '
        'lblHasDR
        '
        Me.lblHasDR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHasDR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHasDR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHasDR.ForeColor = System.Drawing.Color.Black
        Me.lblHasDR.Location = New System.Drawing.Point(475, 224)
        Me.lblHasDR.Name = "lblHasDR"
        Me.lblHasDR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHasDR.Size = New System.Drawing.Size(120, 17)
        Me.lblHasDR.TabIndex = 138
        Me.lblHasDR.Text = "Demand Response"
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 377)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 139
        '
        'txtSalvageValueExisting
        '
        Me.txtSalvageValueExisting.AcceptsReturn = True
        Me.txtSalvageValueExisting.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalvageValueExisting.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSalvageValueExisting.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalvageValueExisting.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSalvageValueExisting.Location = New System.Drawing.Point(524, 269)
        Me.txtSalvageValueExisting.MaxLength = 98
        Me.txtSalvageValueExisting.Name = "txtSalvageValueExisting"
        Me.txtSalvageValueExisting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSalvageValueExisting.Size = New System.Drawing.Size(94, 20)
        Me.txtSalvageValueExisting.TabIndex = 11
        '
        'lblSalvageEx
        '
        Me.lblSalvageEx.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSalvageEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSalvageEx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalvageEx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSalvageEx.Location = New System.Drawing.Point(377, 272)
        Me.lblSalvageEx.Name = "lblSalvageEx"
        Me.lblSalvageEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSalvageEx.Size = New System.Drawing.Size(141, 17)
        Me.lblSalvageEx.TabIndex = 141
        Me.lblSalvageEx.Text = "Salvage Value (existing)"
        '
        'lblSalvagePr
        '
        Me.lblSalvagePr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSalvagePr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSalvagePr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalvagePr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSalvagePr.Location = New System.Drawing.Point(12, 272)
        Me.lblSalvagePr.Name = "lblSalvagePr"
        Me.lblSalvagePr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSalvagePr.Size = New System.Drawing.Size(233, 17)
        Me.lblSalvagePr.TabIndex = 142
        Me.lblSalvagePr.Text = "Future Salvage Value (proposed equip.)"
        '
        'txtSalvageValueProposed
        '
        Me.txtSalvageValueProposed.AcceptsReturn = True
        Me.txtSalvageValueProposed.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalvageValueProposed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSalvageValueProposed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalvageValueProposed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSalvageValueProposed.Location = New System.Drawing.Point(251, 269)
        Me.txtSalvageValueProposed.MaxLength = 98
        Me.txtSalvageValueProposed.Name = "txtSalvageValueProposed"
        Me.txtSalvageValueProposed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSalvageValueProposed.Size = New System.Drawing.Size(104, 20)
        Me.txtSalvageValueProposed.TabIndex = 12
        '
        'frmMeasureData1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.txtSalvageValueProposed)
        Me.Controls.Add(Me.lblSalvagePr)
        Me.Controls.Add(Me.txtSalvageValueExisting)
        Me.Controls.Add(Me.lblSalvageEx)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.chkHasDR)
        Me.Controls.Add(Me.lblHasDR)
        Me.Controls.Add(Me.cmbCategory)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbNewInstall)
        Me.Controls.Add(Me.cmbLife)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.cmbCalcMethod)
        Me.Controls.Add(Me.cmbMeasureType)
        Me.Controls.Add(Me.cmdMeasureDetails)
        Me.Controls.Add(Me.cmbMeter)
        Me.Controls.Add(Me.cmbSelSite)
        Me.Controls.Add(Me.cmbSelMeasure)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblNewInstall)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.lblGeneralMeasure)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblMeter)
        Me.Controls.Add(Me.lblMeasureType)
        Me.Controls.Add(Me.lblCustomerSiteName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSelectedSite)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmMeasureData1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
