Partial Class frmCalcSavings1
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
	Public WithEvents cmbLineItem As System.Windows.Forms.ComboBox
	Public WithEvents txtQuantityEx As System.Windows.Forms.TextBox
	Public WithEvents cmbEquipTypePr As System.Windows.Forms.ComboBox
	Public WithEvents cmbEquipTypeEx As System.Windows.Forms.ComboBox
	Public WithEvents cmbBldgType As System.Windows.Forms.ComboBox
	Public WithEvents cmbCity As System.Windows.Forms.ComboBox
	Public WithEvents txtQuantityPr As System.Windows.Forms.TextBox
	Public WithEvents gridSummary As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents lblQuantityPr As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblHours As System.Windows.Forms.Label
	Public WithEvents lblDemandPr As System.Windows.Forms.Label
	Public WithEvents lblDemandEx As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblQuantityEx As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As VELTEZA_LayoutEngine.ScaleLayout
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcSavings1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbLineItem = New System.Windows.Forms.ComboBox
        Me.txtQuantityEx = New System.Windows.Forms.TextBox
        Me.cmbEquipTypePr = New System.Windows.Forms.ComboBox
        Me.cmbEquipTypeEx = New System.Windows.Forms.ComboBox
        Me.cmbBldgType = New System.Windows.Forms.ComboBox
        Me.cmbCity = New System.Windows.Forms.ComboBox
        Me.txtQuantityPr = New System.Windows.Forms.TextBox
        Me.gridSummary = New AxMSFlexGridLib.AxMSFlexGrid
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblQuantityPr = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.lblDemandPr = New System.Windows.Forms.Label
        Me.lblDemandEx = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblQuantityEx = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New VELTEZA_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbLineItem
        '
        Me.cmbLineItem.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLineItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLineItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLineItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLineItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLineItem.Location = New System.Drawing.Point(136, 152)
        Me.cmbLineItem.Name = "cmbLineItem"
        Me.cmbLineItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLineItem.Size = New System.Drawing.Size(161, 22)
        Me.cmbLineItem.TabIndex = 2
        '
        'txtQuantityEx
        '
        Me.txtQuantityEx.AcceptsReturn = True
        Me.txtQuantityEx.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuantityEx.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuantityEx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantityEx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuantityEx.Location = New System.Drawing.Point(136, 224)
        Me.txtQuantityEx.MaxLength = 0
        Me.txtQuantityEx.Name = "txtQuantityEx"
        Me.txtQuantityEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuantityEx.Size = New System.Drawing.Size(41, 19)
        Me.txtQuantityEx.TabIndex = 4
        '
        'cmbEquipTypePr
        '
        Me.cmbEquipTypePr.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEquipTypePr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEquipTypePr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEquipTypePr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEquipTypePr.Location = New System.Drawing.Point(136, 200)
        Me.cmbEquipTypePr.Name = "cmbEquipTypePr"
        Me.cmbEquipTypePr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEquipTypePr.Size = New System.Drawing.Size(489, 22)
        Me.cmbEquipTypePr.TabIndex = 3
        Me.cmbEquipTypePr.Text = "cmbEquipTypePr"
        '
        'cmbEquipTypeEx
        '
        Me.cmbEquipTypeEx.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEquipTypeEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEquipTypeEx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEquipTypeEx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEquipTypeEx.Location = New System.Drawing.Point(136, 176)
        Me.cmbEquipTypeEx.Name = "cmbEquipTypeEx"
        Me.cmbEquipTypeEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEquipTypeEx.Size = New System.Drawing.Size(489, 22)
        Me.cmbEquipTypeEx.TabIndex = 12
        Me.cmbEquipTypeEx.Text = "cmbEquipTypeEx"
        '
        'cmbBldgType
        '
        Me.cmbBldgType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBldgType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBldgType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBldgType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBldgType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBldgType.Location = New System.Drawing.Point(128, 96)
        Me.cmbBldgType.Name = "cmbBldgType"
        Me.cmbBldgType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBldgType.Size = New System.Drawing.Size(169, 22)
        Me.cmbBldgType.TabIndex = 0
        '
        'cmbCity
        '
        Me.cmbCity.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCity.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCity.Location = New System.Drawing.Point(448, 96)
        Me.cmbCity.Name = "cmbCity"
        Me.cmbCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCity.Size = New System.Drawing.Size(169, 22)
        Me.cmbCity.TabIndex = 1
        '
        'txtQuantityPr
        '
        Me.txtQuantityPr.AcceptsReturn = True
        Me.txtQuantityPr.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuantityPr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuantityPr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantityPr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuantityPr.Location = New System.Drawing.Point(448, 224)
        Me.txtQuantityPr.MaxLength = 0
        Me.txtQuantityPr.Name = "txtQuantityPr"
        Me.txtQuantityPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuantityPr.Size = New System.Drawing.Size(41, 19)
        Me.txtQuantityPr.TabIndex = 5
        '
        'gridSummary
        '
        Me.gridSummary.Location = New System.Drawing.Point(16, 248)
        Me.gridSummary.Name = "gridSummary"
        Me.gridSummary.OcxState = CType(resources.GetObject("gridSummary.OcxState"), System.Windows.Forms.AxHost.State)
        Me.gridSummary.Rows = 3
        Me.gridSummary.Cols = 7
        Me.gridSummary.FixedRows = 2
        Me.gridSummary.Size = New System.Drawing.Size(605, 121)
        Me.gridSummary.TabIndex = 14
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
        Me.fraHeader.TabIndex = 15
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
        Me.lblSheetID.TabIndex = 20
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
        Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 19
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
        Me.lblSubmitLevel.TabIndex = 18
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
        Me.lblProjSponsor.TabIndex = 17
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
        Me.lblProjName.TabIndex = 16
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(168, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(273, 17)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Equipment Information"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(121, 17)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Proposed Equipment"
        '
        'lblQuantityPr
        '
        Me.lblQuantityPr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQuantityPr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQuantityPr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantityPr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuantityPr.Location = New System.Drawing.Point(312, 224)
        Me.lblQuantityPr.Name = "lblQuantityPr"
        Me.lblQuantityPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuantityPr.Size = New System.Drawing.Size(129, 17)
        Me.lblQuantityPr.TabIndex = 38
        Me.lblQuantityPr.Text = "Proposed Quantity"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(121, 17)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Line Item"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(312, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(129, 17)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Hours/year"
        '
        'lblHours
        '
        Me.lblHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHours.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHours.Location = New System.Drawing.Point(448, 152)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHours.Size = New System.Drawing.Size(169, 17)
        Me.lblHours.TabIndex = 35
        '
        'lblDemandPr
        '
        Me.lblDemandPr.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDemandPr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemandPr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandPr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemandPr.Location = New System.Drawing.Point(496, 224)
        Me.lblDemandPr.Name = "lblDemandPr"
        Me.lblDemandPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemandPr.Size = New System.Drawing.Size(81, 17)
        Me.lblDemandPr.TabIndex = 34
        '
        'lblDemandEx
        '
        Me.lblDemandEx.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDemandEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemandEx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandEx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemandEx.Location = New System.Drawing.Point(184, 224)
        Me.lblDemandEx.Name = "lblDemandEx"
        Me.lblDemandEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemandEx.Size = New System.Drawing.Size(81, 17)
        Me.lblDemandEx.TabIndex = 33
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(168, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(273, 17)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Measure Information"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSite.TabIndex = 31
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
        Me.lblMeasureName.TabIndex = 30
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
        Me.lblSiteName.TabIndex = 29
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
        Me.lblMeasure.TabIndex = 28
        Me.lblMeasure.Text = "Measure Name"
        '
        'lblQuantityEx
        '
        Me.lblQuantityEx.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQuantityEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQuantityEx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantityEx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuantityEx.Location = New System.Drawing.Point(8, 224)
        Me.lblQuantityEx.Name = "lblQuantityEx"
        Me.lblQuantityEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuantityEx.Size = New System.Drawing.Size(121, 17)
        Me.lblQuantityEx.TabIndex = 27
        Me.lblQuantityEx.Text = "Existing Quantity"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Building Type"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Existing Equipment"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(312, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(129, 17)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "City"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = VELTEZA_LayoutEngine.ItemScaleMode.BothSizeAndLocation
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 375)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 41
        '
        'frmCalcSavings1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.cmbLineItem)
        Me.Controls.Add(Me.txtQuantityEx)
        Me.Controls.Add(Me.cmbEquipTypePr)
        Me.Controls.Add(Me.cmbEquipTypeEx)
        Me.Controls.Add(Me.cmbBldgType)
        Me.Controls.Add(Me.cmbCity)
        Me.Controls.Add(Me.txtQuantityPr)
        Me.Controls.Add(Me.gridSummary)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblQuantityPr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.lblDemandPr)
        Me.Controls.Add(Me.lblDemandEx)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblQuantityEx)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmCalcSavings1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
