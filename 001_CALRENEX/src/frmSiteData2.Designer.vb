Partial Class frmSiteData2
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
	Public WithEvents _txtAcctNumber_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtAcctNumber_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtAcctNumber_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtAcctNumber_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtMeterNumber_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtMeterNumber_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtMeterNumber_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtMeterNumber_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtRateSched_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtRateSched_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtRateSched_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtRateSched_0 As System.Windows.Forms.TextBox
	Public WithEvents _cboEnergySupplierOut_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cboEnergySupplierOut_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cboEnergySupplierOut_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cboEnergySupplierOut_0 As System.Windows.Forms.ComboBox
	Public WithEvents _txtMeterIDIn_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtMeterIDIn_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtMeterIDIn_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtMeterIDIn_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtTherms_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtTherms_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtTherms_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtPeakkW_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtPeakkW_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtPeakkW_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtElectUsage_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtEnergySupplier_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtElectUsage_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtElectUsage_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtEnergySupplier_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtEnergySupplier_0 As System.Windows.Forms.TextBox
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblAcctNumber As System.Windows.Forms.Label
	Public WithEvents lbMeterNumber As System.Windows.Forms.Label
	Public WithEvents _lblRateSched_7 As System.Windows.Forms.Label
	Public WithEvents _lblEnergySupplier_1 As System.Windows.Forms.Label
	Public WithEvents lblMeterID As System.Windows.Forms.Label
	Public WithEvents _lblTherms_3 As System.Windows.Forms.Label
	Public WithEvents _lblPeakkW_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents _lblElectUsage_1 As System.Windows.Forms.Label
	Public WithEvents _lblEnergySupplier_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents cboEnergySupplierOut As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents lblElectUsage As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblEnergySupplier As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblPeakkW As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblRateSched As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblTherms As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtAcctNumber As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtElectUsage As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtEnergySupplier As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtMeterIDIn As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtMeterNumber As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtPeakkW As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtRateSched As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtTherms As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents txtDistCo_0 As System.Windows.Forms.TextBox
    Public WithEvents txtDistCo_2 As System.Windows.Forms.TextBox
    Public WithEvents txtDistCo_1 As System.Windows.Forms.TextBox
    Public WithEvents txtDistCo_3 As System.Windows.Forms.TextBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents colInterval As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblAcctNumber = New System.Windows.Forms.Label
        Me.lbMeterNumber = New System.Windows.Forms.Label
        Me._lblRateSched_7 = New System.Windows.Forms.Label
        Me._lblEnergySupplier_1 = New System.Windows.Forms.Label
        Me.lblMeterID = New System.Windows.Forms.Label
        Me._lblEnergySupplier_0 = New System.Windows.Forms.Label
        Me.colInterval = New System.Windows.Forms.Label
        Me._txtAcctNumber_3 = New System.Windows.Forms.TextBox
        Me._txtAcctNumber_2 = New System.Windows.Forms.TextBox
        Me._txtAcctNumber_1 = New System.Windows.Forms.TextBox
        Me._txtAcctNumber_0 = New System.Windows.Forms.TextBox
        Me._txtMeterNumber_3 = New System.Windows.Forms.TextBox
        Me._txtMeterNumber_2 = New System.Windows.Forms.TextBox
        Me._txtMeterNumber_1 = New System.Windows.Forms.TextBox
        Me._txtMeterNumber_0 = New System.Windows.Forms.TextBox
        Me._txtRateSched_3 = New System.Windows.Forms.TextBox
        Me._txtRateSched_2 = New System.Windows.Forms.TextBox
        Me._txtRateSched_1 = New System.Windows.Forms.TextBox
        Me._txtRateSched_0 = New System.Windows.Forms.TextBox
        Me._cboEnergySupplierOut_3 = New System.Windows.Forms.ComboBox
        Me._cboEnergySupplierOut_2 = New System.Windows.Forms.ComboBox
        Me._cboEnergySupplierOut_1 = New System.Windows.Forms.ComboBox
        Me._cboEnergySupplierOut_0 = New System.Windows.Forms.ComboBox
        Me._txtMeterIDIn_3 = New System.Windows.Forms.TextBox
        Me._txtMeterIDIn_2 = New System.Windows.Forms.TextBox
        Me._txtMeterIDIn_1 = New System.Windows.Forms.TextBox
        Me._txtMeterIDIn_0 = New System.Windows.Forms.TextBox
        Me._txtTherms_2 = New System.Windows.Forms.TextBox
        Me._txtTherms_1 = New System.Windows.Forms.TextBox
        Me._txtTherms_0 = New System.Windows.Forms.TextBox
        Me._txtPeakkW_2 = New System.Windows.Forms.TextBox
        Me._txtPeakkW_1 = New System.Windows.Forms.TextBox
        Me._txtPeakkW_0 = New System.Windows.Forms.TextBox
        Me._txtElectUsage_2 = New System.Windows.Forms.TextBox
        Me._txtEnergySupplier_2 = New System.Windows.Forms.TextBox
        Me._txtElectUsage_1 = New System.Windows.Forms.TextBox
        Me._txtElectUsage_0 = New System.Windows.Forms.TextBox
        Me._txtEnergySupplier_1 = New System.Windows.Forms.TextBox
        Me._txtEnergySupplier_0 = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me._lblTherms_3 = New System.Windows.Forms.Label
        Me._lblPeakkW_2 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._lblElectUsage_1 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cboEnergySupplierOut = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblElectUsage = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblEnergySupplier = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblPeakkW = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblRateSched = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTherms = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtAcctNumber = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtElectUsage = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtEnergySupplier = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtMeterIDIn = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtMeterNumber = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtPeakkW = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtRateSched = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtTherms = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.txtDistCo_0 = New System.Windows.Forms.TextBox
        Me.txtDistCo_2 = New System.Windows.Forms.TextBox
        Me.txtDistCo_1 = New System.Windows.Forms.TextBox
        Me.txtDistCo_3 = New System.Windows.Forms.TextBox
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEnergySupplierOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblElectUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnergySupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPeakkW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRateSched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTherms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtElectUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergySupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeterIDIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeterNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPeakkW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateSched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTherms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAcctNumber
        '
        Me.lblAcctNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAcctNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAcctNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAcctNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcctNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAcctNumber.Location = New System.Drawing.Point(456, 216)
        Me.lblAcctNumber.Name = "lblAcctNumber"
        Me.lblAcctNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAcctNumber.Size = New System.Drawing.Size(168, 32)
        Me.lblAcctNumber.TabIndex = 53
        Me.lblAcctNumber.Text = "Account Number / Service Agreement"
        Me.lblAcctNumber.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblAcctNumber, "List all suppliers(e.g. utility, non-utilty, cogeneration, etc.)")
        '
        'lbMeterNumber
        '
        Me.lbMeterNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbMeterNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbMeterNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMeterNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMeterNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbMeterNumber.Location = New System.Drawing.Point(336, 216)
        Me.lbMeterNumber.Name = "lbMeterNumber"
        Me.lbMeterNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbMeterNumber.Size = New System.Drawing.Size(120, 32)
        Me.lbMeterNumber.TabIndex = 51
        Me.lbMeterNumber.Text = "Energy Supplier Meter Number"
        Me.lbMeterNumber.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lbMeterNumber, "List all suppliers(e.g. utility, non-utilty, cogeneration, etc.)")
        '
        '_lblRateSched_7
        '
        Me._lblRateSched_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblRateSched_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblRateSched_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRateSched_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRateSched_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRateSched.SetIndex(Me._lblRateSched_7, CType(7, Short))
        Me._lblRateSched_7.Location = New System.Drawing.Point(272, 216)
        Me._lblRateSched_7.Name = "_lblRateSched_7"
        Me._lblRateSched_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRateSched_7.Size = New System.Drawing.Size(64, 32)
        Me._lblRateSched_7.TabIndex = 52
        Me._lblRateSched_7.Text = "Rate Schedule"
        Me._lblRateSched_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me._lblRateSched_7, "List all suppliers(e.g. utility, non-utilty, cogeneration, etc.)")
        '
        '_lblEnergySupplier_1
        '
        Me._lblEnergySupplier_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblEnergySupplier_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblEnergySupplier_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEnergySupplier_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEnergySupplier_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnergySupplier.SetIndex(Me._lblEnergySupplier_1, CType(1, Short))
        Me._lblEnergySupplier_1.Location = New System.Drawing.Point(56, 216)
        Me._lblEnergySupplier_1.Name = "_lblEnergySupplier_1"
        Me._lblEnergySupplier_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEnergySupplier_1.Size = New System.Drawing.Size(160, 32)
        Me._lblEnergySupplier_1.TabIndex = 49
        Me._lblEnergySupplier_1.Text = "Energy Distribution Company"
        Me._lblEnergySupplier_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me._lblEnergySupplier_1, "List all suppliers(e.g. utility, non-utilty, cogeneration, etc.)")
        '
        'lblMeterID
        '
        Me.lblMeterID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeterID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeterID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeterID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeterID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeterID.Location = New System.Drawing.Point(8, 216)
        Me.lblMeterID.Name = "lblMeterID"
        Me.lblMeterID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeterID.Size = New System.Drawing.Size(48, 32)
        Me.lblMeterID.TabIndex = 50
        Me.lblMeterID.Text = "Meter ID #"
        Me.lblMeterID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblMeterID, "List all suppliers(e.g. utility, non-utilty, cogeneration, etc.)")
        '
        '_lblEnergySupplier_0
        '
        Me._lblEnergySupplier_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblEnergySupplier_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblEnergySupplier_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEnergySupplier_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEnergySupplier_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnergySupplier.SetIndex(Me._lblEnergySupplier_0, CType(0, Short))
        Me._lblEnergySupplier_0.Location = New System.Drawing.Point(8, 96)
        Me._lblEnergySupplier_0.Name = "_lblEnergySupplier_0"
        Me._lblEnergySupplier_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEnergySupplier_0.Size = New System.Drawing.Size(208, 33)
        Me._lblEnergySupplier_0.TabIndex = 44
        Me._lblEnergySupplier_0.Text = "Energy Supplier"
        Me._lblEnergySupplier_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me._lblEnergySupplier_0, "List all suppliers(e.g. utility, non-utilty, cogeneration, etc.)")
        '
        'colInterval
        '
        Me.colInterval.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.colInterval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.colInterval.Cursor = System.Windows.Forms.Cursors.Default
        Me.colInterval.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colInterval.ForeColor = System.Drawing.SystemColors.ControlText
        Me.colInterval.Location = New System.Drawing.Point(216, 216)
        Me.colInterval.Name = "colInterval"
        Me.colInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.colInterval.Size = New System.Drawing.Size(56, 32)
        Me.colInterval.TabIndex = 62
        Me.colInterval.Text = "Interval Meter"
        Me.colInterval.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.colInterval, "List all suppliers(e.g. utility, non-utilty, cogeneration, etc.)")
        '
        '_txtAcctNumber_3
        '
        Me._txtAcctNumber_3.AcceptsReturn = True
        Me._txtAcctNumber_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtAcctNumber_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtAcctNumber_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAcctNumber_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAcctNumber.SetIndex(Me._txtAcctNumber_3, CType(3, Short))
        Me._txtAcctNumber_3.Location = New System.Drawing.Point(456, 314)
        Me._txtAcctNumber_3.MaxLength = 18
        Me._txtAcctNumber_3.Name = "_txtAcctNumber_3"
        Me._txtAcctNumber_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtAcctNumber_3.Size = New System.Drawing.Size(168, 22)
        Me._txtAcctNumber_3.TabIndex = 27
        '
        '_txtAcctNumber_2
        '
        Me._txtAcctNumber_2.AcceptsReturn = True
        Me._txtAcctNumber_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtAcctNumber_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtAcctNumber_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAcctNumber_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAcctNumber.SetIndex(Me._txtAcctNumber_2, CType(2, Short))
        Me._txtAcctNumber_2.Location = New System.Drawing.Point(456, 292)
        Me._txtAcctNumber_2.MaxLength = 18
        Me._txtAcctNumber_2.Name = "_txtAcctNumber_2"
        Me._txtAcctNumber_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtAcctNumber_2.Size = New System.Drawing.Size(168, 22)
        Me._txtAcctNumber_2.TabIndex = 23
        '
        '_txtAcctNumber_1
        '
        Me._txtAcctNumber_1.AcceptsReturn = True
        Me._txtAcctNumber_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtAcctNumber_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtAcctNumber_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAcctNumber_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAcctNumber.SetIndex(Me._txtAcctNumber_1, CType(1, Short))
        Me._txtAcctNumber_1.Location = New System.Drawing.Point(456, 270)
        Me._txtAcctNumber_1.MaxLength = 18
        Me._txtAcctNumber_1.Name = "_txtAcctNumber_1"
        Me._txtAcctNumber_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtAcctNumber_1.Size = New System.Drawing.Size(168, 22)
        Me._txtAcctNumber_1.TabIndex = 19
        '
        '_txtAcctNumber_0
        '
        Me._txtAcctNumber_0.AcceptsReturn = True
        Me._txtAcctNumber_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtAcctNumber_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtAcctNumber_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAcctNumber_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAcctNumber.SetIndex(Me._txtAcctNumber_0, CType(0, Short))
        Me._txtAcctNumber_0.Location = New System.Drawing.Point(456, 248)
        Me._txtAcctNumber_0.MaxLength = 18
        Me._txtAcctNumber_0.Name = "_txtAcctNumber_0"
        Me._txtAcctNumber_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtAcctNumber_0.Size = New System.Drawing.Size(168, 22)
        Me._txtAcctNumber_0.TabIndex = 15
        '
        '_txtMeterNumber_3
        '
        Me._txtMeterNumber_3.AcceptsReturn = True
        Me._txtMeterNumber_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtMeterNumber_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterNumber_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterNumber_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterNumber.SetIndex(Me._txtMeterNumber_3, CType(3, Short))
        Me._txtMeterNumber_3.Location = New System.Drawing.Point(336, 314)
        Me._txtMeterNumber_3.MaxLength = 18
        Me._txtMeterNumber_3.Name = "_txtMeterNumber_3"
        Me._txtMeterNumber_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterNumber_3.Size = New System.Drawing.Size(120, 22)
        Me._txtMeterNumber_3.TabIndex = 26
        '
        '_txtMeterNumber_2
        '
        Me._txtMeterNumber_2.AcceptsReturn = True
        Me._txtMeterNumber_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtMeterNumber_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterNumber_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterNumber_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterNumber.SetIndex(Me._txtMeterNumber_2, CType(2, Short))
        Me._txtMeterNumber_2.Location = New System.Drawing.Point(336, 292)
        Me._txtMeterNumber_2.MaxLength = 18
        Me._txtMeterNumber_2.Name = "_txtMeterNumber_2"
        Me._txtMeterNumber_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterNumber_2.Size = New System.Drawing.Size(120, 22)
        Me._txtMeterNumber_2.TabIndex = 22
        '
        '_txtMeterNumber_1
        '
        Me._txtMeterNumber_1.AcceptsReturn = True
        Me._txtMeterNumber_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtMeterNumber_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterNumber_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterNumber_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterNumber.SetIndex(Me._txtMeterNumber_1, CType(1, Short))
        Me._txtMeterNumber_1.Location = New System.Drawing.Point(336, 270)
        Me._txtMeterNumber_1.MaxLength = 18
        Me._txtMeterNumber_1.Name = "_txtMeterNumber_1"
        Me._txtMeterNumber_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterNumber_1.Size = New System.Drawing.Size(120, 22)
        Me._txtMeterNumber_1.TabIndex = 18
        '
        '_txtMeterNumber_0
        '
        Me._txtMeterNumber_0.AcceptsReturn = True
        Me._txtMeterNumber_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtMeterNumber_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterNumber_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterNumber_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterNumber.SetIndex(Me._txtMeterNumber_0, CType(0, Short))
        Me._txtMeterNumber_0.Location = New System.Drawing.Point(336, 248)
        Me._txtMeterNumber_0.MaxLength = 18
        Me._txtMeterNumber_0.Name = "_txtMeterNumber_0"
        Me._txtMeterNumber_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterNumber_0.Size = New System.Drawing.Size(120, 22)
        Me._txtMeterNumber_0.TabIndex = 14
        '
        '_txtRateSched_3
        '
        Me._txtRateSched_3.AcceptsReturn = True
        Me._txtRateSched_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtRateSched_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRateSched_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRateSched_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRateSched.SetIndex(Me._txtRateSched_3, CType(3, Short))
        Me._txtRateSched_3.Location = New System.Drawing.Point(272, 314)
        Me._txtRateSched_3.MaxLength = 18
        Me._txtRateSched_3.Name = "_txtRateSched_3"
        Me._txtRateSched_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRateSched_3.Size = New System.Drawing.Size(64, 22)
        Me._txtRateSched_3.TabIndex = 25
        '
        '_txtRateSched_2
        '
        Me._txtRateSched_2.AcceptsReturn = True
        Me._txtRateSched_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtRateSched_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRateSched_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRateSched_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRateSched.SetIndex(Me._txtRateSched_2, CType(2, Short))
        Me._txtRateSched_2.Location = New System.Drawing.Point(272, 292)
        Me._txtRateSched_2.MaxLength = 18
        Me._txtRateSched_2.Name = "_txtRateSched_2"
        Me._txtRateSched_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRateSched_2.Size = New System.Drawing.Size(64, 22)
        Me._txtRateSched_2.TabIndex = 21
        '
        '_txtRateSched_1
        '
        Me._txtRateSched_1.AcceptsReturn = True
        Me._txtRateSched_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRateSched_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRateSched_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRateSched_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRateSched.SetIndex(Me._txtRateSched_1, CType(1, Short))
        Me._txtRateSched_1.Location = New System.Drawing.Point(272, 270)
        Me._txtRateSched_1.MaxLength = 18
        Me._txtRateSched_1.Name = "_txtRateSched_1"
        Me._txtRateSched_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRateSched_1.Size = New System.Drawing.Size(64, 22)
        Me._txtRateSched_1.TabIndex = 17
        '
        '_txtRateSched_0
        '
        Me._txtRateSched_0.AcceptsReturn = True
        Me._txtRateSched_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtRateSched_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRateSched_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRateSched_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRateSched.SetIndex(Me._txtRateSched_0, CType(0, Short))
        Me._txtRateSched_0.Location = New System.Drawing.Point(272, 248)
        Me._txtRateSched_0.MaxLength = 18
        Me._txtRateSched_0.Name = "_txtRateSched_0"
        Me._txtRateSched_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRateSched_0.Size = New System.Drawing.Size(64, 22)
        Me._txtRateSched_0.TabIndex = 13
        '
        '_cboEnergySupplierOut_3
        '
        Me._cboEnergySupplierOut_3.BackColor = System.Drawing.Color.White
        Me._cboEnergySupplierOut_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboEnergySupplierOut_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboEnergySupplierOut_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboEnergySupplierOut_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEnergySupplierOut.SetIndex(Me._cboEnergySupplierOut_3, CType(3, Short))
        Me._cboEnergySupplierOut_3.Items.AddRange(New Object() {"Yes", "No"})
        Me._cboEnergySupplierOut_3.Location = New System.Drawing.Point(216, 314)
        Me._cboEnergySupplierOut_3.Name = "_cboEnergySupplierOut_3"
        Me._cboEnergySupplierOut_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboEnergySupplierOut_3.Size = New System.Drawing.Size(56, 22)
        Me._cboEnergySupplierOut_3.TabIndex = 24
        '
        '_cboEnergySupplierOut_2
        '
        Me._cboEnergySupplierOut_2.BackColor = System.Drawing.Color.White
        Me._cboEnergySupplierOut_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboEnergySupplierOut_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboEnergySupplierOut_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboEnergySupplierOut_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEnergySupplierOut.SetIndex(Me._cboEnergySupplierOut_2, CType(2, Short))
        Me._cboEnergySupplierOut_2.Items.AddRange(New Object() {"Yes", "No"})
        Me._cboEnergySupplierOut_2.Location = New System.Drawing.Point(216, 292)
        Me._cboEnergySupplierOut_2.Name = "_cboEnergySupplierOut_2"
        Me._cboEnergySupplierOut_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboEnergySupplierOut_2.Size = New System.Drawing.Size(56, 22)
        Me._cboEnergySupplierOut_2.TabIndex = 20
        '
        '_cboEnergySupplierOut_1
        '
        Me._cboEnergySupplierOut_1.BackColor = System.Drawing.Color.White
        Me._cboEnergySupplierOut_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboEnergySupplierOut_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboEnergySupplierOut_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboEnergySupplierOut_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEnergySupplierOut.SetIndex(Me._cboEnergySupplierOut_1, CType(1, Short))
        Me._cboEnergySupplierOut_1.Items.AddRange(New Object() {"Yes", "No"})
        Me._cboEnergySupplierOut_1.Location = New System.Drawing.Point(216, 270)
        Me._cboEnergySupplierOut_1.Name = "_cboEnergySupplierOut_1"
        Me._cboEnergySupplierOut_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboEnergySupplierOut_1.Size = New System.Drawing.Size(56, 22)
        Me._cboEnergySupplierOut_1.TabIndex = 16
        '
        '_cboEnergySupplierOut_0
        '
        Me._cboEnergySupplierOut_0.BackColor = System.Drawing.Color.White
        Me._cboEnergySupplierOut_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboEnergySupplierOut_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboEnergySupplierOut_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboEnergySupplierOut_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEnergySupplierOut.SetIndex(Me._cboEnergySupplierOut_0, CType(0, Short))
        Me._cboEnergySupplierOut_0.Items.AddRange(New Object() {"Yes", "No"})
        Me._cboEnergySupplierOut_0.Location = New System.Drawing.Point(216, 248)
        Me._cboEnergySupplierOut_0.Name = "_cboEnergySupplierOut_0"
        Me._cboEnergySupplierOut_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboEnergySupplierOut_0.Size = New System.Drawing.Size(56, 22)
        Me._cboEnergySupplierOut_0.TabIndex = 12
        '
        '_txtMeterIDIn_3
        '
        Me._txtMeterIDIn_3.AcceptsReturn = True
        Me._txtMeterIDIn_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._txtMeterIDIn_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterIDIn_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterIDIn_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterIDIn.SetIndex(Me._txtMeterIDIn_3, CType(3, Short))
        Me._txtMeterIDIn_3.Location = New System.Drawing.Point(8, 314)
        Me._txtMeterIDIn_3.MaxLength = 0
        Me._txtMeterIDIn_3.Name = "_txtMeterIDIn_3"
        Me._txtMeterIDIn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterIDIn_3.Size = New System.Drawing.Size(48, 22)
        Me._txtMeterIDIn_3.TabIndex = 57
        Me._txtMeterIDIn_3.Text = "4"
        Me._txtMeterIDIn_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtMeterIDIn_2
        '
        Me._txtMeterIDIn_2.AcceptsReturn = True
        Me._txtMeterIDIn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._txtMeterIDIn_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterIDIn_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterIDIn_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterIDIn.SetIndex(Me._txtMeterIDIn_2, CType(2, Short))
        Me._txtMeterIDIn_2.Location = New System.Drawing.Point(8, 292)
        Me._txtMeterIDIn_2.MaxLength = 0
        Me._txtMeterIDIn_2.Name = "_txtMeterIDIn_2"
        Me._txtMeterIDIn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterIDIn_2.Size = New System.Drawing.Size(48, 22)
        Me._txtMeterIDIn_2.TabIndex = 56
        Me._txtMeterIDIn_2.Text = "3"
        Me._txtMeterIDIn_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtMeterIDIn_1
        '
        Me._txtMeterIDIn_1.AcceptsReturn = True
        Me._txtMeterIDIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._txtMeterIDIn_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterIDIn_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterIDIn_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterIDIn.SetIndex(Me._txtMeterIDIn_1, CType(1, Short))
        Me._txtMeterIDIn_1.Location = New System.Drawing.Point(8, 270)
        Me._txtMeterIDIn_1.MaxLength = 0
        Me._txtMeterIDIn_1.Name = "_txtMeterIDIn_1"
        Me._txtMeterIDIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterIDIn_1.Size = New System.Drawing.Size(48, 22)
        Me._txtMeterIDIn_1.TabIndex = 55
        Me._txtMeterIDIn_1.Text = "2"
        Me._txtMeterIDIn_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtMeterIDIn_0
        '
        Me._txtMeterIDIn_0.AcceptsReturn = True
        Me._txtMeterIDIn_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._txtMeterIDIn_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMeterIDIn_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMeterIDIn_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMeterIDIn.SetIndex(Me._txtMeterIDIn_0, CType(0, Short))
        Me._txtMeterIDIn_0.Location = New System.Drawing.Point(8, 248)
        Me._txtMeterIDIn_0.MaxLength = 0
        Me._txtMeterIDIn_0.Name = "_txtMeterIDIn_0"
        Me._txtMeterIDIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMeterIDIn_0.Size = New System.Drawing.Size(48, 22)
        Me._txtMeterIDIn_0.TabIndex = 54
        Me._txtMeterIDIn_0.Text = "1"
        Me._txtMeterIDIn_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtTherms_2
        '
        Me._txtTherms_2.AcceptsReturn = True
        Me._txtTherms_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtTherms_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTherms_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTherms_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTherms.SetIndex(Me._txtTherms_2, CType(2, Short))
        Me._txtTherms_2.Location = New System.Drawing.Point(456, 172)
        Me._txtTherms_2.MaxLength = 0
        Me._txtTherms_2.Name = "_txtTherms_2"
        Me._txtTherms_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTherms_2.Size = New System.Drawing.Size(168, 22)
        Me._txtTherms_2.TabIndex = 11
        '
        '_txtTherms_1
        '
        Me._txtTherms_1.AcceptsReturn = True
        Me._txtTherms_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtTherms_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTherms_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTherms_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTherms.SetIndex(Me._txtTherms_1, CType(1, Short))
        Me._txtTherms_1.Location = New System.Drawing.Point(456, 150)
        Me._txtTherms_1.MaxLength = 0
        Me._txtTherms_1.Name = "_txtTherms_1"
        Me._txtTherms_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTherms_1.Size = New System.Drawing.Size(168, 22)
        Me._txtTherms_1.TabIndex = 7
        '
        '_txtTherms_0
        '
        Me._txtTherms_0.AcceptsReturn = True
        Me._txtTherms_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtTherms_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTherms_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTherms_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTherms.SetIndex(Me._txtTherms_0, CType(0, Short))
        Me._txtTherms_0.Location = New System.Drawing.Point(456, 128)
        Me._txtTherms_0.MaxLength = 0
        Me._txtTherms_0.Name = "_txtTherms_0"
        Me._txtTherms_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTherms_0.Size = New System.Drawing.Size(168, 22)
        Me._txtTherms_0.TabIndex = 3
        '
        '_txtPeakkW_2
        '
        Me._txtPeakkW_2.AcceptsReturn = True
        Me._txtPeakkW_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtPeakkW_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPeakkW_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPeakkW_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPeakkW.SetIndex(Me._txtPeakkW_2, CType(2, Short))
        Me._txtPeakkW_2.Location = New System.Drawing.Point(336, 172)
        Me._txtPeakkW_2.MaxLength = 0
        Me._txtPeakkW_2.Name = "_txtPeakkW_2"
        Me._txtPeakkW_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPeakkW_2.Size = New System.Drawing.Size(120, 22)
        Me._txtPeakkW_2.TabIndex = 10
        '
        '_txtPeakkW_1
        '
        Me._txtPeakkW_1.AcceptsReturn = True
        Me._txtPeakkW_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPeakkW_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPeakkW_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPeakkW_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPeakkW.SetIndex(Me._txtPeakkW_1, CType(1, Short))
        Me._txtPeakkW_1.Location = New System.Drawing.Point(336, 150)
        Me._txtPeakkW_1.MaxLength = 0
        Me._txtPeakkW_1.Name = "_txtPeakkW_1"
        Me._txtPeakkW_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPeakkW_1.Size = New System.Drawing.Size(120, 22)
        Me._txtPeakkW_1.TabIndex = 6
        '
        '_txtPeakkW_0
        '
        Me._txtPeakkW_0.AcceptsReturn = True
        Me._txtPeakkW_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPeakkW_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPeakkW_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPeakkW_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPeakkW.SetIndex(Me._txtPeakkW_0, CType(0, Short))
        Me._txtPeakkW_0.Location = New System.Drawing.Point(336, 128)
        Me._txtPeakkW_0.MaxLength = 0
        Me._txtPeakkW_0.Name = "_txtPeakkW_0"
        Me._txtPeakkW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPeakkW_0.Size = New System.Drawing.Size(120, 22)
        Me._txtPeakkW_0.TabIndex = 2
        '
        '_txtElectUsage_2
        '
        Me._txtElectUsage_2.AcceptsReturn = True
        Me._txtElectUsage_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtElectUsage_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtElectUsage_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtElectUsage_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtElectUsage.SetIndex(Me._txtElectUsage_2, CType(2, Short))
        Me._txtElectUsage_2.Location = New System.Drawing.Point(216, 172)
        Me._txtElectUsage_2.MaxLength = 0
        Me._txtElectUsage_2.Name = "_txtElectUsage_2"
        Me._txtElectUsage_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtElectUsage_2.Size = New System.Drawing.Size(120, 22)
        Me._txtElectUsage_2.TabIndex = 9
        '
        '_txtEnergySupplier_2
        '
        Me._txtEnergySupplier_2.AcceptsReturn = True
        Me._txtEnergySupplier_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtEnergySupplier_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtEnergySupplier_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEnergySupplier_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnergySupplier.SetIndex(Me._txtEnergySupplier_2, CType(2, Short))
        Me._txtEnergySupplier_2.Location = New System.Drawing.Point(8, 172)
        Me._txtEnergySupplier_2.MaxLength = 28
        Me._txtEnergySupplier_2.Name = "_txtEnergySupplier_2"
        Me._txtEnergySupplier_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEnergySupplier_2.Size = New System.Drawing.Size(208, 22)
        Me._txtEnergySupplier_2.TabIndex = 8
        '
        '_txtElectUsage_1
        '
        Me._txtElectUsage_1.AcceptsReturn = True
        Me._txtElectUsage_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtElectUsage_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtElectUsage_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtElectUsage_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtElectUsage.SetIndex(Me._txtElectUsage_1, CType(1, Short))
        Me._txtElectUsage_1.Location = New System.Drawing.Point(216, 150)
        Me._txtElectUsage_1.MaxLength = 0
        Me._txtElectUsage_1.Name = "_txtElectUsage_1"
        Me._txtElectUsage_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtElectUsage_1.Size = New System.Drawing.Size(120, 22)
        Me._txtElectUsage_1.TabIndex = 5
        '
        '_txtElectUsage_0
        '
        Me._txtElectUsage_0.AcceptsReturn = True
        Me._txtElectUsage_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtElectUsage_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtElectUsage_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtElectUsage_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtElectUsage.SetIndex(Me._txtElectUsage_0, CType(0, Short))
        Me._txtElectUsage_0.Location = New System.Drawing.Point(216, 128)
        Me._txtElectUsage_0.MaxLength = 0
        Me._txtElectUsage_0.Name = "_txtElectUsage_0"
        Me._txtElectUsage_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtElectUsage_0.Size = New System.Drawing.Size(120, 22)
        Me._txtElectUsage_0.TabIndex = 1
        '
        '_txtEnergySupplier_1
        '
        Me._txtEnergySupplier_1.AcceptsReturn = True
        Me._txtEnergySupplier_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtEnergySupplier_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtEnergySupplier_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEnergySupplier_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnergySupplier.SetIndex(Me._txtEnergySupplier_1, CType(1, Short))
        Me._txtEnergySupplier_1.Location = New System.Drawing.Point(8, 150)
        Me._txtEnergySupplier_1.MaxLength = 28
        Me._txtEnergySupplier_1.Name = "_txtEnergySupplier_1"
        Me._txtEnergySupplier_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEnergySupplier_1.Size = New System.Drawing.Size(208, 22)
        Me._txtEnergySupplier_1.TabIndex = 4
        '
        '_txtEnergySupplier_0
        '
        Me._txtEnergySupplier_0.AcceptsReturn = True
        Me._txtEnergySupplier_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtEnergySupplier_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtEnergySupplier_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEnergySupplier_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnergySupplier.SetIndex(Me._txtEnergySupplier_0, CType(0, Short))
        Me._txtEnergySupplier_0.Location = New System.Drawing.Point(8, 128)
        Me._txtEnergySupplier_0.MaxLength = 28
        Me._txtEnergySupplier_0.Name = "_txtEnergySupplier_0"
        Me._txtEnergySupplier_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEnergySupplier_0.Size = New System.Drawing.Size(208, 22)
        Me._txtEnergySupplier_0.TabIndex = 0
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
        Me.fraHeader.TabIndex = 35
        Me.fraHeader.TabStop = False
        '
        'lblSheetID
        '
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(312, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 40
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
        Me.lblFormTitle.TabIndex = 39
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
        Me.lblSubmitLevel.TabIndex = 38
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
        Me.lblProjSponsor.TabIndex = 37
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
        Me.lblProjName.TabIndex = 36
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblTherms_3
        '
        Me._lblTherms_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblTherms_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblTherms_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTherms_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTherms_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTherms.SetIndex(Me._lblTherms_3, CType(3, Short))
        Me._lblTherms_3.Location = New System.Drawing.Point(456, 96)
        Me._lblTherms_3.Name = "_lblTherms_3"
        Me._lblTherms_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTherms_3.Size = New System.Drawing.Size(168, 33)
        Me._lblTherms_3.TabIndex = 48
        Me._lblTherms_3.Text = "Gas Usage (Therms/year)"
        Me._lblTherms_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblPeakkW_2
        '
        Me._lblPeakkW_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblPeakkW_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblPeakkW_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPeakkW_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPeakkW_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeakkW.SetIndex(Me._lblPeakkW_2, CType(2, Short))
        Me._lblPeakkW_2.Location = New System.Drawing.Point(336, 96)
        Me._lblPeakkW_2.Name = "_lblPeakkW_2"
        Me._lblPeakkW_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPeakkW_2.Size = New System.Drawing.Size(120, 33)
        Me._lblPeakkW_2.TabIndex = 47
        Me._lblPeakkW_2.Text = "Electric Peak  (kW)"
        Me._lblPeakkW_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(176, 48)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(273, 25)
        Me._Label1_0.TabIndex = 46
        Me._Label1_0.Text = "Site  Energy Use"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblElectUsage_1
        '
        Me._lblElectUsage_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblElectUsage_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblElectUsage_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblElectUsage_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblElectUsage_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblElectUsage.SetIndex(Me._lblElectUsage_1, CType(1, Short))
        Me._lblElectUsage_1.Location = New System.Drawing.Point(216, 96)
        Me._lblElectUsage_1.Name = "_lblElectUsage_1"
        Me._lblElectUsage_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblElectUsage_1.Size = New System.Drawing.Size(120, 33)
        Me._lblElectUsage_1.TabIndex = 45
        Me._lblElectUsage_1.Text = "Electric Usage (kWh/year)"
        Me._lblElectUsage_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.All
        Me.ScaleLayout1.IsSPCForm = True
        '
        'txtDistCo_0
        '
        Me.txtDistCo_0.AcceptsReturn = True
        Me.txtDistCo_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDistCo_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDistCo_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistCo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDistCo_0.Location = New System.Drawing.Point(56, 248)
        Me.txtDistCo_0.MaxLength = 0
        Me.txtDistCo_0.Name = "txtDistCo_0"
        Me.txtDistCo_0.ReadOnly = True
        Me.txtDistCo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDistCo_0.Size = New System.Drawing.Size(160, 22)
        Me.txtDistCo_0.TabIndex = 58
        Me.txtDistCo_0.Text = "1"
        Me.txtDistCo_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDistCo_2
        '
        Me.txtDistCo_2.AcceptsReturn = True
        Me.txtDistCo_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDistCo_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDistCo_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistCo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDistCo_2.Location = New System.Drawing.Point(56, 292)
        Me.txtDistCo_2.MaxLength = 0
        Me.txtDistCo_2.Name = "txtDistCo_2"
        Me.txtDistCo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDistCo_2.Size = New System.Drawing.Size(160, 22)
        Me.txtDistCo_2.TabIndex = 60
        Me.txtDistCo_2.Text = "3"
        Me.txtDistCo_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDistCo_1
        '
        Me.txtDistCo_1.AcceptsReturn = True
        Me.txtDistCo_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDistCo_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDistCo_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistCo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDistCo_1.Location = New System.Drawing.Point(56, 270)
        Me.txtDistCo_1.MaxLength = 0
        Me.txtDistCo_1.Name = "txtDistCo_1"
        Me.txtDistCo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDistCo_1.Size = New System.Drawing.Size(160, 22)
        Me.txtDistCo_1.TabIndex = 59
        Me.txtDistCo_1.Text = "2"
        Me.txtDistCo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDistCo_3
        '
        Me.txtDistCo_3.AcceptsReturn = True
        Me.txtDistCo_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDistCo_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDistCo_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistCo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDistCo_3.Location = New System.Drawing.Point(56, 314)
        Me.txtDistCo_3.MaxLength = 0
        Me.txtDistCo_3.Name = "txtDistCo_3"
        Me.txtDistCo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDistCo_3.Size = New System.Drawing.Size(160, 22)
        Me.txtDistCo_3.TabIndex = 61
        Me.txtDistCo_3.Text = "4"
        Me.txtDistCo_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.SpcNavBar1.TabIndex = 63
        '
        'frmSiteData2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.colInterval)
        Me.Controls.Add(Me.txtDistCo_3)
        Me.Controls.Add(Me.txtDistCo_2)
        Me.Controls.Add(Me.txtDistCo_1)
        Me.Controls.Add(Me.txtDistCo_0)
        Me.Controls.Add(Me._txtAcctNumber_3)
        Me.Controls.Add(Me._txtAcctNumber_2)
        Me.Controls.Add(Me._txtAcctNumber_1)
        Me.Controls.Add(Me._txtAcctNumber_0)
        Me.Controls.Add(Me._txtMeterNumber_3)
        Me.Controls.Add(Me._txtMeterNumber_2)
        Me.Controls.Add(Me._txtMeterNumber_1)
        Me.Controls.Add(Me._txtMeterNumber_0)
        Me.Controls.Add(Me._txtRateSched_3)
        Me.Controls.Add(Me._txtRateSched_2)
        Me.Controls.Add(Me._txtRateSched_1)
        Me.Controls.Add(Me._txtRateSched_0)
        Me.Controls.Add(Me._cboEnergySupplierOut_3)
        Me.Controls.Add(Me._cboEnergySupplierOut_2)
        Me.Controls.Add(Me._cboEnergySupplierOut_1)
        Me.Controls.Add(Me._cboEnergySupplierOut_0)
        Me.Controls.Add(Me._txtMeterIDIn_3)
        Me.Controls.Add(Me._txtMeterIDIn_2)
        Me.Controls.Add(Me._txtMeterIDIn_1)
        Me.Controls.Add(Me._txtMeterIDIn_0)
        Me.Controls.Add(Me._txtTherms_2)
        Me.Controls.Add(Me._txtTherms_1)
        Me.Controls.Add(Me._txtTherms_0)
        Me.Controls.Add(Me._txtPeakkW_2)
        Me.Controls.Add(Me._txtPeakkW_1)
        Me.Controls.Add(Me._txtPeakkW_0)
        Me.Controls.Add(Me._txtElectUsage_2)
        Me.Controls.Add(Me._txtEnergySupplier_2)
        Me.Controls.Add(Me._txtElectUsage_1)
        Me.Controls.Add(Me._txtElectUsage_0)
        Me.Controls.Add(Me._txtEnergySupplier_1)
        Me.Controls.Add(Me._txtEnergySupplier_0)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblAcctNumber)
        Me.Controls.Add(Me.lbMeterNumber)
        Me.Controls.Add(Me._lblRateSched_7)
        Me.Controls.Add(Me._lblEnergySupplier_1)
        Me.Controls.Add(Me.lblMeterID)
        Me.Controls.Add(Me._lblTherms_3)
        Me.Controls.Add(Me._lblPeakkW_2)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me._lblElectUsage_1)
        Me.Controls.Add(Me._lblEnergySupplier_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmSiteData2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEnergySupplierOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblElectUsage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnergySupplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPeakkW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRateSched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTherms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtElectUsage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergySupplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeterIDIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeterNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeakkW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRateSched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTherms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
