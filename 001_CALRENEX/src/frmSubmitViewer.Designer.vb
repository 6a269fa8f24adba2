<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSubmitViewer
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

    'WARNING: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSubmitViewer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.WB = New System.Windows.Forms.WebBrowser
        Me.fraFooter1 = New System.Windows.Forms.GroupBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.fraFooter2 = New System.Windows.Forms.GroupBox
        Me.cmdMainPage = New System.Windows.Forms.Button
        Me.cmdPreviousPage = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdNextPage = New System.Windows.Forms.Button
        Me.fraFooter3 = New System.Windows.Forms.GroupBox
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.fraFooter1.SuspendLayout()
        Me.fraFooter2.SuspendLayout()
        Me.fraFooter3.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WB
        '
        Me.WB.AllowNavigation = False
        Me.WB.AllowWebBrowserDrop = False
        Me.WB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScaleLayout1.SetEnabled(Me.WB, True)
        Me.WB.IsWebBrowserContextMenuEnabled = False
        Me.WB.Location = New System.Drawing.Point(0, 0)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(628, 384)
        Me.WB.TabIndex = 10
        '
        'fraFooter1
        '
        Me.fraFooter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter1.Controls.Add(Me.cmdHelp)
        Me.ScaleLayout1.SetEnabled(Me.fraFooter1, True)
        Me.fraFooter1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter1.Location = New System.Drawing.Point(0, 384)
        Me.fraFooter1.Name = "fraFooter1"
        Me.fraFooter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter1.Size = New System.Drawing.Size(89, 41)
        Me.fraFooter1.TabIndex = 9
        Me.fraFooter1.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(8, 16)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(73, 17)
        Me.cmdHelp.TabIndex = 6
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'fraFooter2
        '
        Me.fraFooter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter2.Controls.Add(Me.cmdMainPage)
        Me.fraFooter2.Controls.Add(Me.cmdPreviousPage)
        Me.fraFooter2.Controls.Add(Me.cmdSave)
        Me.ScaleLayout1.SetEnabled(Me.fraFooter2, True)
        Me.fraFooter2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter2.Location = New System.Drawing.Point(88, 384)
        Me.fraFooter2.Name = "fraFooter2"
        Me.fraFooter2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter2.Size = New System.Drawing.Size(224, 41)
        Me.fraFooter2.TabIndex = 8
        Me.fraFooter2.TabStop = False
        '
        'cmdMainPage
        '
        Me.cmdMainPage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMainPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainPage.Enabled = False
        Me.cmdMainPage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMainPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainPage.Location = New System.Drawing.Point(8, 16)
        Me.cmdMainPage.Name = "cmdMainPage"
        Me.cmdMainPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainPage.Size = New System.Drawing.Size(96, 17)
        Me.cmdMainPage.TabIndex = 5
        Me.cmdMainPage.Text = "&Main Page"
        Me.cmdMainPage.UseVisualStyleBackColor = False
        '
        'cmdPreviousPage
        '
        Me.cmdPreviousPage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreviousPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPreviousPage.Enabled = False
        Me.cmdPreviousPage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviousPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreviousPage.Location = New System.Drawing.Point(104, 16)
        Me.cmdPreviousPage.Name = "cmdPreviousPage"
        Me.cmdPreviousPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPreviousPage.Size = New System.Drawing.Size(16, 17)
        Me.cmdPreviousPage.TabIndex = 4
        Me.cmdPreviousPage.Text = "&Previous"
        Me.cmdPreviousPage.UseVisualStyleBackColor = False
        Me.cmdPreviousPage.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(120, 16)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(96, 17)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdNextPage
        '
        Me.cmdNextPage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNextPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNextPage.Enabled = False
        Me.cmdNextPage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNextPage.Location = New System.Drawing.Point(8, 16)
        Me.cmdNextPage.Name = "cmdNextPage"
        Me.cmdNextPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNextPage.Size = New System.Drawing.Size(88, 17)
        Me.cmdNextPage.TabIndex = 3
        Me.cmdNextPage.Text = "<< &Back"
        Me.cmdNextPage.UseVisualStyleBackColor = False
        '
        'fraFooter3
        '
        Me.fraFooter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFooter3.Controls.Add(Me.cmdPrint)
        Me.fraFooter3.Controls.Add(Me.cmdOK)
        Me.fraFooter3.Controls.Add(Me.cmdNextPage)
        Me.ScaleLayout1.SetEnabled(Me.fraFooter3, True)
        Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter3.Location = New System.Drawing.Point(312, 384)
        Me.fraFooter3.Name = "fraFooter3"
        Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter3.Size = New System.Drawing.Size(316, 41)
        Me.fraFooter3.TabIndex = 7
        Me.fraFooter3.TabStop = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(112, 16)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(88, 17)
        Me.cmdPrint.TabIndex = 1
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(216, 16)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(88, 17)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&Finish"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.ScaleBoth
        Me.ScaleLayout1.IsSPCForm = True
        '
        'frmSubmitViewer
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(628, 425)
        Me.Controls.Add(Me.WB)
        Me.Controls.Add(Me.fraFooter1)
        Me.Controls.Add(Me.fraFooter2)
        Me.Controls.Add(Me.fraFooter3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(636, 452)
        Me.Name = "frmSubmitViewer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter1.ResumeLayout(False)
        Me.fraFooter2.ResumeLayout(False)
        Me.fraFooter3.ResumeLayout(False)
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents WB As System.Windows.Forms.WebBrowser
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdMainPage As System.Windows.Forms.Button
	Public WithEvents cmdNextPage As System.Windows.Forms.Button
	Public WithEvents cmdPreviousPage As System.Windows.Forms.Button
	Public WithEvents fraFooter2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region
End Class
