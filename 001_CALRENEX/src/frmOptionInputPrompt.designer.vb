Option Strict Off
Option Explicit On
Partial Class frmOptionInputPrompt
#Region "Windows Form Designer generated code "
    'UPGRADE_NOTE: Form overrides dispose to clean up component list. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A198009E-57A1-46CB-B4BF-20AC44EDDF63"'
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.optUserInput2 = New System.Windows.Forms.RadioButton
        Me.optUserInput1 = New System.Windows.Forms.RadioButton
        Me.fraFooter1 = New System.Windows.Forms.GroupBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.fraFooter3 = New System.Windows.Forms.GroupBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblPrompt = New System.Windows.Forms.Label
        Me.optUserInput3 = New System.Windows.Forms.RadioButton
        Me.optUserInput4 = New System.Windows.Forms.RadioButton
        Me.optUserInput5 = New System.Windows.Forms.RadioButton
        Me.optUserInput6 = New System.Windows.Forms.RadioButton
        Me.optUserInput7 = New System.Windows.Forms.RadioButton
        Me.optUserInput8 = New System.Windows.Forms.RadioButton
        Me.optUserInput9 = New System.Windows.Forms.RadioButton
        Me.optUserInput10 = New System.Windows.Forms.RadioButton
        Me.optUserInput11 = New System.Windows.Forms.RadioButton
        Me.fraFooter1.SuspendLayout()
        Me.fraFooter3.SuspendLayout()
        Me.SuspendLayout()
        '
        'optUserInput2
        '
        Me.optUserInput2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput2.Location = New System.Drawing.Point(32, 89)
        Me.optUserInput2.Name = "optUserInput2"
        Me.optUserInput2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput2.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput2.TabIndex = 7
        Me.optUserInput2.TabStop = True
        Me.optUserInput2.Text = "optUserInput2"
        '
        'optUserInput1
        '
        Me.optUserInput1.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput1.Location = New System.Drawing.Point(32, 70)
        Me.optUserInput1.Name = "optUserInput1"
        Me.optUserInput1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput1.Size = New System.Drawing.Size(273, 17)
        Me.optUserInput1.TabIndex = 6
        Me.optUserInput1.TabStop = True
        Me.optUserInput1.Text = "optUserInput1"
        '
        'fraFooter1
        '
        Me.fraFooter1.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
        Me.fraFooter1.Controls.Add(Me.cmdHelp)
        Me.fraFooter1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter1.Location = New System.Drawing.Point(0, 136)
        Me.fraFooter1.Name = "fraFooter1"
        Me.fraFooter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter1.Size = New System.Drawing.Size(105, 41)
        Me.fraFooter1.TabIndex = 3
        Me.fraFooter1.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(16, 16)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(73, 17)
        Me.cmdHelp.TabIndex = 4
        Me.cmdHelp.Text = "&Help"
        '
        'fraFooter3
        '
        Me.fraFooter3.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(192, Byte))
        Me.fraFooter3.Controls.Add(Me.cmdCancel)
        Me.fraFooter3.Controls.Add(Me.cmdOK)
        Me.fraFooter3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFooter3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFooter3.Location = New System.Drawing.Point(96, 136)
        Me.fraFooter3.Name = "fraFooter3"
        Me.fraFooter3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFooter3.Size = New System.Drawing.Size(208, 41)
        Me.fraFooter3.TabIndex = 0
        Me.fraFooter3.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(16, 16)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 17)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(112, 16)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(73, 17)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
        '
        'lblPrompt
        '
        Me.lblPrompt.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
        Me.lblPrompt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrompt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrompt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrompt.Location = New System.Drawing.Point(0, 0)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrompt.Size = New System.Drawing.Size(305, 65)
        Me.lblPrompt.TabIndex = 5
        Me.lblPrompt.Text = "Sample field label"
        Me.lblPrompt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optUserInput3
        '
        Me.optUserInput3.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput3.Location = New System.Drawing.Point(32, 108)
        Me.optUserInput3.Name = "optUserInput3"
        Me.optUserInput3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput3.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput3.TabIndex = 8
        Me.optUserInput3.TabStop = True
        Me.optUserInput3.Text = "optUserInput3"
        '
        'optUserInput4
        '
        Me.optUserInput4.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput4.Location = New System.Drawing.Point(32, 127)
        Me.optUserInput4.Name = "optUserInput4"
        Me.optUserInput4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput4.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput4.TabIndex = 9
        Me.optUserInput4.TabStop = True
        Me.optUserInput4.Text = "optUserInput4"
        '
        'optUserInput5
        '
        Me.optUserInput5.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput5.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput5.Location = New System.Drawing.Point(32, 146)
        Me.optUserInput5.Name = "optUserInput5"
        Me.optUserInput5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput5.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput5.TabIndex = 10
        Me.optUserInput5.TabStop = True
        Me.optUserInput5.Text = "optUserInput5"
        '
        'optUserInput6
        '
        Me.optUserInput6.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput6.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput6.Location = New System.Drawing.Point(32, 165)
        Me.optUserInput6.Name = "optUserInput6"
        Me.optUserInput6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput6.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput6.TabIndex = 11
        Me.optUserInput6.TabStop = True
        Me.optUserInput6.Text = "optUserInput6"
        '
        'optUserInput7
        '
        Me.optUserInput7.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput7.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput7.Location = New System.Drawing.Point(32, 184)
        Me.optUserInput7.Name = "optUserInput7"
        Me.optUserInput7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput7.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput7.TabIndex = 12
        Me.optUserInput7.TabStop = True
        Me.optUserInput7.Text = "optUserInput7"
        '
        'optUserInput8
        '
        Me.optUserInput8.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput8.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput8.Location = New System.Drawing.Point(32, 203)
        Me.optUserInput8.Name = "optUserInput8"
        Me.optUserInput8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput8.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput8.TabIndex = 13
        Me.optUserInput8.TabStop = True
        Me.optUserInput8.Text = "optUserInput8"
        '
        'optUserInput9
        '
        Me.optUserInput9.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput9.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput9.Location = New System.Drawing.Point(32, 222)
        Me.optUserInput9.Name = "optUserInput9"
        Me.optUserInput9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput9.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput9.TabIndex = 14
        Me.optUserInput9.TabStop = True
        Me.optUserInput9.Text = "optUserInput9"
        '
        'optUserInput10
        '
        Me.optUserInput10.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput10.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput10.Location = New System.Drawing.Point(32, 241)
        Me.optUserInput10.Name = "optUserInput10"
        Me.optUserInput10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput10.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput10.TabIndex = 15
        Me.optUserInput10.TabStop = True
        Me.optUserInput10.Text = "optUserInput10"
        '
        'optUserInput11
        '
        Me.optUserInput11.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.optUserInput11.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUserInput11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserInput11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUserInput11.Location = New System.Drawing.Point(32, 260)
        Me.optUserInput11.Name = "optUserInput11"
        Me.optUserInput11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUserInput11.Size = New System.Drawing.Size(281, 17)
        Me.optUserInput11.TabIndex = 16
        Me.optUserInput11.TabStop = True
        Me.optUserInput11.Text = "optUserInput11"
        '
        'frmOptionInputPrompt
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(305, 175)
        Me.ControlBox = False
        Me.Controls.Add(Me.fraFooter1)
        Me.Controls.Add(Me.fraFooter3)
        Me.Controls.Add(Me.optUserInput11)
        Me.Controls.Add(Me.optUserInput10)
        Me.Controls.Add(Me.optUserInput9)
        Me.Controls.Add(Me.optUserInput8)
        Me.Controls.Add(Me.optUserInput7)
        Me.Controls.Add(Me.optUserInput6)
        Me.Controls.Add(Me.optUserInput5)
        Me.Controls.Add(Me.optUserInput4)
        Me.Controls.Add(Me.optUserInput3)
        Me.Controls.Add(Me.optUserInput2)
        Me.Controls.Add(Me.optUserInput1)
        Me.Controls.Add(Me.lblPrompt)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptionInputPrompt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "CALRENEX"
        Me.fraFooter1.ResumeLayout(False)
        Me.fraFooter3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents optUserInput2 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput1 As System.Windows.Forms.RadioButton
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents fraFooter1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents fraFooter3 As System.Windows.Forms.GroupBox
    Public WithEvents lblPrompt As System.Windows.Forms.Label
    Public WithEvents optUserInput3 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput4 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput5 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput6 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput7 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput8 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput9 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput10 As System.Windows.Forms.RadioButton
    Public WithEvents optUserInput11 As System.Windows.Forms.RadioButton
#End Region
End Class
