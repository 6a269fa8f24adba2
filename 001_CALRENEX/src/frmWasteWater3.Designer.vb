Option Strict Off
Option Explicit On
Partial Class frmWasteWater3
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
    Public WithEvents lblMeasEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblIncentiveTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblProposed As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
    Public WithEvents _lblIncentiveTitle_3 As System.Windows.Forms.Label
    Public WithEvents lblIncentive As System.Windows.Forms.Label
    Public WithEvents lblConstSp As System.Windows.Forms.Label
    Public WithEvents lblkW As System.Windows.Forms.Label
    Public WithEvents lblPropDemEner As System.Windows.Forms.Label
    Public WithEvents lblSavingsResults As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblDemEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblkWhperyr As System.Windows.Forms.Label
    Public WithEvents lblSaveKWh As System.Windows.Forms.Label
    Public WithEvents lblSaveKW As System.Windows.Forms.Label
    Public WithEvents lblPropKWh As System.Windows.Forms.Label
    Public WithEvents lblBaseKWh As System.Windows.Forms.Label
    Public WithEvents lblPropKW As System.Windows.Forms.Label
    Public WithEvents lblBaseKW As System.Windows.Forms.Label
    Public WithEvents lblWarningMsg As System.Windows.Forms.Label
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents lblIRR As System.Windows.Forms.Label
    Public WithEvents lblPBP As System.Windows.Forms.Label
    Public WithEvents lblNPV As System.Windows.Forms.Label
    Public WithEvents lblNPVLable As System.Windows.Forms.Label
    Public WithEvents lblIRRlabel As System.Windows.Forms.Label
    Public WithEvents lblPBPlabel As System.Windows.Forms.Label
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblIncentiveDesc = New System.Windows.Forms.Label
        Me.lblConstSp = New System.Windows.Forms.Label
        Me.lblWarningMsg = New System.Windows.Forms.Label
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblMeasEnerSvgs = New System.Windows.Forms.Label
        Me.lblIncentiveTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.lblProposed = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me._lblIncentiveTitle_3 = New System.Windows.Forms.Label
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.lblkW = New System.Windows.Forms.Label
        Me.lblPropDemEner = New System.Windows.Forms.Label
        Me.lblSavingsResults = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblDemEnerSvgs = New System.Windows.Forms.Label
        Me.lblkWhperyr = New System.Windows.Forms.Label
        Me.lblSaveKWh = New System.Windows.Forms.Label
        Me.lblSaveKW = New System.Windows.Forms.Label
        Me.lblPropKWh = New System.Windows.Forms.Label
        Me.lblBaseKWh = New System.Windows.Forms.Label
        Me.lblPropKW = New System.Windows.Forms.Label
        Me.lblBaseKW = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.lblIRR = New System.Windows.Forms.Label
        Me.lblPBP = New System.Windows.Forms.Label
        Me.lblNPV = New System.Windows.Forms.Label
        Me.lblNPVLable = New System.Windows.Forms.Label
        Me.lblIRRlabel = New System.Windows.Forms.Label
        Me.lblPBPlabel = New System.Windows.Forms.Label
        Me.fraHeader.SuspendLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProposed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblIncentiveDesc
        '
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(16, 256)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(249, 17)
        Me.lblIncentiveDesc.TabIndex = 51
        Me.lblIncentiveDesc.Text = "Incentive  (@ $XXXX kWh/yr)"
        Me.ToolTip1.SetToolTip(Me.lblIncentiveDesc, "kWh/yr saved X $.0185/kWh")
        '
        'lblConstSp
        '
        Me.lblConstSp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblConstSp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConstSp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConstSp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConstSp.Location = New System.Drawing.Point(16, 152)
        Me.lblConstSp.Name = "lblConstSp"
        Me.lblConstSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConstSp.Size = New System.Drawing.Size(249, 17)
        Me.lblConstSp.TabIndex = 48
        Me.lblConstSp.Text = "Existing Equipment"
        Me.ToolTip1.SetToolTip(Me.lblConstSp, "System Type determines baseline")
        '
        'lblWarningMsg
        '
        Me.lblWarningMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWarningMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWarningMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarningMsg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWarningMsg.Location = New System.Drawing.Point(92, 319)
        Me.lblWarningMsg.Name = "lblWarningMsg"
        Me.lblWarningMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarningMsg.Size = New System.Drawing.Size(424, 17)
        Me.lblWarningMsg.TabIndex = 53
        Me.lblWarningMsg.Text = "WARNING: Estimated demand appears to exceed equipment capacity"
        Me.lblWarningMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.fraHeader.TabIndex = 17
        Me.fraHeader.TabStop = False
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
        Me.lblProjName.TabIndex = 22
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
        Me.lblProjSponsor.Location = New System.Drawing.Point(608, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 21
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
        Me.lblSubmitLevel.TabIndex = 20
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
        Me.lblFormTitle.TabIndex = 19
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblSheetID.TabIndex = 18
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblMeasEnerSvgs.Text = "Measure Energy Savings && Incentive "
        Me.lblMeasEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIncentiveTitle_3
        '
        Me._lblIncentiveTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblIncentiveTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIncentiveTitle_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIncentiveTitle_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblIncentiveTitle_3.Location = New System.Drawing.Point(216, 232)
        Me._lblIncentiveTitle_3.Name = "_lblIncentiveTitle_3"
        Me._lblIncentiveTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIncentiveTitle_3.Size = New System.Drawing.Size(217, 17)
        Me._lblIncentiveTitle_3.TabIndex = 50
        Me._lblIncentiveTitle_3.Text = "Incentive"
        Me._lblIncentiveTitle_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(280, 256)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentive.TabIndex = 49
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblkW
        '
        Me.lblkW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkW.Location = New System.Drawing.Point(280, 128)
        Me.lblkW.Name = "lblkW"
        Me.lblkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkW.Size = New System.Drawing.Size(81, 17)
        Me.lblkW.TabIndex = 47
        Me.lblkW.Text = "kW"
        Me.lblkW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPropDemEner
        '
        Me.lblPropDemEner.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPropDemEner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropDemEner.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropDemEner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropDemEner.Location = New System.Drawing.Point(16, 168)
        Me.lblPropDemEner.Name = "lblPropDemEner"
        Me.lblPropDemEner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropDemEner.Size = New System.Drawing.Size(249, 17)
        Me.lblPropDemEner.TabIndex = 46
        Me.lblPropDemEner.Text = "Proposed Equipment"
        '
        'lblSavingsResults
        '
        Me.lblSavingsResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSavingsResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSavingsResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSavingsResults.Location = New System.Drawing.Point(152, 200)
        Me.lblSavingsResults.Name = "lblSavingsResults"
        Me.lblSavingsResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSavingsResults.Size = New System.Drawing.Size(113, 17)
        Me.lblSavingsResults.TabIndex = 45
        Me.lblSavingsResults.Text = "Savings"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(280, 192)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(168, 2)
        Me.Line1.TabIndex = 52
        '
        'lblDemEnerSvgs
        '
        Me.lblDemEnerSvgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDemEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemEnerSvgs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemEnerSvgs.Location = New System.Drawing.Point(176, 96)
        Me.lblDemEnerSvgs.Name = "lblDemEnerSvgs"
        Me.lblDemEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemEnerSvgs.Size = New System.Drawing.Size(288, 17)
        Me.lblDemEnerSvgs.TabIndex = 44
        Me.lblDemEnerSvgs.Text = "Demand && Energy Savings Estimate"
        Me.lblDemEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblkWhperyr
        '
        Me.lblkWhperyr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblkWhperyr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWhperyr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWhperyr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWhperyr.Location = New System.Drawing.Point(368, 128)
        Me.lblkWhperyr.Name = "lblkWhperyr"
        Me.lblkWhperyr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWhperyr.Size = New System.Drawing.Size(81, 17)
        Me.lblkWhperyr.TabIndex = 43
        Me.lblkWhperyr.Text = "kWh/yr"
        Me.lblkWhperyr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSaveKWh
        '
        Me.lblSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWh.Location = New System.Drawing.Point(368, 200)
        Me.lblSaveKWh.Name = "lblSaveKWh"
        Me.lblSaveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKWh.TabIndex = 42
        Me.lblSaveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveKW
        '
        Me.lblSaveKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKW.Location = New System.Drawing.Point(280, 200)
        Me.lblSaveKW.Name = "lblSaveKW"
        Me.lblSaveKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKW.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKW.TabIndex = 41
        Me.lblSaveKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKWh
        '
        Me.lblPropKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWh.Location = New System.Drawing.Point(368, 168)
        Me.lblPropKWh.Name = "lblPropKWh"
        Me.lblPropKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKWh.TabIndex = 40
        Me.lblPropKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKWh
        '
        Me.lblBaseKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWh.Location = New System.Drawing.Point(368, 152)
        Me.lblBaseKWh.Name = "lblBaseKWh"
        Me.lblBaseKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKWh.TabIndex = 39
        Me.lblBaseKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKW
        '
        Me.lblPropKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKW.Location = New System.Drawing.Point(280, 168)
        Me.lblPropKW.Name = "lblPropKW"
        Me.lblPropKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKW.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKW.TabIndex = 38
        Me.lblPropKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKW
        '
        Me.lblBaseKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKW.Location = New System.Drawing.Point(280, 152)
        Me.lblBaseKW.Name = "lblBaseKW"
        Me.lblBaseKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKW.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKW.TabIndex = 37
        Me.lblBaseKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleAllWithParent
        Me.ScaleLayout1.IsSPCForm = True
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 368)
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
        Me.lblIRR.Location = New System.Drawing.Point(522, 282)
        Me.lblIRR.Name = "lblIRR"
        Me.lblIRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRR.Size = New System.Drawing.Size(80, 17)
        Me.lblIRR.TabIndex = 135
        Me.lblIRR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPBP
        '
        Me.lblPBP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPBP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPBP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBP.Location = New System.Drawing.Point(522, 256)
        Me.lblPBP.Name = "lblPBP"
        Me.lblPBP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBP.Size = New System.Drawing.Size(80, 17)
        Me.lblPBP.TabIndex = 133
        Me.lblPBP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNPV
        '
        Me.lblNPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblNPV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNPV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPV.Location = New System.Drawing.Point(280, 282)
        Me.lblNPV.Name = "lblNPV"
        Me.lblNPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPV.Size = New System.Drawing.Size(81, 17)
        Me.lblNPV.TabIndex = 131
        Me.lblNPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNPVLable
        '
        Me.lblNPVLable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNPVLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPVLable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPVLable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPVLable.Location = New System.Drawing.Point(16, 282)
        Me.lblNPVLable.Name = "lblNPVLable"
        Me.lblNPVLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPVLable.Size = New System.Drawing.Size(248, 17)
        Me.lblNPVLable.TabIndex = 130
        Me.lblNPVLable.Text = "Net Present Value"
        Me.lblNPVLable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIRRlabel
        '
        Me.lblIRRlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIRRlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIRRlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRlabel.Location = New System.Drawing.Point(368, 282)
        Me.lblIRRlabel.Name = "lblIRRlabel"
        Me.lblIRRlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIRRlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblIRRlabel.TabIndex = 137
        Me.lblIRRlabel.Text = "Internal Rate of Return"
        Me.lblIRRlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPBPlabel
        '
        Me.lblPBPlabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPBPlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPBPlabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPBPlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPBPlabel.Location = New System.Drawing.Point(368, 255)
        Me.lblPBPlabel.Name = "lblPBPlabel"
        Me.lblPBPlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPBPlabel.Size = New System.Drawing.Size(137, 17)
        Me.lblPBPlabel.TabIndex = 136
        Me.lblPBPlabel.Text = "Payback Period"
        Me.lblPBPlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmWasteWater3
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 430)
        Me.Controls.Add(Me.lblIRRlabel)
        Me.Controls.Add(Me.lblPBPlabel)
        Me.Controls.Add(Me.lblIRR)
        Me.Controls.Add(Me.lblPBP)
        Me.Controls.Add(Me.lblNPV)
        Me.Controls.Add(Me.lblNPVLable)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblWarningMsg)
        Me.Controls.Add(Me.lblIncentiveDesc)
        Me.Controls.Add(Me._lblIncentiveTitle_3)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.lblConstSp)
        Me.Controls.Add(Me.lblkW)
        Me.Controls.Add(Me.lblPropDemEner)
        Me.Controls.Add(Me.lblSavingsResults)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblDemEnerSvgs)
        Me.Controls.Add(Me.lblkWhperyr)
        Me.Controls.Add(Me.lblSaveKWh)
        Me.Controls.Add(Me.lblSaveKW)
        Me.Controls.Add(Me.lblPropKWh)
        Me.Controls.Add(Me.lblBaseKWh)
        Me.Controls.Add(Me.lblPropKW)
        Me.Controls.Add(Me.lblBaseKW)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblMeasEnerSvgs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 456)
        Me.Name = "frmWasteWater3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.lblIncentiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProposed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
