<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PumpSystem2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents txtSerialNum As System.Windows.Forms.TextBox
    Public WithEvents txtModel As System.Windows.Forms.TextBox
    Public WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents lblDriveMotorHP As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents lblInputHeader As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents cmdMotorDetails As System.Windows.Forms.Button
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtEfficiency As System.Windows.Forms.TextBox
    Public WithEvents txtTotalDevelopedHead As System.Windows.Forms.TextBox
    Public WithEvents txtFlow As System.Windows.Forms.TextBox
    Public WithEvents txtPumpID As System.Windows.Forms.TextBox
    Friend WithEvents cmbControlType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPumpType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumOfStages As System.Windows.Forms.ComboBox
    Public WithEvents lblSystemMaxFlow As System.Windows.Forms.Label
    Public WithEvents lblHeadMaxFlow As System.Windows.Forms.Label
    Public WithEvents lblEstimatedAverage As System.Windows.Forms.Label
    Public WithEvents lblTotalDevelopedHead As System.Windows.Forms.Label
    Public WithEvents lblSupplyPressure As System.Windows.Forms.Label
    Public WithEvents txtPumpDischargePressure As System.Windows.Forms.TextBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblPumpDischargePressure As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtEfficiency = New System.Windows.Forms.TextBox
        Me.txtTotalDevelopedHead = New System.Windows.Forms.TextBox
        Me.txtFlow = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtPumpDischargePressure = New System.Windows.Forms.TextBox
        Me.txtSerialNum = New System.Windows.Forms.TextBox
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.txtPumpID = New System.Windows.Forms.TextBox
        Me.cmbControlType = New System.Windows.Forms.ComboBox
        Me.cmbPumpType = New System.Windows.Forms.ComboBox
        Me.cmbNumOfStages = New System.Windows.Forms.ComboBox
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblTotalDevelopedHead = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblDriveMotorHP = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblInputHeader = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.cmdMotorDetails = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSystemMaxFlow = New System.Windows.Forms.Label
        Me.lblHeadMaxFlow = New System.Windows.Forms.Label
        Me.lblEstimatedAverage = New System.Windows.Forms.Label
        Me.lblSupplyPressure = New System.Windows.Forms.Label
        Me.lblPumpDischargePressure = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtEfficiency
        '
        Me.txtEfficiency.AcceptsReturn = True
        Me.txtEfficiency.BackColor = System.Drawing.SystemColors.Window
        Me.txtEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEfficiency.Location = New System.Drawing.Point(280, 312)
        Me.txtEfficiency.MaxLength = 48
        Me.txtEfficiency.Name = "txtEfficiency"
        Me.txtEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEfficiency.Size = New System.Drawing.Size(81, 20)
        Me.txtEfficiency.TabIndex = 10
        Me.txtEfficiency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtEfficiency, "Pos. Displ. -- nameplate data ; " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Centrifugal - nameplate (if " & _
                "appl.) or design point flow from pump performance curve")
        '
        'txtTotalDevelopedHead
        '
        Me.txtTotalDevelopedHead.AcceptsReturn = True
        Me.txtTotalDevelopedHead.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalDevelopedHead.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotalDevelopedHead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDevelopedHead.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalDevelopedHead.Location = New System.Drawing.Point(280, 288)
        Me.txtTotalDevelopedHead.MaxLength = 48
        Me.txtTotalDevelopedHead.Name = "txtTotalDevelopedHead"
        Me.txtTotalDevelopedHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalDevelopedHead.Size = New System.Drawing.Size(81, 20)
        Me.txtTotalDevelopedHead.TabIndex = 8
        Me.txtTotalDevelopedHead.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFlow
        '
        Me.txtFlow.AcceptsReturn = True
        Me.txtFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFlow.Location = New System.Drawing.Point(280, 264)
        Me.txtFlow.MaxLength = 48
        Me.txtFlow.Name = "txtFlow"
        Me.txtFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFlow.Size = New System.Drawing.Size(81, 20)
        Me.txtFlow.TabIndex = 7
        Me.txtFlow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFlow, "Pos. Displ. -- pump nameplate flow -- constant value for all pressures; " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Centrifugal -- Pu" & _
                "mp nameplate (if appl.) or design point flow from pump " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                       performance curve")
        '
        'txtPumpDischargePressure
        '
        Me.txtPumpDischargePressure.AcceptsReturn = True
        Me.txtPumpDischargePressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtPumpDischargePressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPumpDischargePressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPumpDischargePressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPumpDischargePressure.Location = New System.Drawing.Point(281, 288)
        Me.txtPumpDischargePressure.MaxLength = 48
        Me.txtPumpDischargePressure.Name = "txtPumpDischargePressure"
        Me.txtPumpDischargePressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPumpDischargePressure.Size = New System.Drawing.Size(81, 20)
        Me.txtPumpDischargePressure.TabIndex = 9
        Me.txtPumpDischargePressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPumpDischargePressure, "Pump supply (discharge) pressure - constant for all flows")
        '
        'txtSerialNum
        '
        Me.txtSerialNum.AcceptsReturn = True
        Me.txtSerialNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerialNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerialNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerialNum.Location = New System.Drawing.Point(440, 160)
        Me.txtSerialNum.MaxLength = 48
        Me.txtSerialNum.Name = "txtSerialNum"
        Me.txtSerialNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerialNum.Size = New System.Drawing.Size(160, 20)
        Me.txtSerialNum.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtSerialNum, "Serial #")
        '
        'txtModel
        '
        Me.txtModel.AcceptsReturn = True
        Me.txtModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModel.Location = New System.Drawing.Point(112, 160)
        Me.txtModel.MaxLength = 48
        Me.txtModel.Name = "txtModel"
        Me.txtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModel.Size = New System.Drawing.Size(184, 20)
        Me.txtModel.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtModel, "Model")
        '
        'txtManufacturer
        '
        Me.txtManufacturer.AcceptsReturn = True
        Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtManufacturer.Location = New System.Drawing.Point(440, 136)
        Me.txtManufacturer.MaxLength = 48
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtManufacturer.Size = New System.Drawing.Size(160, 20)
        Me.txtManufacturer.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtManufacturer, "Manufacturer")
        '
        'txtPumpID
        '
        Me.txtPumpID.AcceptsReturn = True
        Me.txtPumpID.BackColor = System.Drawing.SystemColors.Window
        Me.txtPumpID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPumpID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPumpID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPumpID.Location = New System.Drawing.Point(112, 136)
        Me.txtPumpID.MaxLength = 48
        Me.txtPumpID.Name = "txtPumpID"
        Me.txtPumpID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPumpID.Size = New System.Drawing.Size(184, 20)
        Me.txtPumpID.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtPumpID, "Pump ID")
        '
        'cmbControlType
        '
        Me.cmbControlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbControlType.Location = New System.Drawing.Point(440, 184)
        Me.cmbControlType.Name = "cmbControlType"
        Me.cmbControlType.Size = New System.Drawing.Size(160, 21)
        Me.cmbControlType.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmbControlType, "Control Type")
        '
        'cmbPumpType
        '
        Me.cmbPumpType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPumpType.Location = New System.Drawing.Point(112, 184)
        Me.cmbPumpType.Name = "cmbPumpType"
        Me.cmbPumpType.Size = New System.Drawing.Size(184, 21)
        Me.cmbPumpType.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbPumpType, "Type")
        '
        'cmbNumOfStages
        '
        Me.cmbNumOfStages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumOfStages.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbNumOfStages.Location = New System.Drawing.Point(112, 208)
        Me.cmbNumOfStages.Name = "cmbNumOfStages"
        Me.cmbNumOfStages.Size = New System.Drawing.Size(184, 21)
        Me.cmbNumOfStages.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbNumOfStages, "Num. Of Stages")
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleBestFit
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
        Me.fraHeader.TabIndex = 172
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
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(264, 17)
        Me.Label4.TabIndex = 186
        Me.Label4.Text = "Efficiency (%)"
        '
        'lblTotalDevelopedHead
        '
        Me.lblTotalDevelopedHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalDevelopedHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalDevelopedHead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDevelopedHead.ForeColor = System.Drawing.Color.Black
        Me.lblTotalDevelopedHead.Location = New System.Drawing.Point(8, 288)
        Me.lblTotalDevelopedHead.Name = "lblTotalDevelopedHead"
        Me.lblTotalDevelopedHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalDevelopedHead.Size = New System.Drawing.Size(264, 17)
        Me.lblTotalDevelopedHead.TabIndex = 185
        Me.lblTotalDevelopedHead.Text = "Total Developed Head (ft)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(264, 17)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "Flow (gpm)"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(304, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(128, 17)
        Me.Label14.TabIndex = 191
        Me.Label14.Text = "Control Type"
        '
        'lblDriveMotorHP
        '
        Me.lblDriveMotorHP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDriveMotorHP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDriveMotorHP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDriveMotorHP.ForeColor = System.Drawing.Color.Black
        Me.lblDriveMotorHP.Location = New System.Drawing.Point(184, 352)
        Me.lblDriveMotorHP.Name = "lblDriveMotorHP"
        Me.lblDriveMotorHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDriveMotorHP.Size = New System.Drawing.Size(56, 17)
        Me.lblDriveMotorHP.TabIndex = 189
        Me.lblDriveMotorHP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 352)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(168, 17)
        Me.Label5.TabIndex = 187
        Me.Label5.Text = "Pump Drive Motor HP"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(96, 17)
        Me.Label1.TabIndex = 183
        Me.Label1.Text = "Type"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(304, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(128, 17)
        Me.Label20.TabIndex = 182
        Me.Label20.Text = "Serial #"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(96, 17)
        Me.Label19.TabIndex = 181
        Me.Label19.Text = "Model"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(304, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(128, 17)
        Me.Label18.TabIndex = 180
        Me.Label18.Text = "Manufacturer "
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(96, 17)
        Me.Label9.TabIndex = 179
        Me.Label9.Text = "Pump ID"
        '
        'lblInputHeader
        '
        Me.lblInputHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInputHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputHeader.Location = New System.Drawing.Point(8, 112)
        Me.lblInputHeader.Name = "lblInputHeader"
        Me.lblInputHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputHeader.Size = New System.Drawing.Size(385, 17)
        Me.lblInputHeader.TabIndex = 178
        Me.lblInputHeader.Text = "Existing Pump Nameplate Data"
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
        Me.lblSite.TabIndex = 177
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
        Me.lblMeasure.TabIndex = 176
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
        Me.lblSiteName.TabIndex = 175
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
        Me.lblMeasureName.TabIndex = 174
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
        Me.lblEquipDescp.TabIndex = 173
        Me.lblEquipDescp.Text = "Equipment Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdMotorDetails
        '
        Me.cmdMotorDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMotorDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMotorDetails.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotorDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMotorDetails.Location = New System.Drawing.Point(512, 352)
        Me.cmdMotorDetails.Name = "cmdMotorDetails"
        Me.cmdMotorDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMotorDetails.Size = New System.Drawing.Size(112, 17)
        Me.cmdMotorDetails.TabIndex = 11
        Me.cmdMotorDetails.Text = "Edit Motor Details"
        Me.cmdMotorDetails.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(96, 17)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "Num. Of Stages"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(385, 17)
        Me.Label7.TabIndex = 201
        Me.Label7.Text = "Pump Performance (Design)"
        '
        'lblSystemMaxFlow
        '
        Me.lblSystemMaxFlow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSystemMaxFlow.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSystemMaxFlow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystemMaxFlow.ForeColor = System.Drawing.Color.Black
        Me.lblSystemMaxFlow.Location = New System.Drawing.Point(368, 264)
        Me.lblSystemMaxFlow.Name = "lblSystemMaxFlow"
        Me.lblSystemMaxFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSystemMaxFlow.Size = New System.Drawing.Size(160, 17)
        Me.lblSystemMaxFlow.TabIndex = 202
        Me.lblSystemMaxFlow.Text = "XXXX (System Max Flow)"
        '
        'lblHeadMaxFlow
        '
        Me.lblHeadMaxFlow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHeadMaxFlow.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeadMaxFlow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadMaxFlow.ForeColor = System.Drawing.Color.Black
        Me.lblHeadMaxFlow.Location = New System.Drawing.Point(368, 288)
        Me.lblHeadMaxFlow.Name = "lblHeadMaxFlow"
        Me.lblHeadMaxFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeadMaxFlow.Size = New System.Drawing.Size(160, 17)
        Me.lblHeadMaxFlow.TabIndex = 203
        Me.lblHeadMaxFlow.Text = "XXXX (Head At Max Flow)"
        '
        'lblEstimatedAverage
        '
        Me.lblEstimatedAverage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEstimatedAverage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEstimatedAverage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstimatedAverage.ForeColor = System.Drawing.Color.Black
        Me.lblEstimatedAverage.Location = New System.Drawing.Point(368, 312)
        Me.lblEstimatedAverage.Name = "lblEstimatedAverage"
        Me.lblEstimatedAverage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEstimatedAverage.Size = New System.Drawing.Size(160, 17)
        Me.lblEstimatedAverage.TabIndex = 204
        Me.lblEstimatedAverage.Text = "XX% (Estimated Average)"
        '
        'lblSupplyPressure
        '
        Me.lblSupplyPressure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSupplyPressure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupplyPressure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyPressure.ForeColor = System.Drawing.Color.Black
        Me.lblSupplyPressure.Location = New System.Drawing.Point(368, 288)
        Me.lblSupplyPressure.Name = "lblSupplyPressure"
        Me.lblSupplyPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSupplyPressure.Size = New System.Drawing.Size(160, 17)
        Me.lblSupplyPressure.TabIndex = 207
        Me.lblSupplyPressure.Text = "XXXX (Press. At Max Flow)"
        '
        'lblPumpDischargePressure
        '
        Me.lblPumpDischargePressure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPumpDischargePressure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPumpDischargePressure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPumpDischargePressure.ForeColor = System.Drawing.Color.Black
        Me.lblPumpDischargePressure.Location = New System.Drawing.Point(8, 288)
        Me.lblPumpDischargePressure.Name = "lblPumpDischargePressure"
        Me.lblPumpDischargePressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPumpDischargePressure.Size = New System.Drawing.Size(264, 17)
        Me.lblPumpDischargePressure.TabIndex = 206
        Me.lblPumpDischargePressure.Text = "Pump Discharge Pressure (psig)"
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 384)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 208
        '
        'PumpSystem2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 425)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblSupplyPressure)
        Me.Controls.Add(Me.txtPumpDischargePressure)
        Me.Controls.Add(Me.txtTotalDevelopedHead)
        Me.Controls.Add(Me.txtFlow)
        Me.Controls.Add(Me.txtSerialNum)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me.txtPumpID)
        Me.Controls.Add(Me.txtEfficiency)
        Me.Controls.Add(Me.lblPumpDischargePressure)
        Me.Controls.Add(Me.lblEstimatedAverage)
        Me.Controls.Add(Me.lblHeadMaxFlow)
        Me.Controls.Add(Me.lblSystemMaxFlow)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbNumOfStages)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.cmbControlType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTotalDevelopedHead)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblDriveMotorHP)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbPumpType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblInputHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.cmdMotorDetails)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.MinimumSize = New System.Drawing.Size(638, 452)
        Me.Name = "PumpSystem2"
        Me.Text = "PumpSystem2"
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
