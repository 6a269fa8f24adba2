<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ctrl_HVS_HEAirAC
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpLblXALLU_Title = New EngageAPI.DataControls.EngageGroupBox()
        Me.grdExisting = New System.Windows.Forms.DataGridView()
        Me.View = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.lblXAllU_Messages_2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblXAllU_Messages_1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblXAllU_Messages_0 = New EngageAPI.DataControls.EngageLabel()
        Me.lblXAllU_ClEffUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblFltXAllU_OverallCap = New EngageAPI.DataControls.EngageLabel()
        Me.lblFltXAllU_ClEff = New EngageAPI.DataControls.EngageLabel()
        Me.lblXAllU_MessagesUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblXAllU_OverallCapUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblXAllU_OverallCap = New EngageAPI.DataControls.EngageLabel()
        Me.lblXAllU_ClEff = New EngageAPI.DataControls.EngageLabel()
        Me.grpLblRALLU_Title = New EngageAPI.DataControls.EngageGroupBox()
        Me.grdReplacement = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.lblRAllU_Messages_2 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRAllU_Messages_1 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRAllU_Messages_0 = New EngageAPI.DataControls.EngageLabel()
        Me.lblRAllU_ClEffUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblFltRAllU_OverallCap = New EngageAPI.DataControls.EngageLabel()
        Me.lblFltRAllU_ClEff = New EngageAPI.DataControls.EngageLabel()
        Me.lblRAllU_MessagesUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblRAllU_OverallCapUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblRAllU_OverallCap = New EngageAPI.DataControls.EngageLabel()
        Me.lblRAllU_ClEff = New EngageAPI.DataControls.EngageLabel()
        Me.grpLblCALLU_Title = New EngageAPI.DataControls.EngageGroupBox()
        Me.lblCALLU_Message = New EngageAPI.DataControls.EngageLabel()
        Me.lblCALLU_ClEffUnits = New EngageAPI.DataControls.EngageLabel()
        Me.lblFltCALLU_ClEff = New EngageAPI.DataControls.EngageLabel()
        Me.lblCALLU_ClEff = New EngageAPI.DataControls.EngageLabel()
        Me.lblPkg_MeasureArea = New EngageAPI.DataControls.EngageLabel()
        Me.lblCAllU_EconoReqd = New EngageAPI.DataControls.EngageLabel()
        Me.txtIntPkg_MeasureArea = New EngageAPI.DataControls.EngageTextBox()
        Me.cmbLstCAllU_EconoReqd = New EngageAPI.DataControls.EngageComboBox()
        Me.lblPkg_MeasureAreaUnits = New EngageAPI.DataControls.EngageLabel()
        Me.grpLblXALLU_Title.SuspendLayout()
        CType(Me.grdExisting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLblRALLU_Title.SuspendLayout()
        CType(Me.grdReplacement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLblCALLU_Title.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpLblXALLU_Title
        '
        Me.grpLblXALLU_Title.Controls.Add(Me.grdExisting)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_Messages_2)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_Messages_1)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_Messages_0)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_ClEffUnits)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblFltXAllU_OverallCap)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblFltXAllU_ClEff)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_MessagesUnits)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_OverallCapUnits)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_OverallCap)
        Me.grpLblXALLU_Title.Controls.Add(Me.lblXAllU_ClEff)
        Me.grpLblXALLU_Title.EngageDataSource = Nothing
        Me.grpLblXALLU_Title.Location = New System.Drawing.Point(10, 35)
        Me.grpLblXALLU_Title.Name = "grpLblXALLU_Title"
        Me.grpLblXALLU_Title.Size = New System.Drawing.Size(608, 146)
        Me.grpLblXALLU_Title.TabIndex = 5
        Me.grpLblXALLU_Title.TabStop = False
        Me.grpLblXALLU_Title.Text = "Existing A/C Equipment"
        '
        'grdExisting
        '
        Me.grdExisting.AllowUserToAddRows = False
        Me.grdExisting.AllowUserToDeleteRows = False
        Me.grdExisting.AllowUserToResizeColumns = False
        Me.grdExisting.AllowUserToResizeRows = False
        Me.grdExisting.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdExisting.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdExisting.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExisting.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdExisting.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExisting.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.View})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdExisting.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdExisting.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdExisting.EnableHeadersVisualStyles = False
        Me.grdExisting.Location = New System.Drawing.Point(233, 19)
        Me.grdExisting.MultiSelect = False
        Me.grdExisting.Name = "grdExisting"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.grdExisting.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdExisting.RowHeadersVisible = False
        Me.grdExisting.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdExisting.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdExisting.Size = New System.Drawing.Size(366, 113)
        Me.grdExisting.StandardTab = True
        Me.grdExisting.TabIndex = 10
        '
        'View
        '
        Me.View.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.View.HeaderText = "View/Edit Equipment Data"
        Me.View.Name = "View"
        Me.View.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.View.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'lblXAllU_Messages_2
        '
        Me.lblXAllU_Messages_2.EngageDataSource = Nothing
        Me.lblXAllU_Messages_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAllU_Messages_2.Location = New System.Drawing.Point(9, 114)
        Me.lblXAllU_Messages_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_Messages_2.Name = "lblXAllU_Messages_2"
        Me.lblXAllU_Messages_2.Size = New System.Drawing.Size(218, 19)
        Me.lblXAllU_Messages_2.TabIndex = 9
        Me.lblXAllU_Messages_2.Text = "Message 2"
        Me.lblXAllU_Messages_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXAllU_Messages_1
        '
        Me.lblXAllU_Messages_1.EngageDataSource = Nothing
        Me.lblXAllU_Messages_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAllU_Messages_1.Location = New System.Drawing.Point(9, 91)
        Me.lblXAllU_Messages_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_Messages_1.Name = "lblXAllU_Messages_1"
        Me.lblXAllU_Messages_1.Size = New System.Drawing.Size(218, 19)
        Me.lblXAllU_Messages_1.TabIndex = 8
        Me.lblXAllU_Messages_1.Text = "Message 1"
        Me.lblXAllU_Messages_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXAllU_Messages_0
        '
        Me.lblXAllU_Messages_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblXAllU_Messages_0.Enabled = False
        Me.lblXAllU_Messages_0.EngageDataSource = Nothing
        Me.lblXAllU_Messages_0.Location = New System.Drawing.Point(127, 66)
        Me.lblXAllU_Messages_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_Messages_0.Name = "lblXAllU_Messages_0"
        Me.lblXAllU_Messages_0.Size = New System.Drawing.Size(56, 19)
        Me.lblXAllU_Messages_0.TabIndex = 6
        Me.lblXAllU_Messages_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXAllU_ClEffUnits
        '
        Me.lblXAllU_ClEffUnits.EngageDataSource = Nothing
        Me.lblXAllU_ClEffUnits.Location = New System.Drawing.Point(189, 20)
        Me.lblXAllU_ClEffUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_ClEffUnits.Name = "lblXAllU_ClEffUnits"
        Me.lblXAllU_ClEffUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblXAllU_ClEffUnits.TabIndex = 2
        Me.lblXAllU_ClEffUnits.Text = "SEER"
        Me.lblXAllU_ClEffUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFltXAllU_OverallCap
        '
        Me.lblFltXAllU_OverallCap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltXAllU_OverallCap.Enabled = False
        Me.lblFltXAllU_OverallCap.EngageDataSource = Nothing
        Me.lblFltXAllU_OverallCap.Location = New System.Drawing.Point(127, 43)
        Me.lblFltXAllU_OverallCap.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblFltXAllU_OverallCap.Name = "lblFltXAllU_OverallCap"
        Me.lblFltXAllU_OverallCap.Size = New System.Drawing.Size(56, 19)
        Me.lblFltXAllU_OverallCap.TabIndex = 4
        Me.lblFltXAllU_OverallCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFltXAllU_ClEff
        '
        Me.lblFltXAllU_ClEff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltXAllU_ClEff.Enabled = False
        Me.lblFltXAllU_ClEff.EngageDataSource = Nothing
        Me.lblFltXAllU_ClEff.Location = New System.Drawing.Point(127, 20)
        Me.lblFltXAllU_ClEff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblFltXAllU_ClEff.Name = "lblFltXAllU_ClEff"
        Me.lblFltXAllU_ClEff.Size = New System.Drawing.Size(56, 19)
        Me.lblFltXAllU_ClEff.TabIndex = 1
        Me.lblFltXAllU_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXAllU_MessagesUnits
        '
        Me.lblXAllU_MessagesUnits.EngageDataSource = Nothing
        Me.lblXAllU_MessagesUnits.Location = New System.Drawing.Point(189, 66)
        Me.lblXAllU_MessagesUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_MessagesUnits.Name = "lblXAllU_MessagesUnits"
        Me.lblXAllU_MessagesUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblXAllU_MessagesUnits.TabIndex = 7
        Me.lblXAllU_MessagesUnits.Text = "sf/ton"
        Me.lblXAllU_MessagesUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXAllU_OverallCapUnits
        '
        Me.lblXAllU_OverallCapUnits.EngageDataSource = Nothing
        Me.lblXAllU_OverallCapUnits.Location = New System.Drawing.Point(189, 43)
        Me.lblXAllU_OverallCapUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_OverallCapUnits.Name = "lblXAllU_OverallCapUnits"
        Me.lblXAllU_OverallCapUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblXAllU_OverallCapUnits.TabIndex = 5
        Me.lblXAllU_OverallCapUnits.Text = "tons"
        Me.lblXAllU_OverallCapUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXAllU_OverallCap
        '
        Me.lblXAllU_OverallCap.EngageDataSource = Nothing
        Me.lblXAllU_OverallCap.Location = New System.Drawing.Point(9, 43)
        Me.lblXAllU_OverallCap.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_OverallCap.Name = "lblXAllU_OverallCap"
        Me.lblXAllU_OverallCap.Size = New System.Drawing.Size(112, 19)
        Me.lblXAllU_OverallCap.TabIndex = 3
        Me.lblXAllU_OverallCap.Text = "Overall Capacity:"
        Me.lblXAllU_OverallCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblXAllU_ClEff
        '
        Me.lblXAllU_ClEff.EngageDataSource = Nothing
        Me.lblXAllU_ClEff.Location = New System.Drawing.Point(9, 20)
        Me.lblXAllU_ClEff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblXAllU_ClEff.Name = "lblXAllU_ClEff"
        Me.lblXAllU_ClEff.Size = New System.Drawing.Size(112, 19)
        Me.lblXAllU_ClEff.TabIndex = 0
        Me.lblXAllU_ClEff.Text = "Avg Cool Efficiency:"
        Me.lblXAllU_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpLblRALLU_Title
        '
        Me.grpLblRALLU_Title.Controls.Add(Me.grdReplacement)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_Messages_2)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_Messages_1)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_Messages_0)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_ClEffUnits)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblFltRAllU_OverallCap)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblFltRAllU_ClEff)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_MessagesUnits)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_OverallCapUnits)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_OverallCap)
        Me.grpLblRALLU_Title.Controls.Add(Me.lblRAllU_ClEff)
        Me.grpLblRALLU_Title.EngageDataSource = Nothing
        Me.grpLblRALLU_Title.Location = New System.Drawing.Point(10, 187)
        Me.grpLblRALLU_Title.Name = "grpLblRALLU_Title"
        Me.grpLblRALLU_Title.Size = New System.Drawing.Size(608, 146)
        Me.grpLblRALLU_Title.TabIndex = 6
        Me.grpLblRALLU_Title.TabStop = False
        Me.grpLblRALLU_Title.Text = "Replacement A/C Equipment"
        '
        'grdReplacement
        '
        Me.grdReplacement.AllowUserToAddRows = False
        Me.grdReplacement.AllowUserToDeleteRows = False
        Me.grdReplacement.AllowUserToResizeColumns = False
        Me.grdReplacement.AllowUserToResizeRows = False
        Me.grdReplacement.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdReplacement.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdReplacement.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdReplacement.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdReplacement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdReplacement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumn1})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdReplacement.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdReplacement.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdReplacement.EnableHeadersVisualStyles = False
        Me.grdReplacement.Location = New System.Drawing.Point(231, 20)
        Me.grdReplacement.MultiSelect = False
        Me.grdReplacement.Name = "grdReplacement"
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.grdReplacement.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdReplacement.RowHeadersVisible = False
        Me.grdReplacement.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdReplacement.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdReplacement.Size = New System.Drawing.Size(366, 113)
        Me.grdReplacement.StandardTab = True
        Me.grdReplacement.TabIndex = 10
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewButtonColumn1.HeaderText = "View/Edit Equipment Data"
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewButtonColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'lblRAllU_Messages_2
        '
        Me.lblRAllU_Messages_2.EngageDataSource = Nothing
        Me.lblRAllU_Messages_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAllU_Messages_2.Location = New System.Drawing.Point(9, 113)
        Me.lblRAllU_Messages_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_Messages_2.Name = "lblRAllU_Messages_2"
        Me.lblRAllU_Messages_2.Size = New System.Drawing.Size(218, 19)
        Me.lblRAllU_Messages_2.TabIndex = 9
        Me.lblRAllU_Messages_2.Text = "Message 2"
        Me.lblRAllU_Messages_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRAllU_Messages_1
        '
        Me.lblRAllU_Messages_1.EngageDataSource = Nothing
        Me.lblRAllU_Messages_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAllU_Messages_1.Location = New System.Drawing.Point(9, 90)
        Me.lblRAllU_Messages_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_Messages_1.Name = "lblRAllU_Messages_1"
        Me.lblRAllU_Messages_1.Size = New System.Drawing.Size(218, 19)
        Me.lblRAllU_Messages_1.TabIndex = 8
        Me.lblRAllU_Messages_1.Text = "Message 1"
        Me.lblRAllU_Messages_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRAllU_Messages_0
        '
        Me.lblRAllU_Messages_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRAllU_Messages_0.Enabled = False
        Me.lblRAllU_Messages_0.EngageDataSource = Nothing
        Me.lblRAllU_Messages_0.Location = New System.Drawing.Point(127, 66)
        Me.lblRAllU_Messages_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_Messages_0.Name = "lblRAllU_Messages_0"
        Me.lblRAllU_Messages_0.Size = New System.Drawing.Size(56, 19)
        Me.lblRAllU_Messages_0.TabIndex = 6
        Me.lblRAllU_Messages_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRAllU_ClEffUnits
        '
        Me.lblRAllU_ClEffUnits.EngageDataSource = Nothing
        Me.lblRAllU_ClEffUnits.Location = New System.Drawing.Point(189, 20)
        Me.lblRAllU_ClEffUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_ClEffUnits.Name = "lblRAllU_ClEffUnits"
        Me.lblRAllU_ClEffUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblRAllU_ClEffUnits.TabIndex = 2
        Me.lblRAllU_ClEffUnits.Text = "SEER"
        Me.lblRAllU_ClEffUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFltRAllU_OverallCap
        '
        Me.lblFltRAllU_OverallCap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltRAllU_OverallCap.Enabled = False
        Me.lblFltRAllU_OverallCap.EngageDataSource = Nothing
        Me.lblFltRAllU_OverallCap.Location = New System.Drawing.Point(127, 43)
        Me.lblFltRAllU_OverallCap.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblFltRAllU_OverallCap.Name = "lblFltRAllU_OverallCap"
        Me.lblFltRAllU_OverallCap.Size = New System.Drawing.Size(56, 19)
        Me.lblFltRAllU_OverallCap.TabIndex = 4
        Me.lblFltRAllU_OverallCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFltRAllU_ClEff
        '
        Me.lblFltRAllU_ClEff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltRAllU_ClEff.Enabled = False
        Me.lblFltRAllU_ClEff.EngageDataSource = Nothing
        Me.lblFltRAllU_ClEff.Location = New System.Drawing.Point(127, 20)
        Me.lblFltRAllU_ClEff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblFltRAllU_ClEff.Name = "lblFltRAllU_ClEff"
        Me.lblFltRAllU_ClEff.Size = New System.Drawing.Size(56, 19)
        Me.lblFltRAllU_ClEff.TabIndex = 1
        Me.lblFltRAllU_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRAllU_MessagesUnits
        '
        Me.lblRAllU_MessagesUnits.EngageDataSource = Nothing
        Me.lblRAllU_MessagesUnits.Location = New System.Drawing.Point(189, 66)
        Me.lblRAllU_MessagesUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_MessagesUnits.Name = "lblRAllU_MessagesUnits"
        Me.lblRAllU_MessagesUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblRAllU_MessagesUnits.TabIndex = 7
        Me.lblRAllU_MessagesUnits.Text = "sf/ton"
        Me.lblRAllU_MessagesUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRAllU_OverallCapUnits
        '
        Me.lblRAllU_OverallCapUnits.EngageDataSource = Nothing
        Me.lblRAllU_OverallCapUnits.Location = New System.Drawing.Point(189, 43)
        Me.lblRAllU_OverallCapUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_OverallCapUnits.Name = "lblRAllU_OverallCapUnits"
        Me.lblRAllU_OverallCapUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblRAllU_OverallCapUnits.TabIndex = 5
        Me.lblRAllU_OverallCapUnits.Text = "tons"
        Me.lblRAllU_OverallCapUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRAllU_OverallCap
        '
        Me.lblRAllU_OverallCap.EngageDataSource = Nothing
        Me.lblRAllU_OverallCap.Location = New System.Drawing.Point(9, 43)
        Me.lblRAllU_OverallCap.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_OverallCap.Name = "lblRAllU_OverallCap"
        Me.lblRAllU_OverallCap.Size = New System.Drawing.Size(112, 19)
        Me.lblRAllU_OverallCap.TabIndex = 3
        Me.lblRAllU_OverallCap.Text = "Overall Capacity:"
        Me.lblRAllU_OverallCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRAllU_ClEff
        '
        Me.lblRAllU_ClEff.EngageDataSource = Nothing
        Me.lblRAllU_ClEff.Location = New System.Drawing.Point(9, 20)
        Me.lblRAllU_ClEff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblRAllU_ClEff.Name = "lblRAllU_ClEff"
        Me.lblRAllU_ClEff.Size = New System.Drawing.Size(112, 19)
        Me.lblRAllU_ClEff.TabIndex = 0
        Me.lblRAllU_ClEff.Text = "Avg Cool Efficiency:"
        Me.lblRAllU_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpLblCALLU_Title
        '
        Me.grpLblCALLU_Title.Controls.Add(Me.lblCALLU_Message)
        Me.grpLblCALLU_Title.Controls.Add(Me.lblCALLU_ClEffUnits)
        Me.grpLblCALLU_Title.Controls.Add(Me.lblFltCALLU_ClEff)
        Me.grpLblCALLU_Title.Controls.Add(Me.lblCALLU_ClEff)
        Me.grpLblCALLU_Title.EngageDataSource = Nothing
        Me.grpLblCALLU_Title.Location = New System.Drawing.Point(10, 339)
        Me.grpLblCALLU_Title.Name = "grpLblCALLU_Title"
        Me.grpLblCALLU_Title.Size = New System.Drawing.Size(608, 50)
        Me.grpLblCALLU_Title.TabIndex = 7
        Me.grpLblCALLU_Title.TabStop = False
        Me.grpLblCALLU_Title.Text = "Code Baseline A/C Equipment"
        '
        'lblCALLU_Message
        '
        Me.lblCALLU_Message.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCALLU_Message.Enabled = False
        Me.lblCALLU_Message.EngageDataSource = Nothing
        Me.lblCALLU_Message.Location = New System.Drawing.Point(233, 20)
        Me.lblCALLU_Message.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblCALLU_Message.Name = "lblCALLU_Message"
        Me.lblCALLU_Message.Size = New System.Drawing.Size(364, 19)
        Me.lblCALLU_Message.TabIndex = 3
        Me.lblCALLU_Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCALLU_ClEffUnits
        '
        Me.lblCALLU_ClEffUnits.EngageDataSource = Nothing
        Me.lblCALLU_ClEffUnits.Location = New System.Drawing.Point(173, 20)
        Me.lblCALLU_ClEffUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblCALLU_ClEffUnits.Name = "lblCALLU_ClEffUnits"
        Me.lblCALLU_ClEffUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblCALLU_ClEffUnits.TabIndex = 2
        Me.lblCALLU_ClEffUnits.Text = "SEER"
        Me.lblCALLU_ClEffUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFltCALLU_ClEff
        '
        Me.lblFltCALLU_ClEff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFltCALLU_ClEff.Enabled = False
        Me.lblFltCALLU_ClEff.EngageDataSource = Nothing
        Me.lblFltCALLU_ClEff.Location = New System.Drawing.Point(111, 20)
        Me.lblFltCALLU_ClEff.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFltCALLU_ClEff.Name = "lblFltCALLU_ClEff"
        Me.lblFltCALLU_ClEff.Size = New System.Drawing.Size(56, 19)
        Me.lblFltCALLU_ClEff.TabIndex = 1
        Me.lblFltCALLU_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCALLU_ClEff
        '
        Me.lblCALLU_ClEff.EngageDataSource = Nothing
        Me.lblCALLU_ClEff.Location = New System.Drawing.Point(6, 20)
        Me.lblCALLU_ClEff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblCALLU_ClEff.Name = "lblCALLU_ClEff"
        Me.lblCALLU_ClEff.Size = New System.Drawing.Size(99, 19)
        Me.lblCALLU_ClEff.TabIndex = 0
        Me.lblCALLU_ClEff.Text = "Equip. Efficiency:"
        Me.lblCALLU_ClEff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPkg_MeasureArea
        '
        Me.lblPkg_MeasureArea.EngageDataSource = Nothing
        Me.lblPkg_MeasureArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkg_MeasureArea.Location = New System.Drawing.Point(16, 8)
        Me.lblPkg_MeasureArea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 2)
        Me.lblPkg_MeasureArea.Name = "lblPkg_MeasureArea"
        Me.lblPkg_MeasureArea.Size = New System.Drawing.Size(86, 20)
        Me.lblPkg_MeasureArea.TabIndex = 0
        Me.lblPkg_MeasureArea.Text = "Area Served:"
        Me.lblPkg_MeasureArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCAllU_EconoReqd
        '
        Me.lblCAllU_EconoReqd.EngageDataSource = Nothing
        Me.lblCAllU_EconoReqd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCAllU_EconoReqd.Location = New System.Drawing.Point(287, 8)
        Me.lblCAllU_EconoReqd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblCAllU_EconoReqd.Name = "lblCAllU_EconoReqd"
        Me.lblCAllU_EconoReqd.Size = New System.Drawing.Size(100, 20)
        Me.lblCAllU_EconoReqd.TabIndex = 3
        Me.lblCAllU_EconoReqd.Text = "Economizer:"
        Me.lblCAllU_EconoReqd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIntPkg_MeasureArea
        '
        Me.txtIntPkg_MeasureArea.EngageDataSource = Nothing
        Me.txtIntPkg_MeasureArea.Location = New System.Drawing.Point(108, 8)
        Me.txtIntPkg_MeasureArea.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtIntPkg_MeasureArea.Name = "txtIntPkg_MeasureArea"
        Me.txtIntPkg_MeasureArea.Size = New System.Drawing.Size(85, 20)
        Me.txtIntPkg_MeasureArea.TabIndex = 1
        '
        'cmbLstCAllU_EconoReqd
        '
        Me.cmbLstCAllU_EconoReqd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLstCAllU_EconoReqd.EngageDataSource = Nothing
        Me.cmbLstCAllU_EconoReqd.FormattingEnabled = True
        Me.cmbLstCAllU_EconoReqd.Location = New System.Drawing.Point(393, 7)
        Me.cmbLstCAllU_EconoReqd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbLstCAllU_EconoReqd.MaxDropDownItems = 20
        Me.cmbLstCAllU_EconoReqd.Name = "cmbLstCAllU_EconoReqd"
        Me.cmbLstCAllU_EconoReqd.Size = New System.Drawing.Size(225, 21)
        Me.cmbLstCAllU_EconoReqd.TabIndex = 4
        '
        'lblPkg_MeasureAreaUnits
        '
        Me.lblPkg_MeasureAreaUnits.EngageDataSource = Nothing
        Me.lblPkg_MeasureAreaUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkg_MeasureAreaUnits.Location = New System.Drawing.Point(199, 9)
        Me.lblPkg_MeasureAreaUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblPkg_MeasureAreaUnits.Name = "lblPkg_MeasureAreaUnits"
        Me.lblPkg_MeasureAreaUnits.Size = New System.Drawing.Size(38, 19)
        Me.lblPkg_MeasureAreaUnits.TabIndex = 2
        Me.lblPkg_MeasureAreaUnits.Text = "ft2"
        Me.lblPkg_MeasureAreaUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ctrl_HVS_HEAirAC
        '
        Me.Controls.Add(Me.lblPkg_MeasureAreaUnits)
        Me.Controls.Add(Me.cmbLstCAllU_EconoReqd)
        Me.Controls.Add(Me.txtIntPkg_MeasureArea)
        Me.Controls.Add(Me.lblCAllU_EconoReqd)
        Me.Controls.Add(Me.lblPkg_MeasureArea)
        Me.Controls.Add(Me.grpLblCALLU_Title)
        Me.Controls.Add(Me.grpLblRALLU_Title)
        Me.Controls.Add(Me.grpLblXALLU_Title)
        Me.Name = "Ctrl_HVS_HEAirAC"
        Me.grpLblXALLU_Title.ResumeLayout(False)
        CType(Me.grdExisting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLblRALLU_Title.ResumeLayout(False)
        CType(Me.grdReplacement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLblCALLU_Title.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpLblXALLU_Title As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents grpLblRALLU_Title As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents grpLblCALLU_Title As EngageAPI.DataControls.EngageGroupBox
    Friend WithEvents lblPkg_MeasureArea As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCAllU_EconoReqd As EngageAPI.DataControls.EngageLabel
    Friend WithEvents txtIntPkg_MeasureArea As EngageAPI.DataControls.EngageTextBox
    Friend WithEvents cmbLstCAllU_EconoReqd As EngageAPI.DataControls.EngageComboBox
    Friend WithEvents lblXAllU_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXAllU_OverallCap As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXAllU_OverallCapUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXAllU_MessagesUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblFltXAllU_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblFltXAllU_OverallCap As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXAllU_ClEffUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXAllU_Messages_2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXAllU_Messages_1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblXAllU_Messages_0 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCALLU_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblFltCALLU_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCALLU_ClEffUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblCALLU_Message As EngageAPI.DataControls.EngageLabel
    Friend WithEvents grdExisting As System.Windows.Forms.DataGridView
    Friend WithEvents View As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents lblRAllU_Messages_0 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRAllU_ClEffUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblFltRAllU_OverallCap As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblFltRAllU_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRAllU_MessagesUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRAllU_OverallCapUnits As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRAllU_OverallCap As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRAllU_ClEff As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRAllU_Messages_1 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents lblRAllU_Messages_2 As EngageAPI.DataControls.EngageLabel
    Friend WithEvents grdReplacement As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents lblPkg_MeasureAreaUnits As EngageAPI.DataControls.EngageLabel
End Class
