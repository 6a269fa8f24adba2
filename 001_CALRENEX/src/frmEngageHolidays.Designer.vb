<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEngageHolidays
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
        Me.EngageCheckedListBox1 = New EngageAPI.DataControls.EngageCheckedListBox
        Me.SuspendLayout()
        '
        'EngageCheckedListBox1
        '
        Me.EngageCheckedListBox1.FormattingEnabled = True
        Me.EngageCheckedListBox1.Location = New System.Drawing.Point(12, 12)
        Me.EngageCheckedListBox1.Name = "EngageCheckedListBox1"
        Me.EngageCheckedListBox1.Size = New System.Drawing.Size(293, 394)
        Me.EngageCheckedListBox1.TabIndex = 10
        '
        'frmEngageHolidays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(317, 463)
        Me.Controls.Add(Me.EngageCheckedListBox1)
        Me.Name = "frmEngageHolidays"
        Me.Text = "Observed Holidays"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EngageCheckedListBox1 As EngageAPI.DataControls.EngageCheckedListBox
End Class
