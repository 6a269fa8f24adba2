<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEngageDetailedResults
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEngageDetailedResults))
        Me.pgResults = New System.Windows.Forms.PropertyGrid
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.btnClose = New System.Windows.Forms.Button
        Me.SD = New System.Windows.Forms.SaveFileDialog
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgResults
        '
        Me.pgResults.CommandsVisibleIfAvailable = False
        Me.pgResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.pgResults.HelpVisible = False
        Me.pgResults.Location = New System.Drawing.Point(0, 0)
        Me.pgResults.Name = "pgResults"
        Me.pgResults.Size = New System.Drawing.Size(551, 380)
        Me.pgResults.TabIndex = 2
        Me.pgResults.ToolbarVisible = False
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.FormScale
        Me.ScaleLayout1.IsSPCForm = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(454, 386)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmEngageDetailedResults
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(551, 415)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pgResults)
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(559, 449)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(559, 449)
        Me.Name = "frmEngageDetailedResults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Engage Detailed End Use Results"
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pgResults As System.Windows.Forms.PropertyGrid
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents SD As System.Windows.Forms.SaveFileDialog
End Class
