<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAirComp04_6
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
        txtBaseline = New Object() {txtBaselineFlow0, txtBaselineFlow1, txtBaselineFlow2, txtBaselineFlow3}
        txtProposed = New Object() {txtProposedFlow0, txtProposedFlow1, txtProposedFlow2, txtProposedFlow3}
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents lblInputHeader As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkHasFlowController As System.Windows.Forms.CheckBox
    Friend WithEvents chkHasSequencer As System.Windows.Forms.CheckBox
    Friend WithEvents chkHasStorage As System.Windows.Forms.CheckBox
    Friend WithEvents chkHasReplacement As System.Windows.Forms.CheckBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlCompressorReplacement As System.Windows.Forms.Panel
    Friend WithEvents pnlFlowController As System.Windows.Forms.Panel
    Friend WithEvents pnlStorageUpgrade As System.Windows.Forms.Panel
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbNewOps1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNewOps2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNewOps0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCompressorChange0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCompressorChange1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCompressorChange2 As System.Windows.Forms.ComboBox
    Public WithEvents lblCompressor1 As System.Windows.Forms.Label
    Public WithEvents lblCompressor2 As System.Windows.Forms.Label
    Public WithEvents lblCompressor0 As System.Windows.Forms.Label
    Public WithEvents lblNewOps2 As System.Windows.Forms.Label
    Public WithEvents lblNewOps1 As System.Windows.Forms.Label
    Public WithEvents lblNewOps0 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtNewUpstreamPressure As System.Windows.Forms.TextBox
    Public WithEvents txtNewDownstreamPressure As System.Windows.Forms.TextBox
    Public WithEvents txtUpstreamVolume As System.Windows.Forms.TextBox
    Public WithEvents txtDownstreamVolume As System.Windows.Forms.TextBox
    Public WithEvents txtTotalAddedVolume As System.Windows.Forms.TextBox
    Public WithEvents txtUpstreamPercentage As System.Windows.Forms.TextBox
    Public WithEvents txtUnregulatedFlow As System.Windows.Forms.TextBox
    Public WithEvents txtLeakageFlow As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Friend WithEvents pnlIncreasedLoad As System.Windows.Forms.Panel
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblAirflowIncrease0 As System.Windows.Forms.Label
    Public WithEvents txtAirflowIncrease0 As System.Windows.Forms.TextBox
    Public WithEvents lblAirflowIncrease1 As System.Windows.Forms.Label
    Public WithEvents txtAirflowIncrease1 As System.Windows.Forms.TextBox
    Public WithEvents lblAirflowIncrease2 As System.Windows.Forms.Label
    Public WithEvents txtAirflowIncrease2 As System.Windows.Forms.TextBox
    Public WithEvents lblAirflowIncrease3 As System.Windows.Forms.Label
    Public WithEvents txtAirflowIncrease3 As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents txtBaselineFlow0 As System.Windows.Forms.TextBox
    Public WithEvents txtBaselineFlow1 As System.Windows.Forms.TextBox
    Public WithEvents txtBaselineFlow2 As System.Windows.Forms.TextBox
    Public WithEvents txtBaselineFlow3 As System.Windows.Forms.TextBox
    Public WithEvents txtProposedFlow0 As System.Windows.Forms.TextBox
    Public WithEvents txtProposedFlow1 As System.Windows.Forms.TextBox
    Public WithEvents txtProposedFlow2 As System.Windows.Forms.TextBox
    Public WithEvents txtProposedFlow3 As System.Windows.Forms.TextBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents Label14 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtNewUpstreamPressure = New System.Windows.Forms.TextBox
        Me.txtUnregulatedFlow = New System.Windows.Forms.TextBox
        Me.txtUpstreamVolume = New System.Windows.Forms.TextBox
        Me.txtNewDownstreamPressure = New System.Windows.Forms.TextBox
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
        Me.lblInputHeader = New System.Windows.Forms.Label
        Me.txtTotalAddedVolume = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkHasFlowController = New System.Windows.Forms.CheckBox
        Me.chkHasSequencer = New System.Windows.Forms.CheckBox
        Me.chkHasStorage = New System.Windows.Forms.CheckBox
        Me.chkHasReplacement = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlCompressorReplacement = New System.Windows.Forms.Panel
        Me.cmbCompressorChange2 = New System.Windows.Forms.ComboBox
        Me.cmbCompressorChange1 = New System.Windows.Forms.ComboBox
        Me.cmbCompressorChange0 = New System.Windows.Forms.ComboBox
        Me.lblNewOps2 = New System.Windows.Forms.Label
        Me.lblNewOps1 = New System.Windows.Forms.Label
        Me.lblNewOps0 = New System.Windows.Forms.Label
        Me.cmbNewOps1 = New System.Windows.Forms.ComboBox
        Me.lblCompressor1 = New System.Windows.Forms.Label
        Me.cmbNewOps2 = New System.Windows.Forms.ComboBox
        Me.lblCompressor2 = New System.Windows.Forms.Label
        Me.cmbNewOps0 = New System.Windows.Forms.ComboBox
        Me.lblCompressor0 = New System.Windows.Forms.Label
        Me.pnlFlowController = New System.Windows.Forms.Panel
        Me.txtLeakageFlow = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDownstreamVolume = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlStorageUpgrade = New System.Windows.Forms.Panel
        Me.txtUpstreamPercentage = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.pnlIncreasedLoad = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtProposedFlow3 = New System.Windows.Forms.TextBox
        Me.txtProposedFlow2 = New System.Windows.Forms.TextBox
        Me.txtProposedFlow1 = New System.Windows.Forms.TextBox
        Me.txtProposedFlow0 = New System.Windows.Forms.TextBox
        Me.txtBaselineFlow3 = New System.Windows.Forms.TextBox
        Me.txtBaselineFlow2 = New System.Windows.Forms.TextBox
        Me.txtBaselineFlow1 = New System.Windows.Forms.TextBox
        Me.txtBaselineFlow0 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblAirflowIncrease3 = New System.Windows.Forms.Label
        Me.txtAirflowIncrease3 = New System.Windows.Forms.TextBox
        Me.lblAirflowIncrease2 = New System.Windows.Forms.Label
        Me.txtAirflowIncrease2 = New System.Windows.Forms.TextBox
        Me.lblAirflowIncrease1 = New System.Windows.Forms.Label
        Me.txtAirflowIncrease1 = New System.Windows.Forms.TextBox
        Me.lblAirflowIncrease0 = New System.Windows.Forms.Label
        Me.txtAirflowIncrease0 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.fraHeader.SuspendLayout()
        Me.pnlCompressorReplacement.SuspendLayout()
        Me.pnlFlowController.SuspendLayout()
        Me.pnlStorageUpgrade.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIncreasedLoad.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNewUpstreamPressure
        '
        Me.txtNewUpstreamPressure.AcceptsReturn = True
        Me.txtNewUpstreamPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewUpstreamPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewUpstreamPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewUpstreamPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewUpstreamPressure.Location = New System.Drawing.Point(352, 8)
        Me.txtNewUpstreamPressure.MaxLength = 48
        Me.txtNewUpstreamPressure.Name = "txtNewUpstreamPressure"
        Me.txtNewUpstreamPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewUpstreamPressure.Size = New System.Drawing.Size(64, 19)
        Me.txtNewUpstreamPressure.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtNewUpstreamPressure, "Proposed nominal compressor discharge pressure")
        '
        'txtUnregulatedFlow
        '
        Me.txtUnregulatedFlow.AcceptsReturn = True
        Me.txtUnregulatedFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtUnregulatedFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnregulatedFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnregulatedFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUnregulatedFlow.Location = New System.Drawing.Point(544, 56)
        Me.txtUnregulatedFlow.MaxLength = 48
        Me.txtUnregulatedFlow.Name = "txtUnregulatedFlow"
        Me.txtUnregulatedFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUnregulatedFlow.Size = New System.Drawing.Size(64, 19)
        Me.txtUnregulatedFlow.TabIndex = 128
        Me.ToolTip1.SetToolTip(Me.txtUnregulatedFlow, "% of flow used by end use equipment without individual regulators")
        '
        'txtUpstreamVolume
        '
        Me.txtUpstreamVolume.AcceptsReturn = True
        Me.txtUpstreamVolume.BackColor = System.Drawing.SystemColors.Window
        Me.txtUpstreamVolume.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUpstreamVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUpstreamVolume.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUpstreamVolume.Location = New System.Drawing.Point(232, 80)
        Me.txtUpstreamVolume.MaxLength = 48
        Me.txtUpstreamVolume.Name = "txtUpstreamVolume"
        Me.txtUpstreamVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUpstreamVolume.Size = New System.Drawing.Size(64, 19)
        Me.txtUpstreamVolume.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtUpstreamVolume, "% of existing total system volume located upstream of proposed controller")
        '
        'txtNewDownstreamPressure
        '
        Me.txtNewDownstreamPressure.AcceptsReturn = True
        Me.txtNewDownstreamPressure.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewDownstreamPressure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewDownstreamPressure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewDownstreamPressure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewDownstreamPressure.Location = New System.Drawing.Point(352, 32)
        Me.txtNewDownstreamPressure.MaxLength = 48
        Me.txtNewDownstreamPressure.Name = "txtNewDownstreamPressure"
        Me.txtNewDownstreamPressure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewDownstreamPressure.Size = New System.Drawing.Size(64, 19)
        Me.txtNewDownstreamPressure.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtNewDownstreamPressure, "Proposed nominal end use pressure")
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
        Me.lblEquipDescp.Text = "Measure Specification"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblInputHeader.Size = New System.Drawing.Size(272, 17)
        Me.lblInputHeader.TabIndex = 60
        Me.lblInputHeader.Text = "Compressor Replacement/Modification"
        '
        'txtTotalAddedVolume
        '
        Me.txtTotalAddedVolume.AcceptsReturn = True
        Me.txtTotalAddedVolume.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalAddedVolume.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotalAddedVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAddedVolume.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalAddedVolume.Location = New System.Drawing.Point(240, 8)
        Me.txtTotalAddedVolume.MaxLength = 48
        Me.txtTotalAddedVolume.Name = "txtTotalAddedVolume"
        Me.txtTotalAddedVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalAddedVolume.Size = New System.Drawing.Size(64, 19)
        Me.txtTotalAddedVolume.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(336, 17)
        Me.Label19.TabIndex = 120
        Me.Label19.Text = "Proposed Nominal Supply (Upstream) Pressure (psig)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(216, 17)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "Total Added Volume (cubic ft)"
        '
        'chkHasFlowController
        '
        Me.chkHasFlowController.Location = New System.Drawing.Point(288, 208)
        Me.chkHasFlowController.Name = "chkHasFlowController"
        Me.chkHasFlowController.Size = New System.Drawing.Size(16, 16)
        Me.chkHasFlowController.TabIndex = 2
        '
        'chkHasSequencer
        '
        Me.chkHasSequencer.Location = New System.Drawing.Point(552, 208)
        Me.chkHasSequencer.Name = "chkHasSequencer"
        Me.chkHasSequencer.Size = New System.Drawing.Size(16, 16)
        Me.chkHasSequencer.TabIndex = 149
        Me.chkHasSequencer.Visible = False
        '
        'chkHasStorage
        '
        Me.chkHasStorage.Location = New System.Drawing.Point(288, 328)
        Me.chkHasStorage.Name = "chkHasStorage"
        Me.chkHasStorage.Size = New System.Drawing.Size(16, 16)
        Me.chkHasStorage.TabIndex = 4
        '
        'chkHasReplacement
        '
        Me.chkHasReplacement.Location = New System.Drawing.Point(288, 112)
        Me.chkHasReplacement.Name = "chkHasReplacement"
        Me.chkHasReplacement.Size = New System.Drawing.Size(16, 16)
        Me.chkHasReplacement.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(312, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(232, 17)
        Me.Label15.TabIndex = 155
        Me.Label15.Text = "Multi-compressor Sequencer Installation"
        Me.Label15.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 208)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(272, 17)
        Me.Label12.TabIndex = 152
        Me.Label12.Text = "Intermediate Flow Controller Installation"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 328)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(272, 17)
        Me.Label3.TabIndex = 157
        Me.Label3.Text = "Storage Upgrade"
        '
        'pnlCompressorReplacement
        '
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbCompressorChange2)
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbCompressorChange1)
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbCompressorChange0)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblNewOps2)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblNewOps1)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblNewOps0)
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbNewOps1)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblCompressor1)
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbNewOps2)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblCompressor2)
        Me.pnlCompressorReplacement.Controls.Add(Me.cmbNewOps0)
        Me.pnlCompressorReplacement.Controls.Add(Me.lblCompressor0)
        Me.ScaleLayout1.SetEnabled(Me.pnlCompressorReplacement, True)
        Me.pnlCompressorReplacement.Location = New System.Drawing.Point(8, 128)
        Me.pnlCompressorReplacement.Name = "pnlCompressorReplacement"
        Me.pnlCompressorReplacement.Size = New System.Drawing.Size(616, 80)
        Me.pnlCompressorReplacement.TabIndex = 1
        '
        'cmbCompressorChange2
        '
        Me.cmbCompressorChange2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompressorChange2.Items.AddRange(New Object() {"No Change", "Replace Compressor", "Change Operating Mode", "Remove/Stand By"})
        Me.cmbCompressorChange2.Location = New System.Drawing.Point(192, 56)
        Me.cmbCompressorChange2.Name = "cmbCompressorChange2"
        Me.cmbCompressorChange2.Size = New System.Drawing.Size(152, 22)
        Me.cmbCompressorChange2.TabIndex = 4
        '
        'cmbCompressorChange1
        '
        Me.cmbCompressorChange1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompressorChange1.Items.AddRange(New Object() {"No Change", "Replace Compressor", "Change Operating Mode", "Remove/Stand By"})
        Me.cmbCompressorChange1.Location = New System.Drawing.Point(192, 32)
        Me.cmbCompressorChange1.Name = "cmbCompressorChange1"
        Me.cmbCompressorChange1.Size = New System.Drawing.Size(152, 22)
        Me.cmbCompressorChange1.TabIndex = 2
        '
        'cmbCompressorChange0
        '
        Me.cmbCompressorChange0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompressorChange0.Items.AddRange(New Object() {"No Change", "Replace Compressor", "Change Operating Mode", "Remove/Stand By"})
        Me.cmbCompressorChange0.Location = New System.Drawing.Point(192, 8)
        Me.cmbCompressorChange0.Name = "cmbCompressorChange0"
        Me.cmbCompressorChange0.Size = New System.Drawing.Size(152, 22)
        Me.cmbCompressorChange0.TabIndex = 0
        '
        'lblNewOps2
        '
        Me.lblNewOps2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNewOps2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewOps2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewOps2.ForeColor = System.Drawing.Color.Black
        Me.lblNewOps2.Location = New System.Drawing.Point(360, 56)
        Me.lblNewOps2.Name = "lblNewOps2"
        Me.lblNewOps2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewOps2.Size = New System.Drawing.Size(96, 17)
        Me.lblNewOps2.TabIndex = 180
        Me.lblNewOps2.Text = "Operating Mode"
        '
        'lblNewOps1
        '
        Me.lblNewOps1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNewOps1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewOps1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewOps1.ForeColor = System.Drawing.Color.Black
        Me.lblNewOps1.Location = New System.Drawing.Point(360, 32)
        Me.lblNewOps1.Name = "lblNewOps1"
        Me.lblNewOps1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewOps1.Size = New System.Drawing.Size(96, 17)
        Me.lblNewOps1.TabIndex = 179
        Me.lblNewOps1.Text = "Operating Mode"
        '
        'lblNewOps0
        '
        Me.lblNewOps0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNewOps0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewOps0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewOps0.ForeColor = System.Drawing.Color.Black
        Me.lblNewOps0.Location = New System.Drawing.Point(360, 8)
        Me.lblNewOps0.Name = "lblNewOps0"
        Me.lblNewOps0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewOps0.Size = New System.Drawing.Size(96, 17)
        Me.lblNewOps0.TabIndex = 178
        Me.lblNewOps0.Text = "Operating Mode"
        '
        'cmbNewOps1
        '
        Me.cmbNewOps1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewOps1.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbNewOps1.Location = New System.Drawing.Point(464, 32)
        Me.cmbNewOps1.Name = "cmbNewOps1"
        Me.cmbNewOps1.Size = New System.Drawing.Size(148, 22)
        Me.cmbNewOps1.TabIndex = 3
        '
        'lblCompressor1
        '
        Me.lblCompressor1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCompressor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressor1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressor1.ForeColor = System.Drawing.Color.Black
        Me.lblCompressor1.Location = New System.Drawing.Point(8, 32)
        Me.lblCompressor1.Name = "lblCompressor1"
        Me.lblCompressor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressor1.Size = New System.Drawing.Size(176, 17)
        Me.lblCompressor1.TabIndex = 177
        Me.lblCompressor1.Text = "Compressor #1"
        '
        'cmbNewOps2
        '
        Me.cmbNewOps2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewOps2.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbNewOps2.Location = New System.Drawing.Point(464, 56)
        Me.cmbNewOps2.Name = "cmbNewOps2"
        Me.cmbNewOps2.Size = New System.Drawing.Size(148, 22)
        Me.cmbNewOps2.TabIndex = 5
        '
        'lblCompressor2
        '
        Me.lblCompressor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCompressor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressor2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressor2.ForeColor = System.Drawing.Color.Black
        Me.lblCompressor2.Location = New System.Drawing.Point(8, 56)
        Me.lblCompressor2.Name = "lblCompressor2"
        Me.lblCompressor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressor2.Size = New System.Drawing.Size(176, 17)
        Me.lblCompressor2.TabIndex = 173
        Me.lblCompressor2.Text = "Compressor #1"
        '
        'cmbNewOps0
        '
        Me.cmbNewOps0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewOps0.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbNewOps0.Location = New System.Drawing.Point(464, 8)
        Me.cmbNewOps0.Name = "cmbNewOps0"
        Me.cmbNewOps0.Size = New System.Drawing.Size(148, 22)
        Me.cmbNewOps0.TabIndex = 1
        '
        'lblCompressor0
        '
        Me.lblCompressor0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCompressor0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressor0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressor0.ForeColor = System.Drawing.Color.Black
        Me.lblCompressor0.Location = New System.Drawing.Point(8, 8)
        Me.lblCompressor0.Name = "lblCompressor0"
        Me.lblCompressor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressor0.Size = New System.Drawing.Size(176, 17)
        Me.lblCompressor0.TabIndex = 169
        Me.lblCompressor0.Text = "Compressor #1"
        '
        'pnlFlowController
        '
        Me.pnlFlowController.Controls.Add(Me.txtUnregulatedFlow)
        Me.pnlFlowController.Controls.Add(Me.txtLeakageFlow)
        Me.pnlFlowController.Controls.Add(Me.Label11)
        Me.pnlFlowController.Controls.Add(Me.Label10)
        Me.pnlFlowController.Controls.Add(Me.txtDownstreamVolume)
        Me.pnlFlowController.Controls.Add(Me.Label6)
        Me.pnlFlowController.Controls.Add(Me.txtUpstreamVolume)
        Me.pnlFlowController.Controls.Add(Me.Label4)
        Me.pnlFlowController.Controls.Add(Me.txtNewDownstreamPressure)
        Me.pnlFlowController.Controls.Add(Me.Label2)
        Me.pnlFlowController.Controls.Add(Me.txtNewUpstreamPressure)
        Me.pnlFlowController.Controls.Add(Me.Label19)
        Me.ScaleLayout1.SetEnabled(Me.pnlFlowController, True)
        Me.pnlFlowController.Location = New System.Drawing.Point(8, 224)
        Me.pnlFlowController.Name = "pnlFlowController"
        Me.pnlFlowController.Size = New System.Drawing.Size(616, 104)
        Me.pnlFlowController.TabIndex = 3
        '
        'txtLeakageFlow
        '
        Me.txtLeakageFlow.AcceptsReturn = True
        Me.txtLeakageFlow.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeakageFlow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeakageFlow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeakageFlow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeakageFlow.Location = New System.Drawing.Point(232, 56)
        Me.txtLeakageFlow.MaxLength = 48
        Me.txtLeakageFlow.Name = "txtLeakageFlow"
        Me.txtLeakageFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeakageFlow.Size = New System.Drawing.Size(64, 19)
        Me.txtLeakageFlow.TabIndex = 127
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(312, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(224, 17)
        Me.Label11.TabIndex = 130
        Me.Label11.Text = "Other Unregulated End Use (% of total)"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(216, 17)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "Leakage Flow (% of total)"
        '
        'txtDownstreamVolume
        '
        Me.txtDownstreamVolume.AcceptsReturn = True
        Me.txtDownstreamVolume.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDownstreamVolume.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDownstreamVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDownstreamVolume.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDownstreamVolume.Location = New System.Drawing.Point(544, 80)
        Me.txtDownstreamVolume.MaxLength = 48
        Me.txtDownstreamVolume.Name = "txtDownstreamVolume"
        Me.txtDownstreamVolume.ReadOnly = True
        Me.txtDownstreamVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDownstreamVolume.Size = New System.Drawing.Size(64, 19)
        Me.txtDownstreamVolume.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(312, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(224, 17)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "Existing Volume Downstream (%)"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(216, 17)
        Me.Label4.TabIndex = 124
        Me.Label4.Text = "Existing Volume Upstream (%)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(336, 17)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Proposed Nominal Operating (Downstream) Pressure (psig)"
        '
        'pnlStorageUpgrade
        '
        Me.pnlStorageUpgrade.Controls.Add(Me.txtUpstreamPercentage)
        Me.pnlStorageUpgrade.Controls.Add(Me.Label5)
        Me.pnlStorageUpgrade.Controls.Add(Me.txtTotalAddedVolume)
        Me.pnlStorageUpgrade.Controls.Add(Me.Label1)
        Me.ScaleLayout1.SetEnabled(Me.pnlStorageUpgrade, True)
        Me.pnlStorageUpgrade.Location = New System.Drawing.Point(8, 344)
        Me.pnlStorageUpgrade.Name = "pnlStorageUpgrade"
        Me.pnlStorageUpgrade.Size = New System.Drawing.Size(616, 32)
        Me.pnlStorageUpgrade.TabIndex = 5
        '
        'txtUpstreamPercentage
        '
        Me.txtUpstreamPercentage.AcceptsReturn = True
        Me.txtUpstreamPercentage.BackColor = System.Drawing.SystemColors.Window
        Me.txtUpstreamPercentage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUpstreamPercentage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUpstreamPercentage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUpstreamPercentage.Location = New System.Drawing.Point(544, 8)
        Me.txtUpstreamPercentage.MaxLength = 48
        Me.txtUpstreamPercentage.Name = "txtUpstreamPercentage"
        Me.txtUpstreamPercentage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUpstreamPercentage.Size = New System.Drawing.Size(64, 19)
        Me.txtUpstreamPercentage.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(312, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(216, 17)
        Me.Label5.TabIndex = 141
        Me.Label5.Text = "Upstream of Flow Controller (%)"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Anchor
        Me.ScaleLayout1.IsSPCForm = True
        '
        'pnlIncreasedLoad
        '
        Me.pnlIncreasedLoad.Controls.Add(Me.Label14)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtProposedFlow3)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtProposedFlow2)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtProposedFlow1)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtProposedFlow0)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtBaselineFlow3)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtBaselineFlow2)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtBaselineFlow1)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtBaselineFlow0)
        Me.pnlIncreasedLoad.Controls.Add(Me.Label13)
        Me.pnlIncreasedLoad.Controls.Add(Me.Label9)
        Me.pnlIncreasedLoad.Controls.Add(Me.Label8)
        Me.pnlIncreasedLoad.Controls.Add(Me.lblAirflowIncrease3)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtAirflowIncrease3)
        Me.pnlIncreasedLoad.Controls.Add(Me.lblAirflowIncrease2)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtAirflowIncrease2)
        Me.pnlIncreasedLoad.Controls.Add(Me.lblAirflowIncrease1)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtAirflowIncrease1)
        Me.pnlIncreasedLoad.Controls.Add(Me.lblAirflowIncrease0)
        Me.pnlIncreasedLoad.Controls.Add(Me.txtAirflowIncrease0)
        Me.pnlIncreasedLoad.Controls.Add(Me.Label7)
        Me.ScaleLayout1.SetEnabled(Me.pnlIncreasedLoad, True)
        Me.pnlIncreasedLoad.Location = New System.Drawing.Point(8, 208)
        Me.pnlIncreasedLoad.Name = "pnlIncreasedLoad"
        Me.pnlIncreasedLoad.Size = New System.Drawing.Size(616, 168)
        Me.pnlIncreasedLoad.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(504, 17)
        Me.Label14.TabIndex = 140
        Me.Label14.Text = "Enter the average airflow increase. For example, if the airflow doubles, enter 10" & _
            "0% increase."
        '
        'txtProposedFlow3
        '
        Me.txtProposedFlow3.AcceptsReturn = True
        Me.txtProposedFlow3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtProposedFlow3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProposedFlow3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposedFlow3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProposedFlow3.Location = New System.Drawing.Point(432, 120)
        Me.txtProposedFlow3.MaxLength = 48
        Me.txtProposedFlow3.Name = "txtProposedFlow3"
        Me.txtProposedFlow3.ReadOnly = True
        Me.txtProposedFlow3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProposedFlow3.Size = New System.Drawing.Size(72, 19)
        Me.txtProposedFlow3.TabIndex = 139
        Me.txtProposedFlow3.TabStop = False
        '
        'txtProposedFlow2
        '
        Me.txtProposedFlow2.AcceptsReturn = True
        Me.txtProposedFlow2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtProposedFlow2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProposedFlow2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposedFlow2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProposedFlow2.Location = New System.Drawing.Point(432, 96)
        Me.txtProposedFlow2.MaxLength = 48
        Me.txtProposedFlow2.Name = "txtProposedFlow2"
        Me.txtProposedFlow2.ReadOnly = True
        Me.txtProposedFlow2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProposedFlow2.Size = New System.Drawing.Size(72, 19)
        Me.txtProposedFlow2.TabIndex = 138
        Me.txtProposedFlow2.TabStop = False
        '
        'txtProposedFlow1
        '
        Me.txtProposedFlow1.AcceptsReturn = True
        Me.txtProposedFlow1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtProposedFlow1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProposedFlow1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposedFlow1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProposedFlow1.Location = New System.Drawing.Point(432, 72)
        Me.txtProposedFlow1.MaxLength = 48
        Me.txtProposedFlow1.Name = "txtProposedFlow1"
        Me.txtProposedFlow1.ReadOnly = True
        Me.txtProposedFlow1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProposedFlow1.Size = New System.Drawing.Size(72, 19)
        Me.txtProposedFlow1.TabIndex = 137
        Me.txtProposedFlow1.TabStop = False
        '
        'txtProposedFlow0
        '
        Me.txtProposedFlow0.AcceptsReturn = True
        Me.txtProposedFlow0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtProposedFlow0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProposedFlow0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProposedFlow0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProposedFlow0.Location = New System.Drawing.Point(432, 48)
        Me.txtProposedFlow0.MaxLength = 48
        Me.txtProposedFlow0.Name = "txtProposedFlow0"
        Me.txtProposedFlow0.ReadOnly = True
        Me.txtProposedFlow0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProposedFlow0.Size = New System.Drawing.Size(72, 19)
        Me.txtProposedFlow0.TabIndex = 136
        Me.txtProposedFlow0.TabStop = False
        '
        'txtBaselineFlow3
        '
        Me.txtBaselineFlow3.AcceptsReturn = True
        Me.txtBaselineFlow3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtBaselineFlow3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaselineFlow3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaselineFlow3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaselineFlow3.Location = New System.Drawing.Point(280, 120)
        Me.txtBaselineFlow3.MaxLength = 48
        Me.txtBaselineFlow3.Name = "txtBaselineFlow3"
        Me.txtBaselineFlow3.ReadOnly = True
        Me.txtBaselineFlow3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaselineFlow3.Size = New System.Drawing.Size(72, 19)
        Me.txtBaselineFlow3.TabIndex = 135
        Me.txtBaselineFlow3.TabStop = False
        '
        'txtBaselineFlow2
        '
        Me.txtBaselineFlow2.AcceptsReturn = True
        Me.txtBaselineFlow2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtBaselineFlow2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaselineFlow2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaselineFlow2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaselineFlow2.Location = New System.Drawing.Point(280, 96)
        Me.txtBaselineFlow2.MaxLength = 48
        Me.txtBaselineFlow2.Name = "txtBaselineFlow2"
        Me.txtBaselineFlow2.ReadOnly = True
        Me.txtBaselineFlow2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaselineFlow2.Size = New System.Drawing.Size(72, 19)
        Me.txtBaselineFlow2.TabIndex = 134
        Me.txtBaselineFlow2.TabStop = False
        '
        'txtBaselineFlow1
        '
        Me.txtBaselineFlow1.AcceptsReturn = True
        Me.txtBaselineFlow1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtBaselineFlow1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaselineFlow1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaselineFlow1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaselineFlow1.Location = New System.Drawing.Point(280, 72)
        Me.txtBaselineFlow1.MaxLength = 48
        Me.txtBaselineFlow1.Name = "txtBaselineFlow1"
        Me.txtBaselineFlow1.ReadOnly = True
        Me.txtBaselineFlow1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaselineFlow1.Size = New System.Drawing.Size(72, 19)
        Me.txtBaselineFlow1.TabIndex = 133
        Me.txtBaselineFlow1.TabStop = False
        '
        'txtBaselineFlow0
        '
        Me.txtBaselineFlow0.AcceptsReturn = True
        Me.txtBaselineFlow0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtBaselineFlow0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaselineFlow0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaselineFlow0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaselineFlow0.Location = New System.Drawing.Point(280, 48)
        Me.txtBaselineFlow0.MaxLength = 48
        Me.txtBaselineFlow0.Name = "txtBaselineFlow0"
        Me.txtBaselineFlow0.ReadOnly = True
        Me.txtBaselineFlow0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaselineFlow0.Size = New System.Drawing.Size(72, 19)
        Me.txtBaselineFlow0.TabIndex = 132
        Me.txtBaselineFlow0.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(432, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "New Flow (ACFM)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(280, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(72, 32)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "Peak Flow (ACFM)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(360, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(64, 32)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "Increase (%)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblAirflowIncrease3
        '
        Me.lblAirflowIncrease3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAirflowIncrease3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirflowIncrease3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirflowIncrease3.ForeColor = System.Drawing.Color.Black
        Me.lblAirflowIncrease3.Location = New System.Drawing.Point(8, 120)
        Me.lblAirflowIncrease3.Name = "lblAirflowIncrease3"
        Me.lblAirflowIncrease3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirflowIncrease3.Size = New System.Drawing.Size(264, 17)
        Me.lblAirflowIncrease3.TabIndex = 128
        Me.lblAirflowIncrease3.Text = "Day Type 1 - "
        '
        'txtAirflowIncrease3
        '
        Me.txtAirflowIncrease3.AcceptsReturn = True
        Me.txtAirflowIncrease3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirflowIncrease3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirflowIncrease3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirflowIncrease3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirflowIncrease3.Location = New System.Drawing.Point(360, 120)
        Me.txtAirflowIncrease3.MaxLength = 48
        Me.txtAirflowIncrease3.Name = "txtAirflowIncrease3"
        Me.txtAirflowIncrease3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirflowIncrease3.Size = New System.Drawing.Size(64, 19)
        Me.txtAirflowIncrease3.TabIndex = 3
        '
        'lblAirflowIncrease2
        '
        Me.lblAirflowIncrease2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAirflowIncrease2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirflowIncrease2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirflowIncrease2.ForeColor = System.Drawing.Color.Black
        Me.lblAirflowIncrease2.Location = New System.Drawing.Point(8, 96)
        Me.lblAirflowIncrease2.Name = "lblAirflowIncrease2"
        Me.lblAirflowIncrease2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirflowIncrease2.Size = New System.Drawing.Size(264, 17)
        Me.lblAirflowIncrease2.TabIndex = 126
        Me.lblAirflowIncrease2.Text = "Day Type 1 - "
        '
        'txtAirflowIncrease2
        '
        Me.txtAirflowIncrease2.AcceptsReturn = True
        Me.txtAirflowIncrease2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirflowIncrease2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirflowIncrease2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirflowIncrease2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirflowIncrease2.Location = New System.Drawing.Point(360, 96)
        Me.txtAirflowIncrease2.MaxLength = 48
        Me.txtAirflowIncrease2.Name = "txtAirflowIncrease2"
        Me.txtAirflowIncrease2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirflowIncrease2.Size = New System.Drawing.Size(64, 19)
        Me.txtAirflowIncrease2.TabIndex = 2
        '
        'lblAirflowIncrease1
        '
        Me.lblAirflowIncrease1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAirflowIncrease1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirflowIncrease1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirflowIncrease1.ForeColor = System.Drawing.Color.Black
        Me.lblAirflowIncrease1.Location = New System.Drawing.Point(8, 72)
        Me.lblAirflowIncrease1.Name = "lblAirflowIncrease1"
        Me.lblAirflowIncrease1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirflowIncrease1.Size = New System.Drawing.Size(264, 17)
        Me.lblAirflowIncrease1.TabIndex = 124
        Me.lblAirflowIncrease1.Text = "Day Type 1 - "
        '
        'txtAirflowIncrease1
        '
        Me.txtAirflowIncrease1.AcceptsReturn = True
        Me.txtAirflowIncrease1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirflowIncrease1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirflowIncrease1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirflowIncrease1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirflowIncrease1.Location = New System.Drawing.Point(360, 72)
        Me.txtAirflowIncrease1.MaxLength = 48
        Me.txtAirflowIncrease1.Name = "txtAirflowIncrease1"
        Me.txtAirflowIncrease1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirflowIncrease1.Size = New System.Drawing.Size(64, 19)
        Me.txtAirflowIncrease1.TabIndex = 1
        '
        'lblAirflowIncrease0
        '
        Me.lblAirflowIncrease0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAirflowIncrease0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirflowIncrease0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirflowIncrease0.ForeColor = System.Drawing.Color.Black
        Me.lblAirflowIncrease0.Location = New System.Drawing.Point(8, 48)
        Me.lblAirflowIncrease0.Name = "lblAirflowIncrease0"
        Me.lblAirflowIncrease0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirflowIncrease0.Size = New System.Drawing.Size(264, 17)
        Me.lblAirflowIncrease0.TabIndex = 122
        Me.lblAirflowIncrease0.Text = "Day Type 1 - "
        '
        'txtAirflowIncrease0
        '
        Me.txtAirflowIncrease0.AcceptsReturn = True
        Me.txtAirflowIncrease0.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirflowIncrease0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirflowIncrease0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirflowIncrease0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirflowIncrease0.Location = New System.Drawing.Point(360, 48)
        Me.txtAirflowIncrease0.MaxLength = 48
        Me.txtAirflowIncrease0.Name = "txtAirflowIncrease0"
        Me.txtAirflowIncrease0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirflowIncrease0.Size = New System.Drawing.Size(64, 19)
        Me.txtAirflowIncrease0.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(0, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(272, 17)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Average Airflow Increase (%)"
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.BackEnabled = True
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.FinishEnabled = True
        Me.SpcNavBar1.HelpEnabled = True
        Me.SpcNavBar1.HomeEnabled = True
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 372)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.NextEnabled = True
        Me.SpcNavBar1.SaveEnabled = True
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 41)
        Me.SpcNavBar1.TabIndex = 158
        '
        'frmAirComp04_6
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 420)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.pnlIncreasedLoad)
        Me.Controls.Add(Me.pnlStorageUpgrade)
        Me.Controls.Add(Me.pnlFlowController)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkHasFlowController)
        Me.Controls.Add(Me.chkHasSequencer)
        Me.Controls.Add(Me.chkHasStorage)
        Me.Controls.Add(Me.chkHasReplacement)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblInputHeader)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.pnlCompressorReplacement)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmAirComp04_6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Template"
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.pnlCompressorReplacement.ResumeLayout(False)
        Me.pnlFlowController.ResumeLayout(False)
        Me.pnlStorageUpgrade.ResumeLayout(False)
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIncreasedLoad.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
