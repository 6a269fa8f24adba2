<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JALRATONavBar
    Inherits System.Windows.Forms.UserControl

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


#Region " Windows Form Designer generated code "
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fraNav = New System.Windows.Forms.GroupBox()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.fraSave = New System.Windows.Forms.GroupBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.fraHelp = New System.Windows.Forms.GroupBox()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.fraHome = New System.Windows.Forms.GroupBox()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.fraNav.SuspendLayout()
        Me.fraSave.SuspendLayout()
        Me.fraHelp.SuspendLayout()
        Me.fraHome.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraNav
        '
        Me.fraNav.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.fraNav.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraNav.Controls.Add(Me.cmdBack)
        Me.fraNav.Controls.Add(Me.cmdNext)
        Me.fraNav.Controls.Add(Me.cmdFinish)
        Me.fraNav.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraNav.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraNav.Location = New System.Drawing.Point(450, 0)
        Me.fraNav.Name = "fraNav"
        Me.fraNav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraNav.Size = New System.Drawing.Size(385, 54)
        Me.fraNav.TabIndex = 3
        Me.fraNav.TabStop = False
        '
        'cmdBack
        '
        Me.cmdBack.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdBack.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdBack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBack.Location = New System.Drawing.Point(25, 18)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBack.Size = New System.Drawing.Size(100, 24)
        Me.cmdBack.TabIndex = 0
        Me.cmdBack.Text = "<< &Back"
        Me.cmdBack.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(134, 18)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.Size = New System.Drawing.Size(100, 24)
        Me.cmdNext.TabIndex = 1
        Me.cmdNext.Text = "&Next >>"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdFinish.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFinish.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFinish.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFinish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFinish.Location = New System.Drawing.Point(243, 18)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFinish.Size = New System.Drawing.Size(100, 24)
        Me.cmdFinish.TabIndex = 2
        Me.cmdFinish.Text = "&Finish"
        Me.cmdFinish.UseVisualStyleBackColor = False
        '
        'fraSave
        '
        Me.fraSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.fraSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraSave.Controls.Add(Me.cmdSave)
        Me.fraSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSave.Location = New System.Drawing.Point(150, 0)
        Me.fraSave.Name = "fraSave"
        Me.fraSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSave.Size = New System.Drawing.Size(150, 54)
        Me.fraSave.TabIndex = 1
        Me.fraSave.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(25, 18)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(100, 24)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'fraHelp
        '
        Me.fraHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.fraHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHelp.Controls.Add(Me.cmdHelp)
        Me.fraHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHelp.Location = New System.Drawing.Point(300, 0)
        Me.fraHelp.Name = "fraHelp"
        Me.fraHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHelp.Size = New System.Drawing.Size(150, 54)
        Me.fraHelp.TabIndex = 2
        Me.fraHelp.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(25, 18)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(100, 24)
        Me.cmdHelp.TabIndex = 0
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'fraHome
        '
        Me.fraHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.fraHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHome.Controls.Add(Me.cmdHome)
        Me.fraHome.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHome.Location = New System.Drawing.Point(0, 0)
        Me.fraHome.Name = "fraHome"
        Me.fraHome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHome.Size = New System.Drawing.Size(150, 54)
        Me.fraHome.TabIndex = 0
        Me.fraHome.TabStop = False
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdHome.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHome.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHome.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHome.Location = New System.Drawing.Point(25, 18)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHome.Size = New System.Drawing.Size(100, 24)
        Me.cmdHome.TabIndex = 0
        Me.cmdHome.Text = "H&ome"
        Me.cmdHome.UseVisualStyleBackColor = False
        '
        'JALRATONavBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fraHome)
        Me.Controls.Add(Me.fraNav)
        Me.Controls.Add(Me.fraSave)
        Me.Controls.Add(Me.fraHelp)
        Me.Name = "JALRATONavBar"
        Me.Size = New System.Drawing.Size(836, 54)
        Me.fraNav.ResumeLayout(False)
        Me.fraSave.ResumeLayout(False)
        Me.fraHelp.ResumeLayout(False)
        Me.fraHome.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

    Public WithEvents fraNav As System.Windows.Forms.GroupBox
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdFinish As System.Windows.Forms.Button
    Public WithEvents fraSave As System.Windows.Forms.GroupBox
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents fraHelp As System.Windows.Forms.GroupBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents fraHome As System.Windows.Forms.GroupBox
    Public WithEvents cmdHome As System.Windows.Forms.Button

End Class
