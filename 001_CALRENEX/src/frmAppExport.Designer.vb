<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppExport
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

    Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents optSaveToFile As System.Windows.Forms.RadioButton
    Friend WithEvents optEmail As System.Windows.Forms.RadioButton
    Friend WithEvents optPreview As System.Windows.Forms.RadioButton
    Friend WithEvents optSubmitToUtility As System.Windows.Forms.RadioButton
    Friend WithEvents txtSaveToFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optEmailMDB As System.Windows.Forms.RadioButton
    Friend WithEvents optEmailMDX As System.Windows.Forms.RadioButton
    Friend WithEvents optUtilityMDX As System.Windows.Forms.RadioButton
    Friend WithEvents optUtilityMDB As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.fraFooter1 = New System.Windows.Forms.GroupBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraFooter3 = New System.Windows.Forms.GroupBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblPrompt = New System.Windows.Forms.Label
        Me.optSaveToFile = New System.Windows.Forms.RadioButton
        Me.optEmail = New System.Windows.Forms.RadioButton
        Me.optPreview = New System.Windows.Forms.RadioButton
        Me.optSubmitToUtility = New System.Windows.Forms.RadioButton
        Me.txtSaveToFile = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.optEmailMDB = New System.Windows.Forms.RadioButton
        Me.optEmailMDX = New System.Windows.Forms.RadioButton
        Me.optUtilityMDX = New System.Windows.Forms.RadioButton
        Me.optUtilityMDB = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.fraFooter1.SuspendLayout()
        Me.fraFooter3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraFooter1
        '
        Me.fraFooter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter1.Controls.Add(Me.cmdHelp)
        Me.fraFooter1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter1.Location = New System.Drawing.Point(0, 328)
        Me.fraFooter1.Name = "fraFooter1"
        Me.fraFooter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter1.Size = New System.Drawing.Size(105, 40)
        Me.fraFooter1.TabIndex = 8
        Me.fraFooter1.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(16, 16)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(73, 17)
        Me.cmdHelp.TabIndex = 3
        Me.cmdHelp.Text = "&Help"
        '
        'fraFooter3
        '
        Me.fraFooter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter3.Controls.Add(Me.cmdOK)
        Me.fraFooter3.Controls.Add(Me.cmdCancel)
        Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter3.Location = New System.Drawing.Point(104, 328)
        Me.fraFooter3.Name = "fraFooter3"
        Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter3.Size = New System.Drawing.Size(204, 40)
        Me.fraFooter3.TabIndex = 9
        Me.fraFooter3.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(112, 16)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(73, 17)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(16, 16)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 17)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        '
        'lblPrompt
        '
        Me.lblPrompt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPrompt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrompt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrompt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrompt.Location = New System.Drawing.Point(0, 0)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrompt.Size = New System.Drawing.Size(305, 65)
        Me.lblPrompt.TabIndex = 10
        Me.lblPrompt.Text = "Application Submittal Dialog"
        Me.lblPrompt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optSaveToFile
        '
        Me.optSaveToFile.Location = New System.Drawing.Point(8, 80)
        Me.optSaveToFile.Name = "optSaveToFile"
        Me.optSaveToFile.Size = New System.Drawing.Size(168, 24)
        Me.optSaveToFile.TabIndex = 11
        Me.optSaveToFile.Text = "Save To File:"
        '
        'optEmail
        '
        Me.optEmail.Location = New System.Drawing.Point(8, 144)
        Me.optEmail.Name = "optEmail"
        Me.optEmail.Size = New System.Drawing.Size(168, 24)
        Me.optEmail.TabIndex = 12
        Me.optEmail.Text = "E-Mail To:"
        '
        'optPreview
        '
        Me.optPreview.Location = New System.Drawing.Point(8, 232)
        Me.optPreview.Name = "optPreview"
        Me.optPreview.Size = New System.Drawing.Size(168, 24)
        Me.optPreview.TabIndex = 13
        Me.optPreview.Text = "Preview"
        '
        'optSubmitToUtility
        '
        Me.optSubmitToUtility.Location = New System.Drawing.Point(8, 272)
        Me.optSubmitToUtility.Name = "optSubmitToUtility"
        Me.optSubmitToUtility.Size = New System.Drawing.Size(168, 24)
        Me.optSubmitToUtility.TabIndex = 14
        Me.optSubmitToUtility.Text = "Submit To Utility"
        '
        'txtSaveToFile
        '
        Me.txtSaveToFile.Location = New System.Drawing.Point(24, 104)
        Me.txtSaveToFile.Name = "txtSaveToFile"
        Me.txtSaveToFile.Size = New System.Drawing.Size(176, 20)
        Me.txtSaveToFile.TabIndex = 15
        Me.txtSaveToFile.Text = ""
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBrowse.Location = New System.Drawing.Point(208, 104)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(88, 24)
        Me.cmdBrowse.TabIndex = 16
        Me.cmdBrowse.Text = "Browse..."
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(80, 144)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(176, 20)
        Me.txtEmail.TabIndex = 17
        Me.txtEmail.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Use Extension:"
        '
        'optEmailMDB
        '
        Me.optEmailMDB.Location = New System.Drawing.Point(8, 8)
        Me.optEmailMDB.Name = "optEmailMDB"
        Me.optEmailMDB.Size = New System.Drawing.Size(48, 24)
        Me.optEmailMDB.TabIndex = 19
        Me.optEmailMDB.Text = ".mdb"
        '
        'optEmailMDX
        '
        Me.optEmailMDX.Location = New System.Drawing.Point(64, 8)
        Me.optEmailMDX.Name = "optEmailMDX"
        Me.optEmailMDX.Size = New System.Drawing.Size(48, 24)
        Me.optEmailMDX.TabIndex = 20
        Me.optEmailMDX.Text = ".mdx"
        '
        'optUtilityMDX
        '
        Me.optUtilityMDX.Location = New System.Drawing.Point(64, 8)
        Me.optUtilityMDX.Name = "optUtilityMDX"
        Me.optUtilityMDX.Size = New System.Drawing.Size(48, 24)
        Me.optUtilityMDX.TabIndex = 23
        Me.optUtilityMDX.Text = ".mdx"
        '
        'optUtilityMDB
        '
        Me.optUtilityMDB.Location = New System.Drawing.Point(8, 8)
        Me.optUtilityMDB.Name = "optUtilityMDB"
        Me.optUtilityMDB.Size = New System.Drawing.Size(48, 24)
        Me.optUtilityMDB.TabIndex = 22
        Me.optUtilityMDB.Text = ".mdb"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Use Extension:"
        Me.Label2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optEmailMDB)
        Me.Panel1.Controls.Add(Me.optEmailMDX)
        Me.Panel1.Location = New System.Drawing.Point(96, 156)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 40)
        Me.Panel1.TabIndex = 24
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optUtilityMDX)
        Me.Panel2.Controls.Add(Me.optUtilityMDB)
        Me.Panel2.Location = New System.Drawing.Point(96, 284)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(112, 32)
        Me.Panel2.TabIndex = 25
        Me.Panel2.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(280, 40)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Some e-mail servers may block files with an .mdb extension. In these cases, the u" & _
            "ser may select to use an .mdx extension instead of the .mdb extension."
        '
        'frmAppExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(306, 366)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.optSubmitToUtility)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtSaveToFile)
        Me.Controls.Add(Me.optPreview)
        Me.Controls.Add(Me.optEmail)
        Me.Controls.Add(Me.optSaveToFile)
        Me.Controls.Add(Me.fraFooter3)
        Me.Controls.Add(Me.lblPrompt)
        Me.Controls.Add(Me.fraFooter1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppExport"
        Me.Text = "AppExport"
        Me.fraFooter1.ResumeLayout(False)
        Me.fraFooter3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmAppExport
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmAppExport
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAppExport
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmAppExport)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

End Class
