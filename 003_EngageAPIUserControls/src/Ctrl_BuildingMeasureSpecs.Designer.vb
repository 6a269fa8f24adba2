<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_BuildingMeasureSpecs
    Inherits Ctrl_RootStage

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelMeasure = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'PanelMeasure
        '
        Me.PanelMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.PanelMeasure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMeasure.Location = New System.Drawing.Point(0, 0)
        Me.PanelMeasure.Name = "PanelMeasure"
        Me.PanelMeasure.Size = New System.Drawing.Size(631, 392)
        Me.PanelMeasure.TabIndex = 1
        '
        'Ctrl_BuildingMeasureSpecs
        '
        Me.Controls.Add(Me.PanelMeasure)
        Me.Name = "Ctrl_BuildingMeasureSpecs"
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents PanelMeasure As System.Windows.Forms.Panel

End Class
