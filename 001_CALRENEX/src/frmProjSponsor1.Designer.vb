<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjSponsor1
#Region "Windows Form Designer generated code "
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

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmbState = New System.Windows.Forms.ComboBox
		Me.txtSponsorCompName = New System.Windows.Forms.TextBox
		Me.txtSponsorFedTaxID = New System.Windows.Forms.TextBox
		Me.txtSponsorContName = New System.Windows.Forms.TextBox
		Me.txtStreetAddress1 = New System.Windows.Forms.TextBox
		Me.txtStreetAddress2 = New System.Windows.Forms.TextBox
		Me.txtSponsorCity = New System.Windows.Forms.TextBox
		Me.txtSponsorZip = New System.Windows.Forms.TextBox
		Me.txtSponsorContEmail = New System.Windows.Forms.TextBox
		Me.txtCABusLisc = New System.Windows.Forms.TextBox
		Me.txtSponsorCorpParName = New System.Windows.Forms.TextBox
		Me.txtCorpParFedTaxID = New System.Windows.Forms.TextBox
		Me.txtProjName = New System.Windows.Forms.TextBox
		Me.fraHeader = New System.Windows.Forms.GroupBox
		Me.lblSheetID = New System.Windows.Forms.Label
		Me.lblFormTitle = New System.Windows.Forms.Label
		Me.lblSubmitLevel = New System.Windows.Forms.Label
		Me.lblProjSponsor = New System.Windows.Forms.Label
		Me.lblProjName = New System.Windows.Forms.Label
		Me.mskPhone = New System.Windows.Forms.MaskedTextBox
		Me.mskFax = New System.Windows.Forms.MaskedTextBox
		Me.lblSponsorCompName = New System.Windows.Forms.Label
		Me.lblSponsorFedTaxID = New System.Windows.Forms.Label
		Me.lblSponsorContactName = New System.Windows.Forms.Label
		Me._lblSponsorStAddress_3 = New System.Windows.Forms.Label
		Me.lblSponsorState = New System.Windows.Forms.Label
		Me._Proj_sponsor_data_5 = New System.Windows.Forms.Label
		Me._lblSponsorZip_6 = New System.Windows.Forms.Label
		Me.lblsSponsorContPhone = New System.Windows.Forms.Label
		Me.lblSponsorContFax = New System.Windows.Forms.Label
		Me.lblSponsorContEmail = New System.Windows.Forms.Label
		Me.lblCABusLisc = New System.Windows.Forms.Label
		Me._lblSponCorpParentName_11 = New System.Windows.Forms.Label
		Me._Proj_sponsor_data_12 = New System.Windows.Forms.Label
		Me.lblProjN = New System.Windows.Forms.Label
		Me.lblTaxStatus = New System.Windows.Forms.Label
		Me.cmbTaxStatus = New System.Windows.Forms.ComboBox
		Me.txtExemptReason = New System.Windows.Forms.TextBox
		Me.lblExemptReason = New System.Windows.Forms.Label
		Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(components)
		Me.SpcNavBar1 = New TalmeZo.SPCNavBar
		Me.fraHeader.SuspendLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmbState
		'
		Me.cmbState.BackColor = System.Drawing.SystemColors.Window
		Me.cmbState.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbState.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbState.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbState.Location = New System.Drawing.Point(248, 272)
		Me.cmbState.Name = "cmbState"
		Me.cmbState.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbState.Size = New System.Drawing.Size(129, 22)
		Me.cmbState.TabIndex = 9
		'
		'txtSponsorCompName
		'
		Me.txtSponsorCompName.AcceptsReturn = True
		Me.txtSponsorCompName.BackColor = System.Drawing.SystemColors.Window
		Me.txtSponsorCompName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSponsorCompName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSponsorCompName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSponsorCompName.Location = New System.Drawing.Point(248, 80)
		Me.txtSponsorCompName.MaxLength = 98
		Me.txtSponsorCompName.Name = "txtSponsorCompName"
		Me.txtSponsorCompName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSponsorCompName.Size = New System.Drawing.Size(352, 20)
		Me.txtSponsorCompName.TabIndex = 1
		'
		'txtSponsorFedTaxID
		'
		Me.txtSponsorFedTaxID.AcceptsReturn = True
		Me.txtSponsorFedTaxID.BackColor = System.Drawing.SystemColors.Window
		Me.txtSponsorFedTaxID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSponsorFedTaxID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSponsorFedTaxID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSponsorFedTaxID.Location = New System.Drawing.Point(248, 104)
		Me.txtSponsorFedTaxID.MaxLength = 18
		Me.txtSponsorFedTaxID.Name = "txtSponsorFedTaxID"
		Me.txtSponsorFedTaxID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSponsorFedTaxID.Size = New System.Drawing.Size(352, 20)
		Me.txtSponsorFedTaxID.TabIndex = 2
		'
		'txtSponsorContName
		'
		Me.txtSponsorContName.AcceptsReturn = True
		Me.txtSponsorContName.BackColor = System.Drawing.SystemColors.Window
		Me.txtSponsorContName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSponsorContName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSponsorContName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSponsorContName.Location = New System.Drawing.Point(248, 176)
		Me.txtSponsorContName.MaxLength = 48
		Me.txtSponsorContName.Name = "txtSponsorContName"
		Me.txtSponsorContName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSponsorContName.Size = New System.Drawing.Size(352, 20)
		Me.txtSponsorContName.TabIndex = 5
		'
		'txtStreetAddress1
		'
		Me.txtStreetAddress1.AcceptsReturn = True
		Me.txtStreetAddress1.BackColor = System.Drawing.SystemColors.Window
		Me.txtStreetAddress1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStreetAddress1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStreetAddress1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStreetAddress1.Location = New System.Drawing.Point(248, 200)
		Me.txtStreetAddress1.MaxLength = 98
		Me.txtStreetAddress1.Name = "txtStreetAddress1"
		Me.txtStreetAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStreetAddress1.Size = New System.Drawing.Size(352, 20)
		Me.txtStreetAddress1.TabIndex = 6
		'
		'txtStreetAddress2
		'
		Me.txtStreetAddress2.AcceptsReturn = True
		Me.txtStreetAddress2.BackColor = System.Drawing.SystemColors.Window
		Me.txtStreetAddress2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStreetAddress2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStreetAddress2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStreetAddress2.Location = New System.Drawing.Point(248, 224)
		Me.txtStreetAddress2.MaxLength = 98
		Me.txtStreetAddress2.Name = "txtStreetAddress2"
		Me.txtStreetAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStreetAddress2.Size = New System.Drawing.Size(352, 20)
		Me.txtStreetAddress2.TabIndex = 7
		'
		'txtSponsorCity
		'
		Me.txtSponsorCity.AcceptsReturn = True
		Me.txtSponsorCity.BackColor = System.Drawing.SystemColors.Window
		Me.txtSponsorCity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSponsorCity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSponsorCity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSponsorCity.Location = New System.Drawing.Point(248, 248)
		Me.txtSponsorCity.MaxLength = 28
		Me.txtSponsorCity.Name = "txtSponsorCity"
		Me.txtSponsorCity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSponsorCity.Size = New System.Drawing.Size(352, 20)
		Me.txtSponsorCity.TabIndex = 8
		'
		'txtSponsorZip
		'
		Me.txtSponsorZip.AcceptsReturn = True
		Me.txtSponsorZip.BackColor = System.Drawing.SystemColors.Window
		Me.txtSponsorZip.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSponsorZip.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSponsorZip.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSponsorZip.Location = New System.Drawing.Point(471, 272)
		Me.txtSponsorZip.MaxLength = 8
		Me.txtSponsorZip.Name = "txtSponsorZip"
		Me.txtSponsorZip.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSponsorZip.Size = New System.Drawing.Size(129, 20)
		Me.txtSponsorZip.TabIndex = 10
		'
		'txtSponsorContEmail
		'
		Me.txtSponsorContEmail.AcceptsReturn = True
		Me.txtSponsorContEmail.BackColor = System.Drawing.SystemColors.Window
		Me.txtSponsorContEmail.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSponsorContEmail.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSponsorContEmail.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSponsorContEmail.Location = New System.Drawing.Point(248, 320)
		Me.txtSponsorContEmail.MaxLength = 98
		Me.txtSponsorContEmail.Name = "txtSponsorContEmail"
		Me.txtSponsorContEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSponsorContEmail.Size = New System.Drawing.Size(352, 20)
		Me.txtSponsorContEmail.TabIndex = 13
		'
		'txtCABusLisc
		'
		Me.txtCABusLisc.AcceptsReturn = True
		Me.txtCABusLisc.BackColor = System.Drawing.SystemColors.Window
		Me.txtCABusLisc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCABusLisc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCABusLisc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCABusLisc.Location = New System.Drawing.Point(248, 344)
		Me.txtCABusLisc.MaxLength = 18
		Me.txtCABusLisc.Name = "txtCABusLisc"
		Me.txtCABusLisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCABusLisc.Size = New System.Drawing.Size(352, 20)
		Me.txtCABusLisc.TabIndex = 14
		'
		'txtSponsorCorpParName
		'
		Me.txtSponsorCorpParName.AcceptsReturn = True
		Me.txtSponsorCorpParName.BackColor = System.Drawing.SystemColors.Window
		Me.txtSponsorCorpParName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSponsorCorpParName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSponsorCorpParName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSponsorCorpParName.Location = New System.Drawing.Point(248, 368)
		Me.txtSponsorCorpParName.MaxLength = 98
		Me.txtSponsorCorpParName.Name = "txtSponsorCorpParName"
		Me.txtSponsorCorpParName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSponsorCorpParName.Size = New System.Drawing.Size(352, 20)
		Me.txtSponsorCorpParName.TabIndex = 15
		'
		'txtCorpParFedTaxID
		'
		Me.txtCorpParFedTaxID.AcceptsReturn = True
		Me.txtCorpParFedTaxID.BackColor = System.Drawing.SystemColors.Window
		Me.txtCorpParFedTaxID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCorpParFedTaxID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCorpParFedTaxID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCorpParFedTaxID.Location = New System.Drawing.Point(248, 392)
		Me.txtCorpParFedTaxID.MaxLength = 18
		Me.txtCorpParFedTaxID.Name = "txtCorpParFedTaxID"
		Me.txtCorpParFedTaxID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCorpParFedTaxID.Size = New System.Drawing.Size(352, 20)
		Me.txtCorpParFedTaxID.TabIndex = 16
		'
		'txtProjName
		'
		Me.txtProjName.AcceptsReturn = True
		Me.txtProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtProjName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProjName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtProjName.Location = New System.Drawing.Point(248, 48)
		Me.txtProjName.MaxLength = 0
		Me.txtProjName.Name = "txtProjName"
		Me.txtProjName.ReadOnly = True
		Me.txtProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtProjName.Size = New System.Drawing.Size(352, 20)
		Me.txtProjName.TabIndex = 0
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
		Me.fraHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHeader.Location = New System.Drawing.Point(0, 0)
		Me.fraHeader.Name = "fraHeader"
		Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHeader.Size = New System.Drawing.Size(630, 42)
		Me.fraHeader.TabIndex = 22
		Me.fraHeader.TabStop = False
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
		Me.lblSheetID.TabIndex = 29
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
		Me.lblFormTitle.TabIndex = 28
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
		Me.lblSubmitLevel.TabIndex = 27
		Me.lblSubmitLevel.Text = "**"
		'
		'lblProjSponsor
		'
		Me.lblProjSponsor.AutoSize = True
		Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me.lblProjSponsor, True)
		Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
		Me.lblProjSponsor.Name = "lblProjSponsor"
		Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
		Me.lblProjSponsor.TabIndex = 26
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
		Me.lblProjName.Location = New System.Drawing.Point(608, 24)
		Me.lblProjName.Name = "lblProjName"
		Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjName.Size = New System.Drawing.Size(15, 14)
		Me.lblProjName.TabIndex = 24
		Me.lblProjName.Text = "**"
		Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'mskPhone
		'
		Me.mskPhone.Location = New System.Drawing.Point(248, 296)
		Me.mskPhone.Mask = "(999) 000-0000"
		Me.mskPhone.Name = "mskPhone"
		Me.mskPhone.Size = New System.Drawing.Size(129, 20)
		Me.mskPhone.TabIndex = 11
		'
		'mskFax
		'
		Me.mskFax.Location = New System.Drawing.Point(471, 296)
		Me.mskFax.Mask = "(999) 000-0000"
		Me.mskFax.Name = "mskFax"
		Me.mskFax.Size = New System.Drawing.Size(129, 20)
		Me.mskFax.TabIndex = 12
		'
		'lblSponsorCompName
		'
		Me.lblSponsorCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSponsorCompName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSponsorCompName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSponsorCompName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSponsorCompName.Location = New System.Drawing.Point(8, 80)
		Me.lblSponsorCompName.Name = "lblSponsorCompName"
		Me.lblSponsorCompName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSponsorCompName.Size = New System.Drawing.Size(233, 17)
		Me.lblSponsorCompName.TabIndex = 46
		Me.lblSponsorCompName.Text = "Sponsor's Company Name:"
		Me.lblSponsorCompName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblSponsorFedTaxID
		'
		Me.lblSponsorFedTaxID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSponsorFedTaxID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSponsorFedTaxID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSponsorFedTaxID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSponsorFedTaxID.Location = New System.Drawing.Point(8, 104)
		Me.lblSponsorFedTaxID.Name = "lblSponsorFedTaxID"
		Me.lblSponsorFedTaxID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSponsorFedTaxID.Size = New System.Drawing.Size(233, 17)
		Me.lblSponsorFedTaxID.TabIndex = 45
		Me.lblSponsorFedTaxID.Text = "Sponsor's Federal Tax ID #:"
		Me.lblSponsorFedTaxID.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblSponsorContactName
		'
		Me.lblSponsorContactName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSponsorContactName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSponsorContactName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSponsorContactName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSponsorContactName.Location = New System.Drawing.Point(8, 176)
		Me.lblSponsorContactName.Name = "lblSponsorContactName"
		Me.lblSponsorContactName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSponsorContactName.Size = New System.Drawing.Size(233, 17)
		Me.lblSponsorContactName.TabIndex = 44
		Me.lblSponsorContactName.Text = "Sponsor's Contact Name:"
		Me.lblSponsorContactName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblSponsorStAddress_3
		'
		Me._lblSponsorStAddress_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._lblSponsorStAddress_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSponsorStAddress_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSponsorStAddress_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSponsorStAddress_3.Location = New System.Drawing.Point(8, 200)
		Me._lblSponsorStAddress_3.Name = "_lblSponsorStAddress_3"
		Me._lblSponsorStAddress_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSponsorStAddress_3.Size = New System.Drawing.Size(233, 17)
		Me._lblSponsorStAddress_3.TabIndex = 43
		Me._lblSponsorStAddress_3.Text = "Street Address:"
		Me._lblSponsorStAddress_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblSponsorState
		'
		Me.lblSponsorState.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSponsorState.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSponsorState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSponsorState.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSponsorState.Location = New System.Drawing.Point(8, 272)
		Me.lblSponsorState.Name = "lblSponsorState"
		Me.lblSponsorState.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSponsorState.Size = New System.Drawing.Size(233, 17)
		Me.lblSponsorState.TabIndex = 42
		Me.lblSponsorState.Text = "State:"
		Me.lblSponsorState.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_Proj_sponsor_data_5
		'
		Me._Proj_sponsor_data_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Proj_sponsor_data_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Proj_sponsor_data_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Proj_sponsor_data_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Proj_sponsor_data_5.Location = New System.Drawing.Point(8, 248)
		Me._Proj_sponsor_data_5.Name = "_Proj_sponsor_data_5"
		Me._Proj_sponsor_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Proj_sponsor_data_5.Size = New System.Drawing.Size(233, 17)
		Me._Proj_sponsor_data_5.TabIndex = 41
		Me._Proj_sponsor_data_5.Text = "City:"
		Me._Proj_sponsor_data_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblSponsorZip_6
		'
		Me._lblSponsorZip_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._lblSponsorZip_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSponsorZip_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSponsorZip_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSponsorZip_6.Location = New System.Drawing.Point(400, 272)
		Me._lblSponsorZip_6.Name = "_lblSponsorZip_6"
		Me._lblSponsorZip_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSponsorZip_6.Size = New System.Drawing.Size(65, 17)
		Me._lblSponsorZip_6.TabIndex = 40
		Me._lblSponsorZip_6.Text = "Zip Code:"
		Me._lblSponsorZip_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblsSponsorContPhone
		'
		Me.lblsSponsorContPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblsSponsorContPhone.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblsSponsorContPhone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblsSponsorContPhone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblsSponsorContPhone.Location = New System.Drawing.Point(8, 296)
		Me.lblsSponsorContPhone.Name = "lblsSponsorContPhone"
		Me.lblsSponsorContPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblsSponsorContPhone.Size = New System.Drawing.Size(233, 17)
		Me.lblsSponsorContPhone.TabIndex = 39
		Me.lblsSponsorContPhone.Text = "Phone:"
		Me.lblsSponsorContPhone.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblSponsorContFax
		'
		Me.lblSponsorContFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSponsorContFax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSponsorContFax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSponsorContFax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSponsorContFax.Location = New System.Drawing.Point(400, 296)
		Me.lblSponsorContFax.Name = "lblSponsorContFax"
		Me.lblSponsorContFax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSponsorContFax.Size = New System.Drawing.Size(65, 17)
		Me.lblSponsorContFax.TabIndex = 38
		Me.lblSponsorContFax.Text = "FAX:"
		Me.lblSponsorContFax.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblSponsorContEmail
		'
		Me.lblSponsorContEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSponsorContEmail.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSponsorContEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSponsorContEmail.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSponsorContEmail.Location = New System.Drawing.Point(8, 320)
		Me.lblSponsorContEmail.Name = "lblSponsorContEmail"
		Me.lblSponsorContEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSponsorContEmail.Size = New System.Drawing.Size(233, 17)
		Me.lblSponsorContEmail.TabIndex = 37
		Me.lblSponsorContEmail.Text = "E-mail:"
		Me.lblSponsorContEmail.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCABusLisc
		'
		Me.lblCABusLisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblCABusLisc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCABusLisc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCABusLisc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCABusLisc.Location = New System.Drawing.Point(8, 344)
		Me.lblCABusLisc.Name = "lblCABusLisc"
		Me.lblCABusLisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCABusLisc.Size = New System.Drawing.Size(233, 17)
		Me.lblCABusLisc.TabIndex = 36
		Me.lblCABusLisc.Text = "Sponsor's California Business License #:"
		Me.lblCABusLisc.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblSponCorpParentName_11
		'
		Me._lblSponCorpParentName_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._lblSponCorpParentName_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSponCorpParentName_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSponCorpParentName_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSponCorpParentName_11.Location = New System.Drawing.Point(8, 368)
		Me._lblSponCorpParentName_11.Name = "_lblSponCorpParentName_11"
		Me._lblSponCorpParentName_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSponCorpParentName_11.Size = New System.Drawing.Size(233, 17)
		Me._lblSponCorpParentName_11.TabIndex = 35
		Me._lblSponCorpParentName_11.Text = "Sponsor's Corporate Parent Name:"
		Me._lblSponCorpParentName_11.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_Proj_sponsor_data_12
		'
		Me._Proj_sponsor_data_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Proj_sponsor_data_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._Proj_sponsor_data_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Proj_sponsor_data_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Proj_sponsor_data_12.Location = New System.Drawing.Point(8, 392)
		Me._Proj_sponsor_data_12.Name = "_Proj_sponsor_data_12"
		Me._Proj_sponsor_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Proj_sponsor_data_12.Size = New System.Drawing.Size(233, 17)
		Me._Proj_sponsor_data_12.TabIndex = 34
		Me._Proj_sponsor_data_12.Text = "Sponsor's Corporate Parent Fed Tax ID#:"
		Me._Proj_sponsor_data_12.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblProjN
		'
		Me.lblProjN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblProjN.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjN.Location = New System.Drawing.Point(8, 48)
		Me.lblProjN.Name = "lblProjN"
		Me.lblProjN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjN.Size = New System.Drawing.Size(233, 17)
		Me.lblProjN.TabIndex = 33
		Me.lblProjN.Text = "Project Name:"
		Me.lblProjN.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblTaxStatus
		'
		Me.lblTaxStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblTaxStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTaxStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTaxStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTaxStatus.Location = New System.Drawing.Point(8, 128)
		Me.lblTaxStatus.Name = "lblTaxStatus"
		Me.lblTaxStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTaxStatus.Size = New System.Drawing.Size(233, 17)
		Me.lblTaxStatus.TabIndex = 48
		Me.lblTaxStatus.Text = "Sponsor's Tax Status:"
		Me.lblTaxStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cmbTaxStatus
		'
		Me.cmbTaxStatus.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTaxStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTaxStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTaxStatus.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTaxStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTaxStatus.Items.AddRange(New Object() {"Corporation", "Non-Corporation", "Exempt"})
		Me.cmbTaxStatus.Location = New System.Drawing.Point(248, 128)
		Me.cmbTaxStatus.Name = "cmbTaxStatus"
		Me.cmbTaxStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTaxStatus.Size = New System.Drawing.Size(352, 22)
		Me.cmbTaxStatus.TabIndex = 3
		'
		'txtExemptReason
		'
		Me.txtExemptReason.AcceptsReturn = True
		Me.txtExemptReason.BackColor = System.Drawing.Color.Silver
		Me.txtExemptReason.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExemptReason.Enabled = False
		Me.txtExemptReason.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtExemptReason.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExemptReason.Location = New System.Drawing.Point(248, 152)
		Me.txtExemptReason.MaxLength = 98
		Me.txtExemptReason.Name = "txtExemptReason"
		Me.txtExemptReason.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExemptReason.Size = New System.Drawing.Size(352, 20)
		Me.txtExemptReason.TabIndex = 4
		'
		'lblExemptReason
		'
		Me.lblExemptReason.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblExemptReason.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblExemptReason.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExemptReason.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblExemptReason.Location = New System.Drawing.Point(8, 152)
		Me.lblExemptReason.Name = "lblExemptReason"
		Me.lblExemptReason.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblExemptReason.Size = New System.Drawing.Size(233, 17)
		Me.lblExemptReason.TabIndex = 51
		Me.lblExemptReason.Text = "Exempt Reason:"
		Me.lblExemptReason.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'ScaleLayout1
		'
		Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.NoScaling
		Me.ScaleLayout1.IsSPCForm = True
		'
		'SpcNavBar1
		'
		Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SpcNavBar1.Location = New System.Drawing.Point(0, 432)
		Me.SpcNavBar1.Name = "SpcNavBar1"
		Me.SpcNavBar1.Size = New System.Drawing.Size(628, 44)
		Me.SpcNavBar1.TabIndex = 52
		'
		'frmProjSponsor1
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(628, 476)
		Me.Controls.Add(Me.SpcNavBar1)
		Me.Controls.Add(Me.lblExemptReason)
		Me.Controls.Add(Me.txtExemptReason)
		Me.Controls.Add(Me.cmbTaxStatus)
		Me.Controls.Add(Me.lblTaxStatus)
		Me.Controls.Add(Me.cmbState)
		Me.Controls.Add(Me.txtSponsorCompName)
		Me.Controls.Add(Me.txtSponsorFedTaxID)
		Me.Controls.Add(Me.txtSponsorContName)
		Me.Controls.Add(Me.txtStreetAddress1)
		Me.Controls.Add(Me.txtStreetAddress2)
		Me.Controls.Add(Me.txtSponsorCity)
		Me.Controls.Add(Me.txtSponsorZip)
		Me.Controls.Add(Me.txtSponsorContEmail)
		Me.Controls.Add(Me.txtCABusLisc)
		Me.Controls.Add(Me.txtSponsorCorpParName)
		Me.Controls.Add(Me.txtCorpParFedTaxID)
		Me.Controls.Add(Me.txtProjName)
		Me.Controls.Add(Me.fraHeader)
		Me.Controls.Add(Me.mskPhone)
		Me.Controls.Add(Me.mskFax)
		Me.Controls.Add(Me.lblSponsorCompName)
		Me.Controls.Add(Me.lblSponsorFedTaxID)
		Me.Controls.Add(Me.lblSponsorContactName)
		Me.Controls.Add(Me._lblSponsorStAddress_3)
		Me.Controls.Add(Me.lblSponsorState)
		Me.Controls.Add(Me._Proj_sponsor_data_5)
		Me.Controls.Add(Me._lblSponsorZip_6)
		Me.Controls.Add(Me.lblsSponsorContPhone)
		Me.Controls.Add(Me.lblSponsorContFax)
		Me.Controls.Add(Me.lblSponsorContEmail)
		Me.Controls.Add(Me.lblCABusLisc)
		Me.Controls.Add(Me._lblSponCorpParentName_11)
		Me.Controls.Add(Me._Proj_sponsor_data_12)
		Me.Controls.Add(Me.lblProjN)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ScaleLayout1.SetEnabled(Me, True)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MinimumSize = New System.Drawing.Size(636, 510)
		Me.Name = "frmProjSponsor1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.fraHeader.ResumeLayout(False)
		Me.fraHeader.PerformLayout()
		CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmbState As System.Windows.Forms.ComboBox
    Public WithEvents txtSponsorCompName As System.Windows.Forms.TextBox
    Public WithEvents txtSponsorFedTaxID As System.Windows.Forms.TextBox
    Public WithEvents txtSponsorContName As System.Windows.Forms.TextBox
    Public WithEvents txtStreetAddress1 As System.Windows.Forms.TextBox
    Public WithEvents txtStreetAddress2 As System.Windows.Forms.TextBox
    Public WithEvents txtSponsorCity As System.Windows.Forms.TextBox
    Public WithEvents txtSponsorZip As System.Windows.Forms.TextBox
    Public WithEvents txtSponsorContEmail As System.Windows.Forms.TextBox
    Public WithEvents txtCABusLisc As System.Windows.Forms.TextBox
    Public WithEvents txtSponsorCorpParName As System.Windows.Forms.TextBox
    Public WithEvents txtCorpParFedTaxID As System.Windows.Forms.TextBox
    Public WithEvents txtProjName As System.Windows.Forms.TextBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents mskPhone As System.Windows.Forms.MaskedTextBox
    Public WithEvents mskFax As System.Windows.Forms.MaskedTextBox
    Public WithEvents lblSponsorCompName As System.Windows.Forms.Label
    Public WithEvents lblSponsorFedTaxID As System.Windows.Forms.Label
    Public WithEvents lblSponsorContactName As System.Windows.Forms.Label
    Public WithEvents _lblSponsorStAddress_3 As System.Windows.Forms.Label
    Public WithEvents lblSponsorState As System.Windows.Forms.Label
    Public WithEvents _Proj_sponsor_data_5 As System.Windows.Forms.Label
    Public WithEvents _lblSponsorZip_6 As System.Windows.Forms.Label
    Public WithEvents lblsSponsorContPhone As System.Windows.Forms.Label
    Public WithEvents lblSponsorContFax As System.Windows.Forms.Label
    Public WithEvents lblSponsorContEmail As System.Windows.Forms.Label
    Public WithEvents lblCABusLisc As System.Windows.Forms.Label
    Public WithEvents _lblSponCorpParentName_11 As System.Windows.Forms.Label
    Public WithEvents _Proj_sponsor_data_12 As System.Windows.Forms.Label
    Public WithEvents lblProjN As System.Windows.Forms.Label
    Public WithEvents cmbTaxStatus As System.Windows.Forms.ComboBox
    Public WithEvents txtExemptReason As System.Windows.Forms.TextBox
    Public WithEvents lblTaxStatus As System.Windows.Forms.Label
    Public WithEvents lblExemptReason As System.Windows.Forms.Label
	Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
	Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region 
End Class
