<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_BuildingSeasons_Holidays
    Inherits Ctrl_RootDialog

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
        Me.clbActiveHolidays = New EngageAPI.DataControls.EngageCheckedListBox
        Me.SuspendLayout()
        '
        'clbActiveHolidays
        '
        Me.clbActiveHolidays.CheckOnClick = True
        Me.clbActiveHolidays.FormattingEnabled = True
        Me.clbActiveHolidays.Location = New System.Drawing.Point(11, 11)
        Me.clbActiveHolidays.Name = "clbActiveHolidays"
        Me.clbActiveHolidays.Size = New System.Drawing.Size(216, 349)
        Me.clbActiveHolidays.TabIndex = 0
        '
        'Ctrl_BuildingSeasons_Holidays
        '
        Me.Controls.Add(Me.clbActiveHolidays)
        Me.Name = "Ctrl_BuildingSeasons_Holidays"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.Size = New System.Drawing.Size(237, 372)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents clbActiveHolidays As EngageAPI.DataControls.EngageCheckedListBox

End Class
