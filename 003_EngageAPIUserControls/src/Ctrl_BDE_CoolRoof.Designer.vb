<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_BDE_CoolRoof
    Inherits Ctrl_RootMeasure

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
        Me.lbRoofArea = New System.Windows.Forms.Label
        Me.tbRoofArea = New EngageAPI.DataControls.EngageTextBox
        Me.labelft2 = New System.Windows.Forms.Label
        Me.lbRoofColor = New System.Windows.Forms.Label
        Me.lbRoofAbsorptance = New System.Windows.Forms.Label
        Me.lbRoofEmittance = New System.Windows.Forms.Label
        Me.lbRoofReflectance = New System.Windows.Forms.Label
        Me.cbRoofColorExisting = New EngageAPI.DataControls.EngageComboBox
        Me.cbRoofColorProposed = New EngageAPI.DataControls.EngageComboBox
        Me.tbAbsorptanceExisting = New EngageAPI.DataControls.EngageTextBox
        Me.tbReflectanceExisting = New EngageAPI.DataControls.EngageTextBox
        Me.tbEmittanceExisting = New EngageAPI.DataControls.EngageTextBox
        Me.tbEmittanceProgram = New EngageAPI.DataControls.EngageTextBox
        Me.tbReflectanceProgram = New EngageAPI.DataControls.EngageTextBox
        Me.tbAbsorptanceProgram = New EngageAPI.DataControls.EngageTextBox
        Me.tbEmittanceProposed = New EngageAPI.DataControls.EngageTextBox
        Me.tbReflectanceProposed = New EngageAPI.DataControls.EngageTextBox
        Me.tbAbsorptanceProposed = New EngageAPI.DataControls.EngageTextBox
        Me.tbRoofColorProgram = New EngageAPI.DataControls.EngageTextBox
        Me.EngageGroupBox1 = New EngageAPI.DataControls.EngageGroupBox
        Me.EngageGroupBox2 = New EngageAPI.DataControls.EngageGroupBox
        Me.EngageGroupBox3 = New EngageAPI.DataControls.EngageGroupBox
        Me.EngageGroupBox1.SuspendLayout()
        Me.EngageGroupBox2.SuspendLayout()
        Me.EngageGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbRoofArea
        '
        Me.lbRoofArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRoofArea.Location = New System.Drawing.Point(22, 31)
        Me.lbRoofArea.Name = "lbRoofArea"
        Me.lbRoofArea.Size = New System.Drawing.Size(102, 20)
        Me.lbRoofArea.TabIndex = 0
        Me.lbRoofArea.Text = "Cool Roof Area:"
        Me.lbRoofArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbRoofArea
        '
        Me.tbRoofArea.EngageDataSource = Nothing
        Me.tbRoofArea.Location = New System.Drawing.Point(128, 32)
        Me.tbRoofArea.Name = "tbRoofArea"
        Me.tbRoofArea.Size = New System.Drawing.Size(100, 20)
        Me.tbRoofArea.TabIndex = 1
        '
        'labelft2
        '
        Me.labelft2.AutoSize = True
        Me.labelft2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelft2.Location = New System.Drawing.Point(234, 39)
        Me.labelft2.Name = "labelft2"
        Me.labelft2.Size = New System.Drawing.Size(22, 13)
        Me.labelft2.TabIndex = 2
        Me.labelft2.Text = "ft2"
        Me.labelft2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRoofColor
        '
        Me.lbRoofColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRoofColor.Location = New System.Drawing.Point(8, 101)
        Me.lbRoofColor.Name = "lbRoofColor"
        Me.lbRoofColor.Size = New System.Drawing.Size(102, 20)
        Me.lbRoofColor.TabIndex = 3
        Me.lbRoofColor.Text = "Roof Color:"
        Me.lbRoofColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRoofAbsorptance
        '
        Me.lbRoofAbsorptance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRoofAbsorptance.Location = New System.Drawing.Point(8, 127)
        Me.lbRoofAbsorptance.Name = "lbRoofAbsorptance"
        Me.lbRoofAbsorptance.Size = New System.Drawing.Size(102, 20)
        Me.lbRoofAbsorptance.TabIndex = 4
        Me.lbRoofAbsorptance.Text = "Roof Absorptance:"
        Me.lbRoofAbsorptance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRoofEmittance
        '
        Me.lbRoofEmittance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRoofEmittance.Location = New System.Drawing.Point(8, 179)
        Me.lbRoofEmittance.Name = "lbRoofEmittance"
        Me.lbRoofEmittance.Size = New System.Drawing.Size(102, 20)
        Me.lbRoofEmittance.TabIndex = 6
        Me.lbRoofEmittance.Text = "Roof Emittance:"
        Me.lbRoofEmittance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRoofReflectance
        '
        Me.lbRoofReflectance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRoofReflectance.Location = New System.Drawing.Point(8, 154)
        Me.lbRoofReflectance.Name = "lbRoofReflectance"
        Me.lbRoofReflectance.Size = New System.Drawing.Size(102, 20)
        Me.lbRoofReflectance.TabIndex = 5
        Me.lbRoofReflectance.Text = "Roof Reflectance:"
        Me.lbRoofReflectance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbRoofColorExisting
        '
        Me.cbRoofColorExisting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRoofColorExisting.EngageDataSource = Nothing
        Me.cbRoofColorExisting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRoofColorExisting.FormattingEnabled = True
        Me.cbRoofColorExisting.Location = New System.Drawing.Point(7, 28)
        Me.cbRoofColorExisting.MaxDropDownItems = 20
        Me.cbRoofColorExisting.Name = "cbRoofColorExisting"
        Me.cbRoofColorExisting.Size = New System.Drawing.Size(150, 21)
        Me.cbRoofColorExisting.TabIndex = 0
        '
        'cbRoofColorProposed
        '
        Me.cbRoofColorProposed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRoofColorProposed.EngageDataSource = Nothing
        Me.cbRoofColorProposed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRoofColorProposed.FormattingEnabled = True
        Me.cbRoofColorProposed.Location = New System.Drawing.Point(6, 28)
        Me.cbRoofColorProposed.MaxDropDownItems = 20
        Me.cbRoofColorProposed.Name = "cbRoofColorProposed"
        Me.cbRoofColorProposed.Size = New System.Drawing.Size(150, 21)
        Me.cbRoofColorProposed.TabIndex = 0
        '
        'tbAbsorptanceExisting
        '
        Me.tbAbsorptanceExisting.EngageDataSource = Nothing
        Me.tbAbsorptanceExisting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAbsorptanceExisting.Location = New System.Drawing.Point(6, 55)
        Me.tbAbsorptanceExisting.Name = "tbAbsorptanceExisting"
        Me.tbAbsorptanceExisting.Size = New System.Drawing.Size(58, 20)
        Me.tbAbsorptanceExisting.TabIndex = 1
        '
        'tbReflectanceExisting
        '
        Me.tbReflectanceExisting.Enabled = False
        Me.tbReflectanceExisting.EngageDataSource = Nothing
        Me.tbReflectanceExisting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbReflectanceExisting.Location = New System.Drawing.Point(6, 81)
        Me.tbReflectanceExisting.Name = "tbReflectanceExisting"
        Me.tbReflectanceExisting.ReadOnly = True
        Me.tbReflectanceExisting.Size = New System.Drawing.Size(58, 20)
        Me.tbReflectanceExisting.TabIndex = 2
        '
        'tbEmittanceExisting
        '
        Me.tbEmittanceExisting.EngageDataSource = Nothing
        Me.tbEmittanceExisting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmittanceExisting.Location = New System.Drawing.Point(6, 107)
        Me.tbEmittanceExisting.Name = "tbEmittanceExisting"
        Me.tbEmittanceExisting.Size = New System.Drawing.Size(58, 20)
        Me.tbEmittanceExisting.TabIndex = 3
        '
        'tbEmittanceProgram
        '
        Me.tbEmittanceProgram.EngageDataSource = Nothing
        Me.tbEmittanceProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmittanceProgram.Location = New System.Drawing.Point(6, 106)
        Me.tbEmittanceProgram.Name = "tbEmittanceProgram"
        Me.tbEmittanceProgram.ReadOnly = True
        Me.tbEmittanceProgram.Size = New System.Drawing.Size(58, 20)
        Me.tbEmittanceProgram.TabIndex = 3
        Me.tbEmittanceProgram.TabStop = False
        '
        'tbReflectanceProgram
        '
        Me.tbReflectanceProgram.Enabled = False
        Me.tbReflectanceProgram.EngageDataSource = Nothing
        Me.tbReflectanceProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbReflectanceProgram.Location = New System.Drawing.Point(6, 80)
        Me.tbReflectanceProgram.Name = "tbReflectanceProgram"
        Me.tbReflectanceProgram.ReadOnly = True
        Me.tbReflectanceProgram.Size = New System.Drawing.Size(58, 20)
        Me.tbReflectanceProgram.TabIndex = 2
        Me.tbReflectanceProgram.TabStop = False
        '
        'tbAbsorptanceProgram
        '
        Me.tbAbsorptanceProgram.EngageDataSource = Nothing
        Me.tbAbsorptanceProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAbsorptanceProgram.Location = New System.Drawing.Point(6, 53)
        Me.tbAbsorptanceProgram.Name = "tbAbsorptanceProgram"
        Me.tbAbsorptanceProgram.ReadOnly = True
        Me.tbAbsorptanceProgram.Size = New System.Drawing.Size(58, 20)
        Me.tbAbsorptanceProgram.TabIndex = 1
        Me.tbAbsorptanceProgram.TabStop = False
        '
        'tbEmittanceProposed
        '
        Me.tbEmittanceProposed.EngageDataSource = Nothing
        Me.tbEmittanceProposed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmittanceProposed.Location = New System.Drawing.Point(6, 107)
        Me.tbEmittanceProposed.Name = "tbEmittanceProposed"
        Me.tbEmittanceProposed.Size = New System.Drawing.Size(58, 20)
        Me.tbEmittanceProposed.TabIndex = 3
        '
        'tbReflectanceProposed
        '
        Me.tbReflectanceProposed.Enabled = False
        Me.tbReflectanceProposed.EngageDataSource = Nothing
        Me.tbReflectanceProposed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbReflectanceProposed.Location = New System.Drawing.Point(6, 82)
        Me.tbReflectanceProposed.Name = "tbReflectanceProposed"
        Me.tbReflectanceProposed.ReadOnly = True
        Me.tbReflectanceProposed.Size = New System.Drawing.Size(58, 20)
        Me.tbReflectanceProposed.TabIndex = 2
        '
        'tbAbsorptanceProposed
        '
        Me.tbAbsorptanceProposed.EngageDataSource = Nothing
        Me.tbAbsorptanceProposed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAbsorptanceProposed.Location = New System.Drawing.Point(6, 55)
        Me.tbAbsorptanceProposed.Name = "tbAbsorptanceProposed"
        Me.tbAbsorptanceProposed.Size = New System.Drawing.Size(58, 20)
        Me.tbAbsorptanceProposed.TabIndex = 1
        '
        'tbRoofColorProgram
        '
        Me.tbRoofColorProgram.EngageDataSource = Nothing
        Me.tbRoofColorProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRoofColorProgram.Location = New System.Drawing.Point(6, 28)
        Me.tbRoofColorProgram.Name = "tbRoofColorProgram"
        Me.tbRoofColorProgram.ReadOnly = True
        Me.tbRoofColorProgram.Size = New System.Drawing.Size(150, 20)
        Me.tbRoofColorProgram.TabIndex = 0
        '
        'EngageGroupBox1
        '
        Me.EngageGroupBox1.Controls.Add(Me.cbRoofColorExisting)
        Me.EngageGroupBox1.Controls.Add(Me.tbEmittanceExisting)
        Me.EngageGroupBox1.Controls.Add(Me.tbAbsorptanceExisting)
        Me.EngageGroupBox1.Controls.Add(Me.tbReflectanceExisting)
        Me.EngageGroupBox1.EngageDataSource = Nothing
        Me.EngageGroupBox1.Location = New System.Drawing.Point(116, 75)
        Me.EngageGroupBox1.Name = "EngageGroupBox1"
        Me.EngageGroupBox1.Size = New System.Drawing.Size(163, 136)
        Me.EngageGroupBox1.TabIndex = 54
        Me.EngageGroupBox1.TabStop = False
        Me.EngageGroupBox1.Text = "Existing Baseline"
        '
        'EngageGroupBox2
        '
        Me.EngageGroupBox2.Controls.Add(Me.tbAbsorptanceProgram)
        Me.EngageGroupBox2.Controls.Add(Me.tbRoofColorProgram)
        Me.EngageGroupBox2.Controls.Add(Me.tbReflectanceProgram)
        Me.EngageGroupBox2.Controls.Add(Me.tbEmittanceProgram)
        Me.EngageGroupBox2.EngageDataSource = Nothing
        Me.EngageGroupBox2.Location = New System.Drawing.Point(285, 75)
        Me.EngageGroupBox2.Name = "EngageGroupBox2"
        Me.EngageGroupBox2.Size = New System.Drawing.Size(163, 136)
        Me.EngageGroupBox2.TabIndex = 55
        Me.EngageGroupBox2.TabStop = False
        Me.EngageGroupBox2.Text = "Program Baseline"
        '
        'EngageGroupBox3
        '
        Me.EngageGroupBox3.Controls.Add(Me.cbRoofColorProposed)
        Me.EngageGroupBox3.Controls.Add(Me.tbAbsorptanceProposed)
        Me.EngageGroupBox3.Controls.Add(Me.tbEmittanceProposed)
        Me.EngageGroupBox3.Controls.Add(Me.tbReflectanceProposed)
        Me.EngageGroupBox3.EngageDataSource = Nothing
        Me.EngageGroupBox3.Location = New System.Drawing.Point(454, 75)
        Me.EngageGroupBox3.Name = "EngageGroupBox3"
        Me.EngageGroupBox3.Size = New System.Drawing.Size(163, 136)
        Me.EngageGroupBox3.TabIndex = 55
        Me.EngageGroupBox3.TabStop = False
        Me.EngageGroupBox3.Text = "Measure"
        '
        'Ctrl_BDE_CoolRoof
        '
        Me.Controls.Add(Me.EngageGroupBox3)
        Me.Controls.Add(Me.EngageGroupBox2)
        Me.Controls.Add(Me.EngageGroupBox1)
        Me.Controls.Add(Me.labelft2)
        Me.Controls.Add(Me.lbRoofColor)
        Me.Controls.Add(Me.tbRoofArea)
        Me.Controls.Add(Me.lbRoofArea)
        Me.Controls.Add(Me.lbRoofAbsorptance)
        Me.Controls.Add(Me.lbRoofEmittance)
        Me.Controls.Add(Me.lbRoofReflectance)
        Me.Name = "Ctrl_BDE_CoolRoof"
        Me.EngageGroupBox1.ResumeLayout(False)
        Me.EngageGroupBox1.PerformLayout()
        Me.EngageGroupBox2.ResumeLayout(False)
        Me.EngageGroupBox2.PerformLayout()
        Me.EngageGroupBox3.ResumeLayout(False)
        Me.EngageGroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbRoofArea As System.Windows.Forms.Label
    Friend WithEvents tbRoofArea As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents labelft2 As System.Windows.Forms.Label
    Friend WithEvents lbRoofColor As System.Windows.Forms.Label
    Friend WithEvents lbRoofAbsorptance As System.Windows.Forms.Label
    Friend WithEvents lbRoofEmittance As System.Windows.Forms.Label
    Friend WithEvents lbRoofReflectance As System.Windows.Forms.Label
    Friend WithEvents cbRoofColorProposed As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbAbsorptanceExisting As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReflectanceExisting As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbEmittanceExisting As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbEmittanceProgram As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReflectanceProgram As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbAbsorptanceProgram As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbEmittanceProposed As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReflectanceProposed As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbAbsorptanceProposed As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cbRoofColorExisting As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbRoofColorProgram As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents EngageGroupBox1 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents EngageGroupBox2 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents EngageGroupBox3 As EngageAPI.DataControls.EngageGroupBox
End Class
