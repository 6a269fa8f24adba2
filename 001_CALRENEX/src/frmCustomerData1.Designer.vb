Partial Class frmCustomerData1
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmbSelCust = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtCustName = New System.Windows.Forms.TextBox
		Me.chkFTParticipant = New System.Windows.Forms.CheckBox
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraHeader
		'
		Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
		Me.fraHeader.Controls.Add(Me.lblFormTitle)
		Me.fraHeader.Controls.Add(Me.lblSheetID)
		Me.fraHeader.Controls.Add(Me.lblProjSponsor)
		Me.fraHeader.Controls.Add(Me.lblProjName)
		Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 100
		Me.fraHeader.TabStop = False
		'
		'lblSubmitLevel
		'
		Me.lblSubmitLevel.AutoSize = True
		Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 8)
		Me.lblSubmitLevel.Name = "lblSubmitLevel"
		Me.lblSubmitLevel.TabIndex = 101
		Me.lblSubmitLevel.Text = "**"
		Me.lblSubmitLevel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		'
		'lblFormTitle
		'
		Me.lblFormTitle.AutoSize = True
		Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFormTitle.Location = New System.Drawing.Point(303, 8)
		Me.lblFormTitle.Name = "lblFormTitle"
		Me.lblFormTitle.TabIndex = 102
		Me.lblFormTitle.Text = "**"
		Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSheetID
		'
		Me.lblSheetID.AutoSize = True
		Me.lblSheetID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSheetID.Location = New System.Drawing.Point(304, 24)
		Me.lblSheetID.Name = "lblSheetID"
		Me.lblSheetID.TabIndex = 103
		Me.lblSheetID.Text = "**"
		Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblProjSponsor
		'
		Me.lblProjSponsor.AutoSize = True
		Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
		Me.lblProjSponsor.Name = "lblProjSponsor"
		Me.lblProjSponsor.TabIndex = 104
		Me.lblProjSponsor.Text = "**"
		Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblProjName
		'
		Me.lblProjName.AutoSize = True
		Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjName.Location = New System.Drawing.Point(615, 24)
		Me.lblProjName.Name = "lblProjName"
		Me.lblProjName.TabIndex = 105
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(8, 56)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(200, 19)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Select Customer"
		'
		'cmbSelCust
		'
		Me.cmbSelCust.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbSelCust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSelCust.Location = New System.Drawing.Point(216, 56)
		Me.cmbSelCust.Name = "cmbSelCust"
		Me.cmbSelCust.Size = New System.Drawing.Size(200, 21)
		Me.cmbSelCust.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(8, 82)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(200, 19)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Customer Name"
		'
		'txtCustName
		'
		Me.txtCustName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCustName.Location = New System.Drawing.Point(216, 82)
		Me.txtCustName.Name = "txtCustName"
		Me.txtCustName.Size = New System.Drawing.Size(300, 20)
		Me.txtCustName.TabIndex = 3
		'
		'chkFTParticipant
		'
		Me.chkFTParticipant.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.chkFTParticipant.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFTParticipant.Location = New System.Drawing.Point(216, 108)
		Me.chkFTParticipant.Name = "chkFTParticipant"
		Me.chkFTParticipant.Size = New System.Drawing.Size(300, 19)
		Me.chkFTParticipant.TabIndex = 4
		Me.chkFTParticipant.Text = "First-time program participant"
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleModeLayout
		Me.ScaleLayout1.IsSPCForm = True
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.BackEnabled = True
		Me.SpcNavBar1.FinishEnabled = True
		Me.SpcNavBar1.HelpEnabled = True
		Me.SpcNavBar1.HomeEnabled = True
		Me.SpcNavBar1.NextEnabled = True
		Me.SpcNavBar1.SaveEnabled = True
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 159)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
		Me.SpcNavBar1.TabIndex = 99
		'
		'frmCustomerData1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(630, 200)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmbSelCust)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtCustName)
		Me.Controls.Add(Me.chkFTParticipant)
		Me.Controls.Add(Me.fraHeader)
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(638, 234)
		Me.Name = "frmCustomerData1"
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmbSelCust As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtCustName As System.Windows.Forms.TextBox
	Public WithEvents chkFTParticipant As System.Windows.Forms.CheckBox
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
