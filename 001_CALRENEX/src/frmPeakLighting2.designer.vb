<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeakLighting2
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
    Public WithEvents lblOpHoursP As System.Windows.Forms.TextBox
    Public WithEvents cmdLegend As System.Windows.Forms.Button
    Public WithEvents lblWattsPerFix As System.Windows.Forms.TextBox
    Public WithEvents cmbFixType As System.Windows.Forms.ComboBox
    Public WithEvents txtOpHours As System.Windows.Forms.TextBox
    Public WithEvents cmbWattsPerLamp As System.Windows.Forms.ComboBox
    Public WithEvents cmbBallastType As System.Windows.Forms.ComboBox
    Public WithEvents cmbLampType As System.Windows.Forms.ComboBox
    Public WithEvents cmbLength As System.Windows.Forms.ComboBox
    Public WithEvents cmbLineItem As System.Windows.Forms.ComboBox
    Public WithEvents txtNumFix As System.Windows.Forms.TextBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents gridSummary As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents txtWattsPerLamp As System.Windows.Forms.TextBox
    Public WithEvents txtBallastType As System.Windows.Forms.TextBox
    Public WithEvents txtLength As System.Windows.Forms.TextBox
    Public WithEvents txtLampType As System.Windows.Forms.TextBox
    Public WithEvents cmbLampsPerFix As System.Windows.Forms.ComboBox
    Public WithEvents txtLampsPerFix As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents cmbControlType As System.Windows.Forms.ComboBox
    Public WithEvents txtTotalCost As System.Windows.Forms.TextBox
    Public WithEvents txtControlCost As System.Windows.Forms.TextBox
    Public WithEvents lblControlType As System.Windows.Forms.Label
    Public WithEvents lblTotalCost As System.Windows.Forms.Label
    Public WithEvents lblControlCost As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPeakLighting2))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lblOpHoursP = New System.Windows.Forms.TextBox()
		Me.cmdLegend = New System.Windows.Forms.Button()
		Me.lblWattsPerFix = New System.Windows.Forms.TextBox()
		Me.cmbFixType = New System.Windows.Forms.ComboBox()
		Me.txtOpHours = New System.Windows.Forms.TextBox()
		Me.cmbWattsPerLamp = New System.Windows.Forms.ComboBox()
		Me.cmbBallastType = New System.Windows.Forms.ComboBox()
		Me.cmbLampType = New System.Windows.Forms.ComboBox()
		Me.cmbLength = New System.Windows.Forms.ComboBox()
		Me.cmbLineItem = New System.Windows.Forms.ComboBox()
		Me.txtNumFix = New System.Windows.Forms.TextBox()
		Me.fraHeader = New System.Windows.Forms.GroupBox()
		Me.lblSheetID = New System.Windows.Forms.Label()
		Me.lblFormTitle = New System.Windows.Forms.Label()
		Me.lblSubmitLevel = New System.Windows.Forms.Label()
		Me.lblProjSponsor = New System.Windows.Forms.Label()
		Me.lblProjName = New System.Windows.Forms.Label()
		Me.gridSummary = New AxMSFlexGridLib.AxMSFlexGrid()
		Me.txtWattsPerLamp = New System.Windows.Forms.TextBox()
		Me.txtBallastType = New System.Windows.Forms.TextBox()
		Me.txtLength = New System.Windows.Forms.TextBox()
		Me.txtLampType = New System.Windows.Forms.TextBox()
		Me.cmbLampsPerFix = New System.Windows.Forms.ComboBox()
		Me.txtLampsPerFix = New System.Windows.Forms.TextBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.lblControlType = New System.Windows.Forms.Label()
		Me.cmbControlType = New System.Windows.Forms.ComboBox()
		Me.txtTotalCost = New System.Windows.Forms.TextBox()
		Me.lblTotalCost = New System.Windows.Forms.Label()
		Me.txtControlCost = New System.Windows.Forms.TextBox()
		Me.lblControlCost = New System.Windows.Forms.Label()
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar()
		Me.fraHeader.SuspendLayout()
		CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblOpHoursP
		'
		Me.lblOpHoursP.AcceptsReturn = True
		Me.lblOpHoursP.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.lblOpHoursP.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblOpHoursP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblOpHoursP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOpHoursP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOpHoursP.Location = New System.Drawing.Point(128, 96)
		Me.lblOpHoursP.MaxLength = 0
		Me.lblOpHoursP.Name = "lblOpHoursP"
		Me.lblOpHoursP.ReadOnly = True
		Me.lblOpHoursP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOpHoursP.Size = New System.Drawing.Size(89, 19)
		Me.lblOpHoursP.TabIndex = 43
		Me.ToolTip1.SetToolTip(Me.lblOpHoursP, "Proposed Annual Operating Hours must be same as Existing")
		'
		'cmdLegend
		'
		Me.cmdLegend.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLegend.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLegend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLegend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLegend.Location = New System.Drawing.Point(528, 72)
		Me.cmdLegend.Name = "cmdLegend"
		Me.cmdLegend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLegend.Size = New System.Drawing.Size(88, 24)
		Me.cmdLegend.TabIndex = 42
		Me.cmdLegend.Text = "Wattage Table"
		Me.cmdLegend.UseVisualStyleBackColor = False
		'
		'lblWattsPerFix
		'
		Me.lblWattsPerFix.AcceptsReturn = True
		Me.lblWattsPerFix.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.lblWattsPerFix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblWattsPerFix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWattsPerFix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblWattsPerFix.Location = New System.Drawing.Point(352, 168)
		Me.lblWattsPerFix.MaxLength = 0
		Me.lblWattsPerFix.Name = "lblWattsPerFix"
		Me.lblWattsPerFix.ReadOnly = True
		Me.lblWattsPerFix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWattsPerFix.Size = New System.Drawing.Size(129, 19)
		Me.lblWattsPerFix.TabIndex = 41
		'
		'cmbFixType
		'
		Me.cmbFixType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFixType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFixType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFixType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFixType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFixType.Items.AddRange(New Object() {"Standard", "Custom"})
		Me.cmbFixType.Location = New System.Drawing.Point(128, 120)
		Me.cmbFixType.Name = "cmbFixType"
		Me.cmbFixType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFixType.Size = New System.Drawing.Size(89, 22)
		Me.cmbFixType.TabIndex = 3
		'
		'txtOpHours
		'
		Me.txtOpHours.AcceptsReturn = True
		Me.txtOpHours.BackColor = System.Drawing.SystemColors.Window
		Me.txtOpHours.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOpHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOpHours.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOpHours.Location = New System.Drawing.Point(128, 96)
		Me.txtOpHours.MaxLength = 0
		Me.txtOpHours.Name = "txtOpHours"
		Me.txtOpHours.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOpHours.Size = New System.Drawing.Size(89, 19)
		Me.txtOpHours.TabIndex = 2
		'
		'cmbWattsPerLamp
		'
		Me.cmbWattsPerLamp.BackColor = System.Drawing.SystemColors.Window
		Me.cmbWattsPerLamp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbWattsPerLamp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbWattsPerLamp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbWattsPerLamp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbWattsPerLamp.Location = New System.Drawing.Point(352, 144)
		Me.cmbWattsPerLamp.Name = "cmbWattsPerLamp"
		Me.cmbWattsPerLamp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbWattsPerLamp.Size = New System.Drawing.Size(129, 22)
		Me.cmbWattsPerLamp.TabIndex = 11
		'
		'cmbBallastType
		'
		Me.cmbBallastType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbBallastType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbBallastType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbBallastType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbBallastType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBallastType.Location = New System.Drawing.Point(352, 96)
		Me.cmbBallastType.Name = "cmbBallastType"
		Me.cmbBallastType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbBallastType.Size = New System.Drawing.Size(129, 22)
		Me.cmbBallastType.TabIndex = 9
		'
		'cmbLampType
		'
		Me.cmbLampType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbLampType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbLampType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLampType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbLampType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbLampType.Location = New System.Drawing.Point(352, 48)
		Me.cmbLampType.Name = "cmbLampType"
		Me.cmbLampType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbLampType.Size = New System.Drawing.Size(273, 22)
		Me.cmbLampType.TabIndex = 7
		'
		'cmbLength
		'
		Me.cmbLength.BackColor = System.Drawing.SystemColors.Window
		Me.cmbLength.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbLength.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbLength.Location = New System.Drawing.Point(352, 72)
		Me.cmbLength.Name = "cmbLength"
		Me.cmbLength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbLength.Size = New System.Drawing.Size(129, 22)
		Me.cmbLength.TabIndex = 8
		'
		'cmbLineItem
		'
		Me.cmbLineItem.BackColor = System.Drawing.SystemColors.Window
		Me.cmbLineItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbLineItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLineItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbLineItem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbLineItem.Location = New System.Drawing.Point(128, 48)
		Me.cmbLineItem.Name = "cmbLineItem"
		Me.cmbLineItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbLineItem.Size = New System.Drawing.Size(89, 22)
		Me.cmbLineItem.TabIndex = 0
		'
		'txtNumFix
		'
		Me.txtNumFix.AcceptsReturn = True
		Me.txtNumFix.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumFix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumFix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumFix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumFix.Location = New System.Drawing.Point(128, 72)
		Me.txtNumFix.MaxLength = 0
		Me.txtNumFix.Name = "txtNumFix"
		Me.txtNumFix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumFix.Size = New System.Drawing.Size(89, 19)
		Me.txtNumFix.TabIndex = 1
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
		Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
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
		Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
		Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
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
		Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
		Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
		Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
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
		'gridSummary
		'
		Me.gridSummary.Location = New System.Drawing.Point(8, 216)
		Me.gridSummary.Name = "gridSummary"
		Me.gridSummary.OcxState = CType(resources.GetObject("gridSummary.OcxState"), System.Windows.Forms.AxHost.State)
		Me.gridSummary.Size = New System.Drawing.Size(617, 152)
		Me.gridSummary.TabIndex = 12
		'
		'txtWattsPerLamp
		'
		Me.txtWattsPerLamp.AcceptsReturn = True
		Me.txtWattsPerLamp.BackColor = System.Drawing.SystemColors.Window
		Me.txtWattsPerLamp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWattsPerLamp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWattsPerLamp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWattsPerLamp.Location = New System.Drawing.Point(352, 144)
		Me.txtWattsPerLamp.MaxLength = 0
		Me.txtWattsPerLamp.Name = "txtWattsPerLamp"
		Me.txtWattsPerLamp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWattsPerLamp.Size = New System.Drawing.Size(129, 19)
		Me.txtWattsPerLamp.TabIndex = 11
		Me.txtWattsPerLamp.Visible = False
		'
		'txtBallastType
		'
		Me.txtBallastType.AcceptsReturn = True
		Me.txtBallastType.BackColor = System.Drawing.SystemColors.Window
		Me.txtBallastType.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBallastType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBallastType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBallastType.Location = New System.Drawing.Point(352, 96)
		Me.txtBallastType.MaxLength = 98
		Me.txtBallastType.Name = "txtBallastType"
		Me.txtBallastType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBallastType.Size = New System.Drawing.Size(129, 19)
		Me.txtBallastType.TabIndex = 9
		Me.txtBallastType.Visible = False
		'
		'txtLength
		'
		Me.txtLength.AcceptsReturn = True
		Me.txtLength.BackColor = System.Drawing.SystemColors.Window
		Me.txtLength.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLength.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLength.Location = New System.Drawing.Point(352, 72)
		Me.txtLength.MaxLength = 18
		Me.txtLength.Name = "txtLength"
		Me.txtLength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLength.Size = New System.Drawing.Size(129, 19)
		Me.txtLength.TabIndex = 8
		Me.txtLength.Visible = False
		'
		'txtLampType
		'
		Me.txtLampType.AcceptsReturn = True
		Me.txtLampType.BackColor = System.Drawing.SystemColors.Window
		Me.txtLampType.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLampType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLampType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLampType.Location = New System.Drawing.Point(352, 48)
		Me.txtLampType.MaxLength = 98
		Me.txtLampType.Name = "txtLampType"
		Me.txtLampType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLampType.Size = New System.Drawing.Size(273, 19)
		Me.txtLampType.TabIndex = 7
		Me.txtLampType.Visible = False
		'
		'cmbLampsPerFix
		'
		Me.cmbLampsPerFix.BackColor = System.Drawing.SystemColors.Window
		Me.cmbLampsPerFix.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbLampsPerFix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLampsPerFix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbLampsPerFix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbLampsPerFix.Location = New System.Drawing.Point(352, 120)
		Me.cmbLampsPerFix.Name = "cmbLampsPerFix"
		Me.cmbLampsPerFix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbLampsPerFix.Size = New System.Drawing.Size(129, 22)
		Me.cmbLampsPerFix.TabIndex = 10
		'
		'txtLampsPerFix
		'
		Me.txtLampsPerFix.AcceptsReturn = True
		Me.txtLampsPerFix.BackColor = System.Drawing.SystemColors.Window
		Me.txtLampsPerFix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLampsPerFix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLampsPerFix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLampsPerFix.Location = New System.Drawing.Point(352, 120)
		Me.txtLampsPerFix.MaxLength = 0
		Me.txtLampsPerFix.Name = "txtLampsPerFix"
		Me.txtLampsPerFix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLampsPerFix.Size = New System.Drawing.Size(129, 19)
		Me.txtLampsPerFix.TabIndex = 10
		Me.txtLampsPerFix.Visible = False
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 120)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(113, 17)
		Me.Label9.TabIndex = 35
		Me.Label9.Text = "Fixture Type"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(240, 168)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(105, 17)
		Me.Label8.TabIndex = 34
		Me.Label8.Text = "Watts/Fixture"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 96)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(113, 17)
		Me.Label2.TabIndex = 33
		Me.Label2.Text = "Hours of Operation"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 48)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(113, 17)
		Me.Label1.TabIndex = 32
		Me.Label1.Text = "Line Item"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(240, 48)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(105, 17)
		Me.Label3.TabIndex = 31
		Me.Label3.Text = "Lamp Type (1)"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 72)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(113, 17)
		Me.Label4.TabIndex = 30
		Me.Label4.Text = "Num Fixtures"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(240, 96)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(105, 17)
		Me.Label5.TabIndex = 29
		Me.Label5.Text = "Ballast Type (3)"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(240, 120)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(105, 17)
		Me.Label6.TabIndex = 28
		Me.Label6.Text = "Lamps/Fixture (4)"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(240, 72)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(105, 17)
		Me.Label7.TabIndex = 27
		Me.Label7.Text = "Tube Length (2)"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(240, 144)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(105, 17)
		Me.Label10.TabIndex = 26
		Me.Label10.Text = "Watts/Lamp (5)"
		'
		'lblControlType
		'
		Me.lblControlType.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblControlType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblControlType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblControlType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblControlType.Location = New System.Drawing.Point(8, 168)
		Me.lblControlType.Name = "lblControlType"
		Me.lblControlType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblControlType.Size = New System.Drawing.Size(112, 17)
		Me.lblControlType.TabIndex = 44
		Me.lblControlType.Text = "Control Type"
		'
		'cmbControlType
		'
		Me.cmbControlType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbControlType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbControlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbControlType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbControlType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbControlType.Items.AddRange(New Object() {"None", "Occupancy Sensor", "Other Control"})
		Me.cmbControlType.Location = New System.Drawing.Point(128, 168)
		Me.cmbControlType.Name = "cmbControlType"
		Me.cmbControlType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbControlType.Size = New System.Drawing.Size(89, 22)
		Me.cmbControlType.TabIndex = 5
		'
		'txtTotalCost
		'
		Me.txtTotalCost.AcceptsReturn = True
		Me.txtTotalCost.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotalCost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTotalCost.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalCost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTotalCost.Location = New System.Drawing.Point(128, 144)
		Me.txtTotalCost.MaxLength = 48
		Me.txtTotalCost.Name = "txtTotalCost"
		Me.txtTotalCost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTotalCost.Size = New System.Drawing.Size(88, 19)
		Me.txtTotalCost.TabIndex = 4
		'
		'lblTotalCost
		'
		Me.lblTotalCost.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblTotalCost.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotalCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotalCost.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotalCost.Location = New System.Drawing.Point(8, 144)
		Me.lblTotalCost.Name = "lblTotalCost"
		Me.lblTotalCost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotalCost.Size = New System.Drawing.Size(112, 17)
		Me.lblTotalCost.TabIndex = 47
		Me.lblTotalCost.Text = "Lighting Cost"
		'
		'txtControlCost
		'
		Me.txtControlCost.AcceptsReturn = True
		Me.txtControlCost.BackColor = System.Drawing.SystemColors.Window
		Me.txtControlCost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtControlCost.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtControlCost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtControlCost.Location = New System.Drawing.Point(128, 192)
		Me.txtControlCost.MaxLength = 48
		Me.txtControlCost.Name = "txtControlCost"
		Me.txtControlCost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtControlCost.Size = New System.Drawing.Size(88, 19)
		Me.txtControlCost.TabIndex = 6
		'
		'lblControlCost
		'
		Me.lblControlCost.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
		Me.lblControlCost.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblControlCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblControlCost.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblControlCost.Location = New System.Drawing.Point(8, 192)
		Me.lblControlCost.Name = "lblControlCost"
		Me.lblControlCost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblControlCost.Size = New System.Drawing.Size(112, 17)
		Me.lblControlCost.TabIndex = 49
		Me.lblControlCost.Text = "Control Cost"
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = CType(3, AESC_LayoutEngine.ItemScaleMode)
		Me.ScaleLayout1.IsSPCForm = True
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 374)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 50
		'
		'frmPeakLighting2
		'
		Me.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
		Me.ClientSize = New System.Drawing.Size(630, 420)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.txtControlCost)
		Me.Controls.Add(Me.txtTotalCost)
		Me.Controls.Add(Me.lblOpHoursP)
		Me.Controls.Add(Me.txtOpHours)
		Me.Controls.Add(Me.txtNumFix)
		Me.Controls.Add(Me.txtWattsPerLamp)
		Me.Controls.Add(Me.txtBallastType)
		Me.Controls.Add(Me.txtLength)
		Me.Controls.Add(Me.txtLampType)
		Me.Controls.Add(Me.txtLampsPerFix)
		Me.Controls.Add(Me.lblControlCost)
		Me.Controls.Add(Me.lblTotalCost)
		Me.Controls.Add(Me.cmbControlType)
		Me.Controls.Add(Me.lblControlType)
		Me.Controls.Add(Me.cmdLegend)
		Me.Controls.Add(Me.cmbFixType)
		Me.Controls.Add(Me.cmbWattsPerLamp)
		Me.Controls.Add(Me.cmbBallastType)
		Me.Controls.Add(Me.cmbLampType)
		Me.Controls.Add(Me.cmbLength)
		Me.Controls.Add(Me.cmbLineItem)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.gridSummary)
		Me.Controls.Add(Me.cmbLampsPerFix)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.lblWattsPerFix)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 454)
		Me.Name = "frmPeakLighting2"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
