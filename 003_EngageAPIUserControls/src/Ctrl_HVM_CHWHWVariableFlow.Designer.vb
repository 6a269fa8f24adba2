<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVM_CHWHWVariableFlow
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelNotRequired = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelNotRequired
        '
        Me.LabelNotRequired.AutoSize = True
        Me.LabelNotRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNotRequired.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelNotRequired.Location = New System.Drawing.Point(11, 8)
        Me.LabelNotRequired.Name = "LabelNotRequired"
        Me.LabelNotRequired.Size = New System.Drawing.Size(327, 13)
        Me.LabelNotRequired.TabIndex = 1
        Me.LabelNotRequired.Text = "DO NOT IMPLEMENT - NOT REQUIRED FOR SPC 2009"
        '
        'HVM_CHWHWVariableFlow
        '
        Me.Controls.Add(Me.LabelNotRequired)
        Me.Name = "HVM_CHWHWVariableFlow"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelNotRequired As System.Windows.Forms.Label
End Class
