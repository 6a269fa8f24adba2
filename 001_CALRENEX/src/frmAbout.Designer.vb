<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
	Public WithEvents cmdSupport As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents imgIcon As System.Windows.Forms.PictureBox
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents rtbDisclaimers As System.Windows.Forms.RichTextBox
    Friend WithEvents txtlblTitle As System.Windows.Forms.TextBox
    Public WithEvents cmdDisclaimer As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSupport = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.rtbDisclaimers = New System.Windows.Forms.RichTextBox
        Me.cmdDisclaimer = New System.Windows.Forms.Button
        Me.txtlblTitle = New System.Windows.Forms.TextBox
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSupport
        '
        Me.cmdSupport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSupport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSupport.Location = New System.Drawing.Point(143, 288)
        Me.cmdSupport.Name = "cmdSupport"
        Me.cmdSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSupport.Size = New System.Drawing.Size(84, 23)
        Me.cmdSupport.TabIndex = 5
        Me.cmdSupport.Text = "Support"
        Me.cmdSupport.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(39, 288)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(84, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'imgIcon
        '
        Me.imgIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIcon.Image = CType(resources.GetObject("imgIcon.Image"), System.Drawing.Image)
        Me.imgIcon.Location = New System.Drawing.Point(14, 8)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(344, 171)
        Me.imgIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgIcon.TabIndex = 6
        Me.imgIcon.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(11, 192)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(349, 64)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "**"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(11, 264)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(349, 15)
        Me.lblVersion.TabIndex = 4
        Me.lblVersion.Text = "**"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbDisclaimers
        '
        Me.rtbDisclaimers.Location = New System.Drawing.Point(376, 8)
        Me.rtbDisclaimers.Name = "rtbDisclaimers"
        Me.rtbDisclaimers.ReadOnly = True
        Me.rtbDisclaimers.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbDisclaimers.Size = New System.Drawing.Size(384, 304)
        Me.rtbDisclaimers.TabIndex = 7
        Me.rtbDisclaimers.Text = "Notice of Rights, Disclaimers, and Indemnification"
        '
        'cmdDisclaimer
        '
        Me.cmdDisclaimer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDisclaimer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDisclaimer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDisclaimer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDisclaimer.Location = New System.Drawing.Point(247, 288)
        Me.cmdDisclaimer.Name = "cmdDisclaimer"
        Me.cmdDisclaimer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDisclaimer.Size = New System.Drawing.Size(84, 23)
        Me.cmdDisclaimer.TabIndex = 8
        Me.cmdDisclaimer.Text = "Disclaimers"
        Me.cmdDisclaimer.UseVisualStyleBackColor = False
        '
        'txtlblTitle
        '
        Me.txtlblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtlblTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtlblTitle.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtlblTitle.Location = New System.Drawing.Point(11, 192)
        Me.txtlblTitle.Multiline = True
        Me.txtlblTitle.Name = "txtlblTitle"
        Me.txtlblTitle.ReadOnly = True
        Me.txtlblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtlblTitle.Size = New System.Drawing.Size(349, 64)
        Me.txtlblTitle.TabIndex = 9
        Me.txtlblTitle.Text = "**"
        Me.txtlblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmAbout
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(370, 319)
        Me.Controls.Add(Me.txtlblTitle)
        Me.Controls.Add(Me.cmdDisclaimer)
        Me.Controls.Add(Me.rtbDisclaimers)
        Me.Controls.Add(Me.cmdSupport)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.imgIcon)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblVersion)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(156, 129)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "About MyApp"
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmAbout
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmAbout
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAbout
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAbout)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
#End Region
End Class
