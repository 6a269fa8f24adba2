' Shows saved projects in a list box and lets the user open one for editing, or delete one with
' the Delete key. The parameterless LoadRecords runs the query and fills the list box. Its
' overload walks the recordset, fills in missing program IDs, groups the rows by utility and
' appends them to pId in an order set by the default utility. List rows are then built from pId in
' that same order, so a list index is also a pId index. Opening a project copies it into the
' working database and hands off to frmSubmittalLevel; deleting one removes its rows and reloads
' the list.
Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports VBA = Microsoft.VisualBasic.Compatibility
Friend Class frmProjectSelection
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' One entry per listed project, boxed into pId and read back by list index.
	''' </summary>
	Private Structure TypeProjectIDs
		Dim ProjName As String
		Dim ID As Integer
		Dim Year As Integer
		Dim Util As GlobalVars.Utility
        Dim IncentiveProgram As GlobalVars.IncentiveProgram
	End Structure
	
	''' <summary>
	''' Entry n describes list row n, which cmdOK_Click and lstProjects_KeyUp rely on; it is cleared
	''' and refilled by each parameterless LoadRecords.
	''' </summary>
	Private pId As New System.Collections.ArrayList
	
	Private Shared m_vb6FormDefInstance As frmProjectSelection
	Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates the form lazily when none exists or the last one was disposed, so any access after
    ''' Close returns a new form.
    ''' </summary>
    Public Shared Property DefInstance() As frmProjectSelection
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmProjectSelection()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmProjectSelection)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' rs must be open on an updatable cursor, because rows with missing IDs are written back;
    ''' iYear is stamped on every entry.
    ''' </summary>
    Private Sub LoadRecords(ByRef rs As ADODB.Recordset, ByVal iYear As Integer)
        Dim p As TypeProjectIDs

        Dim iIncentiveID As Integer
        Dim iTemp As Integer
        Dim PGECol As New System.Collections.ArrayList
        Dim SDGECol As New System.Collections.ArrayList
        Dim BELRAVELCol As New System.Collections.ArrayList

        PGECol.Clear()
        SDGECol.Clear()
        BELRAVELCol.Clear()
        Do While Not rs.EOF
            p = New TypeProjectIDs
            p.ProjName = CStr(rs.Fields("Name").Value)
            p.ID = Utils.SafeCLng(rs.Fields("ID").Value)
            p.Year = iYear
            iTemp = Utils.SafeCInt(rs.Fields("ProgramTypeID").Value)
            iIncentiveID = iTemp
            ' A ProgramTypeID below 1 falls back to the row's UtilityID and is saved, so later
            ' loads find it set. For example, ProgramTypeID 0 with UtilityID 2 stores 2 as
            ' ProgramTypeID.
            If iIncentiveID < 1 Then
                iTemp = Utils.SafeCInt(rs.Fields("UtilityID").Value)
                iIncentiveID = iTemp
                rs.Fields("ProgramTypeID").Value = iIncentiveID
                rs.Update()
            End If
            iTemp = Utils.SafeCInt(rs.Fields("IncentiveProgramID").Value)

            ' An IncentiveProgramID below 1 takes the program type ID, which may itself have just
            ' been filled in; in the example above it would also become 2.
            If iTemp < 1 Then
                iTemp = iIncentiveID
                rs.Fields("IncentiveProgramID").Value = iTemp
                rs.Update()
            End If
            p.IncentiveProgram = iTemp
            ' The utility comes from the program type, not from the incentive program ID.
            p.Util = DatabaseFuncs.ProgramTypeID2UtilityID(iIncentiveID)
            ' A row whose utility matches none of the three cases is added to no group and so
            ' never appears in the list.
            Select Case p.Util
                Case GlobalVars.Utility.PGE
                    PGECol.Add(p)

                Case GlobalVars.Utility.SDGE
                    SDGECol.Add(p)

                Case GlobalVars.Utility.BELRAVEL
                    BELRAVELCol.Add(p)

            End Select
            rs.MoveNext()
        Loop
        ' Each group keeps the query's name order. Case Else also covers BELRAVEL, giving the order
        ' BELRAVEL, PG&E, SDG&E.
        Select Case GlobalVars.iDefaultUtility
            Case GlobalVars.Utility.PGE
                For Each p In PGECol
                    pId.Add(p)
                Next p
                For Each p In SDGECol
                    pId.Add(p)
                Next p
                For Each p In BELRAVELCol
                    pId.Add(p)
                Next p

            Case GlobalVars.Utility.SDGE
                For Each p In SDGECol
                    pId.Add(p)
                Next p
                For Each p In BELRAVELCol
                    pId.Add(p)
                Next p
                For Each p In PGECol
                    pId.Add(p)
                Next p

            Case Else
                For Each p In BELRAVELCol
                    pId.Add(p)
                Next p
                For Each p In PGECol
                    pId.Add(p)
                Next p
                For Each p In SDGECol
                    pId.Add(p)
                Next p
        End Select
    End Sub
    ''' <summary>
    ''' Both branches run the same query against Final2012 with year 2012, so the application type
    ''' does not change the result. The query keeps IDs above 0 with ApplicationType null, 0 or 3,
    ''' sorted by name.
    ''' </summary>
    Private Sub LoadRecords()
        Dim temp As String
        Dim p As TypeProjectIDs
        Dim rs As New ADODB.Recordset
        Dim sUtil As String
        lstProjects.Items.Clear()
        pId.Clear()
        If GlobalVars.iApplicationType = GlobalVars.ApplicationType.NORMAL_SPC Then
            rs.Open("SELECT * FROM Project WHERE ID > 0 AND ((ApplicationType IS NULL) OR (ApplicationType=" & 0 & ") OR (ApplicationType=" & 3 & ")) ORDER BY Name", GlobalVars.Final2012, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            LoadRecords(rs, 2012)
            rs.Close()
        Else

            rs.Open("SELECT * FROM Project WHERE ID > 0 AND ((ApplicationType IS NULL) OR (ApplicationType=" & 0 & ") OR (ApplicationType=" & 3 & ")) ORDER BY Name", GlobalVars.Final2012, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            LoadRecords(rs, 2012)
            rs.Close()

        End If
        For Each p In pId
            temp = " - " & DatabaseFuncs.IncentiveProgramID2FullName(p.IncentiveProgram) & " - " & p.ProjName & " - " & p.Year
            sUtil = UtilityIDToName(p.Util)
            ' Pads the utility name so the rest of the row lines up: 5 spaces after "PG&E", 2
            ' after "SDG&E" and 7 for any other name.
            lstProjects.Items.Add(sUtil & IIf(sUtil = "PG&E", "     ", IIf(sUtil = "SDG&E", "  ", "       ")) & temp)
        Next p
        rs = Nothing
    End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		Dim p As TypeProjectIDs
        Dim iTemp As Short
		If lstProjects.SelectedIndex < 0 Then
			MsgBox("Please select a project or press back to return to the main menu.", MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If
		' The selected index maps straight into pId because list rows were added in pId order.
		p = pId.Item(lstProjects.SelectedIndex)
		' Only projects under the currently chosen incentive program can be opened; any other
		' project just shows this message.
		If p.IncentiveProgram <> GlobalVars.iDefaultIncentiveProgram Then

            MsgBox("To work with this project, you must select " & UtilityIDToName(p.Util) & " as your utility and " & DatabaseFuncs.IncentiveProgramID2FullName(p.IncentiveProgram) & " and as your incentive program.", MsgBoxStyle.Exclamation, "CALRENEX")
			Exit Sub
		End If
		Able(Me, False)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        iTemp = 0
		NewPercent(iTemp, Me)
		picMessage.Visible = True
		lblMessage.Text = "Copying project data to working file..."
		' DoEvents lets the message panel paint before the long import blocks the UI thread.
		System.Windows.Forms.Application.DoEvents()

        iProjectYear = CShort(p.Year)
        SetDefaultProjectYear(iProjectYear)
		ClearWorkingDB()

        DoImport(p.ID, FinalDatabase, WorkingDatabase, Me, True)
		' The working copy now matches the data just imported, so it starts out unmodified.
		bModified = False
		picMessage.Visible = False
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		SavePosition(Me, False)
		iAppState = GlobalVars.ApplicationState.APP_EDIT


        ' For PGE_DR applications, the project's type is set to NORMAL_SPC after the import.
        If iApplicationType = GlobalVars.ApplicationType.PGE_DR Then
            SetProjectType(CShort(p.ID), GlobalVars.ApplicationType.NORMAL_SPC)
        End If
        frmSubmittalLevel.DefInstance.Show()
		Call PushForm(Me)
		' Close is deferred with BeginInvoke so it runs after this handler returns, once the next
		' form is shown and this one is pushed.
		Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

    End Sub

    Private Sub frmProjectSelection_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
    Private Sub frmProjectSelection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        LoadRecords()
        If lstProjects.Items.Count > 0 Then
            lstProjects.SelectedIndex = 0
        End If
        SetFormHeader(Me, "Select Project", "")
        SpcNavBar1.FinishEnabled = False
        PositionForm(Me, False)
        SetToolTips(Me)
        Refresh()
    End Sub
    ''' <summary>
    ''' Intercepts the system close command; when HandleQueryUnload returns False the message is
    ''' swallowed and the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of wParam are used by Windows itself, so they are masked off before
        ' comparing with SC_CLOSE.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub lstProjects_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstProjects.DoubleClick
        ' A double-click goes through the same selection and program checks as the Next button.
        cmdOK_Click(Me, New System.EventArgs())
    End Sub

    Private Sub lstProjects_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstProjects.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim temp As String
        Dim iTemp As Short
        Dim iAnswer As Short
        Dim p As TypeProjectIDs
        If KeyCode = System.Windows.Forms.Keys.Delete Then

            If lstProjects.SelectedIndex < 0 Then
                MsgBox("Please selected the project you with to delete.", MsgBoxStyle.OkOnly, "CALRENEX")
                Exit Sub
            End If
            p = pId.Item(lstProjects.SelectedIndex)
            temp = p.ProjName
            iTemp = CShort(p.Year)
            iAnswer = CShort(MsgBox("Are you sure you want to delete " & temp & "(project year " & iTemp & ")?" & vbCrLf & "This operation cannot be undone.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Project"))
            ' The error trap is set only after the user confirms, so a failure in any delete below
            ' jumps to errorHandler.
            If iAnswer = vbYes Then
                On Error GoTo errorHandler

                ' Points FinalDatabase at the database for the project's year before any rows are
                ' removed.
                Call SetFinalDataBasebyYear(iTemp)
                ' The payee row is deleted first because its lookup joins through the Project row,
                ' which the next statement removes.
                FinalDatabase.Execute("DELETE * FROM ThirdPartyPayee WHERE ID = (SELECT p.PayeeID FROM Project p, ThirdPartyPayee tp WHERE p.PayeeId = tp.id and p.id = " & p.ID & ")")
                FinalDatabase.Execute("DELETE * FROM Project WHERE ID = " & p.ID)
                FinalDatabase.Execute("DELETE * FROM ProjectCustomer WHERE ProjectID = " & p.ID)
                FinalDatabase.Execute("DELETE * FROM ProjectSite WHERE ProjectID = " & p.ID)
                FinalDatabase.Execute("DELETE * FROM ProjectMeasure WHERE ProjectID = " & p.ID)
                FinalDatabase.Execute("DELETE * FROM InstallReport WHERE ID = " & p.ID)
                FinalDatabase.Execute("DELETE * FROM Year1Report WHERE ID = " & p.ID)
                ' LoadRecords reads from GlobalVars.Final2012, not FinalDatabase, so the list can
                ' be reloaded after this reference is released.
                FinalDatabase = Nothing
                LoadRecords()
                If lstProjects.Items.Count > 0 Then
                    lstProjects.SelectedIndex = 0
                End If
            End If
        End If
        ' Keeps the normal path from falling into the error handler.
        Exit Sub
' Reloads the list so it shows whatever deletes finished before the failure.
errorHandler:
        MsgBox("Error deleting project - " & Err.Description & vbCrLf & "You should shut down and restart the program.", , "CALRENEX")
        FinalDatabase = Nothing
        LoadRecords()

        Exit Sub
    End Sub
End Class
