Partial Class frmStartScreen
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartScreen))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraHeader = New System.Windows.Forms.GroupBox
        Me.lblSheetID = New System.Windows.Forms.Label
        Me.lblFormTitle = New System.Windows.Forms.Label
        Me.lblSubmitLevel = New System.Windows.Forms.Label
        Me.lblProjSponsor = New System.Windows.Forms.Label
        Me.lblProjName = New System.Windows.Forms.Label
        Me.lblProjtitle = New System.Windows.Forms.Label
        Me.lblAdministrators = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileOpen = New System.Windows.Forms.MenuItem
        Me.mnuSep2 = New System.Windows.Forms.MenuItem
        Me.mnuImport = New System.Windows.Forms.MenuItem
        Me.mnuFileSep1 = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.menuUtility = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.CommonDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblBeta = New TalmeZo.RotatedLabel
        Me.cmdBELRAVELApp = New TalmeZo.SPCButton
        Me.cmdEnergySavingsCalc = New TalmeZo.SPCButton
        Me.cmdHelpManual = New TalmeZo.SPCButton
        Me.cmdCreateEditApp = New TalmeZo.SPCButton
        Me.cmdFirstTimeUsers = New TalmeZo.SPCButton
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.pbDownloadProgress = New System.Windows.Forms.ProgressBar
        Me.cmdCancelDownload = New TalmeZo.SPCButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ScaleLayout1 = New AESC_LayoutEngine.ScaleLayout(Me.components)
        Me.cmdPGEDRApp = New TalmeZo.SPCButton
        Me.lblSubhead = New System.Windows.Forms.Label
        Me.lblPicPkgAC = New System.Windows.Forms.Label
        Me.lblPicBldg = New System.Windows.Forms.Label
        Me.lblPicOilpump = New System.Windows.Forms.Label
        Me.lblPicWarehouse = New System.Windows.Forms.Label
        Me.lblPicPump = New System.Windows.Forms.Label
        Me.lblPicChiller = New System.Windows.Forms.Label
        Me.lblDisclaimer = New System.Windows.Forms.Label
        Me.lblIncentiveProgram = New System.Windows.Forms.Label
        Me.fraHeader.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraHeader
        '
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHeader.Controls.Add(Me.lblSheetID)
        Me.fraHeader.Controls.Add(Me.lblFormTitle)
        Me.fraHeader.Controls.Add(Me.lblSubmitLevel)
        Me.fraHeader.Controls.Add(Me.lblProjSponsor)
        Me.fraHeader.Controls.Add(Me.lblProjName)
        Me.fraHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHeader.Location = New System.Drawing.Point(0, 0)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.Size = New System.Drawing.Size(628, 41)
        Me.fraHeader.TabIndex = 11
        Me.fraHeader.TabStop = False
        Me.fraHeader.Visible = False
        '
        'lblSheetID
        '
        Me.lblSheetID.AutoSize = True
        Me.lblSheetID.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSheetID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSheetID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSheetID.Location = New System.Drawing.Point(306, 24)
        Me.lblSheetID.Name = "lblSheetID"
        Me.lblSheetID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSheetID.Size = New System.Drawing.Size(0, 14)
        Me.lblSheetID.TabIndex = 16
        Me.lblSheetID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFormTitle
        '
        Me.lblFormTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFormTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormTitle.Location = New System.Drawing.Point(136, 8)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormTitle.Size = New System.Drawing.Size(345, 17)
        Me.lblFormTitle.TabIndex = 15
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
        Me.lblSubmitLevel.Size = New System.Drawing.Size(0, 14)
        Me.lblSubmitLevel.TabIndex = 14
        '
        'lblProjSponsor
        '
        Me.lblProjSponsor.AutoSize = True
        Me.lblProjSponsor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjSponsor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjSponsor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjSponsor.Location = New System.Drawing.Point(620, 8)
        Me.lblProjSponsor.Name = "lblProjSponsor"
        Me.lblProjSponsor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjSponsor.Size = New System.Drawing.Size(0, 14)
        Me.lblProjSponsor.TabIndex = 13
        Me.lblProjSponsor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjName
        '
        Me.lblProjName.AutoSize = True
        Me.lblProjName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjName.Location = New System.Drawing.Point(620, 24)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjName.Size = New System.Drawing.Size(0, 14)
        Me.lblProjName.TabIndex = 12
        Me.lblProjName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjtitle
        '
        Me.lblProjtitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjtitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProjtitle.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjtitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProjtitle.Location = New System.Drawing.Point(179, 32)
        Me.lblProjtitle.Name = "lblProjtitle"
        Me.lblProjtitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProjtitle.Size = New System.Drawing.Size(273, 65)
        Me.lblProjtitle.TabIndex = 21
        Me.lblProjtitle.Text = "Small Business SPC"
        Me.lblProjtitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblProjtitle.Visible = False
        '
        'lblAdministrators
        '
        Me.lblAdministrators.BackColor = System.Drawing.Color.Transparent
        Me.lblAdministrators.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdministrators.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdministrators.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdministrators.Location = New System.Drawing.Point(169, 342)
        Me.lblAdministrators.Name = "lblAdministrators"
        Me.lblAdministrators.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdministrators.Size = New System.Drawing.Size(273, 48)
        Me.lblAdministrators.TabIndex = 20
        Me.lblAdministrators.Text = "Administered by:"
        Me.lblAdministrators.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.menuUtility, Me.mnuAbout})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileOpen, Me.mnuSep2, Me.mnuImport, Me.mnuFileSep1, Me.mnuFileExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Index = 0
        Me.mnuFileOpen.Text = "&Open"
        '
        'mnuSep2
        '
        Me.mnuSep2.Index = 1
        Me.mnuSep2.Text = "-"
        '
        'mnuImport
        '
        Me.mnuImport.Index = 2
        Me.mnuImport.Text = "&Import"
        '
        'mnuFileSep1
        '
        Me.mnuFileSep1.Index = 3
        Me.mnuFileSep1.Text = "-"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 4
        Me.mnuFileExit.Text = "E&xit"
        '
        'menuUtility
        '
        Me.menuUtility.Index = 1
        Me.menuUtility.RadioCheck = True
        Me.menuUtility.Text = "&Incentive Program"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "&About"
        '
        'CommonDialog1
        '
        Me.CommonDialog1.RestoreDirectory = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.RestoreDirectory = True
        '
        'lblBeta
        '
        Me.lblBeta.BackColor = System.Drawing.Color.Transparent
        Me.ScaleLayout1.SetEnabled(Me.lblBeta, True)
        Me.lblBeta.Font = New System.Drawing.Font("Arial", 21.0!, System.Drawing.FontStyle.Bold)
        Me.lblBeta.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblBeta.Image = Nothing
        Me.lblBeta.Location = New System.Drawing.Point(0, 0)
        Me.lblBeta.Name = "lblBeta"
        Me.lblBeta.Size = New System.Drawing.Size(632, 192)
        Me.lblBeta.TabIndex = 33
        Me.lblBeta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblBeta.TransparentColor = System.Drawing.Color.Salmon
        '
        'cmdBELRAVELApp
        '
        Me.cmdBELRAVELApp.BackColor = System.Drawing.Color.Silver
        Me.cmdBELRAVELApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdBELRAVELApp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdBELRAVELApp.HoverColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBELRAVELApp.Location = New System.Drawing.Point(489, 374)
        Me.cmdBELRAVELApp.Name = "cmdBELRAVELApp"
        Me.cmdBELRAVELApp.Size = New System.Drawing.Size(129, 49)
        Me.cmdBELRAVELApp.TabIndex = 34
        Me.cmdBELRAVELApp.Text = "Edit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a Summer Lighting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Application"
        Me.cmdBELRAVELApp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEnergySavingsCalc
        '
        Me.cmdEnergySavingsCalc.BackColor = System.Drawing.Color.Silver
        Me.cmdEnergySavingsCalc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdEnergySavingsCalc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdEnergySavingsCalc.HoverColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdEnergySavingsCalc.Location = New System.Drawing.Point(489, 430)
        Me.cmdEnergySavingsCalc.Name = "cmdEnergySavingsCalc"
        Me.cmdEnergySavingsCalc.Size = New System.Drawing.Size(129, 40)
        Me.cmdEnergySavingsCalc.TabIndex = 35
        Me.cmdEnergySavingsCalc.Text = "Energy Savings Calculator"
        Me.cmdEnergySavingsCalc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHelpManual
        '
        Me.cmdHelpManual.BackColor = System.Drawing.Color.Silver
        Me.cmdHelpManual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdHelpManual.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdHelpManual.HoverColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdHelpManual.Location = New System.Drawing.Point(330, 430)
        Me.cmdHelpManual.Name = "cmdHelpManual"
        Me.cmdHelpManual.Size = New System.Drawing.Size(129, 40)
        Me.cmdHelpManual.TabIndex = 36
        Me.cmdHelpManual.Text = "Program Procedures Manual"
        Me.cmdHelpManual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdCreateEditApp
        '
        Me.cmdCreateEditApp.BackColor = System.Drawing.Color.Silver
        Me.cmdCreateEditApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdCreateEditApp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCreateEditApp.HoverColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCreateEditApp.Location = New System.Drawing.Point(171, 430)
        Me.cmdCreateEditApp.Name = "cmdCreateEditApp"
        Me.cmdCreateEditApp.Size = New System.Drawing.Size(129, 40)
        Me.cmdCreateEditApp.TabIndex = 37
        Me.cmdCreateEditApp.Text = "Create or Edit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Applications"
        Me.cmdCreateEditApp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdFirstTimeUsers
        '
        Me.cmdFirstTimeUsers.BackColor = System.Drawing.Color.Silver
        Me.cmdFirstTimeUsers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdFirstTimeUsers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdFirstTimeUsers.HoverColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdFirstTimeUsers.Location = New System.Drawing.Point(12, 430)
        Me.cmdFirstTimeUsers.Name = "cmdFirstTimeUsers"
        Me.cmdFirstTimeUsers.Size = New System.Drawing.Size(129, 40)
        Me.cmdFirstTimeUsers.TabIndex = 38
        Me.cmdFirstTimeUsers.Text = "First-Time Users"
        Me.cmdFirstTimeUsers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 515)
        Me.StatusBar1.MinimumSize = New System.Drawing.Size(630, 22)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(631, 22)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 39
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 211
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 150
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.MinWidth = 40
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Width = 200
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.MinWidth = 70
        Me.StatusBarPanel4.Name = "StatusBarPanel4"
        Me.StatusBarPanel4.Width = 70
        '
        'pbDownloadProgress
        '
        Me.pbDownloadProgress.Location = New System.Drawing.Point(17, 326)
        Me.pbDownloadProgress.Name = "pbDownloadProgress"
        Me.pbDownloadProgress.Size = New System.Drawing.Size(100, 23)
        Me.pbDownloadProgress.TabIndex = 40
        Me.pbDownloadProgress.Visible = False
        '
        'cmdCancelDownload
        '
        Me.cmdCancelDownload.BackColor = System.Drawing.Color.Silver
        Me.cmdCancelDownload.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdCancelDownload.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdCancelDownload.HoverColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCancelDownload.Location = New System.Drawing.Point(17, 350)
        Me.cmdCancelDownload.Name = "cmdCancelDownload"
        Me.cmdCancelDownload.Size = New System.Drawing.Size(69, 24)
        Me.cmdCancelDownload.TabIndex = 42
        Me.cmdCancelDownload.Text = "Cancel"
        Me.cmdCancelDownload.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancelDownload.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'ScaleLayout1
        '
        Me.ScaleLayout1.DefaultScaleMode = AESC_LayoutEngine.ItemScaleMode.Normal
        Me.ScaleLayout1.IsSPCForm = True
        '
        'cmdPGEDRApp
        '
        Me.cmdPGEDRApp.BackColor = System.Drawing.Color.Silver
        Me.cmdPGEDRApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdPGEDRApp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdPGEDRApp.HoverColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdPGEDRApp.Location = New System.Drawing.Point(489, 374)
        Me.cmdPGEDRApp.Name = "cmdPGEDRApp"
        Me.cmdPGEDRApp.Size = New System.Drawing.Size(129, 49)
        Me.cmdPGEDRApp.TabIndex = 43
        Me.cmdPGEDRApp.Text = "Create or Edit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DR or SPC/DR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Applications"
        Me.cmdPGEDRApp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubhead
        '
        Me.lblSubhead.BackColor = System.Drawing.Color.Transparent
        Me.lblSubhead.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSubhead.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblSubhead.Location = New System.Drawing.Point(-3, 259)
        Me.lblSubhead.Name = "lblSubhead"
        Me.lblSubhead.Size = New System.Drawing.Size(632, 80)
        Me.lblSubhead.TabIndex = 44
        Me.lblSubhead.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPicPkgAC
        '
        Me.lblPicPkgAC.Image = CType(resources.GetObject("lblPicPkgAC.Image"), System.Drawing.Image)
        Me.lblPicPkgAC.Location = New System.Drawing.Point(512, 226)
        Me.lblPicPkgAC.Name = "lblPicPkgAC"
        Me.lblPicPkgAC.Size = New System.Drawing.Size(106, 95)
        Me.lblPicPkgAC.TabIndex = 65
        '
        'lblPicBldg
        '
        Me.lblPicBldg.Image = CType(resources.GetObject("lblPicBldg.Image"), System.Drawing.Image)
        Me.lblPicBldg.Location = New System.Drawing.Point(12, 16)
        Me.lblPicBldg.Name = "lblPicBldg"
        Me.lblPicBldg.Size = New System.Drawing.Size(106, 95)
        Me.lblPicBldg.TabIndex = 64
        '
        'lblPicOilpump
        '
        Me.lblPicOilpump.Image = CType(resources.GetObject("lblPicOilpump.Image"), System.Drawing.Image)
        Me.lblPicOilpump.Location = New System.Drawing.Point(512, 16)
        Me.lblPicOilpump.Name = "lblPicOilpump"
        Me.lblPicOilpump.Size = New System.Drawing.Size(106, 95)
        Me.lblPicOilpump.TabIndex = 63
        '
        'lblPicWarehouse
        '
        Me.lblPicWarehouse.Image = CType(resources.GetObject("lblPicWarehouse.Image"), System.Drawing.Image)
        Me.lblPicWarehouse.Location = New System.Drawing.Point(512, 120)
        Me.lblPicWarehouse.Name = "lblPicWarehouse"
        Me.lblPicWarehouse.Size = New System.Drawing.Size(106, 95)
        Me.lblPicWarehouse.TabIndex = 62
        '
        'lblPicPump
        '
        Me.lblPicPump.Image = CType(resources.GetObject("lblPicPump.Image"), System.Drawing.Image)
        Me.lblPicPump.Location = New System.Drawing.Point(12, 226)
        Me.lblPicPump.Name = "lblPicPump"
        Me.lblPicPump.Size = New System.Drawing.Size(106, 95)
        Me.lblPicPump.TabIndex = 61
        '
        'lblPicChiller
        '
        Me.lblPicChiller.Image = CType(resources.GetObject("lblPicChiller.Image"), System.Drawing.Image)
        Me.lblPicChiller.Location = New System.Drawing.Point(12, 120)
        Me.lblPicChiller.Name = "lblPicChiller"
        Me.lblPicChiller.Size = New System.Drawing.Size(106, 95)
        Me.lblPicChiller.TabIndex = 60
        '
        'lblDisclaimer
        '
        Me.lblDisclaimer.Location = New System.Drawing.Point(17, 382)
        Me.lblDisclaimer.Name = "lblDisclaimer"
        Me.lblDisclaimer.Size = New System.Drawing.Size(601, 48)
        Me.lblDisclaimer.TabIndex = 66
        Me.lblDisclaimer.Text = "Disclaimer"
        '
        'lblIncentiveProgram
        '
        Me.lblIncentiveProgram.BackColor = System.Drawing.Color.Transparent
        Me.lblIncentiveProgram.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncentiveProgram.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblIncentiveProgram.Location = New System.Drawing.Point(117, 201)
        Me.lblIncentiveProgram.Name = "lblIncentiveProgram"
        Me.lblIncentiveProgram.Size = New System.Drawing.Size(396, 49)
        Me.lblIncentiveProgram.TabIndex = 67
        Me.lblIncentiveProgram.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblIncentiveProgram.Visible = False
        '
        'frmStartScreen
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(631, 537)
        Me.Controls.Add(Me.cmdPGEDRApp)
        Me.Controls.Add(Me.lblDisclaimer)
        Me.Controls.Add(Me.lblPicPkgAC)
        Me.Controls.Add(Me.lblPicBldg)
        Me.Controls.Add(Me.lblPicOilpump)
        Me.Controls.Add(Me.lblPicWarehouse)
        Me.Controls.Add(Me.lblPicPump)
        Me.Controls.Add(Me.lblPicChiller)
        Me.Controls.Add(Me.lblSubhead)
        Me.Controls.Add(Me.cmdCancelDownload)
        Me.Controls.Add(Me.pbDownloadProgress)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.cmdEnergySavingsCalc)
        Me.Controls.Add(Me.cmdBELRAVELApp)
        Me.Controls.Add(Me.lblBeta)
        Me.Controls.Add(Me.fraHeader)
        Me.Controls.Add(Me.lblProjtitle)
        Me.Controls.Add(Me.lblAdministrators)
        Me.Controls.Add(Me.cmdHelpManual)
        Me.Controls.Add(Me.cmdCreateEditApp)
        Me.Controls.Add(Me.cmdFirstTimeUsers)
        Me.Controls.Add(Me.lblIncentiveProgram)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleLayout1.SetEnabled(Me, True)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 41)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(639, 571)
        Me.Name = "frmStartScreen"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents lblSheetID As System.Windows.Forms.Label
	Public WithEvents lblFormTitle As System.Windows.Forms.Label
	Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
	Public WithEvents lblProjSponsor As System.Windows.Forms.Label
	Public WithEvents lblProjName As System.Windows.Forms.Label
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents fraHeader As System.Windows.Forms.GroupBox
	Public WithEvents lblProjtitle As System.Windows.Forms.Label
	Public WithEvents lblAdministrators As System.Windows.Forms.Label
	Public WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
	Public WithEvents mnuSep2 As System.Windows.Forms.MenuItem
	Public WithEvents mnuImport As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSep1 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileExit As System.Windows.Forms.MenuItem
	Public WithEvents mnuFile As System.Windows.Forms.MenuItem
	Public WithEvents mnuAbout As System.Windows.Forms.MenuItem
	Public MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents CommonDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblBeta As TalmeZo.RotatedLabel
    Friend WithEvents cmdBELRAVELApp As TalmeZo.SPCButton
	Friend WithEvents cmdEnergySavingsCalc As TalmeZo.SPCButton
	Friend WithEvents cmdHelpManual As TalmeZo.SPCButton
	Friend WithEvents cmdCreateEditApp As TalmeZo.SPCButton
	Friend WithEvents cmdFirstTimeUsers As TalmeZo.SPCButton
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pbDownloadProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents cmdCancelDownload As TalmeZo.SPCButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
	Friend WithEvents cmdPGEDRApp As TalmeZo.SPCButton
	Friend WithEvents lblSubhead As System.Windows.Forms.Label
    Friend WithEvents lblPicPkgAC As System.Windows.Forms.Label
    Friend WithEvents lblPicBldg As System.Windows.Forms.Label
    Friend WithEvents lblPicOilpump As System.Windows.Forms.Label
	Friend WithEvents lblPicWarehouse As System.Windows.Forms.Label
	Friend WithEvents lblPicPump As System.Windows.Forms.Label
	Friend WithEvents lblPicChiller As System.Windows.Forms.Label
    Friend WithEvents menuUtility As System.Windows.Forms.MenuItem
    Friend WithEvents lblIncentiveProgram As System.Windows.Forms.Label
    Friend WithEvents lblDisclaimer As System.Windows.Forms.Label
#End Region 
End Class
