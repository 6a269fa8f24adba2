Imports TalmeZo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSiteData1
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.cmdEditMeter = New System.Windows.Forms.Button
        Me.cmbSelSite = New System.Windows.Forms.ComboBox
        Me.cmbSelCust = New System.Windows.Forms.ComboBox
        Me.txtSiteZip = New System.Windows.Forms.TextBox
        Me.txtNoFloors = New System.Windows.Forms.TextBox
        Me.txtBldgAge = New System.Windows.Forms.TextBox
        Me.txtBldgArea = New System.Windows.Forms.TextBox
        Me.txtSiteDescrip = New System.Windows.Forms.TextBox
        Me.txtOtherPropertyType = New System.Windows.Forms.TextBox
        Me.txtSiteContactName = New System.Windows.Forms.TextBox
        Me.txtSiteCity = New System.Windows.Forms.TextBox
        Me.txtStreetAddress2 = New System.Windows.Forms.TextBox
        Me.txtStreetAddress1 = New System.Windows.Forms.TextBox
        Me.txtSiteName = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.mskPhone = New System.Windows.Forms.MaskedTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCustomerSiteName = New System.Windows.Forms.Label
        Me.lblSiteZip = New System.Windows.Forms.Label
        Me.lblSiteState = New System.Windows.Forms.Label
        Me.lblNoFloors = New System.Windows.Forms.Label
        Me.lblBldgAge = New System.Windows.Forms.Label
        Me.lblBldgArea = New System.Windows.Forms.Label
        Me.lblSiteDescrip = New System.Windows.Forms.Label
        Me.lblSiteContactPhone = New System.Windows.Forms.Label
        Me.lblSiteContactName = New System.Windows.Forms.Label
        Me.lblSiteCity = New System.Windows.Forms.Label
        Me.lblSiteAddress = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.cmbPropertyType = New System.Windows.Forms.ComboBox
        Me.lblPropertyType = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.lblHostCustEMail = New System.Windows.Forms.Label
        Me.fraHeader.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbState
        '
        Me.cmbState.BackColor = System.Drawing.SystemColors.Window
        Me.cmbState.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbState.Location = New System.Drawing.Point(256, 200)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbState.Size = New System.Drawing.Size(160, 22)
        Me.cmbState.TabIndex = 6
        '
        'cmdEditMeter
        '
        Me.cmdEditMeter.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEditMeter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditMeter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEditMeter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditMeter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditMeter.Location = New System.Drawing.Point(512, 432)
        Me.cmdEditMeter.Name = "cmdEditMeter"
        Me.cmdEditMeter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditMeter.Size = New System.Drawing.Size(105, 17)
        Me.cmdEditMeter.TabIndex = 17
        Me.cmdEditMeter.Text = "Edit Meter Data"
        Me.cmdEditMeter.UseVisualStyleBackColor = False
        '
        'cmbSelSite
        '
        Me.cmbSelSite.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSelSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSelSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelSite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelSite.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSelSite.Items.AddRange(New Object() {"1 - Bob's Shop", "2 - Bob's Office", "3 - Gift Shop", "4 - Unnamed", "5 - Unnamed"})
        Me.cmbSelSite.Location = New System.Drawing.Point(256, 48)
        Me.cmbSelSite.Name = "cmbSelSite"
        Me.cmbSelSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSelSite.Size = New System.Drawing.Size(352, 22)
        Me.cmbSelSite.TabIndex = 0
        '
        'cmbSelCust
        '
        Me.cmbSelCust.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSelCust.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSelCust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelCust.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelCust.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSelCust.Items.AddRange(New Object() {"1 - Bob's Plumbing", "2 - Gift Shop", "3 - FTD Florist"})
        Me.cmbSelCust.Location = New System.Drawing.Point(256, 80)
        Me.cmbSelCust.Name = "cmbSelCust"
        Me.cmbSelCust.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSelCust.Size = New System.Drawing.Size(352, 22)
        Me.cmbSelCust.TabIndex = 1
        '
        'txtSiteZip
        '
        Me.txtSiteZip.AcceptsReturn = True
        Me.txtSiteZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtSiteZip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSiteZip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiteZip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSiteZip.Location = New System.Drawing.Point(504, 200)
        Me.txtSiteZip.MaxLength = 8
        Me.txtSiteZip.Name = "txtSiteZip"
        Me.txtSiteZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSiteZip.Size = New System.Drawing.Size(105, 20)
        Me.txtSiteZip.TabIndex = 7
        '
        'txtNoFloors
        '
        Me.txtNoFloors.AcceptsReturn = True
        Me.txtNoFloors.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoFloors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoFloors.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoFloors.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoFloors.Location = New System.Drawing.Point(256, 432)
        Me.txtNoFloors.MaxLength = 0
        Me.txtNoFloors.Name = "txtNoFloors"
        Me.txtNoFloors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoFloors.Size = New System.Drawing.Size(160, 20)
        Me.txtNoFloors.TabIndex = 16
        '
        'txtBldgAge
        '
        Me.txtBldgAge.AcceptsReturn = True
        Me.txtBldgAge.BackColor = System.Drawing.SystemColors.Window
        Me.txtBldgAge.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBldgAge.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBldgAge.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBldgAge.Location = New System.Drawing.Point(256, 408)
        Me.txtBldgAge.MaxLength = 0
        Me.txtBldgAge.Name = "txtBldgAge"
        Me.txtBldgAge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBldgAge.Size = New System.Drawing.Size(160, 20)
        Me.txtBldgAge.TabIndex = 15
        '
        'txtBldgArea
        '
        Me.txtBldgArea.AcceptsReturn = True
        Me.txtBldgArea.BackColor = System.Drawing.SystemColors.Window
        Me.txtBldgArea.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBldgArea.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBldgArea.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBldgArea.Location = New System.Drawing.Point(256, 384)
        Me.txtBldgArea.MaxLength = 0
        Me.txtBldgArea.Name = "txtBldgArea"
        Me.txtBldgArea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBldgArea.Size = New System.Drawing.Size(352, 20)
        Me.txtBldgArea.TabIndex = 14
        '
        'txtSiteDescrip
        '
        Me.txtSiteDescrip.AcceptsReturn = True
        Me.txtSiteDescrip.BackColor = System.Drawing.SystemColors.Window
        Me.txtSiteDescrip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSiteDescrip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiteDescrip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSiteDescrip.Location = New System.Drawing.Point(256, 304)
        Me.txtSiteDescrip.MaxLength = 0
        Me.txtSiteDescrip.Name = "txtSiteDescrip"
        Me.txtSiteDescrip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSiteDescrip.Size = New System.Drawing.Size(352, 20)
        Me.txtSiteDescrip.TabIndex = 11
        '
        'txtOtherPropertyType
        '
        Me.txtOtherPropertyType.AcceptsReturn = True
        Me.txtOtherPropertyType.BackColor = System.Drawing.SystemColors.Window
        Me.txtOtherPropertyType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOtherPropertyType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherPropertyType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOtherPropertyType.Location = New System.Drawing.Point(256, 352)
        Me.txtOtherPropertyType.MaxLength = 18
        Me.txtOtherPropertyType.Name = "txtOtherPropertyType"
        Me.txtOtherPropertyType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOtherPropertyType.Size = New System.Drawing.Size(352, 20)
        Me.txtOtherPropertyType.TabIndex = 13
        Me.txtOtherPropertyType.Visible = False
        '
        'txtSiteContactName
        '
        Me.txtSiteContactName.AcceptsReturn = True
        Me.txtSiteContactName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSiteContactName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSiteContactName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiteContactName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSiteContactName.Location = New System.Drawing.Point(256, 224)
        Me.txtSiteContactName.MaxLength = 48
        Me.txtSiteContactName.Name = "txtSiteContactName"
        Me.txtSiteContactName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSiteContactName.Size = New System.Drawing.Size(352, 20)
        Me.txtSiteContactName.TabIndex = 8
        '
        'txtSiteCity
        '
        Me.txtSiteCity.AcceptsReturn = True
        Me.txtSiteCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtSiteCity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSiteCity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiteCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSiteCity.Location = New System.Drawing.Point(256, 176)
        Me.txtSiteCity.MaxLength = 28
        Me.txtSiteCity.Name = "txtSiteCity"
        Me.txtSiteCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSiteCity.Size = New System.Drawing.Size(352, 20)
        Me.txtSiteCity.TabIndex = 5
        '
        'txtStreetAddress2
        '
        Me.txtStreetAddress2.AcceptsReturn = True
        Me.txtStreetAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtStreetAddress2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStreetAddress2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreetAddress2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStreetAddress2.Location = New System.Drawing.Point(256, 152)
        Me.txtStreetAddress2.MaxLength = 98
        Me.txtStreetAddress2.Name = "txtStreetAddress2"
        Me.txtStreetAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStreetAddress2.Size = New System.Drawing.Size(352, 20)
        Me.txtStreetAddress2.TabIndex = 4
        '
        'txtStreetAddress1
        '
        Me.txtStreetAddress1.AcceptsReturn = True
        Me.txtStreetAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtStreetAddress1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStreetAddress1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreetAddress1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStreetAddress1.Location = New System.Drawing.Point(256, 128)
        Me.txtStreetAddress1.MaxLength = 98
        Me.txtStreetAddress1.Name = "txtStreetAddress1"
        Me.txtStreetAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStreetAddress1.Size = New System.Drawing.Size(352, 20)
        Me.txtStreetAddress1.TabIndex = 3
        '
        'txtSiteName
        '
        Me.txtSiteName.AcceptsReturn = True
        Me.txtSiteName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSiteName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSiteName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiteName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSiteName.Location = New System.Drawing.Point(256, 104)
        Me.txtSiteName.MaxLength = 98
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSiteName.Size = New System.Drawing.Size(352, 20)
        Me.txtSiteName.TabIndex = 2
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
        Me.lblSheetID.TabIndex = 27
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
        Me.lblFormTitle.TabIndex = 26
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
        Me.lblSubmitLevel.TabIndex = 25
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
        Me.lblProjSponsor.TabIndex = 24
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
        Me.lblProjName.TabIndex = 23
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mskPhone
        '
        Me.mskPhone.Location = New System.Drawing.Point(256, 248)
        Me.mskPhone.Mask = "(999) 000-0000"
        Me.mskPhone.Name = "mskPhone"
        Me.mskPhone.Size = New System.Drawing.Size(160, 20)
        Me.mskPhone.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(240, 17)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Select the customer site you wish to edit:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCustomerSiteName
        '
        Me.lblCustomerSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCustomerSiteName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerSiteName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerSiteName.Location = New System.Drawing.Point(8, 80)
        Me.lblCustomerSiteName.Name = "lblCustomerSiteName"
        Me.lblCustomerSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerSiteName.Size = New System.Drawing.Size(240, 17)
        Me.lblCustomerSiteName.TabIndex = 42
        Me.lblCustomerSiteName.Text = "Site Customer Name:"
        Me.lblCustomerSiteName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteZip
        '
        Me.lblSiteZip.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteZip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteZip.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteZip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteZip.Location = New System.Drawing.Point(432, 200)
        Me.lblSiteZip.Name = "lblSiteZip"
        Me.lblSiteZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteZip.Size = New System.Drawing.Size(64, 17)
        Me.lblSiteZip.TabIndex = 41
        Me.lblSiteZip.Text = "Zip Code:"
        Me.lblSiteZip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteState
        '
        Me.lblSiteState.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteState.Location = New System.Drawing.Point(8, 200)
        Me.lblSiteState.Name = "lblSiteState"
        Me.lblSiteState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteState.Size = New System.Drawing.Size(240, 17)
        Me.lblSiteState.TabIndex = 40
        Me.lblSiteState.Text = "State:"
        Me.lblSiteState.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNoFloors
        '
        Me.lblNoFloors.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNoFloors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoFloors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoFloors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoFloors.Location = New System.Drawing.Point(8, 432)
        Me.lblNoFloors.Name = "lblNoFloors"
        Me.lblNoFloors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoFloors.Size = New System.Drawing.Size(240, 17)
        Me.lblNoFloors.TabIndex = 39
        Me.lblNoFloors.Text = "Number of Floors:"
        Me.lblNoFloors.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBldgAge
        '
        Me.lblBldgAge.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBldgAge.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBldgAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBldgAge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBldgAge.Location = New System.Drawing.Point(8, 408)
        Me.lblBldgAge.Name = "lblBldgAge"
        Me.lblBldgAge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBldgAge.Size = New System.Drawing.Size(240, 17)
        Me.lblBldgAge.TabIndex = 38
        Me.lblBldgAge.Text = "Building Age (in years):"
        Me.lblBldgAge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBldgArea
        '
        Me.lblBldgArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBldgArea.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBldgArea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBldgArea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBldgArea.Location = New System.Drawing.Point(8, 384)
        Me.lblBldgArea.Name = "lblBldgArea"
        Me.lblBldgArea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBldgArea.Size = New System.Drawing.Size(240, 17)
        Me.lblBldgArea.TabIndex = 37
        Me.lblBldgArea.Text = "Building Area (sq ft of Total Facility):"
        Me.lblBldgArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteDescrip
        '
        Me.lblSiteDescrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteDescrip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteDescrip.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteDescrip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteDescrip.Location = New System.Drawing.Point(8, 304)
        Me.lblSiteDescrip.Name = "lblSiteDescrip"
        Me.lblSiteDescrip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteDescrip.Size = New System.Drawing.Size(240, 17)
        Me.lblSiteDescrip.TabIndex = 36
        Me.lblSiteDescrip.Text = "Brief Site Description:"
        Me.lblSiteDescrip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteContactPhone
        '
        Me.lblSiteContactPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteContactPhone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteContactPhone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteContactPhone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteContactPhone.Location = New System.Drawing.Point(8, 248)
        Me.lblSiteContactPhone.Name = "lblSiteContactPhone"
        Me.lblSiteContactPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteContactPhone.Size = New System.Drawing.Size(240, 17)
        Me.lblSiteContactPhone.TabIndex = 35
        Me.lblSiteContactPhone.Text = "Site Phone:"
        Me.lblSiteContactPhone.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteContactName
        '
        Me.lblSiteContactName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteContactName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteContactName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteContactName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteContactName.Location = New System.Drawing.Point(8, 224)
        Me.lblSiteContactName.Name = "lblSiteContactName"
        Me.lblSiteContactName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteContactName.Size = New System.Drawing.Size(240, 17)
        Me.lblSiteContactName.TabIndex = 34
        Me.lblSiteContactName.Text = "Site Contact Name:"
        Me.lblSiteContactName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteCity
        '
        Me.lblSiteCity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteCity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteCity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteCity.Location = New System.Drawing.Point(8, 176)
        Me.lblSiteCity.Name = "lblSiteCity"
        Me.lblSiteCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteCity.Size = New System.Drawing.Size(240, 17)
        Me.lblSiteCity.TabIndex = 33
        Me.lblSiteCity.Text = "City:"
        Me.lblSiteCity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteAddress
        '
        Me.lblSiteAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteAddress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteAddress.Location = New System.Drawing.Point(8, 128)
        Me.lblSiteAddress.Name = "lblSiteAddress"
        Me.lblSiteAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteAddress.Size = New System.Drawing.Size(240, 17)
        Me.lblSiteAddress.TabIndex = 32
        Me.lblSiteAddress.Text = "Site Address:"
        Me.lblSiteAddress.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSiteName
        '
        Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteName.Location = New System.Drawing.Point(8, 104)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteName.Size = New System.Drawing.Size(240, 17)
        Me.lblSiteName.TabIndex = 31
        Me.lblSiteName.Text = "Site Name:"
        Me.lblSiteName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Position
        Me.ScaleLayout1.IsSPCForm = True
        '
        'cmbPropertyType
        '
        Me.cmbPropertyType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPropertyType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPropertyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPropertyType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPropertyType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPropertyType.Location = New System.Drawing.Point(256, 328)
        Me.cmbPropertyType.Name = "cmbPropertyType"
        Me.cmbPropertyType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPropertyType.Size = New System.Drawing.Size(160, 22)
        Me.cmbPropertyType.TabIndex = 12
        '
        'lblPropertyType
        '
        Me.lblPropertyType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPropertyType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropertyType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropertyType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropertyType.Location = New System.Drawing.Point(8, 328)
        Me.lblPropertyType.Name = "lblPropertyType"
        Me.lblPropertyType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropertyType.Size = New System.Drawing.Size(240, 17)
        Me.lblPropertyType.TabIndex = 46
        Me.lblPropertyType.Text = "Property Type:"
        Me.lblPropertyType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 448)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 64)
        Me.SpcNavBar1.TabIndex = 47
        '
        'txtEMail
        '
        Me.txtEMail.AcceptsReturn = True
        Me.txtEMail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEMail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEMail.Location = New System.Drawing.Point(256, 272)
        Me.txtEMail.MaxLength = 98
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEMail.Size = New System.Drawing.Size(352, 20)
        Me.txtEMail.TabIndex = 10
        '
        'lblHostCustEMail
        '
        Me.lblHostCustEMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHostCustEMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHostCustEMail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHostCustEMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHostCustEMail.Location = New System.Drawing.Point(16, 272)
        Me.lblHostCustEMail.Name = "lblHostCustEMail"
        Me.lblHostCustEMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHostCustEMail.Size = New System.Drawing.Size(232, 17)
        Me.lblHostCustEMail.TabIndex = 49
        Me.lblHostCustEMail.Text = "E-Mail:"
        Me.lblHostCustEMail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSiteData1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdEditMeter
        Me.ClientSize = New System.Drawing.Size(630, 512)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.lblHostCustEMail)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.cmbPropertyType)
        Me.Controls.Add(Me.lblPropertyType)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.cmdEditMeter)
        Me.Controls.Add(Me.cmbSelSite)
        Me.Controls.Add(Me.cmbSelCust)
        Me.Controls.Add(Me.txtSiteZip)
        Me.Controls.Add(Me.txtNoFloors)
        Me.Controls.Add(Me.txtBldgAge)
        Me.Controls.Add(Me.txtBldgArea)
        Me.Controls.Add(Me.txtSiteDescrip)
        Me.Controls.Add(Me.txtOtherPropertyType)
        Me.Controls.Add(Me.txtSiteContactName)
        Me.Controls.Add(Me.txtSiteCity)
        Me.Controls.Add(Me.txtStreetAddress2)
        Me.Controls.Add(Me.txtStreetAddress1)
        Me.Controls.Add(Me.txtSiteName)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.mskPhone)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCustomerSiteName)
        Me.Controls.Add(Me.lblSiteZip)
        Me.Controls.Add(Me.lblSiteState)
        Me.Controls.Add(Me.lblNoFloors)
        Me.Controls.Add(Me.lblBldgAge)
        Me.Controls.Add(Me.lblBldgArea)
        Me.Controls.Add(Me.lblSiteDescrip)
        Me.Controls.Add(Me.lblSiteContactPhone)
        Me.Controls.Add(Me.lblSiteContactName)
        Me.Controls.Add(Me.lblSiteCity)
        Me.Controls.Add(Me.lblSiteAddress)
        Me.Controls.Add(Me.lblSiteName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 510)
        Me.Name = "frmSiteData1"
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
    Public WithEvents cmdEditMeter As System.Windows.Forms.Button
    Public WithEvents cmbSelSite As System.Windows.Forms.ComboBox
    Public WithEvents cmbSelCust As System.Windows.Forms.ComboBox
    Public WithEvents txtSiteZip As System.Windows.Forms.TextBox
    Public WithEvents txtNoFloors As System.Windows.Forms.TextBox
    Public WithEvents txtBldgAge As System.Windows.Forms.TextBox
    Public WithEvents txtBldgArea As System.Windows.Forms.TextBox
    Public WithEvents txtSiteDescrip As System.Windows.Forms.TextBox
    Public WithEvents txtSiteContactName As System.Windows.Forms.TextBox
    Public WithEvents txtSiteCity As System.Windows.Forms.TextBox
    Public WithEvents txtStreetAddress2 As System.Windows.Forms.TextBox
    Public WithEvents txtStreetAddress1 As System.Windows.Forms.TextBox
    Public WithEvents txtSiteName As System.Windows.Forms.TextBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents mskPhone As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblCustomerSiteName As System.Windows.Forms.Label
    Public WithEvents lblSiteZip As System.Windows.Forms.Label
    Public WithEvents lblSiteState As System.Windows.Forms.Label
    Public WithEvents lblNoFloors As System.Windows.Forms.Label
    Public WithEvents lblBldgAge As System.Windows.Forms.Label
    Public WithEvents lblBldgArea As System.Windows.Forms.Label
    Public WithEvents lblSiteDescrip As System.Windows.Forms.Label
    Public WithEvents lblSiteContactPhone As System.Windows.Forms.Label
    Public WithEvents lblSiteContactName As System.Windows.Forms.Label
    Public WithEvents lblSiteCity As System.Windows.Forms.Label
    Public WithEvents lblSiteAddress As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label

#End Region
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents txtOtherPropertyType As System.Windows.Forms.TextBox
    Public WithEvents cmbPropertyType As System.Windows.Forms.ComboBox
    Friend WithEvents SpcNavBar1 As SPCNavBar
    Public WithEvents txtEMail As System.Windows.Forms.TextBox
    Public WithEvents lblHostCustEMail As System.Windows.Forms.Label
    Public WithEvents lblPropertyType As System.Windows.Forms.Label
End Class
