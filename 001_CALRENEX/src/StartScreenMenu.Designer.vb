<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartScreenMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartScreenMenu))
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.cbIncentiveProgram = New System.Windows.Forms.ComboBox
        Me.labelProgramType = New System.Windows.Forms.Label
        Me.labelIncentiveProgram = New System.Windows.Forms.Label
        Me.labelUtility = New System.Windows.Forms.Label
        Me.cbProgramType = New System.Windows.Forms.ComboBox
        Me.cbUtility = New System.Windows.Forms.ComboBox
        Me.cbNeverAskAgain = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(97, 12)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = False
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(16, 12)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 2
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.RichTextBox1)
        Me.Panel1.Controls.Add(Me.cbIncentiveProgram)
        Me.Panel1.Controls.Add(Me.labelProgramType)
        Me.Panel1.Controls.Add(Me.labelIncentiveProgram)
        Me.Panel1.Controls.Add(Me.labelUtility)
        Me.Panel1.Controls.Add(Me.cbProgramType)
        Me.Panel1.Controls.Add(Me.cbUtility)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(455, 167)
        Me.Panel1.TabIndex = 3
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 108)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(431, 53)
        Me.RichTextBox1.TabIndex = 10
        Me.RichTextBox1.Text = "" & Global.Microsoft.VisualBasic.ChrW(10) & "NOTE:  If you choose not to see this option at startup, it will still be availab" & _
            "le from the program menu toolbar.   To see this option,  select ""Incentive Progra" & _
            "m"" from the toolbar."
        '
        'cbIncentiveProgram
        '
        Me.cbIncentiveProgram.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIncentiveProgram.FormattingEnabled = True
        Me.cbIncentiveProgram.Location = New System.Drawing.Point(118, 81)
        Me.cbIncentiveProgram.MaxDropDownItems = 20
        Me.cbIncentiveProgram.Name = "cbIncentiveProgram"
        Me.cbIncentiveProgram.Size = New System.Drawing.Size(325, 21)
        Me.cbIncentiveProgram.TabIndex = 7
        '
        'labelProgramType
        '
        Me.labelProgramType.Location = New System.Drawing.Point(12, 54)
        Me.labelProgramType.Name = "labelProgramType"
        Me.labelProgramType.Size = New System.Drawing.Size(100, 21)
        Me.labelProgramType.TabIndex = 6
        Me.labelProgramType.Text = "Program Type:"
        Me.labelProgramType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelIncentiveProgram
        '
        Me.labelIncentiveProgram.Location = New System.Drawing.Point(12, 81)
        Me.labelIncentiveProgram.Name = "labelIncentiveProgram"
        Me.labelIncentiveProgram.Size = New System.Drawing.Size(100, 21)
        Me.labelIncentiveProgram.TabIndex = 5
        Me.labelIncentiveProgram.Text = "Incentive Program:"
        Me.labelIncentiveProgram.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelUtility
        '
        Me.labelUtility.Location = New System.Drawing.Point(12, 27)
        Me.labelUtility.Name = "labelUtility"
        Me.labelUtility.Size = New System.Drawing.Size(100, 21)
        Me.labelUtility.TabIndex = 4
        Me.labelUtility.Text = "Utility:"
        Me.labelUtility.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbProgramType
        '
        Me.cbProgramType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProgramType.FormattingEnabled = True
        Me.cbProgramType.Location = New System.Drawing.Point(118, 54)
        Me.cbProgramType.Name = "cbProgramType"
        Me.cbProgramType.Size = New System.Drawing.Size(325, 21)
        Me.cbProgramType.TabIndex = 3
        '
        'cbUtility
        '
        Me.cbUtility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUtility.FormattingEnabled = True
        Me.cbUtility.Location = New System.Drawing.Point(118, 27)
        Me.cbUtility.Name = "cbUtility"
        Me.cbUtility.Size = New System.Drawing.Size(325, 21)
        Me.cbUtility.TabIndex = 2
        '
        'cbNeverAskAgain
        '
        Me.cbNeverAskAgain.AutoSize = True
        Me.cbNeverAskAgain.Location = New System.Drawing.Point(12, 16)
        Me.cbNeverAskAgain.Name = "cbNeverAskAgain"
        Me.cbNeverAskAgain.Size = New System.Drawing.Size(187, 17)
        Me.cbNeverAskAgain.TabIndex = 4
        Me.cbNeverAskAgain.Text = "Do not show this option at startup."
        Me.cbNeverAskAgain.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonCancel)
        Me.GroupBox1.Controls.Add(Me.ButtonOK)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Location = New System.Drawing.Point(271, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 41)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 167)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(455, 41)
        Me.Panel2.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbNeverAskAgain)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(271, 41)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'StartScreenMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(455, 208)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StartScreenMenu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Utility and Incentive Program"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbNeverAskAgain As System.Windows.Forms.CheckBox
    Friend WithEvents labelIncentiveProgram As System.Windows.Forms.Label
    Friend WithEvents labelUtility As System.Windows.Forms.Label
    Friend WithEvents cbProgramType As System.Windows.Forms.ComboBox
    Friend WithEvents cbUtility As System.Windows.Forms.ComboBox
    Friend WithEvents cbIncentiveProgram As System.Windows.Forms.ComboBox
    Friend WithEvents labelProgramType As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox

End Class
