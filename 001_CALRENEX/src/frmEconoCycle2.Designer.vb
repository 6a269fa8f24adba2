<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEconoCycle2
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
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblIncentiveCorr As System.Windows.Forms.Label
    Public WithEvents lblHoursCorr As System.Windows.Forms.Label
    Public WithEvents lblSaveKWhCorr As System.Windows.Forms.Label
    Public WithEvents lblPropKWhCorr As System.Windows.Forms.Label
    Public WithEvents lblBaseKWhCorr As System.Windows.Forms.Label
    Public WithEvents lblwthrcorr As System.Windows.Forms.Label
    Public WithEvents lblIncentive As System.Windows.Forms.Label
    Public WithEvents lblHours As System.Windows.Forms.Label
    Public WithEvents lblSaveKWh As System.Windows.Forms.Label
    Public WithEvents lblPropKWh As System.Windows.Forms.Label
    Public WithEvents lblBaseKWh As System.Windows.Forms.Label
    Public WithEvents lblkWhperyr As System.Windows.Forms.Label
    Public WithEvents lblHoursperYr As System.Windows.Forms.Label
    Public WithEvents _lblIncentiveTitle_3 As System.Windows.Forms.Label
    Public WithEvents lblEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblSysRunTime As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblModOnOff As System.Windows.Forms.Label
    Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
    Public WithEvents lbl3 As System.Windows.Forms.Label
    Public WithEvents lbl2 As System.Windows.Forms.Label
    Public WithEvents lbl1 As System.Windows.Forms.Label
    Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblIncentiveTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblIncentiveDesc = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblIncentiveCorr = New System.Windows.Forms.Label
        Me.lblHoursCorr = New System.Windows.Forms.Label
        Me.lblSaveKWhCorr = New System.Windows.Forms.Label
        Me.lblPropKWhCorr = New System.Windows.Forms.Label
        Me.lblBaseKWhCorr = New System.Windows.Forms.Label
        Me.lblwthrcorr = New System.Windows.Forms.Label
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.lblSaveKWh = New System.Windows.Forms.Label
        Me.lblPropKWh = New System.Windows.Forms.Label
        Me.lblBaseKWh = New System.Windows.Forms.Label
        Me.lblkWhperyr = New System.Windows.Forms.Label
        Me.lblHoursperYr = New System.Windows.Forms.Label
        Me._lblIncentiveTitle_3 = New System.Windows.Forms.Label
        Me.lblEnerSvgs = New System.Windows.Forms.Label
        Me.lblSysRunTime = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblModOnOff = New System.Windows.Forms.Label
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label
        Me.lblIncentiveTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.lblIRR = New System.Windows.Forms.Label
        Me.lblIRRlabel = New System.Windows.Forms.Label
        Me.lblPBP = New System.Windows.Forms.Label
        Me.lblPBPlabel = New System.Windows.Forms.Label
        Me.lblNPV = New System.Windows.Forms.Label
        Me.lblNPVLable = New System.Windows.Forms.Label
        Me.fraHeader.SuspendLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblIncentiveDesc
        '
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(7, 330)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(249, 17)
        Me.lblIncentiveDesc.TabIndex = 11
        Me.lblIncentiveDesc.Text = "Incentive  (@ $XXXX kWh/yr)"
        Me.lblIncentiveDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblIncentiveDesc, "kWh/yr saved X $.0185/kWh")
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl1.Location = New System.Drawing.Point(8, 152)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl1.Size = New System.Drawing.Size(249, 17)
        Me.lbl1.TabIndex = 8
        Me.lbl1.Text = "Energy  w/o Economy Cycle"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbl1, "System Type determines baseline")
        '
        'fraHeader
        '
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
        Me.fraHeader.TabIndex = 13
        Me.fraHeader.TabStop = False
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
        Me.lblProjName.TabIndex = 18
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'lblSubmitLevel
        '
        Me.lblSubmitLevel.AutoSize = True
        Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSubmitLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmitLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubmitLevel.Location = New System.Drawing.Point(16, 8)
        Me.lblSubmitLevel.Name = "lblSubmitLevel"
        Me.lblSubmitLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
        Me.lblSubmitLevel.TabIndex = 16
        Me.lblSubmitLevel.Text = "**"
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
        Me.lblFormTitle.TabIndex = 15
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSheetID.TabIndex = 14
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIncentiveCorr
        '
        Me.lblIncentiveCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentiveCorr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentiveCorr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveCorr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveCorr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveCorr.Location = New System.Drawing.Point(375, 330)
        Me.lblIncentiveCorr.Name = "lblIncentiveCorr"
        Me.lblIncentiveCorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveCorr.Size = New System.Drawing.Size(90, 17)
        Me.lblIncentiveCorr.TabIndex = 37
        Me.lblIncentiveCorr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncentiveCorr.Visible = False
        '
        'lblHoursCorr
        '
        Me.lblHoursCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHoursCorr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHoursCorr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHoursCorr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoursCorr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHoursCorr.Location = New System.Drawing.Point(368, 280)
        Me.lblHoursCorr.Name = "lblHoursCorr"
        Me.lblHoursCorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHoursCorr.Size = New System.Drawing.Size(121, 17)
        Me.lblHoursCorr.TabIndex = 36
        Me.lblHoursCorr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHoursCorr.Visible = False
        '
        'lblSaveKWhCorr
        '
        Me.lblSaveKWhCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWhCorr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWhCorr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWhCorr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWhCorr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWhCorr.Location = New System.Drawing.Point(368, 200)
        Me.lblSaveKWhCorr.Name = "lblSaveKWhCorr"
        Me.lblSaveKWhCorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWhCorr.Size = New System.Drawing.Size(121, 17)
        Me.lblSaveKWhCorr.TabIndex = 35
        Me.lblSaveKWhCorr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSaveKWhCorr.Visible = False
        '
        'lblPropKWhCorr
        '
        Me.lblPropKWhCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWhCorr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWhCorr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWhCorr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWhCorr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWhCorr.Location = New System.Drawing.Point(368, 168)
        Me.lblPropKWhCorr.Name = "lblPropKWhCorr"
        Me.lblPropKWhCorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWhCorr.Size = New System.Drawing.Size(121, 17)
        Me.lblPropKWhCorr.TabIndex = 34
        Me.lblPropKWhCorr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPropKWhCorr.Visible = False
        '
        'lblBaseKWhCorr
        '
        Me.lblBaseKWhCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWhCorr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWhCorr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWhCorr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWhCorr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWhCorr.Location = New System.Drawing.Point(368, 152)
        Me.lblBaseKWhCorr.Name = "lblBaseKWhCorr"
        Me.lblBaseKWhCorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWhCorr.Size = New System.Drawing.Size(121, 17)
        Me.lblBaseKWhCorr.TabIndex = 33
        Me.lblBaseKWhCorr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseKWhCorr.Visible = False
        '
        'lblwthrcorr
        '
        Me.lblwthrcorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblwthrcorr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblwthrcorr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwthrcorr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwthrcorr.Location = New System.Drawing.Point(368, 128)
        Me.lblwthrcorr.Name = "lblwthrcorr"
        Me.lblwthrcorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblwthrcorr.Size = New System.Drawing.Size(121, 17)
        Me.lblwthrcorr.TabIndex = 32
        Me.lblwthrcorr.Text = "Weather Correction"
        Me.lblwthrcorr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblwthrcorr.Visible = False
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(279, 330)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentive.TabIndex = 31
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHours
        '
        Me.lblHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHours.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHours.Location = New System.Drawing.Point(280, 280)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHours.Size = New System.Drawing.Size(81, 17)
        Me.lblHours.TabIndex = 30
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHours.Visible = False
        '
        'lblSaveKWh
        '
        Me.lblSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWh.Location = New System.Drawing.Point(280, 200)
        Me.lblSaveKWh.Name = "lblSaveKWh"
        Me.lblSaveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKWh.TabIndex = 29
        Me.lblSaveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKWh
        '
        Me.lblPropKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWh.Location = New System.Drawing.Point(280, 168)
        Me.lblPropKWh.Name = "lblPropKWh"
        Me.lblPropKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKWh.TabIndex = 28
        Me.lblPropKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKWh
        '
        Me.lblBaseKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWh.Location = New System.Drawing.Point(280, 152)
        Me.lblBaseKWh.Name = "lblBaseKWh"
        Me.lblBaseKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKWh.TabIndex = 27
        Me.lblBaseKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblkWhperyr
        '
        Me.lblkWhperyr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkWhperyr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWhperyr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWhperyr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWhperyr.Location = New System.Drawing.Point(280, 128)
        Me.lblkWhperyr.Name = "lblkWhperyr"
        Me.lblkWhperyr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWhperyr.Size = New System.Drawing.Size(81, 17)
        Me.lblkWhperyr.TabIndex = 23
        Me.lblkWhperyr.Text = "kWh/yr"
        Me.lblkWhperyr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHoursperYr
        '
        Me.lblHoursperYr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHoursperYr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHoursperYr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoursperYr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHoursperYr.Location = New System.Drawing.Point(280, 256)
        Me.lblHoursperYr.Name = "lblHoursperYr"
        Me.lblHoursperYr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHoursperYr.Size = New System.Drawing.Size(81, 17)
        Me.lblHoursperYr.TabIndex = 22
        Me.lblHoursperYr.Text = "Hours/Year"
        Me.lblHoursperYr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHoursperYr.Visible = False
        '
        '_lblIncentiveTitle_3
        '
        Me._lblIncentiveTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblIncentiveTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIncentiveTitle_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIncentiveTitle_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveTitle.SetIndex(Me._lblIncentiveTitle_3, CType(3, Short))
        Me._lblIncentiveTitle_3.Location = New System.Drawing.Point(207, 306)
        Me._lblIncentiveTitle_3.Name = "_lblIncentiveTitle_3"
        Me._lblIncentiveTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIncentiveTitle_3.Size = New System.Drawing.Size(217, 17)
        Me._lblIncentiveTitle_3.TabIndex = 21
        Me._lblIncentiveTitle_3.Text = "Incentive"
        Me._lblIncentiveTitle_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEnerSvgs
        '
        Me.lblEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnerSvgs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnerSvgs.Location = New System.Drawing.Point(208, 96)
        Me.lblEnerSvgs.Name = "lblEnerSvgs"
        Me.lblEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnerSvgs.Size = New System.Drawing.Size(217, 17)
        Me.lblEnerSvgs.TabIndex = 20
        Me.lblEnerSvgs.Text = "Energy Savings Estimate"
        Me.lblEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSysRunTime
        '
        Me.lblSysRunTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSysRunTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSysRunTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSysRunTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSysRunTime.Location = New System.Drawing.Point(207, 232)
        Me.lblSysRunTime.Name = "lblSysRunTime"
        Me.lblSysRunTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSysRunTime.Size = New System.Drawing.Size(217, 17)
        Me.lblSysRunTime.TabIndex = 19
        Me.lblSysRunTime.Text = "HVAC System Runtime Hours"
        Me.lblSysRunTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSysRunTime.Visible = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(280, 192)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(80, 2)
        Me.Line1.TabIndex = 38
        '
        'lblModOnOff
        '
        Me.lblModOnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblModOnOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModOnOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModOnOff.ForeColor = System.Drawing.Color.Black
        Me.lblModOnOff.Location = New System.Drawing.Point(8, 280)
        Me.lblModOnOff.Name = "lblModOnOff"
        Me.lblModOnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModOnOff.Size = New System.Drawing.Size(249, 17)
        Me.lblModOnOff.TabIndex = 12
        Me.lblModOnOff.Text = "Mod. or ON/Off Operation -Form 2"
        Me.lblModOnOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblModOnOff.Visible = False
        '
        'lbl3
        '
        Me.lbl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl3.Location = New System.Drawing.Point(144, 200)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl3.Size = New System.Drawing.Size(113, 17)
        Me.lbl3.TabIndex = 10
        Me.lbl3.Text = "Savings"
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl2.Location = New System.Drawing.Point(8, 168)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl2.Size = New System.Drawing.Size(249, 17)
        Me.lbl2.TabIndex = 9
        Me.lbl2.Text = "Energy w/ Economy Cycle"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMeasEnerSvgs
        '
        Me.lblMeasEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasEnerSvgs.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasEnerSvgs.Location = New System.Drawing.Point(88, 56)
        Me.lblMeasEnerSvgs.Name = "lblMeasEnerSvgs"
        Me.lblMeasEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasEnerSvgs.Size = New System.Drawing.Size(465, 25)
        Me.lblMeasEnerSvgs.TabIndex = 7
        Me.lblMeasEnerSvgs.Text = "Measure Energy Savings, Runtime Hours && Incentive "
        Me.lblMeasEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.PercentOfFormClientArea
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 376)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 56
        '
        'lblIRR
        '
        Me.lblIRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIRR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRR.Location = New System.Drawing.Point(516, 353)
        Me.lblIRR.Name = "lblIRR"
        Me.lblIRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRR.Size = New System.Drawing.Size(80, 17)
        Me.lblIRR.TabIndex = 153
        Me.lblIRR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIRRlabel
        '
        Me.lblIRRlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIRRlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRRlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRlabel.Location = New System.Drawing.Point(372, 353)
        Me.lblIRRlabel.Name = "lblIRRlabel"
        Me.lblIRRlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRRlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblIRRlabel.TabIndex = 152
        Me.lblIRRlabel.Text = "Internal Rate of Return"
        Me.lblIRRlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPBP
        '
        Me.lblPBP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPBP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPBP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBP.Location = New System.Drawing.Point(516, 330)
        Me.lblPBP.Name = "lblPBP"
        Me.lblPBP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBP.Size = New System.Drawing.Size(80, 17)
        Me.lblPBP.TabIndex = 151
        Me.lblPBP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPBPlabel
        '
        Me.lblPBPlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPBPlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBPlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBPlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBPlabel.Location = New System.Drawing.Point(373, 330)
        Me.lblPBPlabel.Name = "lblPBPlabel"
        Me.lblPBPlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBPlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblPBPlabel.TabIndex = 150
        Me.lblPBPlabel.Text = "Payback Period"
        Me.lblPBPlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNPV
        '
        Me.lblNPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNPV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNPV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPV.Location = New System.Drawing.Point(280, 353)
        Me.lblNPV.Name = "lblNPV"
        Me.lblNPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPV.Size = New System.Drawing.Size(81, 17)
        Me.lblNPV.TabIndex = 149
        Me.lblNPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNPVLable
        '
        Me.lblNPVLable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNPVLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPVLable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPVLable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPVLable.Location = New System.Drawing.Point(8, 353)
        Me.lblNPVLable.Name = "lblNPVLable"
        Me.lblNPVLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPVLable.Size = New System.Drawing.Size(249, 17)
        Me.lblNPVLable.TabIndex = 148
        Me.lblNPVLable.Text = "Net Present Value"
        Me.lblNPVLable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmEconoCycle2
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 430)
        Me.Controls.Add(Me.lblIRR)
        Me.Controls.Add(Me.lblIRRlabel)
        Me.Controls.Add(Me.lblPBP)
        Me.Controls.Add(Me.lblPBPlabel)
        Me.Controls.Add(Me.lblNPV)
        Me.Controls.Add(Me.lblNPVLable)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblIncentiveCorr)
        Me.Controls.Add(Me.lblHoursCorr)
        Me.Controls.Add(Me.lblSaveKWhCorr)
        Me.Controls.Add(Me.lblPropKWhCorr)
        Me.Controls.Add(Me.lblBaseKWhCorr)
        Me.Controls.Add(Me.lblwthrcorr)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.lblSaveKWh)
        Me.Controls.Add(Me.lblPropKWh)
        Me.Controls.Add(Me.lblBaseKWh)
        Me.Controls.Add(Me.lblkWhperyr)
        Me.Controls.Add(Me.lblHoursperYr)
        Me.Controls.Add(Me._lblIncentiveTitle_3)
        Me.Controls.Add(Me.lblEnerSvgs)
        Me.Controls.Add(Me.lblSysRunTime)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblModOnOff)
        Me.Controls.Add(Me.lblIncentiveDesc)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmEconoCycle2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents lblIRR As System.Windows.Forms.Label
    Public WithEvents lblIRRlabel As System.Windows.Forms.Label
    Public WithEvents lblPBP As System.Windows.Forms.Label
    Public WithEvents lblPBPlabel As System.Windows.Forms.Label
    Public WithEvents lblNPV As System.Windows.Forms.Label
    Public WithEvents lblNPVLable As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
#End Region
End Class
