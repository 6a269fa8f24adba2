<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_GDL_LSHGCWindows
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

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
        Me.tbXSHGC2 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbXUFactor2 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbXUFactor1 = New EngageAPI.DataControls.EngageTextBox()
        Me.lblXSHGC2 = New EngageAPI.DataControls.EngageLabel()
        Me.tbXSHGC1 = New EngageAPI.DataControls.EngageTextBox()
        Me.lblXSHGC1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUfactor2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblXUFactor1 = New EngageAPI.DataControls.EngageLabel()
        Me.cmbXDataType2 = New EngageAPI.DataControls.EngageComboBox()
        Me.cmbXDataType1 = New EngageAPI.DataControls.EngageComboBox()
        Me.cbXAssignedToW2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbXAssignedToE2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbXAssignedToS2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbXAssignedToN2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbXAssignedToW1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbXAssignedToE1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbXAssignedToS1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbXAssignedToN1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.lblXRow2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblXRow1 = New EngageAPI.DataControls.EngageLabel()
        Me.EngageLabel2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblEw = New EngageAPI.DataControls.EngageLabel()
        Me.lblEe = New EngageAPI.DataControls.EngageLabel()
        Me.lblEs = New EngageAPI.DataControls.EngageLabel()
        Me.lblEn = New EngageAPI.DataControls.EngageLabel()
        Me.cbCAssignedToE2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbCAssignedToW2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbCAssignedToS2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbCAssignedToN2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbCAssignedToE1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbCAssignedToW1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.lblCRow1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblCRow2 = New EngageAPI.DataControls.EngageLabel()
        Me.cbCAssignedToS1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.lblCUFactor1 = New EngageAPI.DataControls.EngageLabel()
        Me.cbCAssignedToN1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.lblCUFactor2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblCSHGC1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblCSHGC2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblCDataType1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblCDataType2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblBoxCUFactor1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblBoxCUFactor2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblBoxCSHGC1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblBoxCSHGC2 = New EngageAPI.DataControls.EngageLabel()
        Me.cbRAssignedToE2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbRAssignedToW2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbRAssignedToS2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbRAssignedToN2 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbRAssignedToE1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbRAssignedToW1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbRAssignedToS1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cbRAssignedToN1 = New EngageAPI.DataControls.EngageCheckBox()
        Me.cmbRDataType1 = New EngageAPI.DataControls.EngageComboBox()
        Me.lblRRow1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRRow2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRUFactor1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRUFactor2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRSHGC1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRSHGC2 = New EngageAPI.DataControls.EngageLabel()
        Me.cmbRDataType2 = New EngageAPI.DataControls.EngageComboBox()
        Me.tbRUFactor1 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbRUFactor2 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbRSHGC1 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbRSHGC2 = New EngageAPI.DataControls.EngageTextBox()
        Me.lblBldgSection = New EngageAPI.DataControls.EngageLabel()
        Me.cmbBldgSection = New EngageAPI.DataControls.EngageComboBox()
        Me.lblSiteAreaInput = New EngageAPI.DataControls.EngageLabel()
        Me.cmbSiteAreaType = New EngageAPI.DataControls.EngageComboBox()
        Me.lblSiteAreaLbls1 = New EngageAPI.DataControls.EngageLabel()
        Me.tbSiteAreaInp = New EngageAPI.DataControls.EngageTextBox()
        Me.lblSiteAreaLbls2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblNorth = New EngageAPI.DataControls.EngageLabel()
        Me.lblSouth = New EngageAPI.DataControls.EngageLabel()
        Me.lblEast = New EngageAPI.DataControls.EngageLabel()
        Me.lblWest = New EngageAPI.DataControls.EngageLabel()
        Me.lblTotals = New EngageAPI.DataControls.EngageLabel()
        Me.lblAreaRow1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblAreaRow2 = New EngageAPI.DataControls.EngageLabel()
        Me.tbReplaceAreaN1 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbReplaceAreaS1 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbReplaceAreaE1 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbReplaceAreaW1 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbReplaceAreaN2 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbReplaceAreaS2 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbReplaceAreaE2 = New EngageAPI.DataControls.EngageTextBox()
        Me.tbReplaceAreaW2 = New EngageAPI.DataControls.EngageTextBox()
        Me.lblReplaceAreaN3 = New EngageAPI.DataControls.EngageLabel()
        Me.lblReplaceAreaT3 = New EngageAPI.DataControls.EngageLabel()
        Me.lblReplaceAreaW3 = New EngageAPI.DataControls.EngageLabel()
        Me.lblReplaceAreaE3 = New EngageAPI.DataControls.EngageLabel()
        Me.lblReplaceAreaS3 = New EngageAPI.DataControls.EngageLabel()
        Me.lblReplaceAreaT2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblReplaceAreaT1 = New EngageAPI.DataControls.EngageLabel()
        Me.GroupBox3 = New EngageAPI.DataControls.EngageGroupBox()
        Me.GroupBox4 = New EngageAPI.DataControls.EngageGroupBox()
        Dim GroupBox0 As EngageAPI.DataControls.EngageGroupBox = New EngageAPI.DataControls.EngageGroupBox()
        Dim GroupBox1 As EngageAPI.DataControls.EngageGroupBox = New EngageAPI.DataControls.EngageGroupBox()
        Dim GroupBox2 As EngageAPI.DataControls.EngageGroupBox = New EngageAPI.DataControls.EngageGroupBox()
        GroupBox0.SuspendLayout()
        GroupBox1.SuspendLayout()
        GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox0
        '
        GroupBox0.Controls.Add(Me.tbXSHGC2)
        GroupBox0.Controls.Add(Me.tbXUFactor2)
        GroupBox0.Controls.Add(Me.tbXUFactor1)
        GroupBox0.Controls.Add(Me.lblXSHGC2)
        GroupBox0.Controls.Add(Me.tbXSHGC1)
        GroupBox0.Controls.Add(Me.lblXSHGC1)
        GroupBox0.Controls.Add(Me.lblXUfactor2)
        GroupBox0.Controls.Add(Me.lblXUFactor1)
        GroupBox0.Controls.Add(Me.cmbXDataType2)
        GroupBox0.Controls.Add(Me.cmbXDataType1)
        GroupBox0.Controls.Add(Me.cbXAssignedToW2)
        GroupBox0.Controls.Add(Me.cbXAssignedToE2)
        GroupBox0.Controls.Add(Me.cbXAssignedToS2)
        GroupBox0.Controls.Add(Me.cbXAssignedToN2)
        GroupBox0.Controls.Add(Me.cbXAssignedToW1)
        GroupBox0.Controls.Add(Me.cbXAssignedToE1)
        GroupBox0.Controls.Add(Me.cbXAssignedToS1)
        GroupBox0.Controls.Add(Me.cbXAssignedToN1)
        GroupBox0.Controls.Add(Me.lblXRow2)
        GroupBox0.Controls.Add(Me.lblXRow1)
        GroupBox0.Controls.Add(Me.EngageLabel2)
        GroupBox0.Controls.Add(Me.lblEw)
        GroupBox0.Controls.Add(Me.lblEe)
        GroupBox0.Controls.Add(Me.lblEs)
        GroupBox0.Controls.Add(Me.lblEn)
        GroupBox0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox0.Location = New System.Drawing.Point(4, 31)
        GroupBox0.Name = "GroupBox0"
        GroupBox0.Padding = New System.Windows.Forms.Padding(1)
        GroupBox0.Size = New System.Drawing.Size(623, 92)
        GroupBox0.TabIndex = 2
        GroupBox0.TabStop = False
        GroupBox0.Text = "Existing Windows to be Replaced"
        '
        'tbXSHGC2
        '
        Me.tbXSHGC2.EngageDataSource = Nothing
        Me.tbXSHGC2.Location = New System.Drawing.Point(449, 65)
        Me.tbXSHGC2.Name = "tbXSHGC2"
        Me.tbXSHGC2.Size = New System.Drawing.Size(52, 20)
        Me.tbXSHGC2.TabIndex = 16
        Me.tbXSHGC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbXUFactor2
        '
        Me.tbXUFactor2.EngageDataSource = Nothing
        Me.tbXUFactor2.Location = New System.Drawing.Point(333, 65)
        Me.tbXUFactor2.Name = "tbXUFactor2"
        Me.tbXUFactor2.Size = New System.Drawing.Size(52, 20)
        Me.tbXUFactor2.TabIndex = 14
        Me.tbXUFactor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbXUFactor1
        '
        Me.tbXUFactor1.EngageDataSource = Nothing
        Me.tbXUFactor1.Location = New System.Drawing.Point(333, 39)
        Me.tbXUFactor1.Name = "tbXUFactor1"
        Me.tbXUFactor1.Size = New System.Drawing.Size(52, 20)
        Me.tbXUFactor1.TabIndex = 4
        Me.tbXUFactor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblXSHGC2
        '
        Me.lblXSHGC2.EngageDataSource = Nothing
        Me.lblXSHGC2.Location = New System.Drawing.Point(391, 64)
        Me.lblXSHGC2.Name = "lblXSHGC2"
        Me.lblXSHGC2.Size = New System.Drawing.Size(52, 21)
        Me.lblXSHGC2.TabIndex = 15
        Me.lblXSHGC2.Text = "SHGC:"
        Me.lblXSHGC2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbXSHGC1
        '
        Me.tbXSHGC1.EngageDataSource = Nothing
        Me.tbXSHGC1.Location = New System.Drawing.Point(449, 39)
        Me.tbXSHGC1.Name = "tbXSHGC1"
        Me.tbXSHGC1.Size = New System.Drawing.Size(52, 20)
        Me.tbXSHGC1.TabIndex = 6
        Me.tbXSHGC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblXSHGC1
        '
        Me.lblXSHGC1.EngageDataSource = Nothing
        Me.lblXSHGC1.Location = New System.Drawing.Point(391, 38)
        Me.lblXSHGC1.Name = "lblXSHGC1"
        Me.lblXSHGC1.Size = New System.Drawing.Size(52, 21)
        Me.lblXSHGC1.TabIndex = 5
        Me.lblXSHGC1.Text = "SHGC:"
        Me.lblXSHGC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUfactor2
        '
        Me.lblXUfactor2.EngageDataSource = Nothing
        Me.lblXUfactor2.Location = New System.Drawing.Point(275, 64)
        Me.lblXUfactor2.Name = "lblXUfactor2"
        Me.lblXUfactor2.Size = New System.Drawing.Size(52, 21)
        Me.lblXUfactor2.TabIndex = 13
        Me.lblXUfactor2.Text = "Ufactor:"
        Me.lblXUfactor2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXUFactor1
        '
        Me.lblXUFactor1.EngageDataSource = Nothing
        Me.lblXUFactor1.Location = New System.Drawing.Point(275, 38)
        Me.lblXUFactor1.Name = "lblXUFactor1"
        Me.lblXUFactor1.Size = New System.Drawing.Size(52, 21)
        Me.lblXUFactor1.TabIndex = 3
        Me.lblXUFactor1.Text = "Ufactor:"
        Me.lblXUFactor1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbXDataType2
        '
        Me.cmbXDataType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbXDataType2.EngageDataSource = Nothing
        Me.cmbXDataType2.FormattingEnabled = True
        Me.cmbXDataType2.Location = New System.Drawing.Point(117, 64)
        Me.cmbXDataType2.MaxDropDownItems = 20
        Me.cmbXDataType2.Name = "cmbXDataType2"
        Me.cmbXDataType2.Size = New System.Drawing.Size(126, 21)
        Me.cmbXDataType2.TabIndex = 12
        '
        'cmbXDataType1
        '
        Me.cmbXDataType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbXDataType1.EngageDataSource = Nothing
        Me.cmbXDataType1.FormattingEnabled = True
        Me.cmbXDataType1.Location = New System.Drawing.Point(117, 38)
        Me.cmbXDataType1.MaxDropDownItems = 20
        Me.cmbXDataType1.Name = "cmbXDataType1"
        Me.cmbXDataType1.Size = New System.Drawing.Size(126, 21)
        Me.cmbXDataType1.TabIndex = 2
        '
        'cbXAssignedToW2
        '
        Me.cbXAssignedToW2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToW2.EngageDataSource = Nothing
        Me.cbXAssignedToW2.Location = New System.Drawing.Point(95, 64)
        Me.cbXAssignedToW2.Name = "cbXAssignedToW2"
        Me.cbXAssignedToW2.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToW2.TabIndex = 11
        Me.cbXAssignedToW2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToW2.UseVisualStyleBackColor = True
        '
        'cbXAssignedToE2
        '
        Me.cbXAssignedToE2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToE2.EngageDataSource = Nothing
        Me.cbXAssignedToE2.Location = New System.Drawing.Point(73, 64)
        Me.cbXAssignedToE2.Name = "cbXAssignedToE2"
        Me.cbXAssignedToE2.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToE2.TabIndex = 10
        Me.cbXAssignedToE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToE2.UseVisualStyleBackColor = True
        '
        'cbXAssignedToS2
        '
        Me.cbXAssignedToS2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToS2.EngageDataSource = Nothing
        Me.cbXAssignedToS2.Location = New System.Drawing.Point(51, 64)
        Me.cbXAssignedToS2.Name = "cbXAssignedToS2"
        Me.cbXAssignedToS2.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToS2.TabIndex = 9
        Me.cbXAssignedToS2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToS2.UseVisualStyleBackColor = True
        '
        'cbXAssignedToN2
        '
        Me.cbXAssignedToN2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToN2.EngageDataSource = Nothing
        Me.cbXAssignedToN2.Location = New System.Drawing.Point(29, 64)
        Me.cbXAssignedToN2.Name = "cbXAssignedToN2"
        Me.cbXAssignedToN2.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToN2.TabIndex = 8
        Me.cbXAssignedToN2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToN2.UseVisualStyleBackColor = True
        '
        'cbXAssignedToW1
        '
        Me.cbXAssignedToW1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cbXAssignedToW1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToW1.EngageDataSource = Nothing
        Me.cbXAssignedToW1.Location = New System.Drawing.Point(95, 38)
        Me.cbXAssignedToW1.Name = "cbXAssignedToW1"
        Me.cbXAssignedToW1.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToW1.TabIndex = 1
        Me.cbXAssignedToW1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToW1.UseVisualStyleBackColor = True
        '
        'cbXAssignedToE1
        '
        Me.cbXAssignedToE1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToE1.EngageDataSource = Nothing
        Me.cbXAssignedToE1.Location = New System.Drawing.Point(73, 38)
        Me.cbXAssignedToE1.Name = "cbXAssignedToE1"
        Me.cbXAssignedToE1.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToE1.TabIndex = 0
        Me.cbXAssignedToE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToE1.UseVisualStyleBackColor = True
        '
        'cbXAssignedToS1
        '
        Me.cbXAssignedToS1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToS1.EngageDataSource = Nothing
        Me.cbXAssignedToS1.Location = New System.Drawing.Point(51, 38)
        Me.cbXAssignedToS1.Name = "cbXAssignedToS1"
        Me.cbXAssignedToS1.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToS1.TabIndex = 24
        Me.cbXAssignedToS1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToS1.UseVisualStyleBackColor = True
        '
        'cbXAssignedToN1
        '
        Me.cbXAssignedToN1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToN1.EngageDataSource = Nothing
        Me.cbXAssignedToN1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Silver
        Me.cbXAssignedToN1.Location = New System.Drawing.Point(29, 38)
        Me.cbXAssignedToN1.Name = "cbXAssignedToN1"
        Me.cbXAssignedToN1.Size = New System.Drawing.Size(16, 21)
        Me.cbXAssignedToN1.TabIndex = 23
        Me.cbXAssignedToN1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbXAssignedToN1.UseVisualStyleBackColor = True
        '
        'lblXRow2
        '
        Me.lblXRow2.EngageDataSource = Nothing
        Me.lblXRow2.Location = New System.Drawing.Point(7, 64)
        Me.lblXRow2.Name = "lblXRow2"
        Me.lblXRow2.Size = New System.Drawing.Size(16, 21)
        Me.lblXRow2.TabIndex = 7
        Me.lblXRow2.Text = "2:"
        Me.lblXRow2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXRow1
        '
        Me.lblXRow1.EngageDataSource = Nothing
        Me.lblXRow1.Location = New System.Drawing.Point(7, 39)
        Me.lblXRow1.Name = "lblXRow1"
        Me.lblXRow1.Size = New System.Drawing.Size(16, 20)
        Me.lblXRow1.TabIndex = 22
        Me.lblXRow1.Text = "1:"
        Me.lblXRow1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngageLabel2
        '
        Me.EngageLabel2.EngageDataSource = Nothing
        Me.EngageLabel2.Location = New System.Drawing.Point(117, 14)
        Me.EngageLabel2.Name = "EngageLabel2"
        Me.EngageLabel2.Size = New System.Drawing.Size(126, 21)
        Me.EngageLabel2.TabIndex = 21
        Me.EngageLabel2.Text = "Performance Data"
        Me.EngageLabel2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblEw
        '
        Me.lblEw.EngageDataSource = Nothing
        Me.lblEw.Location = New System.Drawing.Point(95, 14)
        Me.lblEw.Name = "lblEw"
        Me.lblEw.Size = New System.Drawing.Size(16, 21)
        Me.lblEw.TabIndex = 20
        Me.lblEw.Text = "W"
        Me.lblEw.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblEe
        '
        Me.lblEe.EngageDataSource = Nothing
        Me.lblEe.Location = New System.Drawing.Point(71, 14)
        Me.lblEe.Name = "lblEe"
        Me.lblEe.Size = New System.Drawing.Size(14, 21)
        Me.lblEe.TabIndex = 19
        Me.lblEe.Text = "E"
        Me.lblEe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblEs
        '
        Me.lblEs.EngageDataSource = Nothing
        Me.lblEs.Location = New System.Drawing.Point(49, 14)
        Me.lblEs.Name = "lblEs"
        Me.lblEs.Size = New System.Drawing.Size(14, 21)
        Me.lblEs.TabIndex = 18
        Me.lblEs.Text = "S"
        Me.lblEs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblEn
        '
        Me.lblEn.EngageDataSource = Nothing
        Me.lblEn.Location = New System.Drawing.Point(27, 14)
        Me.lblEn.Name = "lblEn"
        Me.lblEn.Size = New System.Drawing.Size(15, 21)
        Me.lblEn.TabIndex = 17
        Me.lblEn.Text = "N"
        Me.lblEn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.cbCAssignedToE2)
        GroupBox1.Controls.Add(Me.cbCAssignedToW2)
        GroupBox1.Controls.Add(Me.cbCAssignedToS2)
        GroupBox1.Controls.Add(Me.cbCAssignedToN2)
        GroupBox1.Controls.Add(Me.cbCAssignedToE1)
        GroupBox1.Controls.Add(Me.cbCAssignedToW1)
        GroupBox1.Controls.Add(Me.lblCRow1)
        GroupBox1.Controls.Add(Me.lblCRow2)
        GroupBox1.Controls.Add(Me.cbCAssignedToS1)
        GroupBox1.Controls.Add(Me.lblCUFactor1)
        GroupBox1.Controls.Add(Me.cbCAssignedToN1)
        GroupBox1.Controls.Add(Me.lblCUFactor2)
        GroupBox1.Controls.Add(Me.lblCSHGC1)
        GroupBox1.Controls.Add(Me.lblCSHGC2)
        GroupBox1.Controls.Add(Me.lblCDataType1)
        GroupBox1.Controls.Add(Me.lblCDataType2)
        GroupBox1.Controls.Add(Me.lblBoxCUFactor1)
        GroupBox1.Controls.Add(Me.lblBoxCUFactor2)
        GroupBox1.Controls.Add(Me.lblBoxCSHGC1)
        GroupBox1.Controls.Add(Me.lblBoxCSHGC2)
        GroupBox1.Location = New System.Drawing.Point(4, 129)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(623, 66)
        GroupBox1.TabIndex = 3
        GroupBox1.TabStop = False
        GroupBox1.Text = "Program Baseline Windows"
        '
        'cbCAssignedToE2
        '
        Me.cbCAssignedToE2.AutoCheck = False
        Me.cbCAssignedToE2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToE2.EngageDataSource = Nothing
        Me.cbCAssignedToE2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToE2.Location = New System.Drawing.Point(73, 39)
        Me.cbCAssignedToE2.Name = "cbCAssignedToE2"
        Me.cbCAssignedToE2.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToE2.TabIndex = 28
        Me.cbCAssignedToE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToE2.UseVisualStyleBackColor = False
        '
        'cbCAssignedToW2
        '
        Me.cbCAssignedToW2.AutoCheck = False
        Me.cbCAssignedToW2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToW2.EngageDataSource = Nothing
        Me.cbCAssignedToW2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToW2.Location = New System.Drawing.Point(95, 39)
        Me.cbCAssignedToW2.Name = "cbCAssignedToW2"
        Me.cbCAssignedToW2.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToW2.TabIndex = 29
        Me.cbCAssignedToW2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToW2.UseVisualStyleBackColor = True
        '
        'cbCAssignedToS2
        '
        Me.cbCAssignedToS2.AutoCheck = False
        Me.cbCAssignedToS2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToS2.EngageDataSource = Nothing
        Me.cbCAssignedToS2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToS2.Location = New System.Drawing.Point(51, 39)
        Me.cbCAssignedToS2.Name = "cbCAssignedToS2"
        Me.cbCAssignedToS2.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToS2.TabIndex = 26
        Me.cbCAssignedToS2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToS2.UseVisualStyleBackColor = False
        '
        'cbCAssignedToN2
        '
        Me.cbCAssignedToN2.AutoCheck = False
        Me.cbCAssignedToN2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToN2.EngageDataSource = Nothing
        Me.cbCAssignedToN2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Silver
        Me.cbCAssignedToN2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToN2.Location = New System.Drawing.Point(29, 39)
        Me.cbCAssignedToN2.Name = "cbCAssignedToN2"
        Me.cbCAssignedToN2.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToN2.TabIndex = 27
        Me.cbCAssignedToN2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToN2.UseVisualStyleBackColor = False
        '
        'cbCAssignedToE1
        '
        Me.cbCAssignedToE1.AutoCheck = False
        Me.cbCAssignedToE1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToE1.EngageDataSource = Nothing
        Me.cbCAssignedToE1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToE1.Location = New System.Drawing.Point(73, 12)
        Me.cbCAssignedToE1.Name = "cbCAssignedToE1"
        Me.cbCAssignedToE1.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToE1.TabIndex = 25
        Me.cbCAssignedToE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToE1.UseVisualStyleBackColor = False
        '
        'cbCAssignedToW1
        '
        Me.cbCAssignedToW1.AutoCheck = False
        Me.cbCAssignedToW1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToW1.EngageDataSource = Nothing
        Me.cbCAssignedToW1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToW1.Location = New System.Drawing.Point(95, 12)
        Me.cbCAssignedToW1.Name = "cbCAssignedToW1"
        Me.cbCAssignedToW1.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToW1.TabIndex = 25
        Me.cbCAssignedToW1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToW1.UseVisualStyleBackColor = True
        '
        'lblCRow1
        '
        Me.lblCRow1.EngageDataSource = Nothing
        Me.lblCRow1.Location = New System.Drawing.Point(7, 12)
        Me.lblCRow1.Name = "lblCRow1"
        Me.lblCRow1.Size = New System.Drawing.Size(16, 21)
        Me.lblCRow1.TabIndex = 0
        Me.lblCRow1.Text = "1:"
        Me.lblCRow1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCRow2
        '
        Me.lblCRow2.EngageDataSource = Nothing
        Me.lblCRow2.Location = New System.Drawing.Point(7, 39)
        Me.lblCRow2.Name = "lblCRow2"
        Me.lblCRow2.Size = New System.Drawing.Size(16, 21)
        Me.lblCRow2.TabIndex = 10
        Me.lblCRow2.Text = "2:"
        Me.lblCRow2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCAssignedToS1
        '
        Me.cbCAssignedToS1.AutoCheck = False
        Me.cbCAssignedToS1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToS1.EngageDataSource = Nothing
        Me.cbCAssignedToS1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToS1.Location = New System.Drawing.Point(51, 12)
        Me.cbCAssignedToS1.Name = "cbCAssignedToS1"
        Me.cbCAssignedToS1.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToS1.TabIndex = 25
        Me.cbCAssignedToS1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToS1.UseVisualStyleBackColor = False
        '
        'lblCUFactor1
        '
        Me.lblCUFactor1.EngageDataSource = Nothing
        Me.lblCUFactor1.Location = New System.Drawing.Point(275, 12)
        Me.lblCUFactor1.Name = "lblCUFactor1"
        Me.lblCUFactor1.Size = New System.Drawing.Size(52, 21)
        Me.lblCUFactor1.TabIndex = 6
        Me.lblCUFactor1.Text = "Ufactor:"
        Me.lblCUFactor1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCAssignedToN1
        '
        Me.cbCAssignedToN1.AutoCheck = False
        Me.cbCAssignedToN1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToN1.EngageDataSource = Nothing
        Me.cbCAssignedToN1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Silver
        Me.cbCAssignedToN1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbCAssignedToN1.Location = New System.Drawing.Point(29, 12)
        Me.cbCAssignedToN1.Name = "cbCAssignedToN1"
        Me.cbCAssignedToN1.Size = New System.Drawing.Size(16, 21)
        Me.cbCAssignedToN1.TabIndex = 25
        Me.cbCAssignedToN1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbCAssignedToN1.UseVisualStyleBackColor = False
        '
        'lblCUFactor2
        '
        Me.lblCUFactor2.EngageDataSource = Nothing
        Me.lblCUFactor2.Location = New System.Drawing.Point(275, 39)
        Me.lblCUFactor2.Name = "lblCUFactor2"
        Me.lblCUFactor2.Size = New System.Drawing.Size(52, 21)
        Me.lblCUFactor2.TabIndex = 16
        Me.lblCUFactor2.Text = "Ufactor:"
        Me.lblCUFactor2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCSHGC1
        '
        Me.lblCSHGC1.EngageDataSource = Nothing
        Me.lblCSHGC1.Location = New System.Drawing.Point(391, 12)
        Me.lblCSHGC1.Name = "lblCSHGC1"
        Me.lblCSHGC1.Size = New System.Drawing.Size(52, 21)
        Me.lblCSHGC1.TabIndex = 8
        Me.lblCSHGC1.Text = "SHGC:"
        Me.lblCSHGC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCSHGC2
        '
        Me.lblCSHGC2.EngageDataSource = Nothing
        Me.lblCSHGC2.Location = New System.Drawing.Point(391, 39)
        Me.lblCSHGC2.Name = "lblCSHGC2"
        Me.lblCSHGC2.Size = New System.Drawing.Size(52, 21)
        Me.lblCSHGC2.TabIndex = 18
        Me.lblCSHGC2.Text = "SHGC:"
        Me.lblCSHGC2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCDataType1
        '
        Me.lblCDataType1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCDataType1.EngageDataSource = Nothing
        Me.lblCDataType1.Location = New System.Drawing.Point(117, 12)
        Me.lblCDataType1.Name = "lblCDataType1"
        Me.lblCDataType1.Size = New System.Drawing.Size(126, 21)
        Me.lblCDataType1.TabIndex = 5
        Me.lblCDataType1.Text = "NFRC Rated"
        Me.lblCDataType1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCDataType2
        '
        Me.lblCDataType2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCDataType2.EngageDataSource = Nothing
        Me.lblCDataType2.Location = New System.Drawing.Point(117, 39)
        Me.lblCDataType2.Name = "lblCDataType2"
        Me.lblCDataType2.Size = New System.Drawing.Size(126, 21)
        Me.lblCDataType2.TabIndex = 15
        Me.lblCDataType2.Text = "NFRC Rated"
        Me.lblCDataType2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBoxCUFactor1
        '
        Me.lblBoxCUFactor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBoxCUFactor1.EngageDataSource = Nothing
        Me.lblBoxCUFactor1.Location = New System.Drawing.Point(333, 12)
        Me.lblBoxCUFactor1.Name = "lblBoxCUFactor1"
        Me.lblBoxCUFactor1.Size = New System.Drawing.Size(52, 21)
        Me.lblBoxCUFactor1.TabIndex = 7
        Me.lblBoxCUFactor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBoxCUFactor2
        '
        Me.lblBoxCUFactor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBoxCUFactor2.EngageDataSource = Nothing
        Me.lblBoxCUFactor2.Location = New System.Drawing.Point(333, 39)
        Me.lblBoxCUFactor2.Name = "lblBoxCUFactor2"
        Me.lblBoxCUFactor2.Size = New System.Drawing.Size(52, 21)
        Me.lblBoxCUFactor2.TabIndex = 17
        Me.lblBoxCUFactor2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBoxCSHGC1
        '
        Me.lblBoxCSHGC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBoxCSHGC1.EngageDataSource = Nothing
        Me.lblBoxCSHGC1.Location = New System.Drawing.Point(449, 12)
        Me.lblBoxCSHGC1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBoxCSHGC1.Name = "lblBoxCSHGC1"
        Me.lblBoxCSHGC1.Size = New System.Drawing.Size(52, 21)
        Me.lblBoxCSHGC1.TabIndex = 9
        Me.lblBoxCSHGC1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBoxCSHGC2
        '
        Me.lblBoxCSHGC2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBoxCSHGC2.EngageDataSource = Nothing
        Me.lblBoxCSHGC2.Location = New System.Drawing.Point(449, 39)
        Me.lblBoxCSHGC2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBoxCSHGC2.Name = "lblBoxCSHGC2"
        Me.lblBoxCSHGC2.Size = New System.Drawing.Size(52, 21)
        Me.lblBoxCSHGC2.TabIndex = 19
        Me.lblBoxCSHGC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.cbRAssignedToE2)
        GroupBox2.Controls.Add(Me.cbRAssignedToW2)
        GroupBox2.Controls.Add(Me.cbRAssignedToS2)
        GroupBox2.Controls.Add(Me.cbRAssignedToN2)
        GroupBox2.Controls.Add(Me.cbRAssignedToE1)
        GroupBox2.Controls.Add(Me.cbRAssignedToW1)
        GroupBox2.Controls.Add(Me.cbRAssignedToS1)
        GroupBox2.Controls.Add(Me.cbRAssignedToN1)
        GroupBox2.Controls.Add(Me.cmbRDataType1)
        GroupBox2.Controls.Add(Me.lblRRow1)
        GroupBox2.Controls.Add(Me.lblRRow2)
        GroupBox2.Controls.Add(Me.lblRUFactor1)
        GroupBox2.Controls.Add(Me.lblRUFactor2)
        GroupBox2.Controls.Add(Me.lblRSHGC1)
        GroupBox2.Controls.Add(Me.lblRSHGC2)
        GroupBox2.Controls.Add(Me.cmbRDataType2)
        GroupBox2.Controls.Add(Me.tbRUFactor1)
        GroupBox2.Controls.Add(Me.tbRUFactor2)
        GroupBox2.Controls.Add(Me.tbRSHGC1)
        GroupBox2.Controls.Add(Me.tbRSHGC2)
        GroupBox2.Location = New System.Drawing.Point(4, 201)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(623, 66)
        GroupBox2.TabIndex = 4
        GroupBox2.TabStop = False
        GroupBox2.Text = "Proposed Windows"
        '
        'cbRAssignedToE2
        '
        Me.cbRAssignedToE2.AutoCheck = False
        Me.cbRAssignedToE2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToE2.EngageDataSource = Nothing
        Me.cbRAssignedToE2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToE2.Location = New System.Drawing.Point(73, 38)
        Me.cbRAssignedToE2.Name = "cbRAssignedToE2"
        Me.cbRAssignedToE2.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToE2.TabIndex = 36
        Me.cbRAssignedToE2.UseVisualStyleBackColor = False
        '
        'cbRAssignedToW2
        '
        Me.cbRAssignedToW2.AutoCheck = False
        Me.cbRAssignedToW2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToW2.EngageDataSource = Nothing
        Me.cbRAssignedToW2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToW2.Location = New System.Drawing.Point(95, 38)
        Me.cbRAssignedToW2.Name = "cbRAssignedToW2"
        Me.cbRAssignedToW2.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToW2.TabIndex = 37
        Me.cbRAssignedToW2.UseVisualStyleBackColor = True
        '
        'cbRAssignedToS2
        '
        Me.cbRAssignedToS2.AutoCheck = False
        Me.cbRAssignedToS2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToS2.EngageDataSource = Nothing
        Me.cbRAssignedToS2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToS2.Location = New System.Drawing.Point(51, 38)
        Me.cbRAssignedToS2.Name = "cbRAssignedToS2"
        Me.cbRAssignedToS2.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToS2.TabIndex = 34
        Me.cbRAssignedToS2.UseVisualStyleBackColor = False
        '
        'cbRAssignedToN2
        '
        Me.cbRAssignedToN2.AutoCheck = False
        Me.cbRAssignedToN2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToN2.EngageDataSource = Nothing
        Me.cbRAssignedToN2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Silver
        Me.cbRAssignedToN2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToN2.Location = New System.Drawing.Point(29, 38)
        Me.cbRAssignedToN2.Name = "cbRAssignedToN2"
        Me.cbRAssignedToN2.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToN2.TabIndex = 35
        Me.cbRAssignedToN2.UseVisualStyleBackColor = False
        '
        'cbRAssignedToE1
        '
        Me.cbRAssignedToE1.AutoCheck = False
        Me.cbRAssignedToE1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToE1.EngageDataSource = Nothing
        Me.cbRAssignedToE1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToE1.Location = New System.Drawing.Point(73, 12)
        Me.cbRAssignedToE1.Name = "cbRAssignedToE1"
        Me.cbRAssignedToE1.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToE1.TabIndex = 30
        Me.cbRAssignedToE1.UseVisualStyleBackColor = False
        '
        'cbRAssignedToW1
        '
        Me.cbRAssignedToW1.AutoCheck = False
        Me.cbRAssignedToW1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToW1.EngageDataSource = Nothing
        Me.cbRAssignedToW1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToW1.Location = New System.Drawing.Point(95, 12)
        Me.cbRAssignedToW1.Name = "cbRAssignedToW1"
        Me.cbRAssignedToW1.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToW1.TabIndex = 31
        Me.cbRAssignedToW1.UseVisualStyleBackColor = True
        '
        'cbRAssignedToS1
        '
        Me.cbRAssignedToS1.AutoCheck = False
        Me.cbRAssignedToS1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToS1.EngageDataSource = Nothing
        Me.cbRAssignedToS1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToS1.Location = New System.Drawing.Point(51, 12)
        Me.cbRAssignedToS1.Name = "cbRAssignedToS1"
        Me.cbRAssignedToS1.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToS1.TabIndex = 33
        Me.cbRAssignedToS1.UseVisualStyleBackColor = False
        '
        'cbRAssignedToN1
        '
        Me.cbRAssignedToN1.AutoCheck = False
        Me.cbRAssignedToN1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbRAssignedToN1.EngageDataSource = Nothing
        Me.cbRAssignedToN1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Silver
        Me.cbRAssignedToN1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRAssignedToN1.Location = New System.Drawing.Point(29, 12)
        Me.cbRAssignedToN1.Name = "cbRAssignedToN1"
        Me.cbRAssignedToN1.Size = New System.Drawing.Size(16, 21)
        Me.cbRAssignedToN1.TabIndex = 32
        Me.cbRAssignedToN1.UseVisualStyleBackColor = False
        '
        'cmbRDataType1
        '
        Me.cmbRDataType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRDataType1.EngageDataSource = Nothing
        Me.cmbRDataType1.FormattingEnabled = True
        Me.cmbRDataType1.Location = New System.Drawing.Point(117, 12)
        Me.cmbRDataType1.MaxDropDownItems = 20
        Me.cmbRDataType1.Name = "cmbRDataType1"
        Me.cmbRDataType1.Size = New System.Drawing.Size(126, 21)
        Me.cmbRDataType1.TabIndex = 5
        '
        'lblRRow1
        '
        Me.lblRRow1.EngageDataSource = Nothing
        Me.lblRRow1.Location = New System.Drawing.Point(7, 12)
        Me.lblRRow1.Name = "lblRRow1"
        Me.lblRRow1.Size = New System.Drawing.Size(16, 21)
        Me.lblRRow1.TabIndex = 0
        Me.lblRRow1.Text = "1:"
        Me.lblRRow1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRRow2
        '
        Me.lblRRow2.EngageDataSource = Nothing
        Me.lblRRow2.Location = New System.Drawing.Point(7, 38)
        Me.lblRRow2.Name = "lblRRow2"
        Me.lblRRow2.Size = New System.Drawing.Size(16, 21)
        Me.lblRRow2.TabIndex = 10
        Me.lblRRow2.Text = "2:"
        Me.lblRRow2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUFactor1
        '
        Me.lblRUFactor1.EngageDataSource = Nothing
        Me.lblRUFactor1.Location = New System.Drawing.Point(275, 12)
        Me.lblRUFactor1.Name = "lblRUFactor1"
        Me.lblRUFactor1.Size = New System.Drawing.Size(52, 21)
        Me.lblRUFactor1.TabIndex = 6
        Me.lblRUFactor1.Text = "Ufactor:"
        Me.lblRUFactor1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRUFactor2
        '
        Me.lblRUFactor2.EngageDataSource = Nothing
        Me.lblRUFactor2.Location = New System.Drawing.Point(275, 38)
        Me.lblRUFactor2.Name = "lblRUFactor2"
        Me.lblRUFactor2.Size = New System.Drawing.Size(52, 21)
        Me.lblRUFactor2.TabIndex = 16
        Me.lblRUFactor2.Text = "Ufactor:"
        Me.lblRUFactor2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRSHGC1
        '
        Me.lblRSHGC1.EngageDataSource = Nothing
        Me.lblRSHGC1.Location = New System.Drawing.Point(391, 12)
        Me.lblRSHGC1.Name = "lblRSHGC1"
        Me.lblRSHGC1.Size = New System.Drawing.Size(52, 21)
        Me.lblRSHGC1.TabIndex = 8
        Me.lblRSHGC1.Text = "SHGC:"
        Me.lblRSHGC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRSHGC2
        '
        Me.lblRSHGC2.EngageDataSource = Nothing
        Me.lblRSHGC2.Location = New System.Drawing.Point(391, 38)
        Me.lblRSHGC2.Name = "lblRSHGC2"
        Me.lblRSHGC2.Size = New System.Drawing.Size(52, 21)
        Me.lblRSHGC2.TabIndex = 18
        Me.lblRSHGC2.Text = "SHGC:"
        Me.lblRSHGC2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbRDataType2
        '
        Me.cmbRDataType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRDataType2.EngageDataSource = Nothing
        Me.cmbRDataType2.FormattingEnabled = True
        Me.cmbRDataType2.Location = New System.Drawing.Point(117, 38)
        Me.cmbRDataType2.MaxDropDownItems = 20
        Me.cmbRDataType2.Name = "cmbRDataType2"
        Me.cmbRDataType2.Size = New System.Drawing.Size(126, 21)
        Me.cmbRDataType2.TabIndex = 15
        '
        'tbRUFactor1
        '
        Me.tbRUFactor1.EngageDataSource = Nothing
        Me.tbRUFactor1.Location = New System.Drawing.Point(333, 13)
        Me.tbRUFactor1.Name = "tbRUFactor1"
        Me.tbRUFactor1.Size = New System.Drawing.Size(52, 20)
        Me.tbRUFactor1.TabIndex = 7
        Me.tbRUFactor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbRUFactor2
        '
        Me.tbRUFactor2.EngageDataSource = Nothing
        Me.tbRUFactor2.Location = New System.Drawing.Point(333, 39)
        Me.tbRUFactor2.Name = "tbRUFactor2"
        Me.tbRUFactor2.Size = New System.Drawing.Size(52, 20)
        Me.tbRUFactor2.TabIndex = 17
        Me.tbRUFactor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbRSHGC1
        '
        Me.tbRSHGC1.EngageDataSource = Nothing
        Me.tbRSHGC1.Location = New System.Drawing.Point(449, 13)
        Me.tbRSHGC1.Name = "tbRSHGC1"
        Me.tbRSHGC1.Size = New System.Drawing.Size(52, 20)
        Me.tbRSHGC1.TabIndex = 9
        Me.tbRSHGC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbRSHGC2
        '
        Me.tbRSHGC2.EngageDataSource = Nothing
        Me.tbRSHGC2.Location = New System.Drawing.Point(449, 39)
        Me.tbRSHGC2.Name = "tbRSHGC2"
        Me.tbRSHGC2.Size = New System.Drawing.Size(52, 20)
        Me.tbRSHGC2.TabIndex = 19
        Me.tbRSHGC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBldgSection
        '
        Me.lblBldgSection.EngageDataSource = Nothing
        Me.lblBldgSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBldgSection.Location = New System.Drawing.Point(329, 4)
        Me.lblBldgSection.Name = "lblBldgSection"
        Me.lblBldgSection.Size = New System.Drawing.Size(114, 21)
        Me.lblBldgSection.TabIndex = 0
        Me.lblBldgSection.Text = "Portion of Facility:"
        Me.lblBldgSection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbBldgSection
        '
        Me.cmbBldgSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBldgSection.EngageDataSource = Nothing
        Me.cmbBldgSection.FormattingEnabled = True
        Me.cmbBldgSection.Location = New System.Drawing.Point(453, 4)
        Me.cmbBldgSection.MaxDropDownItems = 20
        Me.cmbBldgSection.Name = "cmbBldgSection"
        Me.cmbBldgSection.Size = New System.Drawing.Size(174, 21)
        Me.cmbBldgSection.TabIndex = 1
        '
        'lblSiteAreaInput
        '
        Me.lblSiteAreaInput.EngageDataSource = Nothing
        Me.lblSiteAreaInput.Location = New System.Drawing.Point(10, 37)
        Me.lblSiteAreaInput.Name = "lblSiteAreaInput"
        Me.lblSiteAreaInput.Size = New System.Drawing.Size(79, 21)
        Me.lblSiteAreaInput.TabIndex = 0
        Me.lblSiteAreaInput.Text = "Input Method:"
        Me.lblSiteAreaInput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSiteAreaType
        '
        Me.cmbSiteAreaType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSiteAreaType.EngageDataSource = Nothing
        Me.cmbSiteAreaType.FormattingEnabled = True
        Me.cmbSiteAreaType.Location = New System.Drawing.Point(95, 37)
        Me.cmbSiteAreaType.MaxDropDownItems = 20
        Me.cmbSiteAreaType.Name = "cmbSiteAreaType"
        Me.cmbSiteAreaType.Size = New System.Drawing.Size(195, 21)
        Me.cmbSiteAreaType.TabIndex = 1
        '
        'lblSiteAreaLbls1
        '
        Me.lblSiteAreaLbls1.EngageDataSource = Nothing
        Me.lblSiteAreaLbls1.Location = New System.Drawing.Point(6, 63)
        Me.lblSiteAreaLbls1.Name = "lblSiteAreaLbls1"
        Me.lblSiteAreaLbls1.Size = New System.Drawing.Size(82, 21)
        Me.lblSiteAreaLbls1.TabIndex = 2
        Me.lblSiteAreaLbls1.Text = "Percent Glass:"
        Me.lblSiteAreaLbls1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSiteAreaInp
        '
        Me.tbSiteAreaInp.EngageDataSource = Nothing
        Me.tbSiteAreaInp.Location = New System.Drawing.Point(95, 64)
        Me.tbSiteAreaInp.Name = "tbSiteAreaInp"
        Me.tbSiteAreaInp.Size = New System.Drawing.Size(52, 20)
        Me.tbSiteAreaInp.TabIndex = 3
        Me.tbSiteAreaInp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSiteAreaLbls2
        '
        Me.lblSiteAreaLbls2.EngageDataSource = Nothing
        Me.lblSiteAreaLbls2.Location = New System.Drawing.Point(153, 67)
        Me.lblSiteAreaLbls2.Name = "lblSiteAreaLbls2"
        Me.lblSiteAreaLbls2.Size = New System.Drawing.Size(36, 21)
        Me.lblSiteAreaLbls2.TabIndex = 4
        Me.lblSiteAreaLbls2.Text = "%"
        Me.lblSiteAreaLbls2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNorth
        '
        Me.lblNorth.EngageDataSource = Nothing
        Me.lblNorth.Location = New System.Drawing.Point(31, 12)
        Me.lblNorth.Name = "lblNorth"
        Me.lblNorth.Size = New System.Drawing.Size(52, 21)
        Me.lblNorth.TabIndex = 0
        Me.lblNorth.Text = "North"
        Me.lblNorth.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblSouth
        '
        Me.lblSouth.EngageDataSource = Nothing
        Me.lblSouth.Location = New System.Drawing.Point(89, 12)
        Me.lblSouth.Name = "lblSouth"
        Me.lblSouth.Size = New System.Drawing.Size(52, 21)
        Me.lblSouth.TabIndex = 1
        Me.lblSouth.Text = "South"
        Me.lblSouth.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblEast
        '
        Me.lblEast.EngageDataSource = Nothing
        Me.lblEast.Location = New System.Drawing.Point(144, 12)
        Me.lblEast.Name = "lblEast"
        Me.lblEast.Size = New System.Drawing.Size(52, 21)
        Me.lblEast.TabIndex = 2
        Me.lblEast.Text = "East"
        Me.lblEast.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblWest
        '
        Me.lblWest.EngageDataSource = Nothing
        Me.lblWest.Location = New System.Drawing.Point(205, 12)
        Me.lblWest.Name = "lblWest"
        Me.lblWest.Size = New System.Drawing.Size(52, 21)
        Me.lblWest.TabIndex = 3
        Me.lblWest.Text = "West"
        Me.lblWest.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblTotals
        '
        Me.lblTotals.EngageDataSource = Nothing
        Me.lblTotals.Location = New System.Drawing.Point(263, 12)
        Me.lblTotals.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Size = New System.Drawing.Size(52, 21)
        Me.lblTotals.TabIndex = 4
        Me.lblTotals.Text = "Totals"
        Me.lblTotals.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblAreaRow1
        '
        Me.lblAreaRow1.EngageDataSource = Nothing
        Me.lblAreaRow1.Location = New System.Drawing.Point(9, 38)
        Me.lblAreaRow1.Name = "lblAreaRow1"
        Me.lblAreaRow1.Size = New System.Drawing.Size(16, 21)
        Me.lblAreaRow1.TabIndex = 5
        Me.lblAreaRow1.Text = "1:"
        Me.lblAreaRow1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAreaRow2
        '
        Me.lblAreaRow2.EngageDataSource = Nothing
        Me.lblAreaRow2.Location = New System.Drawing.Point(9, 64)
        Me.lblAreaRow2.Name = "lblAreaRow2"
        Me.lblAreaRow2.Size = New System.Drawing.Size(16, 21)
        Me.lblAreaRow2.TabIndex = 11
        Me.lblAreaRow2.Text = "2:"
        Me.lblAreaRow2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbReplaceAreaN1
        '
        Me.tbReplaceAreaN1.EngageDataSource = Nothing
        Me.tbReplaceAreaN1.Location = New System.Drawing.Point(31, 38)
        Me.tbReplaceAreaN1.Name = "tbReplaceAreaN1"
        Me.tbReplaceAreaN1.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaN1.TabIndex = 6
        Me.tbReplaceAreaN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbReplaceAreaS1
        '
        Me.tbReplaceAreaS1.EngageDataSource = Nothing
        Me.tbReplaceAreaS1.Location = New System.Drawing.Point(89, 38)
        Me.tbReplaceAreaS1.Name = "tbReplaceAreaS1"
        Me.tbReplaceAreaS1.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaS1.TabIndex = 7
        Me.tbReplaceAreaS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbReplaceAreaE1
        '
        Me.tbReplaceAreaE1.EngageDataSource = Nothing
        Me.tbReplaceAreaE1.Location = New System.Drawing.Point(147, 38)
        Me.tbReplaceAreaE1.Name = "tbReplaceAreaE1"
        Me.tbReplaceAreaE1.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaE1.TabIndex = 8
        Me.tbReplaceAreaE1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbReplaceAreaW1
        '
        Me.tbReplaceAreaW1.EngageDataSource = Nothing
        Me.tbReplaceAreaW1.Location = New System.Drawing.Point(205, 38)
        Me.tbReplaceAreaW1.Name = "tbReplaceAreaW1"
        Me.tbReplaceAreaW1.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaW1.TabIndex = 9
        Me.tbReplaceAreaW1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbReplaceAreaN2
        '
        Me.tbReplaceAreaN2.EngageDataSource = Nothing
        Me.tbReplaceAreaN2.Location = New System.Drawing.Point(31, 64)
        Me.tbReplaceAreaN2.Name = "tbReplaceAreaN2"
        Me.tbReplaceAreaN2.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaN2.TabIndex = 12
        Me.tbReplaceAreaN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbReplaceAreaS2
        '
        Me.tbReplaceAreaS2.EngageDataSource = Nothing
        Me.tbReplaceAreaS2.Location = New System.Drawing.Point(89, 64)
        Me.tbReplaceAreaS2.Name = "tbReplaceAreaS2"
        Me.tbReplaceAreaS2.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaS2.TabIndex = 13
        Me.tbReplaceAreaS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbReplaceAreaE2
        '
        Me.tbReplaceAreaE2.EngageDataSource = Nothing
        Me.tbReplaceAreaE2.Location = New System.Drawing.Point(147, 64)
        Me.tbReplaceAreaE2.Name = "tbReplaceAreaE2"
        Me.tbReplaceAreaE2.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaE2.TabIndex = 14
        Me.tbReplaceAreaE2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbReplaceAreaW2
        '
        Me.tbReplaceAreaW2.EngageDataSource = Nothing
        Me.tbReplaceAreaW2.Location = New System.Drawing.Point(205, 64)
        Me.tbReplaceAreaW2.Name = "tbReplaceAreaW2"
        Me.tbReplaceAreaW2.Size = New System.Drawing.Size(52, 20)
        Me.tbReplaceAreaW2.TabIndex = 15
        Me.tbReplaceAreaW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblReplaceAreaN3
        '
        Me.lblReplaceAreaN3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReplaceAreaN3.EngageDataSource = Nothing
        Me.lblReplaceAreaN3.Location = New System.Drawing.Point(31, 90)
        Me.lblReplaceAreaN3.Name = "lblReplaceAreaN3"
        Me.lblReplaceAreaN3.Size = New System.Drawing.Size(52, 21)
        Me.lblReplaceAreaN3.TabIndex = 17
        Me.lblReplaceAreaN3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReplaceAreaT3
        '
        Me.lblReplaceAreaT3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReplaceAreaT3.EngageDataSource = Nothing
        Me.lblReplaceAreaT3.Location = New System.Drawing.Point(263, 90)
        Me.lblReplaceAreaT3.Margin = New System.Windows.Forms.Padding(3)
        Me.lblReplaceAreaT3.Name = "lblReplaceAreaT3"
        Me.lblReplaceAreaT3.Size = New System.Drawing.Size(52, 21)
        Me.lblReplaceAreaT3.TabIndex = 21
        Me.lblReplaceAreaT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReplaceAreaW3
        '
        Me.lblReplaceAreaW3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReplaceAreaW3.EngageDataSource = Nothing
        Me.lblReplaceAreaW3.Location = New System.Drawing.Point(205, 90)
        Me.lblReplaceAreaW3.Name = "lblReplaceAreaW3"
        Me.lblReplaceAreaW3.Size = New System.Drawing.Size(52, 21)
        Me.lblReplaceAreaW3.TabIndex = 20
        Me.lblReplaceAreaW3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReplaceAreaE3
        '
        Me.lblReplaceAreaE3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReplaceAreaE3.EngageDataSource = Nothing
        Me.lblReplaceAreaE3.Location = New System.Drawing.Point(147, 90)
        Me.lblReplaceAreaE3.Name = "lblReplaceAreaE3"
        Me.lblReplaceAreaE3.Size = New System.Drawing.Size(52, 21)
        Me.lblReplaceAreaE3.TabIndex = 19
        Me.lblReplaceAreaE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReplaceAreaS3
        '
        Me.lblReplaceAreaS3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReplaceAreaS3.EngageDataSource = Nothing
        Me.lblReplaceAreaS3.Location = New System.Drawing.Point(89, 90)
        Me.lblReplaceAreaS3.Name = "lblReplaceAreaS3"
        Me.lblReplaceAreaS3.Size = New System.Drawing.Size(52, 21)
        Me.lblReplaceAreaS3.TabIndex = 18
        Me.lblReplaceAreaS3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReplaceAreaT2
        '
        Me.lblReplaceAreaT2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReplaceAreaT2.EngageDataSource = Nothing
        Me.lblReplaceAreaT2.Location = New System.Drawing.Point(263, 64)
        Me.lblReplaceAreaT2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblReplaceAreaT2.Name = "lblReplaceAreaT2"
        Me.lblReplaceAreaT2.Size = New System.Drawing.Size(52, 21)
        Me.lblReplaceAreaT2.TabIndex = 16
        Me.lblReplaceAreaT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReplaceAreaT1
        '
        Me.lblReplaceAreaT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReplaceAreaT1.EngageDataSource = Nothing
        Me.lblReplaceAreaT1.Location = New System.Drawing.Point(263, 38)
        Me.lblReplaceAreaT1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblReplaceAreaT1.Name = "lblReplaceAreaT1"
        Me.lblReplaceAreaT1.Size = New System.Drawing.Size(52, 21)
        Me.lblReplaceAreaT1.TabIndex = 10
        Me.lblReplaceAreaT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSiteAreaInput)
        Me.GroupBox3.Controls.Add(Me.cmbSiteAreaType)
        Me.GroupBox3.Controls.Add(Me.lblSiteAreaLbls1)
        Me.GroupBox3.Controls.Add(Me.tbSiteAreaInp)
        Me.GroupBox3.Controls.Add(Me.lblSiteAreaLbls2)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 273)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(296, 115)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Total Window Area"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaS1)
        Me.GroupBox4.Controls.Add(Me.lblNorth)
        Me.GroupBox4.Controls.Add(Me.lblSouth)
        Me.GroupBox4.Controls.Add(Me.lblEast)
        Me.GroupBox4.Controls.Add(Me.lblWest)
        Me.GroupBox4.Controls.Add(Me.lblReplaceAreaT1)
        Me.GroupBox4.Controls.Add(Me.lblTotals)
        Me.GroupBox4.Controls.Add(Me.lblReplaceAreaT2)
        Me.GroupBox4.Controls.Add(Me.lblAreaRow1)
        Me.GroupBox4.Controls.Add(Me.lblReplaceAreaS3)
        Me.GroupBox4.Controls.Add(Me.lblAreaRow2)
        Me.GroupBox4.Controls.Add(Me.lblReplaceAreaE3)
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaN1)
        Me.GroupBox4.Controls.Add(Me.lblReplaceAreaW3)
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaE1)
        Me.GroupBox4.Controls.Add(Me.lblReplaceAreaT3)
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaW1)
        Me.GroupBox4.Controls.Add(Me.lblReplaceAreaN3)
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaN2)
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaW2)
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaS2)
        Me.GroupBox4.Controls.Add(Me.tbReplaceAreaE2)
        Me.GroupBox4.Location = New System.Drawing.Point(306, 273)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(321, 115)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Replacement Window Areas"
        '
        'Ctrl_GDL_LSHGCWindows
        '
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(GroupBox0)
        Me.Controls.Add(Me.lblBldgSection)
        Me.Controls.Add(Me.cmbBldgSection)
        Me.Name = "Ctrl_GDL_LSHGCWindows"
        Me.Padding = New System.Windows.Forms.Padding(1)
        GroupBox0.ResumeLayout(False)
        GroupBox0.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbBldgSection As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblBldgSection As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCRow2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCRow1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRRow2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRRow1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCSHGC2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCSHGC1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCUFactor2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCUFactor1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRSHGC2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRSHGC1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUFactor2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cmbRDataType1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cmbRDataType2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents tbRUFactor2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbRUFactor1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbRSHGC2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbRSHGC1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblCDataType2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBoxCUFactor1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBoxCUFactor2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBoxCSHGC1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblBoxCSHGC2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblSiteAreaInput As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cmbSiteAreaType As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblSiteAreaLbls1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbSiteAreaInp As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblSiteAreaLbls2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblNorth As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblSouth As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblEast As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblWest As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblTotals As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblAreaRow1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblAreaRow2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbReplaceAreaN1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReplaceAreaS1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReplaceAreaE1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReplaceAreaW1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReplaceAreaN2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReplaceAreaS2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReplaceAreaE2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbReplaceAreaW2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblReplaceAreaN3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblReplaceAreaT3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblReplaceAreaW3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblReplaceAreaE3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblReplaceAreaS3 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblReplaceAreaT2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblReplaceAreaT1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents tbXSHGC2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbXSHGC1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents tbXUFactor1 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents lblXSHGC2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXSHGC1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUfactor2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXUFactor1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents cmbXDataType2 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cmbXDataType1 As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents cbXAssignedToW2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbXAssignedToE2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbXAssignedToS2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbXAssignedToN2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbXAssignedToE1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbXAssignedToN1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents lblXRow2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXRow1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents EngageLabel2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblEw As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblEe As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblEs As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblEn As EngageAPI.DataControls.EngageLabel
    Friend WithEvents GroupBox3 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents GroupBox4 As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents cbXAssignedToW1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbXAssignedToS1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents tbXUFactor2 As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cbCAssignedToE1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbCAssignedToW1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbCAssignedToN1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbCAssignedToS1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbCAssignedToE2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbCAssignedToW2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbCAssignedToS2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbCAssignedToN2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToE2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToW2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToS2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToN2 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToE1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToW1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToS1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents cbRAssignedToN1 As EngageAPI.DataControls.EngageCheckBox
    Friend WithEvents lblCDataType1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRUFactor1 As EngageAPI.DataControls.EngageLabel

End Class
