Option Strict Off
Option Explicit On
Partial Class frmWait
#Region "Windows Form Designer generated code "
  Inherits System.Windows.Forms.Form
  Public ToolTip1 As System.Windows.Forms.ToolTip
  Public WithEvents lblMessage As System.Windows.Forms.Label
  Public WithEvents picMessage As System.Windows.Forms.Panel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWait))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.picMessage = New System.Windows.Forms.Panel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.StartPosition = FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "Dialog Caption"
        Me.ClientSize = New System.Drawing.Size(266, 74)
        Me.Location = New System.Drawing.Point(181, 228)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmWait"
        Me.picMessage.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.picMessage.Size = New System.Drawing.Size(265, 73)
        Me.picMessage.Location = New System.Drawing.Point(0, 0)
        Me.picMessage.TabIndex = 0
        Me.picMessage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picMessage.Dock = System.Windows.Forms.DockStyle.None
        Me.picMessage.CausesValidation = True
        Me.picMessage.Enabled = True
        Me.picMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMessage.TabStop = True
        Me.picMessage.Visible = True
        Me.picMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMessage.Name = "picMessage"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMessage.Text = "Please Wait..."
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Size = New System.Drawing.Size(249, 17)
        Me.lblMessage.Location = New System.Drawing.Point(8, 24)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Enabled = True
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.UseMnemonic = True
        Me.lblMessage.Visible = True
        Me.lblMessage.AutoSize = False
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblMessage.Name = "lblMessage"
        Me.Controls.Add(picMessage)
        Me.picMessage.Controls.Add(lblMessage)
    End Sub
#End Region
End Class
