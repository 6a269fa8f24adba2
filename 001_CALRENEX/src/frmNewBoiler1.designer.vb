Partial Class frmNewBoiler1
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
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
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtPropNumofBoilers As System.Windows.Forms.TextBox
    Public WithEvents txtPrSteam As System.Windows.Forms.TextBox
    Public WithEvents txtPrWater2 As System.Windows.Forms.TextBox
    Public WithEvents txtPrWater1 As System.Windows.Forms.TextBox
    Public WithEvents txtPropOutput As System.Windows.Forms.TextBox
    Public WithEvents txtPropManufacturer As System.Windows.Forms.TextBox
    Public WithEvents txtPropModelNumber As System.Windows.Forms.TextBox
    Public WithEvents cmbPrOutput As System.Windows.Forms.ComboBox
    Public WithEvents txtPropInput As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents frProposed As System.Windows.Forms.Panel
    Public WithEvents cmbApplication As System.Windows.Forms.ComboBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents txtEconModel As System.Windows.Forms.TextBox
    Public WithEvents txtEconMan As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents frEconomizer As System.Windows.Forms.Panel
    Public WithEvents lblNumofBoilers As System.Windows.Forms.Label
    Public WithEvents lblReturnTemp As System.Windows.Forms.Label
    Public WithEvents lblSupplyTemp As System.Windows.Forms.Label
    Public WithEvents lblPresure As System.Windows.Forms.Label
    Public WithEvents lblBoilerOutput As System.Windows.Forms.Label
    Public WithEvents lblOutputBtu As System.Windows.Forms.Label
    Public WithEvents lblInputBtu As System.Windows.Forms.Label
    Public WithEvents lblBoilerEffRating As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblEquipDescp As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblMeasureName As System.Windows.Forms.Label
    Public WithEvents lblSiteName As System.Windows.Forms.Label
    Public WithEvents lblMeasure As System.Windows.Forms.Label
    Public WithEvents lblBoilerManufact As System.Windows.Forms.Label
    Public WithEvents lblBoilerModel As System.Windows.Forms.Label
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents txtExNumofBoilers As System.Windows.Forms.TextBox
    Public WithEvents txtExWater2 As System.Windows.Forms.TextBox
    Public WithEvents txtExWater1 As System.Windows.Forms.TextBox
    Public WithEvents txtExSteam As System.Windows.Forms.TextBox
    Public WithEvents cmbExOutput As System.Windows.Forms.ComboBox
    Public WithEvents txtExOutput As System.Windows.Forms.TextBox
    Public WithEvents txtExInput As System.Windows.Forms.TextBox
    Public WithEvents txtExManufacturer As System.Windows.Forms.TextBox
    Public WithEvents txtExModelNumber As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents frExisting As System.Windows.Forms.Panel
    Public WithEvents txtExEfficiency As System.Windows.Forms.TextBox
    Public WithEvents txtPrEfficiency As System.Windows.Forms.TextBox
    Public WithEvents lblCustomBuilt As System.Windows.Forms.Label
    Friend WithEvents chkCustomBuilt As System.Windows.Forms.CheckBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents cmbPrInpConv As System.Windows.Forms.ComboBox
    Public WithEvents cmbPrOutConv As System.Windows.Forms.ComboBox
    Public WithEvents cmbExInpConv As System.Windows.Forms.ComboBox
    Public WithEvents cmbExOutConv As System.Windows.Forms.ComboBox
    Public WithEvents lblEfficiency As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtPropNumofBoilers = New System.Windows.Forms.TextBox
        Me.txtPropModelNumber = New System.Windows.Forms.TextBox
        Me.txtEconModel = New System.Windows.Forms.TextBox
        Me.txtExNumofBoilers = New System.Windows.Forms.TextBox
        Me.txtExModelNumber = New System.Windows.Forms.TextBox
        Me.frProposed = New System.Windows.Forms.Panel
        Me.cmbPrInpConv = New System.Windows.Forms.ComboBox
        Me.cmbPrOutConv = New System.Windows.Forms.ComboBox
        Me.txtPrEfficiency = New System.Windows.Forms.TextBox
        Me.txtPrSteam = New System.Windows.Forms.TextBox
        Me.txtPrWater2 = New System.Windows.Forms.TextBox
        Me.txtPrWater1 = New System.Windows.Forms.TextBox
        Me.txtPropOutput = New System.Windows.Forms.TextBox
        Me.txtPropManufacturer = New System.Windows.Forms.TextBox
        Me.cmbPrOutput = New System.Windows.Forms.ComboBox
        Me.txtPropInput = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbApplication = New System.Windows.Forms.ComboBox
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.frEconomizer = New System.Windows.Forms.Panel
        Me.txtEconMan = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblNumofBoilers = New System.Windows.Forms.Label
        Me.lblReturnTemp = New System.Windows.Forms.Label
        Me.lblSupplyTemp = New System.Windows.Forms.Label
        Me.lblPresure = New System.Windows.Forms.Label
        Me.lblBoilerOutput = New System.Windows.Forms.Label
        Me.lblOutputBtu = New System.Windows.Forms.Label
        Me.lblInputBtu = New System.Windows.Forms.Label
        Me.lblBoilerEffRating = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblEquipDescp = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.Label
        Me.lblMeasureName = New System.Windows.Forms.Label
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblBoilerManufact = New System.Windows.Forms.Label
        Me.lblBoilerModel = New System.Windows.Forms.Label
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.frExisting = New System.Windows.Forms.Panel
        Me.cmbExInpConv = New System.Windows.Forms.ComboBox
        Me.cmbExOutConv = New System.Windows.Forms.ComboBox
        Me.chkCustomBuilt = New System.Windows.Forms.CheckBox
        Me.txtExEfficiency = New System.Windows.Forms.TextBox
        Me.txtExWater2 = New System.Windows.Forms.TextBox
        Me.txtExWater1 = New System.Windows.Forms.TextBox
        Me.txtExSteam = New System.Windows.Forms.TextBox
        Me.cmbExOutput = New System.Windows.Forms.ComboBox
        Me.txtExOutput = New System.Windows.Forms.TextBox
        Me.txtExInput = New System.Windows.Forms.TextBox
        Me.txtExManufacturer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblEfficiency = New System.Windows.Forms.Label
        Me.lblCustomBuilt = New System.Windows.Forms.Label
        Me.SpcNavBar1 = New TalmeZo.SPCNavBar
        Me.frProposed.SuspendLayout()
        Me.fraHeader.SuspendLayout()
        Me.frEconomizer.SuspendLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frExisting.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPropNumofBoilers
        '
        Me.txtPropNumofBoilers.AcceptsReturn = True
        Me.txtPropNumofBoilers.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropNumofBoilers.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPropNumofBoilers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropNumofBoilers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropNumofBoilers.Location = New System.Drawing.Point(0, 66)
        Me.txtPropNumofBoilers.MaxLength = 48
        Me.txtPropNumofBoilers.Name = "txtPropNumofBoilers"
        Me.txtPropNumofBoilers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPropNumofBoilers.Size = New System.Drawing.Size(113, 20)
        Me.txtPropNumofBoilers.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtPropNumofBoilers, "Enter quantity of motors being replaced")
        '
        'txtPropModelNumber
        '
        Me.txtPropModelNumber.AcceptsReturn = True
        Me.txtPropModelNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropModelNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPropModelNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropModelNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropModelNumber.Location = New System.Drawing.Point(0, 44)
        Me.txtPropModelNumber.MaxLength = 48
        Me.txtPropModelNumber.Name = "txtPropModelNumber"
        Me.txtPropModelNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPropModelNumber.Size = New System.Drawing.Size(184, 20)
        Me.txtPropModelNumber.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPropModelNumber, "Enter quantity of motors being replaced")
        '
        'txtEconModel
        '
        Me.txtEconModel.AcceptsReturn = True
        Me.txtEconModel.BackColor = System.Drawing.SystemColors.Window
        Me.txtEconModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEconModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEconModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEconModel.Location = New System.Drawing.Point(0, 44)
        Me.txtEconModel.MaxLength = 48
        Me.txtEconModel.Name = "txtEconModel"
        Me.txtEconModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEconModel.Size = New System.Drawing.Size(185, 20)
        Me.txtEconModel.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtEconModel, "Enter quantity of motors being replaced")
        '
        'txtExNumofBoilers
        '
        Me.txtExNumofBoilers.AcceptsReturn = True
        Me.txtExNumofBoilers.BackColor = System.Drawing.SystemColors.Window
        Me.txtExNumofBoilers.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExNumofBoilers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExNumofBoilers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExNumofBoilers.Location = New System.Drawing.Point(0, 66)
        Me.txtExNumofBoilers.MaxLength = 48
        Me.txtExNumofBoilers.Name = "txtExNumofBoilers"
        Me.txtExNumofBoilers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExNumofBoilers.Size = New System.Drawing.Size(113, 20)
        Me.txtExNumofBoilers.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtExNumofBoilers, "Enter quantity of motors being replaced")
        '
        'txtExModelNumber
        '
        Me.txtExModelNumber.AcceptsReturn = True
        Me.txtExModelNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtExModelNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExModelNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExModelNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExModelNumber.Location = New System.Drawing.Point(0, 44)
        Me.txtExModelNumber.MaxLength = 48
        Me.txtExModelNumber.Name = "txtExModelNumber"
        Me.txtExModelNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExModelNumber.Size = New System.Drawing.Size(185, 20)
        Me.txtExModelNumber.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtExModelNumber, "Enter quantity of motors being replaced")
        '
        'frProposed
        '
        Me.frProposed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.frProposed.Controls.Add(Me.cmbPrInpConv)
        Me.frProposed.Controls.Add(Me.cmbPrOutConv)
        Me.frProposed.Controls.Add(Me.txtPrEfficiency)
        Me.frProposed.Controls.Add(Me.txtPropNumofBoilers)
        Me.frProposed.Controls.Add(Me.txtPrSteam)
        Me.frProposed.Controls.Add(Me.txtPrWater2)
        Me.frProposed.Controls.Add(Me.txtPrWater1)
        Me.frProposed.Controls.Add(Me.txtPropOutput)
        Me.frProposed.Controls.Add(Me.txtPropManufacturer)
        Me.frProposed.Controls.Add(Me.txtPropModelNumber)
        Me.frProposed.Controls.Add(Me.cmbPrOutput)
        Me.frProposed.Controls.Add(Me.txtPropInput)
        Me.frProposed.Controls.Add(Me.Label5)
        Me.frProposed.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.frProposed, True)
        Me.frProposed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frProposed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frProposed.Location = New System.Drawing.Point(416, 126)
        Me.frProposed.Name = "frProposed"
        Me.frProposed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frProposed.Size = New System.Drawing.Size(184, 258)
        Me.frProposed.TabIndex = 2
        '
        'cmbPrInpConv
        '
        Me.cmbPrInpConv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPrInpConv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPrInpConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrInpConv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrInpConv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrInpConv.Items.AddRange(New Object() {"BTU/HR", "BHP"})
        Me.cmbPrInpConv.Location = New System.Drawing.Point(120, 87)
        Me.cmbPrInpConv.Name = "cmbPrInpConv"
        Me.cmbPrInpConv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPrInpConv.Size = New System.Drawing.Size(64, 22)
        Me.cmbPrInpConv.TabIndex = 4
        '
        'cmbPrOutConv
        '
        Me.cmbPrOutConv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPrOutConv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPrOutConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrOutConv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrOutConv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrOutConv.Items.AddRange(New Object() {"BTU/HR", "BHP"})
        Me.cmbPrOutConv.Location = New System.Drawing.Point(122, 126)
        Me.cmbPrOutConv.Name = "cmbPrOutConv"
        Me.cmbPrOutConv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPrOutConv.Size = New System.Drawing.Size(62, 22)
        Me.cmbPrOutConv.TabIndex = 6
        '
        'txtPrEfficiency
        '
        Me.txtPrEfficiency.AcceptsReturn = True
        Me.txtPrEfficiency.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrEfficiency.Location = New System.Drawing.Point(0, 240)
        Me.txtPrEfficiency.MaxLength = 0
        Me.txtPrEfficiency.Name = "txtPrEfficiency"
        Me.txtPrEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrEfficiency.Size = New System.Drawing.Size(113, 20)
        Me.txtPrEfficiency.TabIndex = 11
        '
        'txtPrSteam
        '
        Me.txtPrSteam.AcceptsReturn = True
        Me.txtPrSteam.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrSteam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrSteam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrSteam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrSteam.Location = New System.Drawing.Point(0, 174)
        Me.txtPrSteam.MaxLength = 0
        Me.txtPrSteam.Name = "txtPrSteam"
        Me.txtPrSteam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrSteam.Size = New System.Drawing.Size(113, 20)
        Me.txtPrSteam.TabIndex = 8
        '
        'txtPrWater2
        '
        Me.txtPrWater2.AcceptsReturn = True
        Me.txtPrWater2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrWater2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrWater2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrWater2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrWater2.Location = New System.Drawing.Point(0, 218)
        Me.txtPrWater2.MaxLength = 0
        Me.txtPrWater2.Name = "txtPrWater2"
        Me.txtPrWater2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrWater2.Size = New System.Drawing.Size(113, 20)
        Me.txtPrWater2.TabIndex = 10
        '
        'txtPrWater1
        '
        Me.txtPrWater1.AcceptsReturn = True
        Me.txtPrWater1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrWater1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrWater1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrWater1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrWater1.Location = New System.Drawing.Point(0, 196)
        Me.txtPrWater1.MaxLength = 0
        Me.txtPrWater1.Name = "txtPrWater1"
        Me.txtPrWater1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrWater1.Size = New System.Drawing.Size(113, 20)
        Me.txtPrWater1.TabIndex = 9
        '
        'txtPropOutput
        '
        Me.txtPropOutput.AcceptsReturn = True
        Me.txtPropOutput.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropOutput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPropOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropOutput.Location = New System.Drawing.Point(0, 127)
        Me.txtPropOutput.MaxLength = 0
        Me.txtPropOutput.Name = "txtPropOutput"
        Me.txtPropOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPropOutput.Size = New System.Drawing.Size(113, 20)
        Me.txtPropOutput.TabIndex = 5
        '
        'txtPropManufacturer
        '
        Me.txtPropManufacturer.AcceptsReturn = True
        Me.txtPropManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPropManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropManufacturer.Location = New System.Drawing.Point(0, 22)
        Me.txtPropManufacturer.MaxLength = 48
        Me.txtPropManufacturer.Name = "txtPropManufacturer"
        Me.txtPropManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPropManufacturer.Size = New System.Drawing.Size(184, 20)
        Me.txtPropManufacturer.TabIndex = 0
        '
        'cmbPrOutput
        '
        Me.cmbPrOutput.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPrOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPrOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrOutput.Items.AddRange(New Object() {"Steam", "Hot Water"})
        Me.cmbPrOutput.Location = New System.Drawing.Point(0, 150)
        Me.cmbPrOutput.Name = "cmbPrOutput"
        Me.cmbPrOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPrOutput.Size = New System.Drawing.Size(113, 22)
        Me.cmbPrOutput.TabIndex = 7
        '
        'txtPropInput
        '
        Me.txtPropInput.AcceptsReturn = True
        Me.txtPropInput.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPropInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropInput.Location = New System.Drawing.Point(0, 88)
        Me.txtPropInput.MaxLength = 0
        Me.txtPropInput.Name = "txtPropInput"
        Me.txtPropInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPropInput.Size = New System.Drawing.Size(113, 20)
        Me.txtPropInput.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 17)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Proposed Boiler"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbApplication
        '
        Me.cmbApplication.BackColor = System.Drawing.SystemColors.Window
        Me.cmbApplication.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbApplication.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbApplication.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbApplication.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbApplication.Items.AddRange(New Object() {"Replace Process Boiler(s)", "Add Process Boiler Economizer", "Replace Space Heating Boiler(s)"})
        Me.cmbApplication.Location = New System.Drawing.Point(128, 102)
        Me.cmbApplication.Name = "cmbApplication"
        Me.cmbApplication.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbApplication.Size = New System.Drawing.Size(241, 22)
        Me.cmbApplication.TabIndex = 0
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.ScaleLayout1.SetEnabled(Me.fraHeader, True)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(630, 42)
        Me.fraHeader.TabIndex = 28
        Me.fraHeader.TabStop = False
        '
        'lblSheetID
        '
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(311, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(15, 14)
        Me.lblSheetID.TabIndex = 33
        Me.lblSheetID.Text = "**"
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(310, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(18, 16)
        Me.lblFormTitle.TabIndex = 32
        Me.lblFormTitle.Text = "**"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSubmitLevel
        '
        Me.lblSubmitLevel.AutoSize = True
        Me.lblSubmitLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSubmitLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubmitLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmitLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubmitLevel.Location = New System.Drawing.Point(8, 8)
        Me.lblSubmitLevel.Name = "lblSubmitLevel"
        Me.lblSubmitLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSubmitLevel.Size = New System.Drawing.Size(15, 14)
        Me.lblSubmitLevel.TabIndex = 31
        Me.lblSubmitLevel.Text = "**"
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(615, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(15, 14)
        Me.lblProjSponsor.TabIndex = 30
        Me.lblProjSponsor.Text = "**"
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjName
        '
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(615, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(15, 14)
        Me.lblProjName.TabIndex = 29
        Me.lblProjName.Text = "**"
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frEconomizer
        '
        Me.frEconomizer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.frEconomizer.Controls.Add(Me.txtEconModel)
        Me.frEconomizer.Controls.Add(Me.txtEconMan)
        Me.frEconomizer.Controls.Add(Me.Label9)
        Me.frEconomizer.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me.frEconomizer, True)
        Me.frEconomizer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEconomizer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEconomizer.Location = New System.Drawing.Point(416, 126)
        Me.frEconomizer.Name = "frEconomizer"
        Me.frEconomizer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frEconomizer.Size = New System.Drawing.Size(193, 201)
        Me.frEconomizer.TabIndex = 3
        Me.frEconomizer.Visible = False
        '
        'txtEconMan
        '
        Me.txtEconMan.AcceptsReturn = True
        Me.txtEconMan.BackColor = System.Drawing.SystemColors.Window
        Me.txtEconMan.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEconMan.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEconMan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEconMan.Location = New System.Drawing.Point(0, 22)
        Me.txtEconMan.MaxLength = 48
        Me.txtEconMan.Name = "txtEconMan"
        Me.txtEconMan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEconMan.Size = New System.Drawing.Size(185, 20)
        Me.txtEconMan.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(24, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(113, 17)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Economizer"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNumofBoilers
        '
        Me.lblNumofBoilers.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNumofBoilers.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNumofBoilers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumofBoilers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumofBoilers.Location = New System.Drawing.Point(8, 192)
        Me.lblNumofBoilers.Name = "lblNumofBoilers"
        Me.lblNumofBoilers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNumofBoilers.Size = New System.Drawing.Size(209, 17)
        Me.lblNumofBoilers.TabIndex = 57
        Me.lblNumofBoilers.Text = "Number of Boilers"
        '
        'lblReturnTemp
        '
        Me.lblReturnTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblReturnTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReturnTemp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturnTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReturnTemp.Location = New System.Drawing.Point(8, 344)
        Me.lblReturnTemp.Name = "lblReturnTemp"
        Me.lblReturnTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReturnTemp.Size = New System.Drawing.Size(209, 17)
        Me.lblReturnTemp.TabIndex = 56
        Me.lblReturnTemp.Text = "Return Water Temperature (Deg F)"
        '
        'lblSupplyTemp
        '
        Me.lblSupplyTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSupplyTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupplyTemp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupplyTemp.Location = New System.Drawing.Point(8, 322)
        Me.lblSupplyTemp.Name = "lblSupplyTemp"
        Me.lblSupplyTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSupplyTemp.Size = New System.Drawing.Size(209, 17)
        Me.lblSupplyTemp.TabIndex = 55
        Me.lblSupplyTemp.Text = "Supply Water Temperature (Deg F)"
        '
        'lblPresure
        '
        Me.lblPresure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPresure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPresure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPresure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPresure.Location = New System.Drawing.Point(8, 300)
        Me.lblPresure.Name = "lblPresure"
        Me.lblPresure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPresure.Size = New System.Drawing.Size(209, 17)
        Me.lblPresure.TabIndex = 54
        Me.lblPresure.Text = "Steam Pressure (psig)"
        '
        'lblBoilerOutput
        '
        Me.lblBoilerOutput.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBoilerOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoilerOutput.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoilerOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoilerOutput.Location = New System.Drawing.Point(8, 278)
        Me.lblBoilerOutput.Name = "lblBoilerOutput"
        Me.lblBoilerOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoilerOutput.Size = New System.Drawing.Size(209, 17)
        Me.lblBoilerOutput.TabIndex = 50
        Me.lblBoilerOutput.Text = "Boiler Output"
        '
        'lblOutputBtu
        '
        Me.lblOutputBtu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOutputBtu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOutputBtu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputBtu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutputBtu.Location = New System.Drawing.Point(8, 256)
        Me.lblOutputBtu.Name = "lblOutputBtu"
        Me.lblOutputBtu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOutputBtu.Size = New System.Drawing.Size(209, 17)
        Me.lblOutputBtu.TabIndex = 49
        Me.lblOutputBtu.Text = "Output"
        '
        'lblInputBtu
        '
        Me.lblInputBtu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInputBtu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputBtu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputBtu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputBtu.Location = New System.Drawing.Point(8, 213)
        Me.lblInputBtu.Name = "lblInputBtu"
        Me.lblInputBtu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputBtu.Size = New System.Drawing.Size(209, 17)
        Me.lblInputBtu.TabIndex = 46
        Me.lblInputBtu.Text = "Input"
        '
        'lblBoilerEffRating
        '
        Me.lblBoilerEffRating.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBoilerEffRating.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoilerEffRating.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoilerEffRating.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoilerEffRating.Location = New System.Drawing.Point(0, 126)
        Me.lblBoilerEffRating.Name = "lblBoilerEffRating"
        Me.lblBoilerEffRating.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoilerEffRating.Size = New System.Drawing.Size(249, 17)
        Me.lblBoilerEffRating.TabIndex = 45
        Me.lblBoilerEffRating.Text = "Equipment Specification"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Application"
        '
        'lblEquipDescp
        '
        Me.lblEquipDescp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEquipDescp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEquipDescp.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipDescp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquipDescp.Location = New System.Drawing.Point(88, 72)
        Me.lblEquipDescp.Name = "lblEquipDescp"
        Me.lblEquipDescp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEquipDescp.Size = New System.Drawing.Size(465, 25)
        Me.lblEquipDescp.TabIndex = 43
        Me.lblEquipDescp.Text = "Equipment  Description for Savings Estimate"
        Me.lblEquipDescp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSite
        '
        Me.lblSite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSite.Location = New System.Drawing.Point(8, 48)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSite.Size = New System.Drawing.Size(113, 17)
        Me.lblSite.TabIndex = 42
        Me.lblSite.Text = "Site Name"
        '
        'lblMeasureName
        '
        Me.lblMeasureName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMeasureName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasureName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasureName.Location = New System.Drawing.Point(448, 48)
        Me.lblMeasureName.Name = "lblMeasureName"
        Me.lblMeasureName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasureName.Size = New System.Drawing.Size(169, 17)
        Me.lblMeasureName.TabIndex = 41
        '
        'lblSiteName
        '
        Me.lblSiteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSiteName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSiteName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSiteName.Location = New System.Drawing.Point(128, 48)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSiteName.Size = New System.Drawing.Size(169, 17)
        Me.lblSiteName.TabIndex = 40
        '
        'lblMeasure
        '
        Me.lblMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeasure.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeasure.Location = New System.Drawing.Point(312, 48)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeasure.Size = New System.Drawing.Size(129, 17)
        Me.lblMeasure.TabIndex = 39
        Me.lblMeasure.Text = "Measure Name"
        '
        'lblBoilerManufact
        '
        Me.lblBoilerManufact.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBoilerManufact.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoilerManufact.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoilerManufact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoilerManufact.Location = New System.Drawing.Point(8, 148)
        Me.lblBoilerManufact.Name = "lblBoilerManufact"
        Me.lblBoilerManufact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoilerManufact.Size = New System.Drawing.Size(209, 17)
        Me.lblBoilerManufact.TabIndex = 38
        Me.lblBoilerManufact.Text = "Manufacturer"
        '
        'lblBoilerModel
        '
        Me.lblBoilerModel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBoilerModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoilerModel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoilerModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoilerModel.Location = New System.Drawing.Point(8, 170)
        Me.lblBoilerModel.Name = "lblBoilerModel"
        Me.lblBoilerModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoilerModel.Size = New System.Drawing.Size(209, 17)
        Me.lblBoilerModel.TabIndex = 37
        Me.lblBoilerModel.Text = "Model #"
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Anchor_On_All_Sides
        Me.ScaleLayout1.IsSPCForm = True
        '
        'frExisting
        '
        Me.frExisting.Controls.Add(Me.cmbExInpConv)
        Me.frExisting.Controls.Add(Me.cmbExOutConv)
        Me.frExisting.Controls.Add(Me.chkCustomBuilt)
        Me.frExisting.Controls.Add(Me.txtExEfficiency)
        Me.frExisting.Controls.Add(Me.txtExNumofBoilers)
        Me.frExisting.Controls.Add(Me.txtExWater2)
        Me.frExisting.Controls.Add(Me.txtExWater1)
        Me.frExisting.Controls.Add(Me.txtExSteam)
        Me.frExisting.Controls.Add(Me.cmbExOutput)
        Me.frExisting.Controls.Add(Me.txtExOutput)
        Me.frExisting.Controls.Add(Me.txtExInput)
        Me.frExisting.Controls.Add(Me.txtExManufacturer)
        Me.frExisting.Controls.Add(Me.txtExModelNumber)
        Me.frExisting.Controls.Add(Me.Label6)
        Me.ScaleLayout1.SetEnabled(Me.frExisting, True)
        Me.frExisting.Location = New System.Drawing.Point(226, 126)
        Me.frExisting.Name = "frExisting"
        Me.frExisting.Size = New System.Drawing.Size(184, 258)
        Me.frExisting.TabIndex = 1
        '
        'cmbExInpConv
        '
        Me.cmbExInpConv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExInpConv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExInpConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExInpConv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExInpConv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExInpConv.Items.AddRange(New Object() {"BTU/HR", "BHP"})
        Me.cmbExInpConv.Location = New System.Drawing.Point(121, 87)
        Me.cmbExInpConv.Name = "cmbExInpConv"
        Me.cmbExInpConv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExInpConv.Size = New System.Drawing.Size(64, 22)
        Me.cmbExInpConv.TabIndex = 4
        '
        'cmbExOutConv
        '
        Me.cmbExOutConv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExOutConv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExOutConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExOutConv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExOutConv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExOutConv.Items.AddRange(New Object() {"BTU/HR", "BHP"})
        Me.cmbExOutConv.Location = New System.Drawing.Point(121, 126)
        Me.cmbExOutConv.Name = "cmbExOutConv"
        Me.cmbExOutConv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExOutConv.Size = New System.Drawing.Size(64, 22)
        Me.cmbExOutConv.TabIndex = 7
        '
        'chkCustomBuilt
        '
        Me.chkCustomBuilt.AutoSize = True
        Me.chkCustomBuilt.Location = New System.Drawing.Point(0, 111)
        Me.chkCustomBuilt.Name = "chkCustomBuilt"
        Me.chkCustomBuilt.Size = New System.Drawing.Size(15, 14)
        Me.chkCustomBuilt.TabIndex = 5
        Me.chkCustomBuilt.UseVisualStyleBackColor = True
        '
        'txtExEfficiency
        '
        Me.txtExEfficiency.AcceptsReturn = True
        Me.txtExEfficiency.BackColor = System.Drawing.SystemColors.Window
        Me.txtExEfficiency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExEfficiency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExEfficiency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExEfficiency.Location = New System.Drawing.Point(0, 240)
        Me.txtExEfficiency.MaxLength = 0
        Me.txtExEfficiency.Name = "txtExEfficiency"
        Me.txtExEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExEfficiency.Size = New System.Drawing.Size(113, 20)
        Me.txtExEfficiency.TabIndex = 12
        '
        'txtExWater2
        '
        Me.txtExWater2.AcceptsReturn = True
        Me.txtExWater2.BackColor = System.Drawing.SystemColors.Window
        Me.txtExWater2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExWater2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExWater2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExWater2.Location = New System.Drawing.Point(0, 218)
        Me.txtExWater2.MaxLength = 0
        Me.txtExWater2.Name = "txtExWater2"
        Me.txtExWater2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExWater2.Size = New System.Drawing.Size(113, 20)
        Me.txtExWater2.TabIndex = 11
        '
        'txtExWater1
        '
        Me.txtExWater1.AcceptsReturn = True
        Me.txtExWater1.BackColor = System.Drawing.SystemColors.Window
        Me.txtExWater1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExWater1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExWater1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExWater1.Location = New System.Drawing.Point(0, 196)
        Me.txtExWater1.MaxLength = 0
        Me.txtExWater1.Name = "txtExWater1"
        Me.txtExWater1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExWater1.Size = New System.Drawing.Size(113, 20)
        Me.txtExWater1.TabIndex = 10
        '
        'txtExSteam
        '
        Me.txtExSteam.AcceptsReturn = True
        Me.txtExSteam.BackColor = System.Drawing.SystemColors.Window
        Me.txtExSteam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExSteam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExSteam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExSteam.Location = New System.Drawing.Point(0, 174)
        Me.txtExSteam.MaxLength = 0
        Me.txtExSteam.Name = "txtExSteam"
        Me.txtExSteam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExSteam.Size = New System.Drawing.Size(113, 20)
        Me.txtExSteam.TabIndex = 9
        '
        'cmbExOutput
        '
        Me.cmbExOutput.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExOutput.Items.AddRange(New Object() {"Steam", "Hot Water"})
        Me.cmbExOutput.Location = New System.Drawing.Point(0, 150)
        Me.cmbExOutput.Name = "cmbExOutput"
        Me.cmbExOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExOutput.Size = New System.Drawing.Size(113, 22)
        Me.cmbExOutput.TabIndex = 8
        '
        'txtExOutput
        '
        Me.txtExOutput.AcceptsReturn = True
        Me.txtExOutput.BackColor = System.Drawing.SystemColors.Window
        Me.txtExOutput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExOutput.Location = New System.Drawing.Point(0, 127)
        Me.txtExOutput.MaxLength = 0
        Me.txtExOutput.Name = "txtExOutput"
        Me.txtExOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExOutput.Size = New System.Drawing.Size(113, 20)
        Me.txtExOutput.TabIndex = 6
        '
        'txtExInput
        '
        Me.txtExInput.AcceptsReturn = True
        Me.txtExInput.BackColor = System.Drawing.SystemColors.Window
        Me.txtExInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExInput.Location = New System.Drawing.Point(0, 88)
        Me.txtExInput.MaxLength = 0
        Me.txtExInput.Name = "txtExInput"
        Me.txtExInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExInput.Size = New System.Drawing.Size(113, 20)
        Me.txtExInput.TabIndex = 3
        '
        'txtExManufacturer
        '
        Me.txtExManufacturer.AcceptsReturn = True
        Me.txtExManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.txtExManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExManufacturer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExManufacturer.Location = New System.Drawing.Point(0, 22)
        Me.txtExManufacturer.MaxLength = 48
        Me.txtExManufacturer.Name = "txtExManufacturer"
        Me.txtExManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExManufacturer.Size = New System.Drawing.Size(185, 20)
        Me.txtExManufacturer.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(40, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(113, 17)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Existing Boiler"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEfficiency
        '
        Me.lblEfficiency.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEfficiency.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEfficiency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEfficiency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEfficiency.Location = New System.Drawing.Point(8, 366)
        Me.lblEfficiency.Name = "lblEfficiency"
        Me.lblEfficiency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEfficiency.Size = New System.Drawing.Size(209, 17)
        Me.lblEfficiency.TabIndex = 59
        Me.lblEfficiency.Text = "Boiler Efficiency (%)"
        '
        'lblCustomBuilt
        '
        Me.lblCustomBuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCustomBuilt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomBuilt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomBuilt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomBuilt.Location = New System.Drawing.Point(8, 235)
        Me.lblCustomBuilt.Name = "lblCustomBuilt"
        Me.lblCustomBuilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomBuilt.Size = New System.Drawing.Size(209, 17)
        Me.lblCustomBuilt.TabIndex = 60
        Me.lblCustomBuilt.Text = "Custom Built"
        '
        'SpcNavBar1
        '
        Me.SpcNavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpcNavBar1.Location = New System.Drawing.Point(0, 387)
        Me.SpcNavBar1.Name = "SpcNavBar1"
        Me.SpcNavBar1.Size = New System.Drawing.Size(630, 51)
        Me.SpcNavBar1.TabIndex = 61
        '
        'frmNewBoiler1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 438)
        Me.Controls.Add(Me.SpcNavBar1)
        Me.Controls.Add(Me.lblCustomBuilt)
        Me.Controls.Add(Me.lblEfficiency)
        Me.Controls.Add(Me.frProposed)
        Me.Controls.Add(Me.cmbApplication)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblNumofBoilers)
        Me.Controls.Add(Me.lblReturnTemp)
        Me.Controls.Add(Me.lblSupplyTemp)
        Me.Controls.Add(Me.lblPresure)
        Me.Controls.Add(Me.lblBoilerOutput)
        Me.Controls.Add(Me.lblOutputBtu)
        Me.Controls.Add(Me.lblInputBtu)
        Me.Controls.Add(Me.lblBoilerEffRating)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEquipDescp)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblMeasureName)
        Me.Controls.Add(Me.lblSiteName)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.lblBoilerManufact)
        Me.Controls.Add(Me.lblBoilerModel)
        Me.Controls.Add(Me.frExisting)
        Me.Controls.Add(Me.frEconomizer)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(638, 454)
        Me.Name = "frmNewBoiler1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.frProposed.ResumeLayout(False)
        Me.frProposed.PerformLayout()
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.frEconomizer.ResumeLayout(False)
        Me.frEconomizer.PerformLayout()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frExisting.ResumeLayout(False)
        Me.frExisting.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
