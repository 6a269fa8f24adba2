<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVM_WaterSideEcon
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

    'UserControl overrides dispose to clean up the component list.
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
        Me.LabelRequired = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabelRequired
        '
        Me.LabelRequired.AutoSize = True
        Me.LabelRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRequired.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelRequired.Location = New System.Drawing.Point(11, 8)
        Me.LabelRequired.Name = "LabelRequired"
        Me.LabelRequired.Size = New System.Drawing.Size(276, 13)
        Me.LabelRequired.TabIndex = 1
        Me.LabelRequired.Text = "IMPLEMENT - SECOND PHASE FOR SPC 2009"
        '
        'HVM_WaterSideEcon
        '
        Me.Controls.Add(Me.LabelRequired)
        Me.Name = "HVM_WaterSideEcon"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelRequired As System.Windows.Forms.Label

End Class
