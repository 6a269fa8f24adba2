<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWetCleaning1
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
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblSite As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
	Public WithEvents lblEquipDescp As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents txtMonthlyKWh As System.Windows.Forms.TextBox
	Public WithEvents txtMonthlyKW As System.Windows.Forms.TextBox
	Public WithEvents lblYearBuilt As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWetCleaning1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSite = New System.Windows.Forms.Label
		Me.lblMeasure = New System.Windows.Forms.Label
		Me.lblSiteName = New System.Windows.Forms.Label
		Me.lblMeasureName = New System.Windows.Forms.Label
		Me.lblEquipDescp = New System.Windows.Forms.Label
		Me.txtMonthlyKWh = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtMonthlyKW = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.lblYearBuilt = New System.Windows.Forms.Label
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraHeader
		'
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 14
		Me.fraHeader.TabStop = False
		'
		'lblSheetID
		'
		Me.lblSheetID.AutoSize = True
		Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
		Me.lblSheetID.TabIndex = 30
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
		Me.lblSubmitLevel.TabIndex = 17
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
		Me.lblProjSponsor.TabIndex = 16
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
		Me.lblProjName.TabIndex = 15
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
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
		Me.lblFormTitle.TabIndex = 31
		Me.lblFormTitle.Text = "**"
		Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
		Me.lblSite.TabIndex = 35
		Me.lblSite.Text = "Site Name"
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
		Me.lblMeasure.TabIndex = 32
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
		Me.lblSiteName.TabIndex = 28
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
		Me.lblMeasureName.TabIndex = 23
		'
		'lblEquipDescp
		'
		Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEquipDescp.Location = New System.Drawing.Point(96, 80)
		Me.lblEquipDescp.Name = "lblEquipDescp"
		Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
		Me.lblEquipDescp.TabIndex = 21
		Me.lblEquipDescp.Text = "Equipment Description for Savings Estimate"
		Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'txtMonthlyKWh
		'
		Me.txtMonthlyKWh.AcceptsReturn = True
		Me.txtMonthlyKWh.BackColor = System.Drawing.SystemColors.Window
		Me.txtMonthlyKWh.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMonthlyKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMonthlyKWh.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMonthlyKWh.Location = New System.Drawing.Point(296, 144)
		Me.txtMonthlyKWh.MaxLength = 48
		Me.txtMonthlyKWh.Name = "txtMonthlyKWh"
		Me.txtMonthlyKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMonthlyKWh.Size = New System.Drawing.Size(72, 19)
		Me.txtMonthlyKWh.TabIndex = 5
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 144)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(280, 17)
		Me.Label4.TabIndex = 59
		Me.Label4.Text = "Average Monthly kWh"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 120)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(385, 17)
		Me.Label5.TabIndex = 60
		Me.Label5.Text = "Site"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 192)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(280, 17)
		Me.Label6.TabIndex = 61
		Me.Label6.Text = "Year the Existing Equipment was Manufactured"
		Me.Label6.Visible = False
		'
		'txtMonthlyKW
		'
		Me.txtMonthlyKW.AcceptsReturn = True
		Me.txtMonthlyKW.BackColor = System.Drawing.SystemColors.Window
		Me.txtMonthlyKW.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMonthlyKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMonthlyKW.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMonthlyKW.Location = New System.Drawing.Point(296, 168)
		Me.txtMonthlyKW.MaxLength = 48
		Me.txtMonthlyKW.Name = "txtMonthlyKW"
		Me.txtMonthlyKW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMonthlyKW.Size = New System.Drawing.Size(72, 19)
		Me.txtMonthlyKW.TabIndex = 6
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 168)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(280, 17)
		Me.Label9.TabIndex = 93
		Me.Label9.Text = "Average Monthly kW"
		'
		'lblYearBuilt
		'
		Me.lblYearBuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblYearBuilt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblYearBuilt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblYearBuilt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblYearBuilt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblYearBuilt.Location = New System.Drawing.Point(296, 192)
		Me.lblYearBuilt.Name = "lblYearBuilt"
		Me.lblYearBuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblYearBuilt.Size = New System.Drawing.Size(72, 17)
		Me.lblYearBuilt.TabIndex = 94
		Me.lblYearBuilt.Visible = False
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.SizeAndPosition
		Me.ScaleLayout1.IsSPCForm = True
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 368)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 95
		'
		'frmWetCleaning1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 422)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.lblYearBuilt)
		Me.Controls.Add(Me.txtMonthlyKW)
		Me.Controls.Add(Me.txtMonthlyKWh)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.lblSite)
		Me.Controls.Add(Me.lblMeasure)
		Me.Controls.Add(Me.lblSiteName)
		Me.Controls.Add(Me.lblMeasureName)
		Me.Controls.Add(Me.lblEquipDescp)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 456)
		Me.Name = "frmWetCleaning1"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Dry to Wet Cleaning Conversion"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWetCleaning1
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmWetCleaning1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWetCleaning1
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWetCleaning1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

End Class
