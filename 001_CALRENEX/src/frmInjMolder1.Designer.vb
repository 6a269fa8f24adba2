<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInjMolder1
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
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
	Public WithEvents _txtQtyMachine_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtQtyMachine_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtAverageRate_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtAverageRate_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtManufacturer_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtModelNum_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtSerialNum_1 As System.Windows.Forms.TextBox
	Public WithEvents _cboMachineType_1 As System.Windows.Forms.ComboBox
	Public WithEvents _txtMachCapacity_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtAnnOperating_1 As System.Windows.Forms.TextBox
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents _txtAnnOperating_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtMachCapacity_0 As System.Windows.Forms.TextBox
	Public WithEvents _cboMachineType_0 As System.Windows.Forms.ComboBox
	Public WithEvents _txtSerialNum_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtModelNum_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtManufacturer_0 As System.Windows.Forms.TextBox
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label2_1 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents cboMachineType As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents txtAnnOperating As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtAverageRate As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtMachCapacity As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtManufacturer As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtModelNum As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtQtyMachine As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtSerialNum As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents pnlExisting As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._txtQtyMachine_1 = New System.Windows.Forms.TextBox
		Me._txtQtyMachine_0 = New System.Windows.Forms.TextBox
		Me._txtAverageRate_0 = New System.Windows.Forms.TextBox
		Me._txtAverageRate_1 = New System.Windows.Forms.TextBox
		Me._txtManufacturer_1 = New System.Windows.Forms.TextBox
		Me._txtModelNum_1 = New System.Windows.Forms.TextBox
		Me._txtSerialNum_1 = New System.Windows.Forms.TextBox
		Me._cboMachineType_1 = New System.Windows.Forms.ComboBox
		Me._txtMachCapacity_1 = New System.Windows.Forms.TextBox
		Me._txtAnnOperating_1 = New System.Windows.Forms.TextBox
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSheetID = New System.Windows.Forms.Label
		Me._txtAnnOperating_0 = New System.Windows.Forms.TextBox
		Me._txtMachCapacity_0 = New System.Windows.Forms.TextBox
		Me._cboMachineType_0 = New System.Windows.Forms.ComboBox
		Me._txtSerialNum_0 = New System.Windows.Forms.TextBox
		Me._txtModelNum_0 = New System.Windows.Forms.TextBox
		Me._txtManufacturer_0 = New System.Windows.Forms.TextBox
		Me._Label1_4 = New System.Windows.Forms.Label
		Me._Label1_3 = New System.Windows.Forms.Label
		Me._Label1_1 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me.lblMeasure = New System.Windows.Forms.Label
		Me.lblSiteName = New System.Windows.Forms.Label
		Me.lblMeasureName = New System.Windows.Forms.Label
		Me.lblSite = New System.Windows.Forms.Label
		Me._Label1_9 = New System.Windows.Forms.Label
		Me._Label1_8 = New System.Windows.Forms.Label
		Me._Label1_7 = New System.Windows.Forms.Label
		Me._Label1_6 = New System.Windows.Forms.Label
		Me._Label1_5 = New System.Windows.Forms.Label
		Me._Label1_2 = New System.Windows.Forms.Label
		Me._Label2_1 = New System.Windows.Forms.Label
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.cboMachineType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.txtAnnOperating = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtAverageRate = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtMachCapacity = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtManufacturer = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtModelNum = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtQtyMachine = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtSerialNum = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.pnlExisting = New System.Windows.Forms.Panel
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboMachineType, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAnnOperating, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAverageRate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtMachCapacity, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtManufacturer, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtModelNum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtQtyMachine, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSerialNum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlExisting.SuspendLayout()
		Me.SuspendLayout()
		'
		'_txtQtyMachine_1
		'
		Me._txtQtyMachine_1.AcceptsReturn = True
		Me._txtQtyMachine_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtQtyMachine_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtQtyMachine_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtQtyMachine_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtQtyMachine.SetIndex(Me._txtQtyMachine_1, CType(1, Short))
		Me._txtQtyMachine_1.Location = New System.Drawing.Point(432, 208)
		Me._txtQtyMachine_1.MaxLength = 0
		Me._txtQtyMachine_1.Name = "_txtQtyMachine_1"
		Me._txtQtyMachine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtQtyMachine_1.Size = New System.Drawing.Size(96, 19)
		Me._txtQtyMachine_1.TabIndex = 11
		Me._txtQtyMachine_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtQtyMachine_0
		'
		Me._txtQtyMachine_0.AcceptsReturn = True
		Me._txtQtyMachine_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtQtyMachine_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtQtyMachine_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtQtyMachine_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtQtyMachine.SetIndex(Me._txtQtyMachine_0, CType(0, Short))
		Me._txtQtyMachine_0.Location = New System.Drawing.Point(8, 80)
		Me._txtQtyMachine_0.MaxLength = 0
		Me._txtQtyMachine_0.Name = "_txtQtyMachine_0"
		Me._txtQtyMachine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtQtyMachine_0.Size = New System.Drawing.Size(96, 19)
		Me._txtQtyMachine_0.TabIndex = 3
		Me._txtQtyMachine_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtAverageRate_0
		'
		Me._txtAverageRate_0.AcceptsReturn = True
		Me._txtAverageRate_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtAverageRate_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtAverageRate_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtAverageRate_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAverageRate.SetIndex(Me._txtAverageRate_0, CType(0, Short))
		Me._txtAverageRate_0.Location = New System.Drawing.Point(8, 152)
		Me._txtAverageRate_0.MaxLength = 0
		Me._txtAverageRate_0.Name = "_txtAverageRate_0"
		Me._txtAverageRate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtAverageRate_0.Size = New System.Drawing.Size(184, 19)
		Me._txtAverageRate_0.TabIndex = 6
		Me._txtAverageRate_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtAverageRate_1
		'
		Me._txtAverageRate_1.AcceptsReturn = True
		Me._txtAverageRate_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtAverageRate_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtAverageRate_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtAverageRate_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAverageRate.SetIndex(Me._txtAverageRate_1, CType(1, Short))
		Me._txtAverageRate_1.Location = New System.Drawing.Point(432, 280)
		Me._txtAverageRate_1.MaxLength = 0
		Me._txtAverageRate_1.Name = "_txtAverageRate_1"
		Me._txtAverageRate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtAverageRate_1.Size = New System.Drawing.Size(184, 19)
		Me._txtAverageRate_1.TabIndex = 14
		Me._txtAverageRate_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtManufacturer_1
		'
		Me._txtManufacturer_1.AcceptsReturn = True
		Me._txtManufacturer_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtManufacturer_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtManufacturer_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtManufacturer_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtManufacturer.SetIndex(Me._txtManufacturer_1, CType(1, Short))
		Me._txtManufacturer_1.Location = New System.Drawing.Point(432, 136)
		Me._txtManufacturer_1.MaxLength = 48
		Me._txtManufacturer_1.Name = "_txtManufacturer_1"
		Me._txtManufacturer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtManufacturer_1.Size = New System.Drawing.Size(184, 19)
		Me._txtManufacturer_1.TabIndex = 8
		'
		'_txtModelNum_1
		'
		Me._txtModelNum_1.AcceptsReturn = True
		Me._txtModelNum_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtModelNum_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtModelNum_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtModelNum_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtModelNum.SetIndex(Me._txtModelNum_1, CType(1, Short))
		Me._txtModelNum_1.Location = New System.Drawing.Point(432, 160)
		Me._txtModelNum_1.MaxLength = 48
		Me._txtModelNum_1.Name = "_txtModelNum_1"
		Me._txtModelNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtModelNum_1.Size = New System.Drawing.Size(184, 19)
		Me._txtModelNum_1.TabIndex = 9
		'
		'_txtSerialNum_1
		'
		Me._txtSerialNum_1.AcceptsReturn = True
		Me._txtSerialNum_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtSerialNum_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSerialNum_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSerialNum_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSerialNum.SetIndex(Me._txtSerialNum_1, CType(1, Short))
		Me._txtSerialNum_1.Location = New System.Drawing.Point(432, 184)
		Me._txtSerialNum_1.MaxLength = 48
		Me._txtSerialNum_1.Name = "_txtSerialNum_1"
		Me._txtSerialNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSerialNum_1.Size = New System.Drawing.Size(184, 19)
		Me._txtSerialNum_1.TabIndex = 10
		'
		'_cboMachineType_1
		'
		Me._cboMachineType_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboMachineType_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboMachineType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboMachineType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboMachineType_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboMachineType.SetIndex(Me._cboMachineType_1, CType(1, Short))
		Me._cboMachineType_1.Location = New System.Drawing.Point(432, 232)
		Me._cboMachineType_1.Name = "_cboMachineType_1"
		Me._cboMachineType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboMachineType_1.Size = New System.Drawing.Size(184, 22)
		Me._cboMachineType_1.TabIndex = 12
		'
		'_txtMachCapacity_1
		'
		Me._txtMachCapacity_1.AcceptsReturn = True
		Me._txtMachCapacity_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtMachCapacity_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtMachCapacity_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtMachCapacity_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMachCapacity.SetIndex(Me._txtMachCapacity_1, CType(1, Short))
		Me._txtMachCapacity_1.Location = New System.Drawing.Point(432, 256)
		Me._txtMachCapacity_1.MaxLength = 0
		Me._txtMachCapacity_1.Name = "_txtMachCapacity_1"
		Me._txtMachCapacity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtMachCapacity_1.Size = New System.Drawing.Size(184, 19)
		Me._txtMachCapacity_1.TabIndex = 13
		Me._txtMachCapacity_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtAnnOperating_1
		'
		Me._txtAnnOperating_1.AcceptsReturn = True
		Me._txtAnnOperating_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtAnnOperating_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtAnnOperating_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtAnnOperating_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAnnOperating.SetIndex(Me._txtAnnOperating_1, CType(1, Short))
		Me._txtAnnOperating_1.Location = New System.Drawing.Point(432, 304)
		Me._txtAnnOperating_1.MaxLength = 0
		Me._txtAnnOperating_1.Name = "_txtAnnOperating_1"
		Me._txtAnnOperating_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtAnnOperating_1.Size = New System.Drawing.Size(184, 19)
		Me._txtAnnOperating_1.TabIndex = 15
		Me._txtAnnOperating_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
		Me.fraHeader.TabIndex = 30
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
		Me.lblProjName.TabIndex = 35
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
		Me.lblProjSponsor.TabIndex = 34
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
		Me.lblSubmitLevel.TabIndex = 33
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
		Me.lblFormTitle.TabIndex = 32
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
		Me.lblSheetID.TabIndex = 31
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_txtAnnOperating_0
		'
		Me._txtAnnOperating_0.AcceptsReturn = True
		Me._txtAnnOperating_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtAnnOperating_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtAnnOperating_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtAnnOperating_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAnnOperating.SetIndex(Me._txtAnnOperating_0, CType(0, Short))
		Me._txtAnnOperating_0.Location = New System.Drawing.Point(8, 176)
		Me._txtAnnOperating_0.MaxLength = 0
		Me._txtAnnOperating_0.Name = "_txtAnnOperating_0"
		Me._txtAnnOperating_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtAnnOperating_0.Size = New System.Drawing.Size(184, 19)
		Me._txtAnnOperating_0.TabIndex = 7
		Me._txtAnnOperating_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtMachCapacity_0
		'
		Me._txtMachCapacity_0.AcceptsReturn = True
		Me._txtMachCapacity_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtMachCapacity_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtMachCapacity_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtMachCapacity_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMachCapacity.SetIndex(Me._txtMachCapacity_0, CType(0, Short))
		Me._txtMachCapacity_0.Location = New System.Drawing.Point(8, 128)
		Me._txtMachCapacity_0.MaxLength = 0
		Me._txtMachCapacity_0.Name = "_txtMachCapacity_0"
		Me._txtMachCapacity_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtMachCapacity_0.Size = New System.Drawing.Size(184, 19)
		Me._txtMachCapacity_0.TabIndex = 5
		Me._txtMachCapacity_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_cboMachineType_0
		'
		Me._cboMachineType_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboMachineType_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboMachineType_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboMachineType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboMachineType_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboMachineType.SetIndex(Me._cboMachineType_0, CType(0, Short))
		Me._cboMachineType_0.Items.AddRange(New Object() {"cboMachineType"})
		Me._cboMachineType_0.Location = New System.Drawing.Point(8, 104)
		Me._cboMachineType_0.Name = "_cboMachineType_0"
		Me._cboMachineType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboMachineType_0.Size = New System.Drawing.Size(184, 22)
		Me._cboMachineType_0.TabIndex = 4
		'
		'_txtSerialNum_0
		'
		Me._txtSerialNum_0.AcceptsReturn = True
		Me._txtSerialNum_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtSerialNum_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSerialNum_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSerialNum_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSerialNum.SetIndex(Me._txtSerialNum_0, CType(0, Short))
		Me._txtSerialNum_0.Location = New System.Drawing.Point(8, 56)
		Me._txtSerialNum_0.MaxLength = 48
		Me._txtSerialNum_0.Name = "_txtSerialNum_0"
		Me._txtSerialNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSerialNum_0.Size = New System.Drawing.Size(184, 19)
		Me._txtSerialNum_0.TabIndex = 2
		'
		'_txtModelNum_0
		'
		Me._txtModelNum_0.AcceptsReturn = True
		Me._txtModelNum_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtModelNum_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtModelNum_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtModelNum_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtModelNum.SetIndex(Me._txtModelNum_0, CType(0, Short))
		Me._txtModelNum_0.Location = New System.Drawing.Point(8, 32)
		Me._txtModelNum_0.MaxLength = 48
		Me._txtModelNum_0.Name = "_txtModelNum_0"
		Me._txtModelNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtModelNum_0.Size = New System.Drawing.Size(184, 19)
		Me._txtModelNum_0.TabIndex = 1
		'
		'_txtManufacturer_0
		'
		Me._txtManufacturer_0.AcceptsReturn = True
		Me._txtManufacturer_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtManufacturer_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtManufacturer_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtManufacturer_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtManufacturer.SetIndex(Me._txtManufacturer_0, CType(0, Short))
		Me._txtManufacturer_0.Location = New System.Drawing.Point(8, 8)
		Me._txtManufacturer_0.MaxLength = 48
		Me._txtManufacturer_0.Name = "_txtManufacturer_0"
		Me._txtManufacturer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtManufacturer_0.Size = New System.Drawing.Size(184, 19)
		Me._txtManufacturer_0.TabIndex = 0
		'
		'_Label1_4
		'
		Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
		Me._Label1_4.Location = New System.Drawing.Point(16, 208)
		Me._Label1_4.Name = "_Label1_4"
		Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_4.Size = New System.Drawing.Size(184, 17)
		Me._Label1_4.TabIndex = 46
		Me._Label1_4.Text = "Quantity of Machine"
		'
		'_Label1_3
		'
		Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
		Me._Label1_3.Location = New System.Drawing.Point(16, 280)
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.Size = New System.Drawing.Size(184, 17)
		Me._Label1_3.TabIndex = 45
		Me._Label1_3.Text = "Average Production Rate (lb/hr)"
		'
		'_Label1_1
		'
		Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(216, 112)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(184, 17)
		Me._Label1_1.TabIndex = 44
		Me._Label1_1.Text = "Existing"
		Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Label1_0
		'
		Me._Label1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(432, 112)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(184, 17)
		Me._Label1_0.TabIndex = 43
		Me._Label1_0.Text = "Proposed"
		Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
		Me.lblMeasure.TabIndex = 42
		Me.lblMeasure.Text = "Measure Name"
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
		Me.lblSiteName.TabIndex = 41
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
		Me.lblMeasureName.TabIndex = 40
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
		Me.lblSite.TabIndex = 39
		Me.lblSite.Text = "Site Name"
		'
		'_Label1_9
		'
		Me._Label1_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
		Me._Label1_9.Location = New System.Drawing.Point(16, 304)
		Me._Label1_9.Name = "_Label1_9"
		Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_9.Size = New System.Drawing.Size(184, 17)
		Me._Label1_9.TabIndex = 29
		Me._Label1_9.Text = "Annual Operating Hours"
		'
		'_Label1_8
		'
		Me._Label1_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
		Me._Label1_8.Location = New System.Drawing.Point(16, 256)
		Me._Label1_8.Name = "_Label1_8"
		Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_8.Size = New System.Drawing.Size(184, 17)
		Me._Label1_8.TabIndex = 28
		Me._Label1_8.Text = "Machine Capacity (tons)"
		'
		'_Label1_7
		'
		Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
		Me._Label1_7.Location = New System.Drawing.Point(16, 232)
		Me._Label1_7.Name = "_Label1_7"
		Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_7.Size = New System.Drawing.Size(184, 17)
		Me._Label1_7.TabIndex = 27
		Me._Label1_7.Text = "Type of Machine"
		'
		'_Label1_6
		'
		Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
		Me._Label1_6.Location = New System.Drawing.Point(16, 184)
		Me._Label1_6.Name = "_Label1_6"
		Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_6.Size = New System.Drawing.Size(184, 17)
		Me._Label1_6.TabIndex = 26
		Me._Label1_6.Text = "Serial Number"
		'
		'_Label1_5
		'
		Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
		Me._Label1_5.Location = New System.Drawing.Point(16, 160)
		Me._Label1_5.Name = "_Label1_5"
		Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_5.Size = New System.Drawing.Size(184, 17)
		Me._Label1_5.TabIndex = 25
		Me._Label1_5.Text = "Model Number"
		'
		'_Label1_2
		'
		Me._Label1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
		Me._Label1_2.Location = New System.Drawing.Point(16, 136)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(184, 17)
		Me._Label1_2.TabIndex = 24
		Me._Label1_2.Text = "Manufacturer"
		'
		'_Label2_1
		'
		Me._Label2_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label2_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
		Me._Label2_1.Location = New System.Drawing.Point(160, 80)
		Me._Label2_1.Name = "_Label2_1"
		Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label2_1.Size = New System.Drawing.Size(337, 25)
		Me._Label2_1.TabIndex = 23
		Me._Label2_1.Text = " Equipment Description for Savings Estimate"
		Me._Label2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Move
		Me.ScaleLayout1.IsSPCForm = True
		'
		'pnlExisting
		'
		Me.pnlExisting.Controls.Add(Me._cboMachineType_0)
		Me.pnlExisting.Controls.Add(Me._txtAnnOperating_0)
		Me.pnlExisting.Controls.Add(Me._txtQtyMachine_0)
		Me.pnlExisting.Controls.Add(Me._txtMachCapacity_0)
		Me.pnlExisting.Controls.Add(Me._txtAverageRate_0)
		Me.pnlExisting.Controls.Add(Me._txtSerialNum_0)
		Me.pnlExisting.Controls.Add(Me._txtModelNum_0)
		Me.pnlExisting.Controls.Add(Me._txtManufacturer_0)
		Me.ScaleLayout1.SetEnabled(Me.pnlExisting, True)
		Me.pnlExisting.Location = New System.Drawing.Point(208, 128)
		Me.pnlExisting.Name = "pnlExisting"
		Me.ScaleLayout1.SetScaleMode(Me.pnlExisting, AESC_LayoutEngine.ItemScaleMode.Move)
		Me.pnlExisting.Size = New System.Drawing.Size(208, 208)
		Me.pnlExisting.TabIndex = 0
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
		Me.SpcNavBar1.TabIndex = 47
		'
		'frmInjMolder1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 420)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me._txtQtyMachine_1)
		Me.Controls.Add(Me._txtAverageRate_1)
		Me.Controls.Add(Me._txtManufacturer_1)
		Me.Controls.Add(Me._txtModelNum_1)
		Me.Controls.Add(Me._txtSerialNum_1)
		Me.Controls.Add(Me._cboMachineType_1)
		Me.Controls.Add(Me._txtMachCapacity_1)
		Me.Controls.Add(Me._txtAnnOperating_1)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me._Label1_4)
		Me.Controls.Add(Me._Label1_3)
		Me.Controls.Add(Me._Label1_1)
		Me.Controls.Add(Me._Label1_0)
		Me.Controls.Add(Me.lblMeasure)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.lblSite)
		Me.Controls.Add(Me._Label1_9)
		Me.Controls.Add(Me._Label1_8)
		Me.Controls.Add(Me._Label1_7)
		Me.Controls.Add(Me._Label1_6)
		Me.Controls.Add(Me._Label1_5)
		Me.Controls.Add(Me._Label1_2)
		Me.Controls.Add(Me._Label2_1)
		Me.Controls.Add(Me.pnlExisting)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(8, 27)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmInjMolder1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboMachineType, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAnnOperating, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAverageRate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtMachCapacity, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtManufacturer, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtModelNum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtQtyMachine, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSerialNum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlExisting.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region

End Class
