<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCSDairyPumps1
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.chkASDinstalled = New System.Windows.Forms.CheckBox
        Me.cboPrPrimaryPumpSize = New System.Windows.Forms.ComboBox
        Me.txtPrOperatingHours = New System.Windows.Forms.TextBox
        Me.cboExTypeofMotor = New System.Windows.Forms.ComboBox
        Me.cboPrTypeofMotor = New System.Windows.Forms.ComboBox
        Me.txtExOperatingHours = New System.Windows.Forms.TextBox
        Me.cboPrVacuumType = New System.Windows.Forms.ComboBox
        Me.cboExVacuumType = New System.Windows.Forms.ComboBox
        Me.cboExPrimaryPumpSize = New System.Windows.Forms.ComboBox
        Me.cboPrTypeofService = New System.Windows.Forms.ComboBox
        Me.txtExAdditionPumpNum = New System.Windows.Forms.TextBox
        Me.cboExAdditionalPumpSize = New System.Windows.Forms.ComboBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._Label1_12 = New System.Windows.Forms.Label
        Me._Label1_11 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me._Label1_10 = New System.Windows.Forms.Label
        Me._Label1_9 = New System.Windows.Forms.Label
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me._Label2_1 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkASDinstalled
        '
        Me.chkASDinstalled.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkASDinstalled.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkASDinstalled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkASDinstalled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkASDinstalled.Location = New System.Drawing.Point(272, 296)
        Me.chkASDinstalled.Name = "chkASDinstalled"
        Me.chkASDinstalled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkASDinstalled.Size = New System.Drawing.Size(112, 17)
        Me.chkASDinstalled.TabIndex = 9
        Me.chkASDinstalled.Text = "VSD Installed"
        Me.ToolTip1.SetToolTip(Me.chkASDinstalled, "Check this box if an ASD is installed on the replacement motor.")
        Me.chkASDinstalled.UseVisualStyleBackColor = False
        '
        'cboPrPrimaryPumpSize
        '
        Me.cboPrPrimaryPumpSize.BackColor = System.Drawing.Color.White
        Me.cboPrPrimaryPumpSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPrPrimaryPumpSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrPrimaryPumpSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrPrimaryPumpSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPrPrimaryPumpSize.Location = New System.Drawing.Point(272, 224)
        Me.cboPrPrimaryPumpSize.Name = "cboPrPrimaryPumpSize"
        Me.cboPrPrimaryPumpSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPrPrimaryPumpSize.Size = New System.Drawing.Size(105, 22)
        Me.cboPrPrimaryPumpSize.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cboPrPrimaryPumpSize, "Select the size of the proposed replacement motor (1800 RPM, 3 Phase).")
        '
        'txtPrOperatingHours
        '
        Me.txtPrOperatingHours.AcceptsReturn = True
        Me.txtPrOperatingHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrOperatingHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrOperatingHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrOperatingHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrOperatingHours.Location = New System.Drawing.Point(272, 320)
        Me.txtPrOperatingHours.MaxLength = 0
        Me.txtPrOperatingHours.Name = "txtPrOperatingHours"
        Me.txtPrOperatingHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrOperatingHours.Size = New System.Drawing.Size(70, 20)
        Me.txtPrOperatingHours.TabIndex = 10
        '
        'cboExTypeofMotor
        '
        Me.cboExTypeofMotor.BackColor = System.Drawing.SystemColors.Window
        Me.cboExTypeofMotor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboExTypeofMotor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExTypeofMotor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExTypeofMotor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboExTypeofMotor.Location = New System.Drawing.Point(160, 248)
        Me.cboExTypeofMotor.Name = "cboExTypeofMotor"
        Me.cboExTypeofMotor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboExTypeofMotor.Size = New System.Drawing.Size(105, 22)
        Me.cboExTypeofMotor.TabIndex = 3
        '
        'cboPrTypeofMotor
        '
        Me.cboPrTypeofMotor.BackColor = System.Drawing.SystemColors.Window
        Me.cboPrTypeofMotor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPrTypeofMotor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrTypeofMotor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrTypeofMotor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPrTypeofMotor.Location = New System.Drawing.Point(272, 248)
        Me.cboPrTypeofMotor.Name = "cboPrTypeofMotor"
        Me.cboPrTypeofMotor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPrTypeofMotor.Size = New System.Drawing.Size(105, 22)
        Me.cboPrTypeofMotor.TabIndex = 7
        '
        'txtExOperatingHours
        '
        Me.txtExOperatingHours.AcceptsReturn = True
        Me.txtExOperatingHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtExOperatingHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExOperatingHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExOperatingHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExOperatingHours.Location = New System.Drawing.Point(160, 320)
        Me.txtExOperatingHours.MaxLength = 0
        Me.txtExOperatingHours.Name = "txtExOperatingHours"
        Me.txtExOperatingHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExOperatingHours.Size = New System.Drawing.Size(70, 20)
        Me.txtExOperatingHours.TabIndex = 5
        '
        'cboPrVacuumType
        '
        Me.cboPrVacuumType.BackColor = System.Drawing.SystemColors.Window
        Me.cboPrVacuumType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPrVacuumType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrVacuumType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrVacuumType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPrVacuumType.Location = New System.Drawing.Point(272, 272)
        Me.cboPrVacuumType.Name = "cboPrVacuumType"
        Me.cboPrVacuumType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPrVacuumType.Size = New System.Drawing.Size(105, 22)
        Me.cboPrVacuumType.TabIndex = 8
        '
        'cboExVacuumType
        '
        Me.cboExVacuumType.BackColor = System.Drawing.SystemColors.Window
        Me.cboExVacuumType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboExVacuumType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExVacuumType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExVacuumType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboExVacuumType.Location = New System.Drawing.Point(160, 272)
        Me.cboExVacuumType.Name = "cboExVacuumType"
        Me.cboExVacuumType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboExVacuumType.Size = New System.Drawing.Size(105, 22)
        Me.cboExVacuumType.TabIndex = 4
        '
        'cboExPrimaryPumpSize
        '
        Me.cboExPrimaryPumpSize.BackColor = System.Drawing.SystemColors.Window
        Me.cboExPrimaryPumpSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboExPrimaryPumpSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExPrimaryPumpSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExPrimaryPumpSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboExPrimaryPumpSize.Location = New System.Drawing.Point(160, 224)
        Me.cboExPrimaryPumpSize.Name = "cboExPrimaryPumpSize"
        Me.cboExPrimaryPumpSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboExPrimaryPumpSize.Size = New System.Drawing.Size(105, 22)
        Me.cboExPrimaryPumpSize.TabIndex = 2
        '
        'cboPrTypeofService
        '
        Me.cboPrTypeofService.BackColor = System.Drawing.SystemColors.Window
        Me.cboPrTypeofService.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPrTypeofService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrTypeofService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrTypeofService.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPrTypeofService.Location = New System.Drawing.Point(408, 272)
        Me.cboPrTypeofService.Name = "cboPrTypeofService"
        Me.cboPrTypeofService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPrTypeofService.Size = New System.Drawing.Size(201, 22)
        Me.cboPrTypeofService.TabIndex = 13
        '
        'txtExAdditionPumpNum
        '
        Me.txtExAdditionPumpNum.AcceptsReturn = True
        Me.txtExAdditionPumpNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtExAdditionPumpNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExAdditionPumpNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExAdditionPumpNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExAdditionPumpNum.Location = New System.Drawing.Point(536, 224)
        Me.txtExAdditionPumpNum.MaxLength = 0
        Me.txtExAdditionPumpNum.Name = "txtExAdditionPumpNum"
        Me.txtExAdditionPumpNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExAdditionPumpNum.Size = New System.Drawing.Size(70, 20)
        Me.txtExAdditionPumpNum.TabIndex = 11
        '
        'cboExAdditionalPumpSize
        '
        Me.cboExAdditionalPumpSize.BackColor = System.Drawing.SystemColors.Window
        Me.cboExAdditionalPumpSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboExAdditionalPumpSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExAdditionalPumpSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExAdditionalPumpSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboExAdditionalPumpSize.Location = New System.Drawing.Point(536, 248)
        Me.cboExAdditionalPumpSize.Name = "cboExAdditionalPumpSize"
        Me.cboExAdditionalPumpSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboExAdditionalPumpSize.Size = New System.Drawing.Size(70, 22)
        Me.cboExAdditionalPumpSize.TabIndex = 12
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(120, 136)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(425, 33)
        Me.txtDescription.TabIndex = 1
        '
        'txtLocation
        '
        Me.txtLocation.AcceptsReturn = True
        Me.txtLocation.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLocation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLocation.Location = New System.Drawing.Point(120, 112)
        Me.txtLocation.MaxLength = 0
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLocation.Size = New System.Drawing.Size(425, 20)
        Me.txtLocation.TabIndex = 0
        '
        'fraHeader
        '
        Me.fraHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.fraHeader.TabIndex = 22
        Me.fraHeader.TabStop = False
        '
        'lblProjName
        '
        Me.lblProjName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(615, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 27
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 26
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
        Me.lblSubmitLevel.TabIndex = 25
        Me.lblSubmitLevel.Text = "**"
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 24
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSheetID
        '
        Me.lblSheetID.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 23
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(408, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(217, 17)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Additional Motors"
        '
        '_Label1_12
        '
        Me._Label1_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_12, CType(12, Short))
        Me._Label1_12.Location = New System.Drawing.Point(8, 296)
        Me._Label1_12.Name = "_Label1_12"
        Me._Label1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_12.Size = New System.Drawing.Size(144, 17)
        Me._Label1_12.TabIndex = 48
        Me._Label1_12.Text = "Variable Speed Drive"
        '
        '_Label1_11
        '
        Me._Label1_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_11, CType(11, Short))
        Me._Label1_11.Location = New System.Drawing.Point(8, 248)
        Me._Label1_11.Name = "_Label1_11"
        Me._Label1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_11.Size = New System.Drawing.Size(144, 17)
        Me._Label1_11.TabIndex = 47
        Me._Label1_11.Text = "Motor Type"
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(272, 200)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(64, 17)
        Me._Label1_6.TabIndex = 46
        Me._Label1_6.Text = "Proposed"
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(160, 200)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(54, 17)
        Me._Label1_2.TabIndex = 45
        Me._Label1_2.Text = "Existing"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(385, 17)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Primary Vacuum Pump Motor"
        '
        '_Label1_10
        '
        Me._Label1_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_10, CType(10, Short))
        Me._Label1_10.Location = New System.Drawing.Point(8, 272)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(144, 17)
        Me._Label1_10.TabIndex = 43
        Me._Label1_10.Text = "Vacuum Pump Type"
        '
        '_Label1_9
        '
        Me._Label1_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(8, 320)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(144, 17)
        Me._Label1_9.TabIndex = 42
        Me._Label1_9.Text = "Operating Hours per Day"
        '
        '_Label1_8
        '
        Me._Label1_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(8, 224)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(144, 17)
        Me._Label1_8.TabIndex = 41
        Me._Label1_8.Text = "Size (hp)"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(408, 248)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(120, 17)
        Me._Label1_3.TabIndex = 40
        Me._Label1_3.Text = "Size (hp)"
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(8, 136)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(104, 17)
        Me._Label1_7.TabIndex = 39
        Me._Label1_7.Text = "Description"
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(408, 224)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(120, 17)
        Me._Label1_4.TabIndex = 38
        Me._Label1_4.Text = "Number of Motors"
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(8, 112)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(105, 17)
        Me._Label1_5.TabIndex = 37
        Me._Label1_5.Text = "Location:"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(352, -120)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(184, 21)
        Me._Label1_1.TabIndex = 36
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
        Me._Label1_0.Location = New System.Drawing.Point(568, -120)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(184, 21)
        Me._Label1_0.TabIndex = 35
        Me._Label1_0.Text = "Proposed"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMeasure
        '
        Me.lblMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasure.Location = New System.Drawing.Point(320, 48)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasure.Size = New System.Drawing.Size(113, 17)
        Me.lblMeasure.TabIndex = 34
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
        Me.lblSiteName.TabIndex = 33
        '
        'lblMeasureName
        '
        Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureName.Location = New System.Drawing.Point(440, 48)
        Me.lblMeasureName.Name = "lblMeasureName"
        Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureName.Size = New System.Drawing.Size(177, 17)
        Me.lblMeasureName.TabIndex = 32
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
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(136, 80)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(369, 25)
        Me._Label2_1.TabIndex = 21
        Me._Label2_1.Text = "Equipment Description for Savings Estimate"
        Me._Label2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.SCALE_XY
        Me.ScaleLayout1.IsSPCForm = True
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
        Me.SpcNavBar1.TabIndex = 50
        '
        'frmCSDairyPumps1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.txtPrOperatingHours)
        Me.Controls.Add(Me.cboExTypeofMotor)
        Me.Controls.Add(Me.cboPrTypeofMotor)
        Me.Controls.Add(Me.chkASDinstalled)
        Me.Controls.Add(Me.txtExOperatingHours)
        Me.Controls.Add(Me.cboPrVacuumType)
        Me.Controls.Add(Me.cboExVacuumType)
        Me.Controls.Add(Me.cboPrPrimaryPumpSize)
        Me.Controls.Add(Me.cboExPrimaryPumpSize)
        Me.Controls.Add(Me.cboPrTypeofService)
        Me.Controls.Add(Me.txtExAdditionPumpNum)
        Me.Controls.Add(Me.cboExAdditionalPumpSize)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me._Label1_12)
        Me.Controls.Add(Me._Label1_11)
        Me.Controls.Add(Me._Label1_6)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me._Label1_10)
        Me.Controls.Add(Me._Label1_9)
        Me.Controls.Add(Me._Label1_8)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_7)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me._Label2_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(8, 27)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmCSDairyPumps1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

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
	Public WithEvents txtPrOperatingHours As System.Windows.Forms.TextBox
    Public WithEvents cboExTypeofMotor As System.Windows.Forms.ComboBox
    Public WithEvents cboPrTypeofMotor As System.Windows.Forms.ComboBox
    Public WithEvents chkASDinstalled As System.Windows.Forms.CheckBox
    Public WithEvents txtExOperatingHours As System.Windows.Forms.TextBox
    Public WithEvents cboPrVacuumType As System.Windows.Forms.ComboBox
    Public WithEvents cboExVacuumType As System.Windows.Forms.ComboBox
    Public WithEvents cboPrPrimaryPumpSize As System.Windows.Forms.ComboBox
    Public WithEvents cboExPrimaryPumpSize As System.Windows.Forms.ComboBox
    Public WithEvents cboPrTypeofService As System.Windows.Forms.ComboBox
	Public WithEvents txtExAdditionPumpNum As System.Windows.Forms.TextBox
    Public WithEvents cboExAdditionalPumpSize As System.Windows.Forms.ComboBox
	Public WithEvents txtDescription As System.Windows.Forms.TextBox
	Public WithEvents txtLocation As System.Windows.Forms.TextBox
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label1_12 As System.Windows.Forms.Label
	Public WithEvents _Label1_11 As System.Windows.Forms.Label
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents _Label1_10 As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents lblMeasure As System.Windows.Forms.Label
	Public WithEvents lblSiteName As System.Windows.Forms.Label
	Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents _Label2_1 As System.Windows.Forms.Label
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
#End Region
End Class
