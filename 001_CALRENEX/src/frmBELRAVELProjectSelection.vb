' Lists the projects stored with application type 2 and lets the user open one into the working
' database, convert one to application type 0 and open it, or delete one with the Delete key.
' LoadRecords fills the pId array in the same order as the list box items, so every handler uses
' lstProjects.SelectedIndex directly as a pId index. Opening and converting follow the same
' sequence: disable the form, set the global application type and project year, clear the working
' database, run DoImport for the selected ID, then show frmSubmittalLevel and close this form.
' DefInstance keeps one shared instance of the form and creates a new one whenever the stored
' instance is missing or disposed.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmBELRAVELProjectSelection
    Inherits System.Windows.Forms.Form

    Private Structure TypeProjectIDs
        Dim ProjName As String
        Dim ID As Integer
        Dim Year As Integer
    End Structure
    ''' <summary>
    ''' Parallel to lstProjects.Items: entry i describes list item i. This only holds because
    ''' LoadRecords rebuilds both together after every change.
    ''' </summary>
    Dim pId() As TypeProjectIDs

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmBELRAVELProjectSelection
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' The getter creates the instance lazily and raises m_InitializingDefInstance only while the
    ''' constructor runs. The setter replaces the shared instance without disposing the old one.
    ''' </summary>
    Public Shared Property DefInstance() As frmBELRAVELProjectSelection
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmBELRAVELProjectSelection()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBELRAVELProjectSelection)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

	Private Sub LoadRecords()

		Dim temp As Short
		Dim CurrentRecords As Short
		Dim I As Short
        Dim rstProject As New ADODB.Recordset

		lstProjects.Items.Clear()

        ' The filter ApplicationType=2 with ID > 0 decides which projects appear. ORDER BY Name
        ' fixes the order that both pId and the list box follow.
        rstProject.Open("SELECT * FROM Project WHERE ID > 0 AND ApplicationType=" & 2 & " ORDER BY Name", Final2006, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

		temp = CountRecords(rstProject)

        If temp > 0 Then
            ReDim Preserve pId(CurrentRecords + temp - 1)
            For I = CurrentRecords + 1 To CurrentRecords + temp
                pId(I - 1).ProjName = rstProject.Fields("Name").Value
                pId(I - 1).ID = SafeCLng((rstProject.Fields("ID").Value))
                ' Every loaded project gets year 2005. This matches the label added below and is
                ' the year later passed to SetDefaultProjectYear and SetFinalDataBasebyYear.
                pId(I - 1).Year = 2005

                rstProject.MoveNext()
            Next I
            CurrentRecords = CurrentRecords + temp
        End If

        rstProject.Close()
        For I = 1 To CurrentRecords
            lstProjects.Items.Add(pId(I - 1).ProjName & " - 2005 Summer Initiative")
        Next I

		rstProject = Nothing

	End Sub
    ''' <summary>
    ''' Back and Home both save the window position with False before returning to the main page.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

		Dim tempPath As String

		If lstProjects.SelectedIndex < 0 Then
			MsgBox("Please select a project or press back to return to the main menu.")
			Exit Sub
		End If

		' The form is disabled and the progress reset before the import. DoEvents lets the message
		' panel and wait cursor paint before the long DoImport call blocks the UI thread.
		Able(Me, False)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		NewPercent(0, Me)
		picMessage.Visible = True
		lblMessage.Text = "Copying project data to working file..."

        System.Windows.Forms.Application.DoEvents()
		'Make sure the working database gets created by first loading the default database into it.

		iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING
		tempPath = pId(lstProjects.SelectedIndex).ProjName
		iProjectYear = pId(lstProjects.SelectedIndex).Year

        ' The year and application type globals are set before the working database is cleared and
        ' the selected project ID is imported from FinalDatabase into WorkingDatabase.
        SetDefaultProjectYear(iProjectYear)
		ClearWorkingDB()
		DoImport(pId(lstProjects.SelectedIndex).ID, FinalDatabase, WorkingDatabase, Me)
		' The working copy was just imported, so it starts out unmodified.
		bModified = False

		picMessage.Visible = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		SavePosition(Me)
		iAppState = ApplicationState.APP_EDIT
		frmSubmittalLevel.DefInstance.Show()
		PushForm(Me)
        ' The close is posted with BeginInvoke so it runs after this handler returns, once the
        ' next form is shown and this one has been passed to PushForm.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
        Exit Sub
    End Sub

    Private Sub frmProjectSelection_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmProjectSelection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        LoadRecords()
        If lstProjects.Items.Count > 0 Then lstProjects.SelectedIndex = 0

        SetFormHeader(Me, "Select Project", "")
        PositionForm(Me, False)

        SetToolTips(Me)
        Me.Refresh()
    End Sub
    '---------------------------------------------------------------
    'copied in from frmBaseDataInput.Designer.vb
    '2006.09.05
    '---------------------------------------------------------------
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_CLOSE As Integer = &HF060
    ''' <summary>
    ''' Catches the system close command (title-bar X, Alt+F4). The low four bits of WParam are
    ''' masked off because Windows uses them internally, so the value can be compared with SC_CLOSE.
    ''' When HandleQueryUnload returns False the message is dropped and the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

	Private Sub lstProjects_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstProjects.DoubleClick
		' A double-click goes through the same selection check and open sequence as Next.
		cmdOK_Click(Me, New System.EventArgs())
    End Sub

    Private Sub lstProjects_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstProjects.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim ProjName As String
        Dim ProjYear As Short
        Dim Response As Short
        If KeyCode = System.Windows.Forms.Keys.Delete Then
            If lstProjects.SelectedIndex < 0 Then
                MsgBox("Please selected the project you with to delete.")
                Exit Sub
            End If
            ProjName = pId(lstProjects.SelectedIndex).ProjName
            ProjYear = pId(lstProjects.SelectedIndex).Year
            Response = MsgBox("Are you sure you want to delete " & ProjName & "(project year " & ProjYear & ")?" & Chr(13) & Chr(10) & "This operation cannot be undone.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Delete Project")
            If Response = MsgBoxResult.Yes Then
                ' The error handler is armed only after the user confirms, so any failure while
                ' switching databases or deleting jumps to DeleteError.
                On Error GoTo DeleteError
                SetFinalDataBasebyYear(ProjYear)
                ' The row is deleted by ID through the year-specific FinalDatabase, and that
                ' reference is then released. LoadRecords reads through Final2006 and rebuilds
                ' both the list and pId, so the indices stay aligned after the removal.
                FinalDatabase.Execute("DELETE * FROM Project WHERE ID = " & pId(lstProjects.SelectedIndex).ID)
                FinalDatabase = Nothing
                LoadRecords()
                If lstProjects.Items.Count > 0 Then lstProjects.SelectedIndex = 0
            End If
        End If
        Exit Sub
' On failure the database reference is still released and the list is reloaded, so the displayed
' projects reflect what is actually stored.
DeleteError:
        MsgBox("Error deleting project - " & Err.Description & Chr(13) & Chr(10) & "You should shut down and restart the program.")
        FinalDatabase = Nothing
        LoadRecords()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Converts the selected project by setting its ApplicationType to 0 and then opens it like
    ''' cmdOK_Click. After the update the project no longer matches LoadRecords' ApplicationType=2
    ''' filter.
    ''' </summary>
    Private Sub cmdNewProject_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tempPath As String
        Dim ProjName As String
        Dim result As MsgBoxResult

        If lstProjects.SelectedIndex < 0 Then
            MsgBox("Please select a project or press back to return to the main menu.")
            Exit Sub
        End If

        ProjName = pId(lstProjects.SelectedIndex).ProjName

        result = MsgBox("Are you sure you want to convert project " & ProjName & " to a standard Statewide Customized Offering project?  This action cannot be undone.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Application.ProductName)
        If result = MsgBoxResult.Yes Then
            Able(Me, False)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            NewPercent(0, Me)
            picMessage.Visible = True
            lblMessage.Text = "Copying project data to working file..."
            System.Windows.Forms.Application.DoEvents()
            'Make sure the working database gets created by first loading the default database into it.

            iApplicationType = ApplicationType.NORMAL_SPC
            tempPath = pId(lstProjects.SelectedIndex).ProjName
            iProjectYear = pId(lstProjects.SelectedIndex).Year
            SetDefaultProjectYear(iProjectYear)

            ' The type change is written to FinalDatabase before the working database is cleared
            ' and the import runs. If the import fails, the conversion is already saved.
            FinalDatabase.Execute("UPDATE Project SET ApplicationType=" & 0 & " " & _
                                  "WHERE ID=" & pId(lstProjects.SelectedIndex).ID)
            ClearWorkingDB()
            DoImport(pId(lstProjects.SelectedIndex).ID, FinalDatabase, WorkingDatabase, Me)
            bModified = False

            picMessage.Visible = False
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            SavePosition(Me)
            iAppState = ApplicationState.APP_EDIT
            frmSubmittalLevel.DefInstance.Show()
            PushForm(Me)
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
    End Sub

End Class
