<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_BDE_RoofCeilingInsulation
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
        Dim lbExistingBaseline As System.Windows.Forms.Label
        Me.lbRoofArea = New System.Windows.Forms.Label
        Me.tbRoofArea = New EngageAPI.DataControls.EngageTextBox
        Me.labelft2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbRoofRValue = New System.Windows.Forms.Label
        Me.tbOverallRValProposed = New EngageAPI.DataControls.EngageTextBox
        Me.tbOverallRValProgram = New EngageAPI.DataControls.EngageTextBox
        Me.lbMeasure = New System.Windows.Forms.Label
        Me.lbProgramBaseline = New System.Windows.Forms.Label
        Me.tbOverallRValExisting = New EngageAPI.DataControls.EngageTextBox
        Me.LabelNotRequired = New System.Windows.Forms.Label
        Me.EngageGroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        lbExistingBaseline = New System.Windows.Forms.Label
        Me.EngageGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbExistingBaseline
        '
        lbExistingBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbExistingBaseline.Location = New System.Drawing.Point(126, 29)
        lbExistingBaseline.Name = "lbExistingBaseline"
        lbExistingBaseline.Size = New System.Drawing.Size(135, 21)
        lbExistingBaseline.TabIndex = 37
        lbExistingBaseline.Text = "Existing Baseline"
        lbExistingBaseline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRoofArea
        '
        Me.lbRoofArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRoofArea.Location = New System.Drawing.Point(36, 32)
        Me.lbRoofArea.Name = "lbRoofArea"
        Me.lbRoofArea.Size = New System.Drawing.Size(129, 20)
        Me.lbRoofArea.TabIndex = 2
        Me.lbRoofArea.Text = "Affected Roof Area:"
        Me.lbRoofArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbRoofArea
        '
        Me.tbRoofArea.EngageDataSource = Nothing
        Me.tbRoofArea.Location = New System.Drawing.Point(171, 32)
        Me.tbRoofArea.Name = "tbRoofArea"
        Me.tbRoofArea.Size = New System.Drawing.Size(100, 20)
        Me.tbRoofArea.TabIndex = 32
        '
        'labelft2
        '
        Me.labelft2.AutoSize = True
        Me.labelft2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelft2.Location = New System.Drawing.Point(277, 36)
        Me.labelft2.Name = "labelft2"
        Me.labelft2.Size = New System.Drawing.Size(22, 13)
        Me.labelft2.TabIndex = 33
        Me.labelft2.Text = "ft2"
        Me.labelft2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(501, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 20)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "h-ft2-°F/Btu"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(346, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 20)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "h-ft2-°F/Btu"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(198, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 20)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "h-ft2-°F/Btu"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRoofRValue
        '
        Me.lbRoofRValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRoofRValue.Location = New System.Drawing.Point(9, 54)
        Me.lbRoofRValue.Name = "lbRoofRValue"
        Me.lbRoofRValue.Size = New System.Drawing.Size(114, 20)
        Me.lbRoofRValue.TabIndex = 34
        Me.lbRoofRValue.Text = "Overall Roof R-value:"
        Me.lbRoofRValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbOverallRValProposed
        '
        Me.tbOverallRValProposed.EngageDataSource = Nothing
        Me.tbOverallRValProposed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOverallRValProposed.Location = New System.Drawing.Point(432, 56)
        Me.tbOverallRValProposed.Name = "tbOverallRValProposed"
        Me.tbOverallRValProposed.Size = New System.Drawing.Size(63, 20)
        Me.tbOverallRValProposed.TabIndex = 49
        '
        'tbOverallRValProgram
        '
        Me.tbOverallRValProgram.EngageDataSource = Nothing
        Me.tbOverallRValProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOverallRValProgram.Location = New System.Drawing.Point(277, 54)
        Me.tbOverallRValProgram.Name = "tbOverallRValProgram"
        Me.tbOverallRValProgram.ReadOnly = True
        Me.tbOverallRValProgram.Size = New System.Drawing.Size(63, 20)
        Me.tbOverallRValProgram.TabIndex = 46
        Me.tbOverallRValProgram.TabStop = False
        '
        'lbMeasure
        '
        Me.lbMeasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMeasure.Location = New System.Drawing.Point(429, 32)
        Me.lbMeasure.Name = "lbMeasure"
        Me.lbMeasure.Size = New System.Drawing.Size(135, 21)
        Me.lbMeasure.TabIndex = 38
        Me.lbMeasure.Text = "Measure"
        Me.lbMeasure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbProgramBaseline
        '
        Me.lbProgramBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProgramBaseline.Location = New System.Drawing.Point(274, 30)
        Me.lbProgramBaseline.Name = "lbProgramBaseline"
        Me.lbProgramBaseline.Size = New System.Drawing.Size(135, 21)
        Me.lbProgramBaseline.TabIndex = 39
        Me.lbProgramBaseline.Text = "Program Baseline"
        Me.lbProgramBaseline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOverallRValExisting
        '
        Me.tbOverallRValExisting.EngageDataSource = Nothing
        Me.tbOverallRValExisting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOverallRValExisting.Location = New System.Drawing.Point(129, 56)
        Me.tbOverallRValExisting.Name = "tbOverallRValExisting"
        Me.tbOverallRValExisting.Size = New System.Drawing.Size(63, 20)
        Me.tbOverallRValExisting.TabIndex = 43
        '
        'LabelNotRequired
        '
        Me.LabelNotRequired.AutoSize = True
        Me.LabelNotRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNotRequired.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelNotRequired.Location = New System.Drawing.Point(8, 8)
        Me.LabelNotRequired.Name = "LabelNotRequired"
        Me.LabelNotRequired.Size = New System.Drawing.Size(327, 13)
        Me.LabelNotRequired.TabIndex = 54
        Me.LabelNotRequired.Text = "DO NOT IMPLEMENT - NOT REQUIRED FOR SPC 2009"
        '
        'EngageGroupBox1
        '
        Me.EngageGroupBox1.Controls.Add(Me.Label3)
        Me.EngageGroupBox1.Controls.Add(Me.lbRoofRValue)
        Me.EngageGroupBox1.Controls.Add(Me.Label2)
        Me.EngageGroupBox1.Controls.Add(Me.tbOverallRValExisting)
        Me.EngageGroupBox1.Controls.Add(Me.Label1)
        Me.EngageGroupBox1.Controls.Add(Me.lbProgramBaseline)
        Me.EngageGroupBox1.Controls.Add(Me.lbMeasure)
        Me.EngageGroupBox1.Controls.Add(Me.tbOverallRValProposed)
        Me.EngageGroupBox1.Controls.Add(Me.tbOverallRValProgram)
        Me.EngageGroupBox1.Controls.Add(lbExistingBaseline)
        Me.EngageGroupBox1.EngageDataSource = Nothing
        Me.EngageGroupBox1.Location = New System.Drawing.Point(3, 76)
        Me.EngageGroupBox1.Name = "EngageGroupBox1"
        Me.EngageGroupBox1.Size = New System.Drawing.Size(625, 97)
        Me.EngageGroupBox1.TabIndex = 55
        Me.EngageGroupBox1.TabStop = False
        Me.EngageGroupBox1.Text = "Properties of Roof"
        '
        'Ctrl_BDE_RoofCeilingInsulation
        '
        Me.Controls.Add(Me.EngageGroupBox1)
        Me.Controls.Add(Me.LabelNotRequired)
        Me.Controls.Add(Me.labelft2)
        Me.Controls.Add(Me.tbRoofArea)
        Me.Controls.Add(Me.lbRoofArea)
        Me.Name = "Ctrl_BDE_RoofCeilingInsulation"
        Me.EngageGroupBox1.ResumeLayout(False)
        Me.EngageGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbRoofArea As System.Windows.Forms.Label
    Friend WithEvents tbRoofArea As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents labelft2 As System.Windows.Forms.Label
    Friend WithEvents lbRoofRValue As System.Windows.Forms.Label
    Friend WithEvents tbOverallRValProposed As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbOverallRValProgram As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lbMeasure As System.Windows.Forms.Label
    Friend WithEvents lbProgramBaseline As System.Windows.Forms.Label
    Friend WithEvents tbOverallRValExisting As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelNotRequired As System.Windows.Forms.Label
    Friend WithEvents EngageGroupBox1 As EngageAPI.DataControls.EngageGroupBox

End Class
