<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SPCBuildingResults
    Inherits EngageAPI.UserControls.Ctrl_RootStage

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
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
        Me.lblPaybackCalc = New System.Windows.Forms.Label()
        Me.lblPaybackCalcDesc = New System.Windows.Forms.Label()
        Me.lblSaveTherms = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBaseTherms = New System.Windows.Forms.Label()
        Me.lblExistingTherms = New System.Windows.Forms.Label()
        Me.lblIncentiveDesc = New System.Windows.Forms.Label()
        Me._lblIncentiveTitle_3 = New System.Windows.Forms.Label()
        Me.lblIncentive = New System.Windows.Forms.Label()
        Me.lblConstSp = New System.Windows.Forms.Label()
        Me.lblkW = New System.Windows.Forms.Label()
        Me.lblBaseDemEner = New System.Windows.Forms.Label()
        Me.lblSavingsResults = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.lblDemEnerSvgs = New System.Windows.Forms.Label()
        Me.lblkWhperyr = New System.Windows.Forms.Label()
        Me.lblSaveKWh = New System.Windows.Forms.Label()
        Me.lblSaveKW = New System.Windows.Forms.Label()
        Me.lblBaseKWh = New System.Windows.Forms.Label()
        Me.lblExistingKWh = New System.Windows.Forms.Label()
        Me.lblBaseKW = New System.Windows.Forms.Label()
        Me.lblExistingKW = New System.Windows.Forms.Label()
        Me.lblPropTherms = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPropKWH = New System.Windows.Forms.Label()
        Me.lblPropKW = New System.Windows.Forms.Label()
        Me.btnShowAllResults = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPaybackCalc
        '
        Me.lblPaybackCalc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPaybackCalc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPaybackCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackCalc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackCalc.Location = New System.Drawing.Point(391, 244)
        Me.lblPaybackCalc.Name = "lblPaybackCalc"
        Me.lblPaybackCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackCalc.Size = New System.Drawing.Size(81, 17)
        Me.lblPaybackCalc.TabIndex = 76
        Me.lblPaybackCalc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaybackCalcDesc
        '
        Me.lblPaybackCalcDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblPaybackCalcDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaybackCalcDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaybackCalcDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaybackCalcDesc.Location = New System.Drawing.Point(39, 244)
        Me.lblPaybackCalcDesc.Name = "lblPaybackCalcDesc"
        Me.lblPaybackCalcDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaybackCalcDesc.Size = New System.Drawing.Size(249, 17)
        Me.lblPaybackCalcDesc.TabIndex = 75
        Me.lblPaybackCalcDesc.Text = "Simple Payback, estimated (@ $XXX /kWh)"
        Me.lblPaybackCalcDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveTherms
        '
        Me.lblSaveTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveTherms.Location = New System.Drawing.Point(479, 172)
        Me.lblSaveTherms.Name = "lblSaveTherms"
        Me.lblSaveTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveTherms.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveTherms.TabIndex = 74
        Me.lblSaveTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(476, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Therms/yr"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBaseTherms
        '
        Me.lblBaseTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseTherms.Location = New System.Drawing.Point(478, 112)
        Me.lblBaseTherms.Name = "lblBaseTherms"
        Me.lblBaseTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseTherms.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseTherms.TabIndex = 72
        Me.lblBaseTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExistingTherms
        '
        Me.lblExistingTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblExistingTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExistingTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExistingTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistingTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExistingTherms.Location = New System.Drawing.Point(478, 95)
        Me.lblExistingTherms.Name = "lblExistingTherms"
        Me.lblExistingTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExistingTherms.Size = New System.Drawing.Size(81, 17)
        Me.lblExistingTherms.TabIndex = 71
        Me.lblExistingTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncentiveDesc
        '
        Me.lblIncentiveDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblIncentiveDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentiveDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentiveDesc.Location = New System.Drawing.Point(39, 227)
        Me.lblIncentiveDesc.Name = "lblIncentiveDesc"
        Me.lblIncentiveDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentiveDesc.Size = New System.Drawing.Size(249, 17)
        Me.lblIncentiveDesc.TabIndex = 69
        Me.lblIncentiveDesc.Text = "Incentive  (@ $XXXX kWh/yr)"
        Me.lblIncentiveDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblIncentiveTitle_3
        '
        Me._lblIncentiveTitle_3.BackColor = System.Drawing.Color.Transparent
        Me._lblIncentiveTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIncentiveTitle_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIncentiveTitle_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblIncentiveTitle_3.Location = New System.Drawing.Point(392, 210)
        Me._lblIncentiveTitle_3.Name = "_lblIncentiveTitle_3"
        Me._lblIncentiveTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIncentiveTitle_3.Size = New System.Drawing.Size(81, 17)
        Me._lblIncentiveTitle_3.TabIndex = 68
        Me._lblIncentiveTitle_3.Text = "Incentive"
        Me._lblIncentiveTitle_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIncentive
        '
        Me.lblIncentive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIncentive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIncentive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncentive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncentive.Location = New System.Drawing.Point(391, 227)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncentive.Size = New System.Drawing.Size(81, 17)
        Me.lblIncentive.TabIndex = 67
        Me.lblIncentive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblConstSp
        '
        Me.lblConstSp.BackColor = System.Drawing.Color.Transparent
        Me.lblConstSp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConstSp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConstSp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConstSp.Location = New System.Drawing.Point(39, 95)
        Me.lblConstSp.Name = "lblConstSp"
        Me.lblConstSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConstSp.Size = New System.Drawing.Size(249, 17)
        Me.lblConstSp.TabIndex = 66
        Me.lblConstSp.Text = "Existing Equipment"
        Me.lblConstSp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblkW
        '
        Me.lblkW.BackColor = System.Drawing.Color.Transparent
        Me.lblkW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkW.Location = New System.Drawing.Point(303, 71)
        Me.lblkW.Name = "lblkW"
        Me.lblkW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkW.Size = New System.Drawing.Size(81, 17)
        Me.lblkW.TabIndex = 65
        Me.lblkW.Text = "kW"
        Me.lblkW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBaseDemEner
        '
        Me.lblBaseDemEner.BackColor = System.Drawing.Color.Transparent
        Me.lblBaseDemEner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseDemEner.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseDemEner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseDemEner.Location = New System.Drawing.Point(39, 112)
        Me.lblBaseDemEner.Name = "lblBaseDemEner"
        Me.lblBaseDemEner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseDemEner.Size = New System.Drawing.Size(249, 17)
        Me.lblBaseDemEner.TabIndex = 64
        Me.lblBaseDemEner.Text = "Baseline Equipment"
        Me.lblBaseDemEner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSavingsResults
        '
        Me.lblSavingsResults.BackColor = System.Drawing.Color.Transparent
        Me.lblSavingsResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSavingsResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSavingsResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSavingsResults.Location = New System.Drawing.Point(175, 172)
        Me.lblSavingsResults.Name = "lblSavingsResults"
        Me.lblSavingsResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSavingsResults.Size = New System.Drawing.Size(113, 17)
        Me.lblSavingsResults.TabIndex = 63
        Me.lblSavingsResults.Text = "Savings"
        Me.lblSavingsResults.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(304, 157)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(256, 3)
        Me.Line1.TabIndex = 70
        '
        'lblDemEnerSvgs
        '
        Me.lblDemEnerSvgs.BackColor = System.Drawing.Color.Transparent
        Me.lblDemEnerSvgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemEnerSvgs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemEnerSvgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemEnerSvgs.Location = New System.Drawing.Point(3, 24)
        Me.lblDemEnerSvgs.Name = "lblDemEnerSvgs"
        Me.lblDemEnerSvgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemEnerSvgs.Size = New System.Drawing.Size(625, 17)
        Me.lblDemEnerSvgs.TabIndex = 62
        Me.lblDemEnerSvgs.Text = "Energy Savings Estimate"
        Me.lblDemEnerSvgs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblkWhperyr
        '
        Me.lblkWhperyr.BackColor = System.Drawing.Color.Transparent
        Me.lblkWhperyr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkWhperyr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkWhperyr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkWhperyr.Location = New System.Drawing.Point(388, 71)
        Me.lblkWhperyr.Name = "lblkWhperyr"
        Me.lblkWhperyr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkWhperyr.Size = New System.Drawing.Size(81, 17)
        Me.lblkWhperyr.TabIndex = 61
        Me.lblkWhperyr.Text = "kWh/yr"
        Me.lblkWhperyr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSaveKWh
        '
        Me.lblSaveKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKWh.Location = New System.Drawing.Point(392, 172)
        Me.lblSaveKWh.Name = "lblSaveKWh"
        Me.lblSaveKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKWh.TabIndex = 60
        Me.lblSaveKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveKW
        '
        Me.lblSaveKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaveKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveKW.Location = New System.Drawing.Point(304, 172)
        Me.lblSaveKW.Name = "lblSaveKW"
        Me.lblSaveKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveKW.Size = New System.Drawing.Size(81, 17)
        Me.lblSaveKW.TabIndex = 59
        Me.lblSaveKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKWh
        '
        Me.lblBaseKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKWh.Location = New System.Drawing.Point(391, 112)
        Me.lblBaseKWh.Name = "lblBaseKWh"
        Me.lblBaseKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKWh.TabIndex = 58
        Me.lblBaseKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExistingKWh
        '
        Me.lblExistingKWh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblExistingKWh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExistingKWh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExistingKWh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistingKWh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExistingKWh.Location = New System.Drawing.Point(391, 95)
        Me.lblExistingKWh.Name = "lblExistingKWh"
        Me.lblExistingKWh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExistingKWh.Size = New System.Drawing.Size(81, 17)
        Me.lblExistingKWh.TabIndex = 57
        Me.lblExistingKWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBaseKW
        '
        Me.lblBaseKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBaseKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseKW.Location = New System.Drawing.Point(304, 112)
        Me.lblBaseKW.Name = "lblBaseKW"
        Me.lblBaseKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseKW.Size = New System.Drawing.Size(81, 17)
        Me.lblBaseKW.TabIndex = 56
        Me.lblBaseKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExistingKW
        '
        Me.lblExistingKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblExistingKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExistingKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExistingKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistingKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExistingKW.Location = New System.Drawing.Point(304, 95)
        Me.lblExistingKW.Name = "lblExistingKW"
        Me.lblExistingKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExistingKW.Size = New System.Drawing.Size(81, 17)
        Me.lblExistingKW.TabIndex = 55
        Me.lblExistingKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropTherms
        '
        Me.lblPropTherms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropTherms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropTherms.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropTherms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropTherms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropTherms.Location = New System.Drawing.Point(478, 129)
        Me.lblPropTherms.Name = "lblPropTherms"
        Me.lblPropTherms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropTherms.Size = New System.Drawing.Size(81, 17)
        Me.lblPropTherms.TabIndex = 80
        Me.lblPropTherms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(39, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(249, 17)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "Proposed Equipment"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKWH
        '
        Me.lblPropKWH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKWH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKWH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKWH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKWH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKWH.Location = New System.Drawing.Point(391, 129)
        Me.lblPropKWH.Name = "lblPropKWH"
        Me.lblPropKWH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKWH.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKWH.TabIndex = 78
        Me.lblPropKWH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPropKW
        '
        Me.lblPropKW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPropKW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPropKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropKW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropKW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPropKW.Location = New System.Drawing.Point(304, 129)
        Me.lblPropKW.Name = "lblPropKW"
        Me.lblPropKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPropKW.Size = New System.Drawing.Size(81, 17)
        Me.lblPropKW.TabIndex = 77
        Me.lblPropKW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnShowAllResults
        '
        Me.btnShowAllResults.Location = New System.Drawing.Point(502, 358)
        Me.btnShowAllResults.MaximumSize = New System.Drawing.Size(126, 23)
        Me.btnShowAllResults.MinimumSize = New System.Drawing.Size(126, 23)
        Me.btnShowAllResults.Name = "btnShowAllResults"
        Me.btnShowAllResults.Size = New System.Drawing.Size(126, 23)
        Me.btnShowAllResults.TabIndex = 81
        Me.btnShowAllResults.Text = "Show &Detailed Results"
        Me.btnShowAllResults.UseVisualStyleBackColor = True
        Me.btnShowAllResults.Visible = False
        '
        'SPCBuildingResults
        '
        Me.Controls.Add(Me.btnShowAllResults)
        Me.Controls.Add(Me.lblPropTherms)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblPropKWH)
        Me.Controls.Add(Me.lblPropKW)
        Me.Controls.Add(Me.lblPaybackCalc)
        Me.Controls.Add(Me.lblPaybackCalcDesc)
        Me.Controls.Add(Me.lblSaveTherms)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblBaseTherms)
        Me.Controls.Add(Me.lblExistingTherms)
        Me.Controls.Add(Me.lblIncentiveDesc)
        Me.Controls.Add(Me._lblIncentiveTitle_3)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.lblConstSp)
        Me.Controls.Add(Me.lblkW)
        Me.Controls.Add(Me.lblBaseDemEner)
        Me.Controls.Add(Me.lblSavingsResults)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblDemEnerSvgs)
        Me.Controls.Add(Me.lblkWhperyr)
        Me.Controls.Add(Me.lblSaveKWh)
        Me.Controls.Add(Me.lblSaveKW)
        Me.Controls.Add(Me.lblBaseKWh)
        Me.Controls.Add(Me.lblExistingKWh)
        Me.Controls.Add(Me.lblBaseKW)
        Me.Controls.Add(Me.lblExistingKW)
        Me.Name = "SPCBuildingResults"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblPaybackCalc As System.Windows.Forms.Label
    Public WithEvents lblPaybackCalcDesc As System.Windows.Forms.Label
    Public WithEvents lblSaveTherms As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblBaseTherms As System.Windows.Forms.Label
    Public WithEvents lblExistingTherms As System.Windows.Forms.Label
    Public WithEvents lblIncentiveDesc As System.Windows.Forms.Label
    Public WithEvents _lblIncentiveTitle_3 As System.Windows.Forms.Label
    Public WithEvents lblIncentive As System.Windows.Forms.Label
    Public WithEvents lblConstSp As System.Windows.Forms.Label
    Public WithEvents lblkW As System.Windows.Forms.Label
    Public WithEvents lblBaseDemEner As System.Windows.Forms.Label
    Public WithEvents lblSavingsResults As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblDemEnerSvgs As System.Windows.Forms.Label
    Public WithEvents lblkWhperyr As System.Windows.Forms.Label
    Public WithEvents lblSaveKWh As System.Windows.Forms.Label
    Public WithEvents lblSaveKW As System.Windows.Forms.Label
    Public WithEvents lblBaseKWh As System.Windows.Forms.Label
    Public WithEvents lblExistingKWh As System.Windows.Forms.Label
    Public WithEvents lblBaseKW As System.Windows.Forms.Label
    Public WithEvents lblExistingKW As System.Windows.Forms.Label
    Public WithEvents lblPropTherms As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblPropKWH As System.Windows.Forms.Label
    Public WithEvents lblPropKW As System.Windows.Forms.Label
    Friend WithEvents btnShowAllResults As System.Windows.Forms.Button

End Class
