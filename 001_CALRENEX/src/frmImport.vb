Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmImport
	Inherits System.Windows.Forms.Form
	'UPGRADE_ARRAY: Lower bound of iProjIDs, iMeasIDs has changed from 1 to 0.
	Dim ImportDatabase As ADODB.Connection
	''' <summary>
	''' Year read from the file's Messages row with Code 'Year'. It stays 0 if no such row exists.
	''' </summary>
	Dim iYear As Short
	''' <summary>
	''' Parallel ID arrays whose indexes match lstImport item indexes. Each slot holds either a
	''' project ID or a measure ID, and the other array holds 0 at that slot.
	''' </summary>
	Dim iProjIDs() As Integer
	Dim iMeasIDs() As Integer

	Public Sub New()
		MyBase.New()
		' The first instance becomes the default instance when it is built by the DefInstance
		' getter or when this form type declares the assembly's entry point. The Catch skips
		' registration if the entry point lookup fails, for example when EntryPoint is Nothing.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Must run before the form is shown, because it fills lstImport and the two ID arrays that
	''' cmdOK_Click indexes into. It returns True only when at least one project or measure was
	''' listed. Cancelling, rejection, an empty file and errors all return False.
	''' </summary>
	Public Function getImportFile() As Boolean
		Dim iRetVal As Short
		Dim iNumProjects, iNumMeasures As Short
		Dim rs As ADODB.Recordset
		Dim rs2 As ADODB.Recordset
		CD.Filter = "Custom Calculation Tool Database File (*.mdb;*.mdx)|*.mdb;*.mdx|All Files(*.*)|*.*"
		CD.DefaultExt = "MDB"
		CD.Title = "Select project file to import..."
		If CD.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
			GoTo PROC_EXIT
		End If
		On Error GoTo ErrorHandler
		ImportDatabase = New ADODB.Connection
		ImportDatabase.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & CD.FileName & ";Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
		
		' Errors during validation are ignored so that a failed lookup leaves iRetVal at 2, the
		' "could not verify" case, instead of aborting.
		On Error Resume Next
		
		'make sure this is a project file...
		lstImport.Items.Clear()
		Dim sdbVersion, sdbFinalVersion As String
		sdbVersion = LookupStringField("Message", "Messages", "Code='DatabaseVersion'", "", ImportDatabase)
		' The version text must match the Final2012 connection's DatabaseVersion message exactly,
		' or the file is rejected below.
		sdbFinalVersion = LookupStringField("Message", "Messages", "Code='DatabaseVersion'", "", Final2012)
		
		'make sure the file is from this year...
		iYear = 0
		rs2 = New ADODB.Recordset
		rs2.Open("SELECT Message FROM Messages WHERE Code ='Year'", ImportDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		' The result codes reuse the Yes (6), No (7) and Cancel (2) values. The code stays 2 when
		' no Year row is found.
		iRetVal = 2
		If Not rs2.BOF Then
			iYear = CShort(SafeCInt(rs2.Fields("Message")))
			If iYear = 0 Then
				MsgBox("This database is not a valid Custom Calculation Tool database and cannot be imported.", MsgBoxStyle.Critical, "CALRENEX")
				iRetVal = 7
			ElseIf iYear < 2012 Then 
                MsgBox("This database is from a different program year (" & iYear & ").  Due to changes in the database structure and program operation, this file cannot be opened.", MsgBoxStyle.Critical, "CALRENEX")
                iRetVal = 7
            ElseIf sdbVersion <> sdbFinalVersion Then 
                MsgBox("This database is from a different version (" & sdbVersion & ").  Due to changes in the database structure and program operation, this file cannot be opened.", MsgBoxStyle.Critical, "CALRENEX")
                iRetVal = 7
            Else
                iRetVal = 6
            End If
        End If
        rs2.Close()
        rs2 = Nothing

        Select Case iRetVal
            Case 6 'OK
            Case 7 'wrong year
                GoTo PROC_EXIT
            Case 2 'error checking version
                ' iRetVal is reused to hold the user's answer. Only Yes continues with an
                ' unverified file.
                iRetVal = MsgBox("This database could not be verified.  Importing this database may damage your program and you may lose data.  Continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                If iRetVal = MsgBoxResult.No Then GoTo PROC_EXIT
        End Select

        On Error GoTo ErrorHandler
        'get projects...
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Project WHERE ID > 0", ImportDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        iNumProjects = CountRecords(rs)

        'get measures
        If iYear >= 2005 Then
            rs2 = New ADODB.Recordset
            ' Only measures linked through ProjectMeasure to ProjectID 0 are listed, that is,
            ' measures not tied to a project.
            rs2.Open("SELECT m.* FROM Measure m, ProjectMeasure pm WHERE m.ID > 0 AND m.ID=pm.MeasureID and pm.ProjectID=0", _
                     ImportDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            iNumMeasures = CountRecords(rs2)
        End If

        If iNumProjects + iNumMeasures > 0 Then
            ' Projects fill the first slots and measures follow. For example, 3 projects and 2
            ' measures give 5 slots: 0 to 2 are projects with a measure ID of 0, and 3 and 4 are
            ' measures with a project ID of 0.
            ReDim iProjIDs(iNumProjects + iNumMeasures - 1)
            ReDim iMeasIDs(iNumProjects + iNumMeasures - 1)
            For iRetVal = 1 To iNumProjects
                iProjIDs(iRetVal - 1) = SafeCLng(rs.Fields("ID").Value)
                iMeasIDs(iRetVal - 1) = 0
                ' Each entry ends in " - " plus the year. cmdOK_Click later strips these last 7
                ' characters.
                lstImport.Items.Add(rs.Fields("Name").Value & " - " & SafeCStr(iYear))
                rs.MoveNext()
            Next
            For iRetVal = 1 To iNumMeasures
                iProjIDs(iNumProjects + iRetVal - 1) = 0
                iMeasIDs(iNumProjects + iRetVal - 1) = SafeCLng(rs2.Fields("ID").Value)
                lstImport.Items.Add(rs2.Fields("Name").Value & " - " & MeasureTypeIDToStr(rs2.Fields("MeasureTypeID").Value) & " - " & SafeCStr(iYear))
                rs2.MoveNext()
            Next
        Else
            If iYear < 2005 Then
                MsgBox("No projects found in file", MsgBoxStyle.Critical, "CALRENEX")
            Else
                MsgBox("No projects or measures found in file", MsgBoxStyle.Critical, "CALRENEX")
            End If
            ' The recordsets are still open here. PROC_EXIT closes them.
            GoTo PROC_EXIT
        End If

        rs.Close()
        rs = Nothing
        If Not rs2 Is Nothing Then
            rs2.Close()
            rs2 = Nothing
        End If

        getImportFile = True
        Exit Function

' Falls through into PROC_EXIT, so the cleanup and the False result also apply after an error.
ErrorHandler: 
		MsgBox("Error opening project file: " & Err.Description, MsgBoxStyle.Critical Or MsgBoxStyle.OKOnly, "CALRENEX")
		
PROC_EXIT: 
		On Error Resume Next
		If Not rs Is Nothing Then
			' A State of 1 is ADO's open state. Closing only open recordsets avoids an error on
			' ones that never opened.
			If rs.State = 1 Then rs.Close()
			rs = Nothing
		End If
		If Not rs2 Is Nothing Then
			If rs2.State = 1 Then rs2.Close()
			rs2 = Nothing
		End If
		getImportFile = False
		Exit Function
	End Function
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		GotoPrevPage(Me)
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		GotoMainPage(Me)
		SavePosition(Me, False)
	End Sub
	
	''' <summary>
	''' Also reached by double-clicking the list, which passes Me as sender.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked, SpcNavBar1.NextClicked
		Dim i, ProjID As Integer
		Dim sNewName As String
		Dim ImportItems As ADODB.Connection
		Dim j As Short
		Dim sCurName As String
		Dim temp As String
		Dim OldYear As Short
		
		If lstImport.SelectedItems.Count <= 0 Then
			MsgBox("Please select a project to import.", MsgBoxStyle.Exclamation, "CALRENEX")
			Exit Sub
		End If
		
		lblMessage.Text = "Importing..."
		NewPercent(0, Me)
		picMessage.Visible = True
		' The global project year is switched to the file's year for the whole import and restored
		' after the loop.
		OldYear = iProjectYear
		iProjectYear = iYear
		' Selects the destination connection by file year. Any year outside 2001 to 2011,
		' including 2012, later years and 0, uses Final2012.
		If iYear = 2001 Then
			ImportItems = Final2001
		ElseIf iYear = 2002 Then 
			ImportItems = Final2002
		ElseIf iYear = 2003 Then 
			ImportItems = Final2003
		ElseIf iYear = 2004 Then 
			ImportItems = Final2004
		ElseIf iYear = 2005 Then 
			ImportItems = Final2005
		ElseIf iYear = 2006 Then 
			ImportItems = Final2006
		ElseIf iYear = 2007 Then 
			ImportItems = Final2007
		ElseIf iYear = 2008 Then 
			ImportItems = Final2008
		ElseIf iYear = 2009 Then 
			ImportItems = Final2009
		ElseIf iYear = 2010 Then 
			ImportItems = Final2010
		ElseIf iYear = 2011 Then 
			ImportItems = Final2011
		Else
			ImportItems = Final2012
		End If
		' Walks every item but imports only the selected ones. The item index j is also the index
		' into iProjIDs and iMeasIDs.
		For j = 0 To lstImport.Items.Count - 1
			If lstImport.GetSelected(j) Then
				' Lets the form repaint the progress message between items.
				System.Windows.Forms.Application.DoEvents()
				'selected

				sCurName = VB6.GetItemString(lstImport, j)
				' Removes the year suffix. For example, "Lighting - 2012" becomes "Lighting". For
				' a measure, the measure-type part stays in the displayed name.
				sCurName = VB.Left(sCurName, Len(sCurName) - 7)
				
				lblMessage.Text = "Importing " & sCurName & "..."
				NewPercent(0)
				' A nonzero project ID imports the whole project. Otherwise a nonzero measure ID
				' imports a single standalone measure.
				If iProjIDs(j) > 0 Then
                    ProjID = iProjIDs(j)
                    DoImport(ProjID, ImportDatabase, ImportItems, Me, False)
                ElseIf iMeasIDs(j) > 0 Then
                    ProjID = iMeasIDs(j)
                    ' The destination ID is reserved before the name check. If the user cancels
                    ' the rename, GetValidMeasureName returns an empty string and the measure is
                    ' skipped.
                    i = getNewID("Measure", ImportItems, "ID")
                    sNewName = LookupStringField("Name", "Measure", "ID=" & ProjID, "", ImportDatabase)
                    temp = GetValidMeasureName(sNewName, ImportItems)
                    If temp <> "" Then
                        ImportMeasure(0, i, ImportItems, ProjID, ImportDatabase, False, True)
                        ' After the import, the validated name replaces the copied name on the new
                        ' row.
                        SetStringField("Name", "Measure", "ID=" & i, temp, ImportItems)
                    End If
                End If
            End If
        Next j
        iProjectYear = OldYear
        picMessage.Visible = False
        ' Closed here, so frmImport_Closed later finds the connection set to Nothing, and its
        ' error trap absorbs that.
        ImportDatabase.Close()
        ImportDatabase = Nothing

        ' Closing is posted to the message loop so it happens after this handler returns. The
        ' previous form is shown immediately.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))

        PopForm.Show()
    End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		SavePosition(Me, False)
	End Sub
	Private Sub frmImport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
		
		PositionForm(Me, False)
		SetFormHeader(Me, "Import Project", "")
		
		SpcNavBar1.cmdFinish.Enabled = False
		SpcNavBar1.cmdSave.Enabled = False
	End Sub
	Private Sub frmImport_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		' ImportDatabase may already be Nothing after a finished import, in which case reading
		' State raises an error that is ignored here.
		On Error Resume Next
		If ImportDatabase.State <> 0 Then
			ImportDatabase.Close()
			ImportDatabase = Nothing
		End If
		' Sets the current directory back to the application's path.
		ChDir(VB6.GetPath)
	End Sub
	
	Private Sub lstImport_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstImport.DoubleClick
		cmdOK_Click(Me, New System.EventArgs())
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        ' Catches only the system-menu close command, such as the title-bar close button or
        ' Alt+F4. Windows uses the low four bits of wParam internally, so they are masked off
        ' before the comparison.
        If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
            Dim result As Boolean

            result = Utils.HandleQueryUnload(Me)
            ' Swallowing the message keeps the form open when HandleQueryUnload returns False.
            If result = False Then Return
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Repeats the duplicate check against standalone measures (ProjectID 0) in the destination
    ''' until the name is unused or the user cancels. It returns the accepted name, or an empty
    ''' string on cancel.
    ''' </summary>
    Private Function GetValidMeasureName(ByVal CurName As String, ByVal DestDB As ADODB.Connection) As String
        Dim Name As String
        Dim rs As New ADODB.Recordset
        Name = CurName

        ' Single quotes are doubled for the SQL literal, so a name such as Boiler's Upgrade is
        ' matched as 'Boiler''s Upgrade'.
        rs.Open("SELECT m.ID FROM Measure m, ProjectMeasure pm WHERE m.ID=pm.MeasureID AND pm.ProjectID=" & 0 & _
            " AND m.Name='" & Replace(Name, "'", "''") & "'", _
            DestDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        Do While CountRecords(rs) > 0
            Dim temp As String
            temp = "A measure named '" & Name & "' already exists.  Please enter a new name for the measure"
            ' A return value of 2 from GetTextInput is treated as cancel. Any other value re-runs
            ' the query with the newly entered name.
            If GetTextInput(temp, Name, Me, "", Name, 50) = 2 Then
                Name = ""
                Exit Do
            Else
                rs.Close()
                rs.Open("SELECT m.ID FROM Measure m, ProjectMeasure pm WHERE m.ID=pm.MeasureID AND pm.ProjectID=" & 0 &
                    " AND m.Name='" & Replace(Name, "'", "''") & "'",
                    DestDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            End If
        Loop
        rs.Close()
        rs = Nothing
        GetValidMeasureName = Name
    End Function
End Class
#Region "Upgrade Support "
Partial Friend Class frmImport
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily creates a default instance when none exists or the existing one was disposed.
    ''' </summary>
    Public Shared Property DefInstance() As frmImport
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised around New so the constructor registers the new form as the
                ' default instance.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmImport
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmImport)
            ' Assigning Nothing clears the default, so the next Get builds a fresh form.
            m_vb6FormDefInstance = value
        End Set
    End Property
    Private Shared m_vb6FormDefInstance As frmImport
End Class
#End Region
