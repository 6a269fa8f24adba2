<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PumpSystem1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtFlow = New System.Windows.Forms.TextBox
        Me.txtTotalDevHead = New System.Windows.Forms.TextBox
        Me.txtStaticHead = New System.Windows.Forms.TextBox
        Me.txtSupplyPressure = New System.Windows.Forms.TextBox
        Me.txtFluidSpecificGravity = New System.Windows.Forms.TextBox
        Me.txtFluidTemp = New System.Windows.Forms.TextBox
        Me.cmbNumPumps = New System.Windows.Forms.ComboBox
        Me.txtFluidType = New System.Windows.Forms.TextBox
        Me.txtPumpSystemName = New System.Windows.Forms.TextBox
        Me.cmbPumpSystemType = New System.Windows.Forms.ComboBox
        Me.lblTotalDevelopedHead = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblStaticHead = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblSupplyPressure = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbCity = New System.Windows.Forms.ComboBox
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFlow
        '
        Me.txtFlow.AcceptsReturn = True
        Me.txtFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFlow.Location = New System.Drawing.Point(232, 312)
        Me.txtFlow.MaxLength = 48
        Me.txtFlow.Name = "txtFlow"
        Me.txtFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFlow.Size = New System.Drawing.Size(72, 20)
        Me.txtFlow.TabIndex = 6
        Me.txtFlow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFlow, "Total system flow at maximum conditions; " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pos. Displ -- value may be equal or less" & _
                " than pump flow; " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Centrifugal - value may exceed pump design flow")
        '
        'txtTotalDevHead
        '
        Me.txtTotalDevHead.AcceptsReturn = True
        Me.txtTotalDevHead.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalDevHead.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotalDevHead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDevHead.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalDevHead.Location = New System.Drawing.Point(232, 336)
        Me.txtTotalDevHead.MaxLength = 48
        Me.txtTotalDevHead.Name = "txtTotalDevHead"
        Me.txtTotalDevHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalDevHead.Size = New System.Drawing.Size(72, 20)
        Me.txtTotalDevHead.TabIndex = 7
        Me.txtTotalDevHead.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalDevHead, "Total system head requirements (dynamic and static) at maximum " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "flow -- used to e" & _
                "stablish system head requirements")
        '
        'txtStaticHead
        '
        Me.txtStaticHead.AcceptsReturn = True
        Me.txtStaticHead.BackColor = System.Drawing.SystemColors.Window
        Me.txtStaticHead.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStaticHead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStaticHead.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStaticHead.Location = New System.Drawing.Point(232, 360)
        Me.txtStaticHead.MaxLength = 48
        Me.txtStaticHead.Name = "txtStaticHead"
        Me.txtStaticHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStaticHead.Size = New System.Drawing.Size(72, 20)
        Me.txtStaticHead.TabIndex = 9
        Me.txtStaticHead.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtStaticHead, "System static head (fluid elevation rise, if applicable); closed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "systems typically ha" & _
                "ve zero static head")
        '
        'txtSupplyPressure
        '
        Me.txtSupplyPressure.AcceptsReturn = True
        Me.txtSupplyPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtSupplyPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSupplyPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplyPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSupplyPressure.Location = New System.Drawing.Point(232, 336)
        Me.txtSupplyPressure.MaxLength = 48
        Me.txtSupplyPressure.Name = "txtSupplyPressure"
        Me.txtSupplyPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSupplyPressure.Size = New System.Drawing.Size(72, 20)
        Me.txtSupplyPressure.TabIndex = 8
        Me.txtSupplyPressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSupplyPressure, "Pump discharge pressure at max system flow")
        '
        'txtFluidSpecificGravity
        '
        Me.txtFluidSpecificGravity.AcceptsReturn = True
        Me.txtFluidSpecificGravity.BackColor = System.Drawing.SystemColors.Window
        Me.txtFluidSpecificGravity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFluidSpecificGravity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFluidSpecificGravity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFluidSpecificGravity.Location = New System.Drawing.Point(232, 288)
        Me.txtFluidSpecificGravity.MaxLength = 48
        Me.txtFluidSpecificGravity.Name = "txtFluidSpecificGravity"
        Me.txtFluidSpecificGravity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFluidSpecificGravity.Size = New System.Drawing.Size(72, 20)
        Me.txtFluidSpecificGravity.TabIndex = 5
        Me.txtFluidSpecificGravity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFluidSpecificGravity, "Fluid Specific Gravity")
        '
        'txtFluidTemp
        '
        Me.txtFluidTemp.AcceptsReturn = True
        Me.txtFluidTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtFluidTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFluidTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFluidTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFluidTemp.Location = New System.Drawing.Point(232, 264)
        Me.txtFluidTemp.MaxLength = 48
        Me.txtFluidTemp.Name = "txtFluidTemp"
        Me.txtFluidTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFluidTemp.Size = New System.Drawing.Size(72, 20)
        Me.txtFluidTemp.TabIndex = 4
        Me.txtFluidTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFluidTemp, "Fluid Temperature in ºF")
        '
        'cmbNumPumps
        '
        Me.cmbNumPumps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumPumps.Items.AddRange(New Object() {"1"})
        Me.cmbNumPumps.Location = New System.Drawing.Point(443, 184)
        Me.cmbNumPumps.Name = "cmbNumPumps"
        Me.cmbNumPumps.Size = New System.Drawing.Size(53, 22)
        Me.cmbNumPumps.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbNumPumps, "Number of Pumps")
        '
        'txtFluidType
        '
        Me.txtFluidType.AcceptsReturn = True
        Me.txtFluidType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFluidType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFluidType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFluidType.Location = New System.Drawing.Point(232, 160)
        Me.txtFluidType.MaxLength = 48
        Me.txtFluidType.Name = "txtFluidType"
        Me.txtFluidType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFluidType.Size = New System.Drawing.Size(264, 20)
        Me.txtFluidType.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtFluidType, "Fluid Type")
        '
        'txtPumpSystemName
        '
        Me.txtPumpSystemName.Location = New System.Drawing.Point(232, 136)
        Me.txtPumpSystemName.Name = "txtPumpSystemName"
        Me.txtPumpSystemName.Size = New System.Drawing.Size(264, 20)
        Me.txtPumpSystemName.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtPumpSystemName, "Pump System Name")
        '
        'cmbPumpSystemType
        '
        Me.cmbPumpSystemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPumpSystemType.Items.AddRange(New Object() {"Positive Displacement", "Centrifugal"})
        Me.cmbPumpSystemType.Location = New System.Drawing.Point(232, 184)
        Me.cmbPumpSystemType.Name = "cmbPumpSystemType"
        Me.cmbPumpSystemType.Size = New System.Drawing.Size(130, 22)
        Me.cmbPumpSystemType.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbPumpSystemType, "Pumping System Type")
        '
        'lblTotalDevelopedHead
        '
        Me.lblTotalDevelopedHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalDevelopedHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalDevelopedHead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDevelopedHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalDevelopedHead.Location = New System.Drawing.Point(8, 336)
        Me.lblTotalDevelopedHead.Name = "lblTotalDevelopedHead"
        Me.lblTotalDevelopedHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalDevelopedHead.Size = New System.Drawing.Size(216, 17)
        Me.lblTotalDevelopedHead.TabIndex = 189
        Me.lblTotalDevelopedHead.Text = "Total Developed Head (feet)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 288)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(216, 17)
        Me.Label6.TabIndex = 188
        Me.Label6.Text = "Fluid Specific Gravity"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(216, 17)
        Me.Label4.TabIndex = 187
        Me.Label4.Text = "Flow (gpm)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(368, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 14)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "# of Pumps"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(385, 17)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = "Site"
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
        Me.lblMeasureName.TabIndex = 177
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
        Me.lblEquipDescp.TabIndex = 176
        Me.lblEquipDescp.Text = "Equipment Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStaticHead
        '
        Me.lblStaticHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblStaticHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStaticHead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaticHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStaticHead.Location = New System.Drawing.Point(8, 360)
        Me.lblStaticHead.Name = "lblStaticHead"
        Me.lblStaticHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStaticHead.Size = New System.Drawing.Size(216, 17)
        Me.lblStaticHead.TabIndex = 182
        Me.lblStaticHead.Text = "Static Head (feet)"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Custom
        Me.ScaleLayout1.IsSPCForm = True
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
        Me.fraHeader.TabIndex = 175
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
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(216, 17)
        Me.Label12.TabIndex = 193
        Me.Label12.Text = "Pump System Name"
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
        Me.lblSite.TabIndex = 180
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
        Me.lblMeasure.TabIndex = 179
        Me.lblMeasure.Text = "Measure Name"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(216, 17)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Fluid Temperature (ºF)"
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
        Me.lblSiteName.TabIndex = 178
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(216, 17)
        Me.Label9.TabIndex = 183
        Me.Label9.Text = "Fluid Type"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(385, 17)
        Me.Label1.TabIndex = 195
        Me.Label1.Text = "System Design Conditions @ Maximum Flow"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(216, 17)
        Me.Label10.TabIndex = 197
        Me.Label10.Text = "Pumping System Type"
        '
        'lblSupplyPressure
        '
        Me.lblSupplyPressure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSupplyPressure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupplyPressure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyPressure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupplyPressure.Location = New System.Drawing.Point(8, 336)
        Me.lblSupplyPressure.Name = "lblSupplyPressure"
        Me.lblSupplyPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSupplyPressure.Size = New System.Drawing.Size(216, 17)
        Me.lblSupplyPressure.TabIndex = 199
        Me.lblSupplyPressure.Text = "Supply Pressure (psig)"
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 374)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 51)
        Me.SpcNavBar1.TabIndex = 200
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(216, 17)
        Me.Label7.TabIndex = 201
        Me.Label7.Text = "Pumping System City"
        '
        'cmbCity
        '
        Me.cmbCity.FormattingEnabled = True
        Me.cmbCity.Location = New System.Drawing.Point(232, 211)
        Me.cmbCity.Name = "cmbCity"
        Me.cmbCity.Size = New System.Drawing.Size(264, 22)
        Me.cmbCity.TabIndex = 202
        '
        'PumpSystem1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 425)
        Me.Controls.Add(Me.cmbCity)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtSupplyPressure)
        Me.Controls.Add(Me.lblSupplyPressure)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbPumpSystemType)
        Me.Controls.Add(Me.txtStaticHead)
        Me.Controls.Add(Me.txtPumpSystemName)
        Me.Controls.Add(Me.txtFluidSpecificGravity)
        Me.Controls.Add(Me.txtFluidTemp)
        Me.Controls.Add(Me.txtFluidType)
        Me.Controls.Add(Me.txtFlow)
        Me.Controls.Add(Me.txtTotalDevHead)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTotalDevelopedHead)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblStaticHead)
        Me.Controls.Add(Me.cmbNumPumps)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.Label9)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Name = "PumpSystem1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PumpSystem1"
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtFlow As System.Windows.Forms.TextBox
    Public WithEvents txtTotalDevHead As System.Windows.Forms.TextBox
    Public WithEvents txtFluidSpecificGravity As System.Windows.Forms.TextBox
    Public WithEvents txtFluidTemp As System.Windows.Forms.TextBox
    Friend WithEvents cmbNumPumps As System.Windows.Forms.ComboBox
    Public WithEvents txtFluidType As System.Windows.Forms.TextBox
    Friend WithEvents txtPumpSystemName As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtStaticHead As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblTotalDevelopedHead As System.Windows.Forms.Label
    Public WithEvents lblStaticHead As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbPumpSystemType As System.Windows.Forms.ComboBox
    Public WithEvents txtSupplyPressure As System.Windows.Forms.TextBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbCity As System.Windows.Forms.ComboBox
    Public WithEvents lblSupplyPressure As System.Windows.Forms.Label
#End Region
End Class
