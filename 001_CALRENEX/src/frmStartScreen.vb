Option Explicit On
Imports ADODB
Imports System.IO
Imports CALRENEX.WinHTTP
Imports CALRENEX.GlobalVars
Imports ADOX
Imports Background
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Start screen and main window of the program: it holds the one-instance lock, sends the user to
''' the new-project, edit-project, calculator and manual flows, and runs the update cycle. That
''' cycle is a version query made once a day, an optional download by an external downloader
''' process, and an installer hand-off when the form closes. The download is driven by
''' Application_Idle, which Timer1 also calls. The shared m_ flags below carry its state between the
''' query, the idle passes, the IClient callbacks and the close handlers.
''' </summary>
Friend Class frmStartScreen
    Inherits System.Windows.Forms.Form
    Implements Background.IClient
    Const PIC_FIRST_TIME As Short = 1
    Const PIC_CREATE_EDIT_APP As Short = 2
    Const PIC_HELP_MANUAL As Short = 3
    Const PIC_ENERGY_SAV_CALC As Short = 4

    ''' <summary>
    ''' Dates of the last time the update service answered and of the last "newer version may be
    ''' available" reminder. Load reads them from the Messages table of Final2012; the 30-day and
    ''' 3-day reminder rules compare against them.
    ''' </summary>
    Private dLastCheck As Date
    Private dLastMsg As Date

    ''' <summary>
    ''' External downloader started from Application_Idle with redirected standard input and output.
    ''' Writing "q" to its input is how it is told to stop, and Kill follows when the user cancels
    ''' or exits.
    ''' </summary>
    Private m_DownloadProc As Process
    ''' <summary>
    ''' Set when the update cycle reaches an end state: the download exited, the start failed, the
    ''' user declined, the version is current, or the check threw. Once it is set, Application_Idle
    ''' shows its closing message and stops re-arming itself.
    ''' </summary>
    Private m_WorkerComplete As Boolean = False
    ''' <summary>
    ''' Set when the user stops a running download. It mutes the "download failed" message, and it
    ''' makes the Closing handler keep deferring the close until the downloader process has exited.
    ''' </summary>
    Private m_WorkerCancelling As Boolean = False
    ''' <summary>
    ''' Version string returned by the update service with its line breaks removed; empty means no
    ''' usable answer. A non-empty value is what keeps Application_Idle in its prompt and download
    ''' branch.
    ''' </summary>
    Private m_NewVersion As String = ""
    Private m_VerInfoDownloading As Boolean = False
    ''' <summary>
    ''' True from the moment the downloader process is started until Application_Idle sees that it
    ''' has exited.
    ''' </summary>
    Private m_VerDownloading As Boolean = False
    ''' <summary>
    ''' True once the downloader exited with code 0 and the installer file exists in sUpdateDir; the
    ''' Closed handler then launches the installer.
    ''' </summary>
    Private m_VerDownloaded As Boolean = False
    ''' <summary>
    ''' Set when the user agrees to install right away; it selects the installer argument that
    ''' relaunches the product after setup.
    ''' </summary>
    Private m_WantRestart As Boolean = False

    ''' <summary>
    ''' Wrappers that place the progress bar and the cancel button inside StatusBar1; they must be
    ''' resized whenever the form or the status bar changes size.
    ''' </summary>
    Private sbcProgressBar As StatusBarChild
    Private sbcCancelButton As StatusBarChild
    ''' <summary>
    ''' True when the downloader file is major version 2 or later; only then is its standard output
    ''' read as progress lines.
    ''' </summary>
    Private m_NewDownloader As Boolean = False
    ' The downloader's next progress line, read in the background so the idle handler never waits for it.
    Private m_ProgressLine As Threading.Tasks.Task(Of String)
    ''' <summary>
    ''' Stays False while the constructor runs, so Activated events raised during
    ''' InitializeComponent do not call PositionForm before the form exists.
    ''' </summary>
    Private m_InitializeComplete As Boolean = False

    ''' <summary>
    ''' Held in a field for the life of the process, so the named mutex stays owned and blocks a
    ''' second copy started on the same document directory.
    ''' </summary>
    Private m_SingleInstanceMutex As System.Threading.Mutex

    '--------------------------------------------------------------------------------
    'initialize the global database connection object to the master database.
    '--------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()

        Dim myConfig As AppConfig = New AppConfig
        Dim myThreadExceptionHandler As ThreadExceptionHandler
        ' The mutex name comes from the DocumentDirectory setting. Installs that use different
        ' document directories can therefore run side by side, while two copies on the same
        ' directory cannot.
        Dim sMutexName As String = Trim(CStr(myConfig.GetValue("DocumentDirectory", GetType(String), "default")))
        If String.Compare("default", sMutexName) <> 0 Then
            ' Colons, backslashes and spaces are stripped, because a backslash in a kernel object
            ' name is read as a namespace separator. For example, C:\My Docs becomes CMyDocs,
            ' giving the name CCT2012Mutex_CMyDocs; the unchanged "default" gives
            ' CCT2012Mutex_default.
            sMutexName = sMutexName.Replace(":", "")
            sMutexName = sMutexName.Replace("\", "")
            sMutexName = sMutexName.Replace(" ", "")
        End If
        sMutexName = "CCT" & CStr(2012) & "Mutex_" & sMutexName
        ' The mutex is created without initial ownership, and WaitOne then tries for 1 ms to take
        ' it. A False result means another process already owns this name.
        m_SingleInstanceMutex = New System.Threading.Mutex(False, sMutexName)
        If Not m_SingleInstanceMutex.WaitOne(1, True) Then
            ' End stops the process at once, so no form, splash or database setup happens for the
            ' second copy.
            MsgBox("An instance of this program is already running.", MsgBoxStyle.OkOnly, Application.ProductName)
            End
        End If

        ' When the DefInstance getter is the caller, it raised m_InitializingDefInstance and this
        ' object becomes the default instance. Otherwise only an instance of the entry-point class
        ' claims the slot, which makes the first start-up form the default.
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

        ' The exception handler writes to CALRENEX.exception.txt under uExDir. The path is read
        ' only after InitGlobalVars has run, and the handler is hooked for both UI-thread
        ' exceptions and unhandled exceptions from other threads.
        myThreadExceptionHandler = New ThreadExceptionHandler

        InitGlobalVars()
        myThreadExceptionHandler.LogFile = uExDir & "CALRENEX.exception.txt"
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf myThreadExceptionHandler.Application_ThreadException
        AddHandler System.AppDomain.CurrentDomain.UnhandledException, AddressOf myThreadExceptionHandler.AppDomain_UnhandledException

        Splash = New SplashScreen
        ' After Application.Restart the splash is skipped, because bRestarting is still set from
        ' the previous run until Load clears it.
        If Not bRestarting Then Splash.Show()

        ' DoEvents lets the splash paint before the long InitializeComponent call blocks the
        ' thread.
        System.Windows.Forms.Application.DoEvents()
        InitializeComponent()
        m_InitializeComplete = True
    End Sub

#Region "Upgrade Support "
    ''' <summary>
    ''' Shared default-instance slot, filled either by the constructor or by the DefInstance getter.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmStartScreen
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmStartScreen
        Get
            ' A missing or disposed instance is rebuilt. The flag tells the constructor to store
            ' itself in the slot, and it is lowered once the new form exists.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmStartScreen()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmStartScreen)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region
    Public Shared Sub Main()
        ' My.Forms creates the form, and its constructor records that first instance as the
        ' default through the entry-point test.
        Application.Run(My.Forms.frmStartScreen)
    End Sub

    '--------------------------------------------------------------------------------
    'create a new application data file based on a blank data file in the program directory.
    '--------------------------------------------------------------------------------
    Private Sub newApp(ByVal AppType As GlobalVars.ApplicationType)
        ' Walks the user through creating a project: a unique name, the project size where the
        ' year needs one, and a sponsor. It then creates the project in FinalDatabase, copies it
        ' into a cleared working database and opens frmSubmittalLevel. Cancelling any prompt jumps
        ' to Fix_Exit, which resets the globals this method set.
        Dim sName As String
        Dim nStatus As Short
        Dim dbsNewProjects As Recordset
        Dim sNewSponsor, sProgType, sSponsors As String
        Dim nProjSize, nProgType As Short
        Dim bValidProject As Boolean
        Dim myFrm As System.Windows.Forms.Form

        ' The project year is fixed at 2012 before any prompt, so the lookups and the size rule
        ' below work against that year.
        GlobalVars.iProjectYear = 2012

        'Set global settings
        SetDefaultProjectYear(2012)

        'Get a project name from the user.
        bValidProject = False

        ' Re-prompts until the name is non-blank, free of file-name characters and not already
        ' used by a row in the Project table.
        Do Until bValidProject = True
            myFrm = Me
            ' Picture boxes on this form are disabled while each modal prompt is open and enabled
            ' again as soon as it returns.
            AblePictureBoxes(myFrm, False)
            myFrm = Me
            nStatus = GetTextInput("Enter a name for the project", "", myFrm, "", sName, 100)
            myFrm = Me
            AblePictureBoxes(myFrm, True)

            If nStatus = MsgBoxResult.Cancel Then
                GoTo Fix_Exit 'Then get out
            Else
                If Len(Trim(sName)) = 0 Then
                    MsgBox("A project name cannot be blank.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "CALRENEX")
                ElseIf bHasIllegalChars(sName) Then
                    MsgBox("A project name cannot contain any of the following characters:" & vbNewLine & Chr(9) & Chr(9) & "\ / : * ? """" < > |", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "CALRENEX")
                Else
                    dbsNewProjects = New Recordset
                    ' Single quotes are doubled so the name stays one SQL string literal; for
                    ' example, Joe's Shop is sent as 'Joe''s Shop'.
                    dbsNewProjects.Open("SELECT ID FROM Project WHERE Name='" & Replace(sName, "'", "''") & "'", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) 'UPGRADE_WARNING: Recordset has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="252EED5C-F02F-43C5-9989-5407C89BAB5D"'
                    ' Any matching row means the name is taken, and the loop asks again.
                    If CountRecords(dbsNewProjects) > 0 Then
                        MsgBox("A project named '" & sName & "' already exists", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "CALRENEX")
                    Else
                        bValidProject = True
                    End If
                    dbsNewProjects.Close()
                    dbsNewProjects = Nothing
                End If
            End If
        Loop

        sProgType = ProgramTypeID2FullName(GlobalVars.iDefaultProgramType)


        ' Sets the project size and type for each application type. For normal and JALNORIA_DR
        ' applications, only years up to 2005 prompt for a size; later years get PROJECT_NONE, and
        ' nProjSize stays at its default of 0.
        Select Case AppType
            Case GlobalVars.ApplicationType.NORMAL_SPC, GlobalVars.ApplicationType.JALNORIA_DR
                If GlobalVars.iProjectYear <= 2005 Then
                    myFrm = Me
                    AblePictureBoxes(myFrm, False)
                    myFrm = Me
                    nStatus = PromptProjectSize(True, myFrm, "", nProjSize)
                    myFrm = Me
                    AblePictureBoxes(myFrm, True)

                    If nStatus = MsgBoxResult.Cancel Then
                        GoTo Fix_Exit
                    End If
                    GlobalVars.iProjType = CType(nProjSize, ProjectType)
                Else
                    GlobalVars.iProjType = GlobalVars.ProjectType.PROJECT_NONE
                End If

            Case GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING           'Summer Lighting Applications are always small
                ' Lighting applications skip the size prompt; size 1 goes with PROJECT_SMALL.
                nProjSize = 1
                GlobalVars.iProjType = GlobalVars.ProjectType.PROJECT_SMALL
        End Select


        'Get the project sponsor
        sSponsors = ""

        ' Sponsors with ID greater than 0 fill the drop-down, and the user may also type a new
        ' name.
        dbsNewProjects = New Recordset
        dbsNewProjects.Open("SELECT Name FROM Sponsor WHERE ID > 0", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) 'UPGRADE_WARNING: Recordset has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="252EED5C-F02F-43C5-9989-5407C89BAB5D"'

        ' With no sponsor rows, nobody is asked and the project is created with an empty sponsor
        ' string.
        If CountRecords(dbsNewProjects) > 0 Then
            myFrm = Me
            AblePictureBoxes(myFrm, False)
            ' Only the prompt text differs: lighting applications ask for a sponsor-payee.
            If AppType = GlobalVars.ApplicationType.NORMAL_SPC Or AppType = GlobalVars.ApplicationType.JALNORIA_DR Then
                myFrm = Me
                nStatus = GetComboDropdownInputDB("Select the existing project sponsor from the drop down list or type in a new project sponsor name.", "", dbsNewProjects, myFrm, "", sSponsors)
            Else
                myFrm = Me
                nStatus = GetComboDropdownInputDB("Select the existing project sponsor-payee from the drop down list or type in a new project sponsor name.", "", dbsNewProjects, myFrm, "", sSponsors)
            End If
            myFrm = Me
            AblePictureBoxes(myFrm, True)

            If nStatus = MsgBoxResult.Cancel Then GoTo Fix_Exit

        End If
        dbsNewProjects.Close()

        ' The wait cursor covers project creation and the copy into the working database.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' nProjSize is 0 for the year-based path, 1 for lighting, or the user's choice for years
        ' up to 2005.
        CreateNewProject(sName, sSponsors, nProjSize, sProgType, AppType, GlobalVars.iDefaultIncentiveProgram)

        'Add the name and sponsor data into the new working Projects and Company tables for future reference
        ClearWorkingDB()
        ' The working database is emptied first, so after the copy it holds only the new project.
        ' Load later uses that table to offer recovery of unsaved work.
        CopyToWorkingDB(sName, Nothing)
        ' A freshly created project counts as unmodified.
        GlobalVars.bModified = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        SavePosition(Me, False)

        ' Now, set the global system state variables so they know the application 
        ' is in "new app" state.
        GlobalVars.iAppState = GlobalVars.ApplicationState.APP_NEW
        GlobalVars.iApplicationType = AppType

        ' Include any additional steps that need to be completed each time old data
        ' is loaded into the form goes here...
        frmSubmittalLevel.DefInstance.Show()

        ' The start screen is only hidden, not closed, because closing it would end the
        ' application.
        Me.Visible = False
        Exit Sub


Fix_Exit:
        ' Cancel path: the year, the blank submittal file name, the current file label and both
        ' database pointers are reset, so a cancelled creation leaves no half-set project state
        ' behind.
        GlobalVars.iProjectYear = Nothing
        GlobalVars.DEFAULT_SUBMITTAL_FILE = "Blank" & CStr(2012) & ".MDB"         'Point to the correct data file.
        GlobalVars.sCurrentDatabaseFile = "Default"
        GlobalVars.FinalDatabase = Nothing
        GlobalVars.WorkingDatabase = Nothing


        Exit Sub
    End Sub
    '--------------------------------------------------------------------------------
    'open an existing data file.
    '--------------------------------------------------------------------------------
    Private Sub editApp(ByVal AppType As GlobalVars.ApplicationType)
        ' Opens an existing project. It resets the same globals as newApp's cancel path, points
        ' the working database at 2012, records edit state and the application type, and then
        ' shows the project picker for that type. Normal and JALNORIA_DR applications use
        ' frmProjectSelection, lighting uses frmBELRAVELProjectSelection, and any other type shows
        ' no picker.
        GlobalVars.iProjectYear = Nothing
        GlobalVars.DEFAULT_SUBMITTAL_FILE = "Blank" & CStr(2012) & ".MDB"     'Point to the correct data file.
        GlobalVars.sCurrentDatabaseFile = "Default"
        GlobalVars.FinalDatabase = Nothing
        SetWorkingDataBasebyYear(2012)

        SavePosition(Me, False)
        GlobalVars.iAppState = GlobalVars.ApplicationState.APP_EDIT
        GlobalVars.iApplicationType = AppType
        Select Case AppType
            Case GlobalVars.ApplicationType.NORMAL_SPC, GlobalVars.ApplicationType.JALNORIA_DR
                frmProjectSelection.DefInstance.Show()
            Case GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING
                frmBELRAVELProjectSelection.DefInstance.Show()
        End Select
        Me.Visible = False
    End Sub
    '--------------------------------------------------------------------------------
    ' Centralized location for spawning WinHelp with the correct help file and context.
    '--------------------------------------------------------------------------------
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Display a specific help topic file.
        HandleHelpButton(Me, "")

    End Sub
    '--------------------------------------------------------------------------------
    'activate the main form.
    '--------------------------------------------------------------------------------
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Visible = True
    End Sub
    '--------------------------------------------------------------------------------
    'close the main form.
    '--------------------------------------------------------------------------------
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SavePosition(Me, False)
        ' stop the program by unloading the system start-up screen.
        Me.Close()
    End Sub

    Private Sub frmStartScreen_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Until the constructor finishes, no layout is saved, so there is nothing to position from
        ' yet.
        If m_InitializeComplete Then
            PositionForm(Me, False)
        End If
        ' The working directory is reset to the program folder each time the form activates, so
        ' relative file paths resolve against the install folder.
        Call ChDir(VB6.GetPath)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Saving on every deactivate keeps the stored size and position current when another form
        ' takes over.
        SavePosition(Me, False)
    End Sub
    '--------------------------------------------------------------------------------
    'initialize the main form.
    '--------------------------------------------------------------------------------

    Private Sub frmStartScreen_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Builds the start screen and fills it with the current utility's data. It then starts the
        ' update check, offers to recover an unsaved project left in the working database, and
        ' sets the tooltips and title. The startup menu has to run first, because it decides
        ' iDefaultUtility, which every label, colour and layout choice below depends on.
        Dim i As Short
        Dim iRow, iCol As Integer
        Dim dbsTemp As Recordset
        Dim sMyString As String
        Dim nStartupDecision As MsgBoxResult
        Dim sLastCheck As String
        Dim sLastMsg As String
        Dim sAdmin As String
        Dim sIncentiveProg As String

        ' The form stack is reset before any other form can be pushed.
        FormStack.InitFormStack()

        'Give the form a reasonable size to start off at.
        Me.Size = Me.MinimumSize

        ' The menu runs unless this is a restart. It runs whenever no utility has been chosen,
        ' even if the user asked not to see startup questions; otherwise it runs only when that
        ' option is off.
        If Not bRestarting AndAlso ((iDefaultUtility = Utility.UNKNOWN) Or (Not bDoNotAskStartupQuestions)) Then
            Dim startScreenMenu As StartScreenMenu = New StartScreenMenu()
            Dim result As DialogResult = startScreenMenu.ShowDialog()
            If result <> Windows.Forms.DialogResult.OK Then
                Application.Exit()
                ' Under Mono, Application.Run goes on to show the form Exit has closed, and throws.
                End
            End If
        End If
        ' Cleared here, after both the constructor and this test have used it, so later opens
        ' behave as a normal start.
        bRestarting = False

        lblIncentiveProgram.Visible = True
        lblIncentiveProgram.Text = IncentiveProgramID2FullName(CShort(iDefaultIncentiveProgram))

        Me.lblProjtitle.Text = LookupMessage(Me, "lblProjtitle")
        'based on utility, show logo pic for program.  These dropped in in GlobalVars and can't be 
        'placed in controls collection until the form loads for the first time.

        If sAdmin = String.Empty Then
            ' The administrator name is filled in for the three known utilities; any other value
            ' leaves sAdmin empty.
            Select Case iDefaultUtility
                Case GlobalVars.Utility.JALNORIA
                    sAdmin = "Northern Bay Power Co."
                Case GlobalVars.Utility.BELRAVEL
                    sAdmin = "Coastal Valley Power"
                Case GlobalVars.Utility.ALMELOR
                    sAdmin = "Harbor City Utilities"
            End Select
        End If
        ' Ampersands are doubled, because a single & in a label is taken as a mnemonic marker; A &
        ' B is shown as written only when passed as A && B.
        lblAdministrators.Text = "Administered By:" & vbCrLf & Replace(sAdmin, "&", "&&")
        ' The colour tables are indexed by the utility's numeric value, so each utility gets its
        ' own label, form and button colours.
        lblAdministrators.ForeColor = GlobalVars.LabelForeColor((Int(GlobalVars.iDefaultUtility)))

        lblDisclaimer.Text = "The estimating tools within the Energy Savings Calculator are subject to change.  Please note that any calculations submitted using the software will be reviewed by " & _
            UtilityID2FullName(CShort(iDefaultUtility)) & " using the most current software version available at the time of review."
        lblDisclaimer.ForeColor = GlobalVars.LabelForeColor((Int(GlobalVars.iDefaultUtility)))

        Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly

        'Set background color
        Me.BackColor = GlobalVars.FormBackColor(Int(GlobalVars.iDefaultUtility))
        cmdCreateEditApp.BackColor = GlobalVars.ButtonBackColor(Int(GlobalVars.iDefaultUtility))
        cmdCreateEditApp.HoverColor = ButtonHoverColor(Int(GlobalVars.iDefaultUtility))
        cmdEnergySavingsCalc.BackColor = GlobalVars.ButtonBackColor(Int(GlobalVars.iDefaultUtility))
        cmdEnergySavingsCalc.HoverColor = ButtonHoverColor(Int(GlobalVars.iDefaultUtility))
        cmdFirstTimeUsers.BackColor = GlobalVars.ButtonBackColor(Int(GlobalVars.iDefaultUtility))
        cmdFirstTimeUsers.HoverColor = ButtonHoverColor(Int(GlobalVars.iDefaultUtility))
        cmdHelpManual.BackColor = GlobalVars.ButtonBackColor(Int(GlobalVars.iDefaultUtility))
        cmdHelpManual.HoverColor = ButtonHoverColor(Int(GlobalVars.iDefaultUtility))
        cmdBELRAVELApp.BackColor = GlobalVars.ButtonBackColor(Int(GlobalVars.iDefaultUtility))
        cmdBELRAVELApp.HoverColor = ButtonHoverColor(Int(GlobalVars.iDefaultUtility))
        cmdPGEDRApp.BackColor = GlobalVars.ButtonBackColor(Int(GlobalVars.iDefaultUtility))
        cmdPGEDRApp.HoverColor = ButtonHoverColor(Int(GlobalVars.iDefaultUtility))
        ' The logo image is read from an embedded manifest resource, and the resource name comes
        ' from the program type.
        lblBeta.Image = Bitmap.FromStream(assembly.GetManifestResourceStream(LogoResourceName(iDefaultProgramType)))

        lblSubhead.Text = "2012"
        lblSubhead.Image = Bitmap.FromStream(assembly.GetManifestResourceStream(UtilityLogoResourceName(iDefaultUtility)))
        ' Each utility gets its own layout. BELRAVEL hides the create/edit button and moves the
        ' help-manual button into the gap; JALNORIA keeps the default buttons with white subhead
        ' text; all other utilities hide the equipment pictures.
        If GlobalVars.iDefaultUtility = GlobalVars.Utility.BELRAVEL Then
            cmdBELRAVELApp.Visible = False
            cmdPGEDRApp.Visible = False
            lblPicBldg.Visible = True
            lblPicChiller.Visible = True
            lblPicPump.Visible = True
            lblPicOilpump.Visible = True
            lblPicWarehouse.Visible = True
            lblPicPkgAC.Visible = True

            cmdCreateEditApp.Visible = False

            ' iRow ends up holding the X position and iCol the Y position. The manual button is
            ' centred between the right edge of the first-time button and the left edge of the
            ' savings button. For example, X 20 and width 100 give a right edge of 120; with the
            ' savings button at X 300 the midpoint is 210, and 210 - 50 = 160, at the first-time
            ' button's Y.
            iCol = cmdFirstTimeUsers.Location.X + cmdFirstTimeUsers.Width
            iRow = CInt(((iCol + cmdEnergySavingsCalc.Location.X) / 2) - (cmdFirstTimeUsers.Width / 2))
            iCol = cmdFirstTimeUsers.Location.Y
            ' The move is bracketed by BeginInit and EndInit on ScaleLayout1.
            ScaleLayout1.BeginInit()
            cmdHelpManual.Location = New System.Drawing.Point(iRow, iCol)
            ScaleLayout1.EndInit()

        ElseIf GlobalVars.iDefaultUtility = GlobalVars.Utility.JALNORIA Then
            lblSubhead.ForeColor = Color.White
            cmdBELRAVELApp.Visible = False
            cmdPGEDRApp.Visible = False
            lblPicBldg.Visible = True
            lblPicChiller.Visible = True
            lblPicPump.Visible = True
            lblPicOilpump.Visible = True
            lblPicWarehouse.Visible = True
            lblPicPkgAC.Visible = True
        Else

            cmdBELRAVELApp.Visible = False
            cmdPGEDRApp.Visible = False
            lblPicBldg.Visible = False
            lblPicChiller.Visible = False
            lblPicPump.Visible = False
            lblPicOilpump.Visible = False
            lblPicWarehouse.Visible = False
            lblPicPkgAC.Visible = False
        End If

        ' When the Messages table has no entry, yesterday's date is used, formatted MM/dd/yy, so a
        ' first run counts as a full day since the last check and CheckForNewVersion queries the
        ' service.
        sLastCheck = LookupStringField("Message", "Messages", "Code='LastVersionCheck'", Format(Now.AddDays(-1), "MM/dd/yy"), Final2012)
        ' The MM/dd/yy string is converted implicitly to a Date here.
        dLastCheck = sLastCheck

        sLastMsg = LookupStringField("Message", "Messages", "Code='LastVersionMsg'", Format(Now.AddDays(-1), "MM/dd/yy"), Final2012)
        dLastMsg = sLastMsg

        ' The progress bar and cancel button are hosted in StatusBar1 panels; the cancel button
        ' stays hidden until a download starts.
        sbcProgressBar = New StatusBarChild(pbDownloadProgress, StatusBar1, 2, 2)
        pbDownloadProgress.Visible = True
        sbcCancelButton = New StatusBarChild(cmdCancelDownload, StatusBar1, 3, 2)
        cmdCancelDownload.Visible = False

        Splash.StartTimer()

        ' The downloader's version is read before the check, so m_NewDownloader is already known
        ' if the idle handler starts a download.
        GetDownloaderVersion()

        CheckForNewVersion()

        ' Layout is positioned and saved only when the constructor has completed.
        If m_InitializeComplete Then
            PositionForm(Me, False)
            SavePosition(Me, False)
        End If

        Me.Visible = True
        Me.Refresh()
        ' The hosted controls are resized after the form becomes visible and refreshes, so they
        ' match the status bar's real panel sizes.
        sbcProgressBar.Resize()
        sbcCancelButton.Resize()

        ' Pending paint messages are handled before a recovery question can block the thread.
        Application.DoEvents()

        'If there are unsaved changes in the working DB from the last
        'session, ask the user if they want to recover them

        dbsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Project")
        ' A row in the working Project table whose ID is not 0 means a previous session ended with
        ' changes still in the working database.
        If Not dbsTemp.EOF Then
            If dbsTemp.Fields.Item("ID").Value <> CShort(0) Then
                sMyString = CStr("Would you like to recover your changes to project " & dbsTemp.Fields.Item("Name").Value & "?")
                ' The recordset is closed before the question, because the Yes path reuses dbsTemp
                ' for the year lookup.
                dbsTemp.Close()
                nStartupDecision = MsgBox(sMyString, MsgBoxStyle.YesNo, "CALRENEX")
                If nStartupDecision = MsgBoxResult.Yes Then
                    'Now load the working database into the final database pointer.
                    GlobalVars.bModified = False
                    SavePosition(Me, False)
                    ' Edit state tells the later forms not to ask for a project year.
                    GlobalVars.iAppState = GlobalVars.ApplicationState.APP_EDIT          'Set the flag so we don't prompt for the year.
                    dbsTemp = GlobalVars.WorkingDatabase.Execute("SELECT Message FROM Messages WHERE Code ='Year'")
                    ' Look the project year up in the Year field.
                    GlobalVars.iProjectYear = CShort(SafeCInt(dbsTemp.Fields.Item(0).Value))
                    GlobalVars.sCurrentDatabaseFile = ProjectYear2Str(GlobalVars.iProjectYear)
                    frmSubmittalLevel.DefInstance.Show()
                    ' The hide is queued rather than done here. Load is still running, and the
                    ' form was just made visible; a direct hide would be undone once Load returns.
                    Me.BeginInvoke(New MethodInvoker(AddressOf Hide))
                Else
                    'Clear the tables in the current working database.
                    DatabaseFuncs.ClearWorkingDB()
                End If
            Else
                'Clear the tables in the current working database.
                DatabaseFuncs.ClearWorkingDB()
            End If
        Else

            dbsTemp.Close()
            ' do not process even if there was an old one...
        End If

        sMyString = Interaction.Command()
        If sMyString <> "" Then
        End If

        ' Last, set the tooltip text for all the buttons.
        SetToolTips(Me)
        ' When the default incentive program's type is "Statewide Customized Offering", the title
        ' shows the current database file; otherwise it shows a fixed partnership title.
        sMyString = DatabaseFuncs.LookupStringField("Type", "IncentiveProgram", "ID=" & iDefaultIncentiveProgram, "")
        If sMyString = "Statewide Customized Offering" Then
            Me.Text = "CALRENEX - " & sCurrentDatabaseFile
        Else
            Me.Text = "CALRENEX - Energy Efficiency Partnership "
        End If
    End Sub

    ''' <summary>
    ''' Saves the global settings, then decides whether closing can go ahead while the downloader
    ''' process is still alive. If a cancel is already in progress, the close is cancelled and
    ''' posted again, which repeats until the process has exited. An active download needs
    ''' confirmation: on Yes the process is stopped and the repeating close starts; on No the form
    ''' stays open. In any other step the downloader is stopped and the form closes.
    ''' </summary>
    Private Sub frmStartScreen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        'Save global variables
        SaveGlobalVars()

        If Not m_DownloadProc Is Nothing Then
            If Not m_DownloadProc.HasExited Then

                ' Each pass sends "q" again and queues another Close. Once the process reports
                ' HasExited, the outer test fails and the close goes through.
                If m_WorkerCancelling Then
                    m_DownloadProc.StandardInput.WriteLine("q")

                    e.Cancel = True
                    Me.BeginInvoke(New MethodInvoker(AddressOf Close))

                Else
                    If m_VerDownloading Then        'we are in the middle of downloading the new version 
                        Dim nMBRes As Microsoft.VisualBasic.MsgBoxResult
                        nMBRes = MsgBox("A new CALRENEX update is still downloading.  Are you sure you want to exit?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX")
                        If nMBRes = MsgBoxResult.Yes Then
                            'Kill the process and cancel the close down.
                            Me.Cursor = Cursors.WaitCursor


                            ' "q" asks the downloader to stop on its own, and Kill makes sure it
                            ' ends even if it does not respond.
                            m_DownloadProc.StandardInput.WriteLine("q")

                            m_DownloadProc.Kill()

                            ' With the idle handler removed, no update prompt can appear while the
                            ' form shuts down.
                            RemoveHandler System.Windows.Forms.Application.Idle, AddressOf Application_Idle

                            ' Marking the cycle as cancelling sends the queued Close into the
                            ' waiting branch above.
                            m_WorkerCancelling = True

                            e.Cancel = True
                            Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                        Else
                            ' Answering No cancels the close, and the download carries on.
                            e.Cancel = True
                        End If
                    Else    'We are in some other step.

                        ' In other steps there is nothing to confirm, so the downloader is stopped
                        ' and the close is allowed.
                        m_DownloadProc.StandardInput.WriteLine("q")

                        m_DownloadProc.Kill()

                        RemoveHandler System.Windows.Forms.Application.Idle, AddressOf Application_Idle

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub frmStartScreen_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        'Perform shutdown cleanup here...
        If m_VerDownloaded Then
            ' The databases are closed before the installer is launched.
            CloseAllDatabases()

            Dim myProcessInfo As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
            ' The installer runs from the update folder, with the trailing backslash removed from
            ' the working directory.
            myProcessInfo.WorkingDirectory = GlobalVars.sUpdateDir.TrimEnd("\"c)
            myProcessInfo.FileName = GlobalVars.sUpdateDir & "CALRENEXUpdate.exe"
            myProcessInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal
            ' A quiet install; LAUNCHPRODUCT=2 is passed when the user chose to install now, and
            ' LAUNCHPRODUCT=0 when the install only happens at exit.
            myProcessInfo.Arguments = "/quiet /msicl" & IIf(m_WantRestart, " LAUNCHPRODUCT=2", " LAUNCHPRODUCT=0")
            ' Any failure to start the installer is swallowed, so shutdown still completes.
            Try
                System.Diagnostics.Process.Start(myProcessInfo)
            Catch ex As Exception

            End Try

        End If
        ' Records that the start screen, and with it the application, has closed.
        GlobalVars.bIsClosed = True
    End Sub

    '--------------------------------------------------------------------------------
    'Main buttons on page.
    '--------------------------------------------------------------------------------
    'UPGRADE_WARNING: Event cmdBELRAVELApp.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdBELRAVELApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBELRAVELApp.Click
        ' Shows the lighting program's about message, then opens the lighting application flow.
        ' Only with Ctrl and Alt both held does the user also get the choice to create a new
        ' application; otherwise an existing one is opened directly.
        Dim nResp1 As Short
        Dim nResp2 As MsgBoxResult
        Dim booAdvanced As Object
        Dim hyperMessageBox As New HyperlinkMessageBox

        Dim mask As Keys = Keys.Control Or Keys.Alt

        ' Both modifier bits have to be set; Ctrl alone leaves the masked value unequal to the
        ' mask.
        booAdvanced = (Control.ModifierKeys And mask) = mask

        ' First, display info about the utility-specific program.
        nResp2 = BELRAVELPeakLightingApp.ShowAboutMessage()
        ' Now, ask what kind action to take.
        If nResp2 = MsgBoxResult.No Then
            Exit Sub
        Else
            If booAdvanced Then
                Dim myFrm As Form
                myFrm = Me
                AblePictureBoxes(myFrm, False)
                myFrm = Me
                Dim retVal As Short = getOptionInput("Enter Selection.", "Create a New Summer Peak Application", "Edit an Existing Summer Peak Application", True, myFrm, "", nResp1)
                myFrm = Me
                AblePictureBoxes(myFrm, True)
                If retVal = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                ' nResp1 is 1 when the first option, creating a new application, was chosen; any
                ' other answer edits.
                If nResp1 = 1 Then
                    newApp(GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING)
                Else
                    editApp(GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING)
                End If
            Else
                editApp(GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING)
            End If
        End If
    End Sub

    'UPGRADE_WARNING: Event cmdPGEDRApp.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdPGEDRApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPGEDRApp.Click
        ' Create-or-edit for a standard application; option 1 creates a new one.
        Dim nResp1 As Short

        Dim myFrm As Form
        myFrm = Me
        AblePictureBoxes(myFrm, False)
        myFrm = Me
        Dim retVal As Short = getOptionInput("Enter Selection.", "Create a New Project Application", "Edit an Existing Project Application", True, myFrm, "", nResp1)
        myFrm = Me
        AblePictureBoxes(myFrm, True)

        If retVal = MsgBoxResult.Cancel Then Exit Sub

        If nResp1 = 1 Then
            newApp(GlobalVars.ApplicationType.NORMAL_SPC)
        Else
            editApp(GlobalVars.ApplicationType.NORMAL_SPC)
        End If

    End Sub

    'UPGRADE_WARNING: Event cmdEnergySavingsCalc.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdEnergySavingsCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnergySavingsCalc.Click

        ' Calculator mode works outside any project: the state is APP_CALC and entry switches to
        ' page mode before the measure form opens.
        GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC
        ' switch to the page mode.
        GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_PAGE

        frmMeasure.Show()
        Me.Visible = False

        ' Displays the current calculator measure in frmMeasure; the start screen is already
        ' hidden.
        Utils2.CallDoFormDisplay(0, 0, 0, iCurCalcMeasure, frmMeasure)

    End Sub
    'UPGRADE_WARNING: Event cmdHelpManual.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpManual.Click
        ' Offers the manual sections for 2012 and opens the chosen one. The caller's project year
        ' is saved first and restored on both the cancel path and the normal path.
        Dim nResp1 As Short
        Dim sName As String
        Dim iSaveYear As Short

        sName = ""
        iSaveYear = iProjectYear
        iProjectYear = 2012

        sName = ""
        ' Asks again until a section is picked; Cancel jumps straight to the restore of the year.
        Do Until sName <> ""
            Dim myFrm As Form
            myFrm = Me
            AblePictureBoxes(myFrm, False)
            myFrm = Me
            nResp1 = GetComboInput("Select the section of the Program Procedure Manual you wish to view.", "", ManualSectionToStrArr(0), myFrm, "", sName)
            myFrm = Me
            AblePictureBoxes(myFrm, True)

            If nResp1 = MsgBoxResult.Cancel Then GoTo Restore_Year
        Loop

        Dim myFrmb As Form
        myFrmb = Me
        ' The picked section name is passed on together with this form as the owner.
        getManualSection(sName, myFrmb, 0, 1)

Restore_Year:
        iProjectYear = iSaveYear

    End Sub
    'UPGRADE_WARNING: Event cmdCreateEditApp.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdCreateEditApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateEditApp.Click
        ' Same create-or-edit choice as the other application buttons. Every utility goes to
        ' NORMAL_SPC, and option 1 means create.
        Dim nResp1 As Short
        Dim myFrm As Form
        myFrm = Me
        AblePictureBoxes(myFrm, False)
        myFrm = Me
        Dim retVal As Short = getOptionInput("Enter Selection.", "Create a New Project Application", "Edit an Existing Project Application", True, myFrm, "", nResp1)
        myFrm = Me
        AblePictureBoxes(myFrm, True)

        If retVal = MsgBoxResult.Cancel Then Exit Sub

        If GlobalVars.iDefaultUtility = GlobalVars.Utility.JALNORIA Then
            If nResp1 = 1 Then
                'The default 2012 submittal file is now the blank with a .00 on the end.
                newApp(GlobalVars.ApplicationType.NORMAL_SPC)
            Else
                editApp(GlobalVars.ApplicationType.NORMAL_SPC)
            End If
        Else
            If nResp1 = 1 Then
                'The default 2012 submittal file is now the blank with a .00 on the end.
                newApp(GlobalVars.ApplicationType.NORMAL_SPC)
            Else
                editApp(GlobalVars.ApplicationType.NORMAL_SPC)
            End If
        End If
    End Sub

    'UPGRADE_WARNING: Event cmdFirstTimeUsers.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdFirstTimeUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstTimeUsers.Click

        ' Shows the first-time users guide against the 2012 manual, restoring the saved year
        ' afterwards. Only the three listed utilities open the guide; any other utility value
        ' shows nothing.
        Dim iSaveYear As Short
        iSaveYear = iProjectYear
        iProjectYear = 2012

        Select Case iDefaultUtility
            Case GlobalVars.Utility.JALNORIA
                getHelpManualSection("First-Time Users Guide", Me, 0, 1)

            Case GlobalVars.Utility.BELRAVEL
                getHelpManualSection("First-Time Users Guide", Me, 0, 1)

            Case GlobalVars.Utility.ALMELOR
                getHelpManualSection("First-Time Users Guide", Me, 0, 1)

        End Select

        iProjectYear = iSaveYear

    End Sub
    'UPGRADE_WARNING: Event cmdCancelDownload.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdCancelDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelDownload.Click

        ' Only acts after confirmation. The cancel button is shown only once a download has
        ' started, so a downloader process exists when it is clicked.
        Dim nMBRes As MsgBoxResult
        nMBRes = MsgBox("Are you sure you want to cancel downloading the CALRENEX update?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "CALRENEX")
        If nMBRes = MsgBoxResult.Yes Then
            ' "q" asks the downloader to stop, and Kill ends it. Application_Idle then sees the
            ' exit, and m_WorkerCancelling stops it from reporting a failed download.
            m_DownloadProc.StandardInput.WriteLine("q")

            m_DownloadProc.Kill()


            m_WorkerCancelling = True
        End If
    End Sub
    'UPGRADE_WARNING: Event mnuAbout.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        ' The About box opens modally, with this form as its owner.
        VB6.ShowForm(frmAbout.DefInstance, VB6.FormShowConstants.Modal, Me)
    End Sub
    'UPGRADE_WARNING: Event mnuFileExit.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        SavePosition(Me, False)
        ' stop the program by unloading the system start-up screen.
        Me.Close()
    End Sub
    'UPGRADE_WARNING: Event mnuFileOpen.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        ' Replaces the 2012 database with a file the user picks, but only if that file's
        ' DatabaseVersion message matches the current one. The dialog keeps reopening until a file
        ' is accepted or the user cancels it.
        Dim mdbNewData As ADODB.Connection
        Dim bValidFileName, bGoodDatabase As Boolean
        Dim sFileName, sVersion As String
        Dim dbsOldVersion As ADODB.Recordset
        Dim aDirList() As String

        mdbNewData = New Connection
        bValidFileName = False
        bGoodDatabase = False
        CommonDialog1.Filter = "Custom Calculation Tool Database File (*.mdb;*.mdx)|*.mdb;*.mdx|" & "All Files(*.*)|*.*"
        CommonDialog1.DefaultExt = "MDB"
        CommonDialog1.Title = "Select the database file to open..."

        ' From here on, any runtime error skips to the next statement instead of raising, so a
        ' failed query leaves sVersion or the flags unchanged and the loop carries on.
        On Error Resume Next

        Do Until bValidFileName = True

            If CommonDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                sFileName = CommonDialog1.FileName

                If OpenDatabase(mdbNewData, sFileName) Then
                    dbsOldVersion = New Recordset

                    ' The version is read from the current Final2012 first, then the same
                    ' recordset object is reopened on the chosen file to compare.
                    dbsOldVersion.Open("SELECT Message FROM Messages WHERE Code ='DatabaseVersion'", Final2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) 'UPGRADE_WARNING: Recordset has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="252EED5C-F02F-43C5-9989-5407C89BAB5D"'
                    If Not dbsOldVersion.BOF Then sVersion = SafeCStr(dbsOldVersion.Fields.Item("Message").Value)
                    dbsOldVersion.Close()

                    dbsOldVersion.Open("SELECT Message FROM Messages WHERE Code ='DatabaseVersion'", mdbNewData, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) 'UPGRADE_WARNING: Recordset has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="252EED5C-F02F-43C5-9989-5407C89BAB5D"'
                    If Not dbsOldVersion.BOF Then
                        ' A different version string rejects the file and keeps the current
                        ' database.
                        If sVersion <> SafeCStr(dbsOldVersion.Fields.Item("Message").Value) Then
                            MsgBox("This database is from a different version.  Due to changes in the database structure and program " & vbCrLf & "operation, this file cannot be opened. Try using the import function.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "CALRENEX")
                            bGoodDatabase = False
                        Else
                            ' When FinalDatabase is the same connection as Final2012, both are
                            ' pointed at the new connection; otherwise only Final2012 is replaced
                            ' and FinalDatabase keeps its own target.
                            If FinalDatabase.ConnectionString = Final2012.ConnectionString Then
                                FinalDatabase = Nothing
                                Final2012.Close()
                                Final2012 = mdbNewData
                                FinalDatabase = Final2012
                            Else
                                Final2012.Close()
                                Final2012 = mdbNewData
                            End If
                            bGoodDatabase = True
                        End If
                    Else
                        MsgBox("Unable to determine year")
                    End If
                    dbsOldVersion.Close()
                    'UPGRADE_NOTE: Object dbsOldVersion may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
                    dbsOldVersion = Nothing
                    If bGoodDatabase Then
                        ' Only the last path segment is kept for the title; for example,
                        ' C:\Data\Proj.mdb becomes Proj.mdb.
                        aDirList = Split(sFileName, "\")
                        sCurrentDatabaseFile = aDirList(UBound(aDirList))
                        Me.Text = "CALRENEX - " & sCurrentDatabaseFile
                        bValidFileName = True
                    Else
                        ' A rejected file's connection is closed before the dialog reopens.
                        mdbNewData.Close()
                    End If
                Else
                    MsgBox("Unable to open the selected database.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "CALRENEX")
                End If
            Else
                ' Cancelling the dialog also ends the loop.
                bValidFileName = True 'Then Exit the Do Loop
            End If
        Loop
    End Sub

    'UPGRADE_WARNING: Event mnuImport.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Public Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click

        'Have the user select the import file.
        If frmImport.DefInstance.getImportFile() Then
            'Save the Start Form
            SavePosition(Me, False)

            ' The import form takes over once a file has been chosen, and the start screen is
            ' hidden.
            frmImport.DefInstance.Show()
            Me.Visible = False

        Else
            ' With no import file chosen, the import form is closed and its default instance is
            ' cleared, so the next import builds a fresh one.
            frmImport.DefInstance.Close()
            frmImport.DefInstance = Nothing
        End If

    End Sub

    Private Sub CheckForNewVersion()
        ' Queries the update service at most once per calendar day and stores the answer in
        ' m_NewVersion; prompting and downloading are left to Application_Idle. With no answer, it
        ' falls back to the reminder shown when the service has not answered for more than 30
        ' days, repeated no more than every 3 days.
        Dim hyperMessageBox As New HyperlinkMessageBox
        ' The update folder is created up front, so the later download and installer paths exist.
        If Not IO.Directory.Exists(sUpdateDir) Then IO.Directory.CreateDirectory(sUpdateDir)
        Try
            ' DateDiff by day counts calendar-day boundaries, so a check at 23:59 still allows
            ' another one after midnight.
            If DateDiff(Microsoft.VisualBasic.DateInterval.Day, dLastCheck, DateTime.Today) >= 1 Then
                Dim sOS, sInstanceId As String
                Dim screenX, screenY, guiX, guiY As Short
                Dim myVer As System.Version

                ' The query carries the stored instance id, program version, OS label, screen size
                ' and this form's size.
                sInstanceId = LookupStringField("Message", "Messages", "Code='InstanceId'", "", Final2012)

                myVer = New System.Version(SafeCStr(Application.ProductVersion))
                sOS = GetOSVersion()
                screenX = CShort(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width)
                screenY = CShort(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)
                guiX = CShort(Me.Width)
                guiY = CShort(Me.Height)

                'Start-up version checking system.
                Try
                    ' Three connection modes are tried in order: direct, the system default proxy
                    ' with default credentials, and proxies found through auto-discovery. An empty
                    ' answer from one moves on to the next.
                    Dim UpdService As spc_beldera.SPCUpdSvc = New spc_beldera.SPCUpdSvc()
                    'Make the version service query
                    m_NewVersion = VersionCheckPlain(UpdService, sInstanceId, myVer.ToString(), sOS, screenX, screenY, guiX, guiY)
                    If m_NewVersion = String.Empty Then
                        m_NewVersion = VersionCheckDefaultProxy(UpdService, sInstanceId, myVer.ToString(), sOS, screenX, screenY, guiX, guiY)
                    End If
                    If m_NewVersion = String.Empty Then
                        m_NewVersion = VersionCheckAutoProxy(UpdService, sInstanceId, myVer.ToString(), sOS, screenX, screenY, guiX, guiY)
                    End If
                    UpdService = Nothing
                Catch ex As Exception
                    'Unable to talk to version check service.
                    m_NewVersion = String.Empty
                End Try

                ' The idle handler is hooked only when the service returned a version; it then
                ' does the comparison, the prompt and the download.
                If m_NewVersion <> String.Empty Then
                    'Cleanup version info. May no longer be neeeded.
                    m_NewVersion = m_NewVersion.Replace(vbLf, "")
                    m_NewVersion = m_NewVersion.Replace(vbCr, "")

                    m_VerDownloading = False
                    m_VerDownloaded = False
                    AddHandler System.Windows.Forms.Application.Idle, AddressOf Application_Idle
                Else
                    'Check to see if a newer version might not be available
                    If Math.Abs(dLastCheck.Subtract(Now).Days) > 30 Then
                        If Math.Abs(dLastMsg.Subtract(Now).Days) > 3 Then
                            'Unable to perform a version check in the last 30 days, show a message.
                            hyperMessageBox.ShowMessageWithLink("A newer version of CALRENEX may be available at http://www.spc-updates.example/download", "http://www.spc-updates.example/download", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)

                            'Save the reception of the message
                            DatabaseFuncs.SetStringField("Message", "Messages", "Code='LastVersionMsg'", Format(Now, "MM/dd/yy"), Final2012)
                        End If   'Else just continue on
                    End If
                End If
            End If
        Catch
            ' Catch any object disposal errors here.
            m_DownloadProc = Nothing
            ' Any failure leaves the cycle finished with no version, so the idle handler has
            ' nothing left to do.
            m_NewVersion = ""
            m_WorkerComplete = True
        End Try
    End Sub

    Private Function VersionCheckPlain(ByRef updService As spc_beldera.SPCUpdSvc, ByVal _instanceId As String, ByVal _version As String, ByVal _os As String, ByVal _screenX As Short, ByVal _screenY As Short, ByVal _guiX As Short, ByVal _guiY As Short) As String

        ' Direct call with the service object's current settings; any failure becomes an empty
        ' string.
        Try
            Return updService.UpdateCheckExt(2012, _instanceId, _version, _os, _screenX, _screenY, _guiX, _guiY)
        Catch ex As Exception
            'Unable to talk to version check service.
            Return String.Empty
        End Try

    End Function

    Private Function VersionCheckDefaultProxy(ByRef updService As spc_beldera.SPCUpdSvc, ByVal _instanceId As String, ByVal _version As String, ByVal _os As String, ByVal _screenX As Short, ByVal _screenY As Short, ByVal _guiX As Short, ByVal _guiY As Short) As String

        Try
            ' Default credentials and the system default proxy are set on the shared service
            ' object, which is passed ByRef. These settings stay on it for the auto-proxy attempt
            ' that follows.
            updService.UseDefaultCredentials = True
            updService.Proxy = System.Net.WebRequest.DefaultWebProxy
            updService.Proxy.Credentials = updService.Credentials
            Return updService.UpdateCheckExt(2012, _instanceId, _version, _os, _screenX, _screenY, _guiX, _guiY)
        Catch ex As Exception
            'Unable to talk to version check service.
            Return String.Empty
        End Try

    End Function

    Private Function VersionCheckAutoProxy(ByRef updService As spc_beldera.SPCUpdSvc, ByVal _instanceId As String, ByVal _version As String, ByVal _os As String, ByVal _screenX As Short, ByVal _screenY As Short, ByVal _guiX As Short, ByVal _guiY As Short) As String

        Try
            ' The proxy script location is found first, then asked which proxies to use for the
            ' service URL. The answer is split on semicolons, so "a;b" gives two proxies tried in
            ' order.
            Dim wpadUrl As String = GetPacFile()
            Dim proxysettings As String = GetProxyForUrl(updService.Url, wpadUrl)
            Dim proxies As String() = proxysettings.Split(";"c)
            Dim vers As String
            ' The first proxy that gets an answer ends the loop. A failed proxy sets vers to
            ' empty, so if all fail, the empty string is returned.
            For Each proxy As String In proxies
                Try
                    updService.Proxy = New System.Net.WebProxy(proxy)
                    updService.Proxy.Credentials = updService.Credentials
                    vers = updService.UpdateCheckExt(2012, _instanceId, _version, _os, _screenX, _screenY, _guiX, _guiY)
                    Exit For
                Catch ex As Exception
                    'Unable to talk to version check service.
                    vers = String.Empty
                End Try
            Next
            Return vers
        Catch ex As Exception
            'Unable to talk to version check service.
            Return String.Empty
        End Try

    End Function

    'Return a summary of the OS version.
    Private Function GetOSVersion() As String

        ' Maps the platform and version numbers to a short label sent to the update service.
        ' Platforms not listed here, and Windows 5.x minor versions above 2, reach the end of the
        ' function and return Nothing.
        Select Case System.Environment.OSVersion.Platform

            Case PlatformID.Win32S
                Return "Win 3.1"

            Case PlatformID.Win32Windows

                'Win9X generation.
                Select Case System.Environment.OSVersion.Version.Minor
                    Case 0
                        Return "Win95"

                    Case 10
                        Return "Win98"

                    Case 90
                        Return "WinME"

                    Case Else
                        'Overkill, but to be safe.
                        Return "Unknown"

                End Select

            Case PlatformID.Win32NT

                'WinNT generation
                Select Case System.Environment.OSVersion.Version.Major

                    Case 3
                        Return "NT 3.51"

                    Case 4
                        Return "NT 4.0"

                    Case 5

                        Select Case System.Environment.OSVersion.Version.Minor
                            'Win2000 generation.
                            Case 0
                                Return "Win2000"

                            'WinXP generation.
                            Case 1
                                Return "WinXP"

                            'Win2003 generation
                            Case 2
                                Return "Win2003"

                            Case Else
                                'Unknown win5x series...
                        End Select
                    Case 6
                        'Win2008 based.
                        Return "Vista/Win2008Server"
                    Case Else
                        'We're out of generations, something unexpected.
                        Return "Unknown"

                End Select

            Case PlatformID.WinCE
                Return "Win CE"

        End Select

    End Function

    'Handles status bar progress update and download completion for S3SPCDownloader.
    Private Sub Application_Idle(ByVal sender As Object, ByVal e As System.EventArgs)
        ' One pass of the update state machine. It first removes itself, so its own modal prompts
        ' cannot run it again from inside their message loops, and adds itself back at the end
        ' unless bEndSub marks the cycle as done. A pass first tracks the download process, then,
        ' only while this form is active, shows whichever prompt the current flags call for.
        Dim bEndSub As Boolean
        Dim nRetVal As MsgBoxResult

        Dim hyperMessageBox As New HyperlinkMessageBox

        ' Not run again from the message loop of its own prompts: added back at the end until it is done.
        RemoveHandler System.Windows.Forms.Application.Idle, AddressOf Application_Idle
        bEndSub = False
        If m_VerDownloading Then        'we are in the middle of downloading the new version 
            ' When the downloader has exited, the status bar is reset, the cancel button hidden
            ' and the timer stopped. The download counts as good only if the exit code is 0 and
            ' CALRENEXUpdate.exe exists.
            If m_DownloadProc.HasExited Then

                m_VerDownloading = False
                m_ProgressLine = Nothing

                m_WorkerComplete = True

                '#Next Lines for cleanup

                StatusBarPanel2.Text = ""

                pbDownloadProgress.Value = 0

                cmdCancelDownload.Visible = False

                Timer1.Stop()

                If m_DownloadProc.ExitCode = 0 Then
                    If Dir(sUpdateDir & "CALRENEXUpdate.exe", FileAttribute.Normal) <> "" Then
                        m_VerDownloaded = True
                    End If
                End If
            Else
                If m_NewDownloader Then
                    ' At most one line read is pending at a time. The pass never waits for it; the
                    ' line is picked up on a later pass once the read has completed, and the task
                    ' is then cleared so a new read starts.
                    If m_ProgressLine Is Nothing Then m_ProgressLine = m_DownloadProc.StandardOutput.ReadLineAsync()
                    Dim sData As String = Nothing
                    If m_ProgressLine.IsCompleted Then sData = m_ProgressLine.Result : m_ProgressLine = Nothing

                    If Not sData Is Nothing Then
                        ' An "L" line sets the bar's maximum and an "R" line sets its value;
                        ' Substring(2) skips the letter and its separator. For example, "L
                        ' 5000000" followed by "R 1250000" shows the bar a quarter full.
                        If sData.Substring(0, 1) = "L" Then
                            pbDownloadProgress.Minimum = 0
                            pbDownloadProgress.Maximum = CInt(Utils.SafeCStr(sData.Substring(2)))

                        ElseIf sData.Substring(0, 1) = "R" Then
                            pbDownloadProgress.Value = CInt(Utils.SafeCStr(sData.Substring(2)))

                        End If
                    End If
                End If
            End If
        End If

        ' Prompts wait until the start screen is the active form. Until then bEndSub stays False
        ' and the handler keeps re-arming itself.
        If Form.ActiveForm Is Me Then

            If m_NewVersion <> "" Then
                If Not m_VerDownloading Then
                    ' Whatever the answer, the cycle ends here: Yes closes now with a restart, and
                    ' No leaves the installer to run when the program exits.
                    If m_VerDownloaded Then
                        nRetVal = hyperMessageBox.ShowMessageWithLink("A new version of CALRENEX has been downloaded.  Would you like to install it now?  If you select no, the new version will be installed when you exit the program.", "", MsgBoxStyle.YesNo, "CALRENEX", Nothing)

                        If nRetVal = MsgBoxResult.Yes Then
                            m_WantRestart = True
                            Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                        End If

                        bEndSub = True
                    Else
                        ' A finished cycle that did not download ends here; the failure message is
                        ' skipped when the user cancelled.
                        If m_WorkerComplete Then
                            If Not m_WorkerCancelling Then
                                hyperMessageBox.ShowMessageWithLink("Downloading of CALRENEX update failed. The download will be retried the next time you run CALRENEX, or you can download the update from http://www.spc-updates.example/download", "http://www.spc-updates.example/download", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)
                            End If
                            bEndSub = True
                        Else
                            ' Reset the "Check for updates" time so we only do it once a day.
                            DatabaseFuncs.SetStringField("Message", "Messages", "Code='LastVersionCheck'", Format(Now, "MM/dd/yy"), Final2012)

                            ' First pass after a successful query. The check date is recorded, and
                            ' only a newer version leads to the download prompt.
                            If NewerVersion(m_NewVersion) Then
                                ' Reset the "newer version message time so we only do it every three day.
                                DatabaseFuncs.SetStringField("Message", "Messages", "Code='LastVersionMsg'", Format(Now, "MM/dd/yy"), Final2012)

                                nRetVal = hyperMessageBox.ShowMessageWithLink("A new version (" & m_NewVersion & ") of CALRENEX is available.  Would you like to download it now?", "", MsgBoxStyle.YesNo, "CALRENEX", Nothing)

                                If nRetVal = MsgBoxResult.Yes Then
                                    frmWait.DefInstance.Show()
                                    Try

                                        ' Any earlier installer file is deleted; an error, for
                                        ' example when the file does not exist, is ignored.
                                        Kill(sUpdateDir & "CALRENEXUpdate.exe")

                                    Catch ex As Exception
                                        'simply ignore it
                                    End Try

                                    'Initialize the client and start to get the updates.
                                    Try


                                        m_VerDownloading = True

                                        ' The previous process object is released before a new one
                                        ' is created.
                                        If Not m_DownloadProc Is Nothing Then m_DownloadProc.Close()

                                        m_DownloadProc = New Process

                                        m_DownloadProc.StartInfo.WindowStyle = ProcessWindowStyle.Normal

                                        m_DownloadProc.StartInfo.FileName = "SPCDownloader.exe"
                                        m_DownloadProc.StartInfo.WorkingDirectory = sBaseDir.TrimEnd("\"c)

                                        ' The downloader gets two arguments: the source for the
                                        ' 2012 installer and the quoted target path in the update
                                        ' folder.
                                        m_DownloadProc.StartInfo.Arguments = "http://www.spc-updates.example/download/" & CStr(2012) & "/CALRENEXUpdate.exe """ & sUpdateDir & "CALRENEXUpdate.exe"""

                                        ' Redirecting input and output requires UseShellExecute to
                                        ' be False. The redirected streams carry the "q" stop
                                        ' command in and the progress lines out.
                                        m_DownloadProc.StartInfo.UseShellExecute = False

                                        m_DownloadProc.StartInfo.RedirectStandardInput = True
                                        m_DownloadProc.StartInfo.RedirectStandardOutput = True

                                        m_DownloadProc.Start()

                                        StatusBarPanel2.Text = "Downloading update..."

                                        cmdCancelDownload.Visible = True

                                        ' The timer keeps running the idle handler while the
                                        ' download runs. Without it, progress would move only when
                                        ' other messages made the application go idle.
                                        Timer1.Start()
                                    Catch ex As Exception
                                        'Some unexpected problem with downloader
                                        m_VerDownloading = False
                                        m_VerDownloaded = False
                                        m_WorkerComplete = True
                                        m_DownloadProc = Nothing
                                    End Try

                                    frmWait.DefInstance.Close()

                                Else

                                    ' Declining the download, or having no newer version, releases
                                    ' any process object and ends the cycle.
                                    If Not m_DownloadProc Is Nothing Then
                                        m_DownloadProc.Close()
                                        m_DownloadProc = Nothing
                                    End If

                                    m_WorkerComplete = True

                                    bEndSub = True
                                End If
                            Else                               'We have the latest version or the version check was disabled

                                If Not m_DownloadProc Is Nothing Then
                                    m_DownloadProc.Close()
                                    m_DownloadProc = Nothing
                                End If

                                m_WorkerComplete = True

                                bEndSub = True
                            End If
                        End If
                    End If
                End If    'Check if we are waiting on a  download
            Else
                'Version check is turned off.

                If m_WorkerComplete Then

                    ' When no version came back and the cycle is finished, the same 30-day and
                    ' 3-day reminder rule as in CheckForNewVersion applies.
                    Dim sp As TimeSpan = dLastCheck.Subtract(Now)

                    If Math.Abs(sp.Days) > 30 Then
                        If Math.Abs(dLastMsg.Subtract(Now).Days) > 3 Then
                            'Unable to perform a version check in the last 30 days, show a message.
                            hyperMessageBox.ShowMessageWithLink("A newer version of CALRENEX may be available at http://www.spc-updates.example/download", "http://www.spc-updates.example/download", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)

                            'Save the reception of the message
                            DatabaseFuncs.SetStringField("Message", "Messages", "Code='LastVersionMsg'", Format(Now, "MM/dd/yy"), Final2012)
                        End If   'Else just continue on
                    End If

                    bEndSub = True

                End If

            End If
        End If

        ' Added to simplify checking for a waiting download on every idle.
        If Not bEndSub Then
            ' Re-armed only while there is still a download to watch or a prompt waiting for this
            ' form to become active.
            AddHandler System.Windows.Forms.Application.Idle, AddressOf Application_Idle
        End If
    End Sub


    ''' <summary>
    ''' Background client callback: the download has ended, whether finished or cancelled, and the
    ''' cycle is complete.
    ''' </summary>
    Public Sub Completed(ByVal Cancelled As Boolean) Implements Background.IClient.Completed
        m_VerDownloading = False

        m_WorkerCancelling = False

        m_WorkerComplete = True
    End Sub

    Public Sub Display(ByVal Text As String) Implements Background.IClient.Display

    End Sub

    Public Sub Failed(ByVal e As System.Exception) Implements Background.IClient.Failed

    End Sub

    Public Sub Start(ByVal Controller As Background.Controller) Implements Background.IClient.Start

    End Sub

    Public Sub FileDownloaded() Implements Background.IClient.FileDownloaded
        ' Background client callback: marks the installer as downloaded, so the next idle pass
        ' offers to install it.
        m_VerDownloading = False
        m_VerDownloaded = True
    End Sub

    Public Sub NewVersion(ByVal Ver As String) Implements Background.IClient.NewVersion
        ' Background client callback: stores a reported version with line breaks removed, and
        ' treats Nothing as no version.
        m_NewVersion = Ver

        If m_NewVersion Is Nothing Then
            m_NewVersion = ""
        End If

        m_NewVersion = m_NewVersion.Replace(vbLf, "")
        m_NewVersion = m_NewVersion.Replace(vbCr, "")

        m_VerDownloading = False
        m_VerDownloaded = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs the idle handler on each tick, then handles pending messages, so download progress
        ' updates while the application receives no input.
        Application_Idle(Me, New System.EventArgs())

        Application.DoEvents()
    End Sub

    Private Sub GetDownloaderVersion()
        ' A downloader file below major version 2 gives no progress output. A missing or
        ' unreadable file is treated the same way.
        Try
            'Fetch the version info for the downloader module.
            Dim info As FileVersionInfo = FileVersionInfo.GetVersionInfo(sBaseDir & "SPCDownloader.exe")

            'If we got a version prior to 2.0, the downloader functionality does not support a progress bar.
            If info.FileMajorPart < 2 Then
                m_NewDownloader = False
            Else
                m_NewDownloader = True
            End If
        Catch ex As Exception
            'Presume an error means old client version.
            m_NewDownloader = False
        End Try
    End Sub

    Private Sub frmStartScreen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' This gets invoked before the status bar child initialization
        If Not sbcCancelButton Is Nothing Then sbcCancelButton.Resize()
        If Not sbcProgressBar Is Nothing Then sbcProgressBar.Resize()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of a system command's wParam are reserved, so it is masked with &HFFF0
        ' before comparing with SC_CLOSE. This saves the form size when the window's close command
        ' is used.
        If m.Msg = WM_SYSCOMMAND AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
            SavePosition(Me, False)        ' We get messages so that we can save the form size before exiting
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub menuUtilityChange(ByVal iUtility As GlobalVars.Utility)
        ' After confirmation the new utility is stored, the layout saved and the application
        ' restarted, so every screen rebuilds for that utility.
        If MessageBox.Show(Me, "Application will now restart with " & UtilityID2FullName(iUtility) & " as the selected utility.", "Change Selected Utility", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
            GlobalVars.iDefaultUtility = iUtility
            SavePosition(Me, False)
            Me.Close()
            Application.Restart()
        End If
    End Sub
    Private Sub menuUtility_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuUtility.Click
        ' Opens the startup menu in its in-program mode as a modal dialog.
        Dim Menu As New StartScreenMenu(True)
        Menu.ShowDialog()
    End Sub
End Class
