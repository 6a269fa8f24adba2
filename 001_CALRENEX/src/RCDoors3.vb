' Edits the door operation figures for one door type of a rapid-close-door measure, as either the
' existing-door sheet or the proposed-door sheet. DoFormDisplay stores the ids and the mode, then
' LoadData reads the measure and picks a door type. PopulateDataTable then copies that door type's
' values into a 12-month table and a single-row table. RebindControls binds the grid to one of the
' two tables, chosen by the door type's MonthlyOps flag, and hooks Data_ColumnChanging to clamp
' typed values. Switching door type, toggling the monthly checkbox and saving all run the same
' order: unbind, write the grid back with SaveDataTable, repopulate or save, then rebind.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class RCDoors3
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared default instance in VB6 style; DefInstance creates a new form whenever this is
	''' Nothing or has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As RCDoors3
	''' <summary>
	''' Set only while the DefInstance getter is constructing, so the constructor registers that new
	''' form as the default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	''' <summary>
	''' Zero-based index into MeasInfo.DoorTypes; kept equal to cmbLineItem.SelectedIndex once the
	''' combo is filled.
	''' </summary>
	Private iDoorNum As Short
	Private iMonth As Integer
	
	''' <summary>
	''' True selects the existing-door sheet. It drives the header, which columns lock, which
	''' Operation CurDoorOps reads, and whether SaveDataTable writes anything back.
	''' </summary>
	Private bExisting As Boolean
	
	''' <summary>
	''' Created once in LoadData and reused on later reloads; LoadFromDB refills it for
	''' iCurMeasureID.
	''' </summary>
	Private MeasInfo As RCDoorsMeasure.RapidCloseDoorMeasure
	
	Private CurDoorType As RCDoorsMeasure.DoorType
	
	''' <summary>
	''' Operation being edited: the existing door's in existing mode, the proposed door's otherwise.
	''' PropDoorOps is always read from the proposed door and feeds the post-install open time
	''' column.
	''' </summary>
	Private CurDoorOps As RCDoorsMeasure.DoorOperation
	Private PropDoorOps As RCDoorsMeasure.DoorOperation
	
	''' <summary>
	''' TempDS holds 12 month rows and TempDS2 one "N/A" row. Both use the table name
	''' "RCDoorOperation", so the single table style built in SetTableStyle matches whichever table
	''' is bound.
	''' </summary>
	Private TempDS As System.Data.DataTable
	Private TempDS2 As System.Data.DataTable
	
	''' <summary>
	''' Each value is a column ordinal in both tables and in the grid style. Data_ColumnChanging
	''' compares e.Column.Ordinal against these values, so they must match the order in which the
	''' loops add columns.
	''' </summary>
	Public Enum GridColumns
		MONTH = 0
		TEMP = 1
		HUMID = 2
		INT_TEMP = 3
		WEEKDAY_HRS = 4
		SATURDAY_HRS = 5
		SUNDAY_HRS = 6
		OPEN_PER_HOUR = 7
		OPEN_TIME_E = 8
		OPEN_TIME_P = 9
	End Enum
	
	Public Sub New()
		MyBase.New()
		' A form becomes the default instance when DefInstance builds it, or when it is the entry
		' point's type. The empty Catch covers an assembly whose EntryPoint is Nothing.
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
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		Dim i As Integer
		Dim j As Integer
		Dim Row As DataRow
		
		'Grid setup
		TempDS = New DataTable("RCDoorOperation")
		' Columns are added in enum order, so each column's ordinal equals its GridColumns value.
		For i = 0 To GridColumns.OPEN_TIME_P
			TempDS.Columns.Add(ColNames(i), ColTypes(i))
		Next i
		
		'Add the 12 months
		For i = 0 To 11
			Row = TempDS.NewRow
			For j = 0 To GridColumns.OPEN_TIME_P
				If j = 0 Then
					Row(j) = RCDoorsMeasure.DoorOperation.Month(i)
				Else
					' Placeholder zeros until PopulateDataTable fills the row from the loaded door
					' type.
					Row(j) = 0
				End If
			Next
			TempDS.Rows.Add(Row)
		Next
		
		TempDS2 = New DataTable("RCDoorOperation")
		For i = 0 To GridColumns.OPEN_TIME_P
			TempDS2.Columns.Add(ColNames(i), ColTypes(i))
		Next i
		Row = TempDS2.NewRow
		For j = 0 To GridColumns.OPEN_TIME_P
			If j = 0 Then
				' The single row stands for every month; SaveDataTable copies its values into all
				' 12 month slots.
				Row(j) = "N/A"
			Else
				Row(j) = 0
			End If
		Next
		TempDS2.Rows.Add(Row)
	End Sub
	
	Public Shared Property DefInstance() As RCDoors3
		Get
			' A closed form is disposed, so the getter builds a fresh one instead of returning the
			' dead instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New RCDoors3()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As RCDoors3)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' These names are both the DataColumn names and the MappingName of each grid column style; the
	''' two must match or the column shows nothing.
	''' </summary>
	Private Function ColNames(ByVal col As GridColumns) As String
		Dim RetVal As String = Nothing
		Select Case col
			Case GridColumns.MONTH : RetVal = "Month"
			Case GridColumns.TEMP : RetVal = "Temperature"
			Case GridColumns.INT_TEMP : RetVal = "InteriorTemp" 'F
			Case GridColumns.HUMID : RetVal = "RH" '%
			Case GridColumns.WEEKDAY_HRS : RetVal = "HoursPerWeekday"
			Case GridColumns.SATURDAY_HRS : RetVal = "HoursPerSaturday"
			Case GridColumns.SUNDAY_HRS : RetVal = "HoursPerSunday"
			Case GridColumns.OPEN_PER_HOUR : RetVal = "NumOpenings" 'Openings/Hr
			Case GridColumns.OPEN_TIME_E : RetVal = "TimeDoorStandsOpen" 'min/Hr
			Case GridColumns.OPEN_TIME_P : RetVal = "TimeDoorStandsOpenP" 'min/Hr
		End Select
		ColNames = RetVal
	End Function
	
	''' <summary>
	''' The TEMP and HUMID headers depend on the existing door. If it does not open to conditioned
	''' space the header reads "Ambient"; if it does and opens to a dock it reads "Dock"; otherwise
	''' "Cooler". Plain labels are used while no door type is loaded.
	''' </summary>
	Private Function ColLabels(ByVal col As GridColumns) As String
		Dim RetVal As String = Nothing
		Select Case col
			Case GridColumns.MONTH : RetVal = "Month"
			Case GridColumns.TEMP
				If (CurDoorType Is Nothing) Then
					RetVal = "Temperature"
				ElseIf (Not CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
					RetVal = "Ambient" & vbCrLf & "Temp" & vbCrLf & "(DegF)"
				ElseIf (CurDoorType.ExistingDoor.OpensToDock) Then
					RetVal = "Dock" & vbCrLf & "Temp" & vbCrLf & "(DegF)"
				Else
					RetVal = "Cooler" & vbCrLf & "Temp" & vbCrLf & "(DegF)"
				End If
			Case GridColumns.INT_TEMP : RetVal = "Interior" & vbCrLf & "Temp" & vbCrLf & "(DegF)"
			Case GridColumns.HUMID
				If (CurDoorType Is Nothing) Then
					RetVal = "RH (%)"
				ElseIf (Not CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
					RetVal = "Ambient" & vbCrLf & "RH (%)"
				ElseIf (CurDoorType.ExistingDoor.OpensToDock) Then
					RetVal = "Dock" & vbCrLf & "RH (%)"
				Else
					RetVal = "Cooler" & vbCrLf & "RH (%)"
				End If
			Case GridColumns.WEEKDAY_HRS : RetVal = "Hours/" & vbCrLf & "Weekday"
			Case GridColumns.SATURDAY_HRS : RetVal = "Hours/" & vbCrLf & "Saturday"
			Case GridColumns.SUNDAY_HRS : RetVal = "Hours/" & vbCrLf & "Sunday"
			Case GridColumns.OPEN_PER_HOUR : RetVal = "Openings/" & vbCrLf & "Hour"
			Case GridColumns.OPEN_TIME_E : RetVal = "Open Time" & vbCrLf & "Pre-Install" & vbCrLf & "min/hour"
			Case GridColumns.OPEN_TIME_P : RetVal = "Open Time" & vbCrLf & "Post-Install" & vbCrLf & "min/hour"
		End Select
		ColLabels = RetVal
	End Function
	
	''' <summary>
	''' For example, "0.0" shows 12.34 as 12.3, and "0" shows the integer openings count without
	''' decimals.
	''' </summary>
	Private Function ColFormats(ByVal col As GridColumns) As String
		Dim RetVal As String
		Select Case col
			Case GridColumns.MONTH : RetVal = ""
			Case GridColumns.OPEN_PER_HOUR : RetVal = "0" 'Openings/Hr
			Case Else : RetVal = "0.0"
		End Select
		ColFormats = RetVal
	End Function
	
	''' <summary>
	''' OPEN_PER_HOUR is Int32 and all other numeric columns are Double, which is why
	''' Data_ColumnChanging converts openings with CInt.
	''' </summary>
	Private Function ColTypes(ByVal col As GridColumns) As System.Type
		Dim RetVal As System.Type
		Select Case col
			Case GridColumns.MONTH : RetVal = GetType(System.String)
			Case GridColumns.OPEN_PER_HOUR : RetVal = GetType(System.Int32) 'Openings/Hr
			Case Else : RetVal = GetType(System.Double)
		End Select
		ColTypes = RetVal
	End Function
	
	Private Function ColWidths(ByVal col As GridColumns) As Integer
		Dim RetVal As Integer
		Select Case col
			Case GridColumns.MONTH : RetVal = 70
			Case GridColumns.TEMP : RetVal = 60
			Case GridColumns.INT_TEMP : RetVal = 60 'F
			Case GridColumns.HUMID : RetVal = 60 '%
			Case GridColumns.WEEKDAY_HRS : RetVal = 60
			Case GridColumns.SATURDAY_HRS : RetVal = 60
			Case GridColumns.SUNDAY_HRS : RetVal = 60
			Case GridColumns.OPEN_PER_HOUR : RetVal = 70 'Openings/Hr
			Case GridColumns.OPEN_TIME_E : RetVal = 70 'min/Hr
			Case GridColumns.OPEN_TIME_P : RetVal = 70 'min/Hr
		End Select
		ColWidths = RetVal
	End Function
	
	''' <summary>
	''' Read-only columns for the existing sheet. Month is always locked. TEMP and HUMID are locked
	''' when the door does not open to conditioned space, because PopulateDataTable then fills them
	''' from MeasInfo rather than from the door operation, and SaveDataTable does not write them
	''' back.
	''' </summary>
	Private Function LockExisting(ByVal col As GridColumns) As Boolean
		Dim RetVal As Boolean
		Select Case col
			Case GridColumns.MONTH : RetVal = True
			Case GridColumns.TEMP
				If (CurDoorType Is Nothing) Then
					RetVal = False
				ElseIf (Not CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
					RetVal = True
				Else
					RetVal = False
				End If
			Case GridColumns.HUMID
				If (CurDoorType Is Nothing) Then
					RetVal = False
				ElseIf (Not CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
					RetVal = True
				Else
					RetVal = False
				End If
			Case Else : RetVal = False
		End Select
		LockExisting = RetVal
	End Function
	
	''' <summary>
	''' Every column returns True, so the whole grid is read-only on the proposed sheet.
	''' </summary>
	Private Function LockProposed(ByVal col As GridColumns) As Boolean
		Dim RetVal As Boolean
		Select Case col
			Case Else : RetVal = True
		End Select
		LockProposed = RetVal
	End Function
	
	''' <summary>
	''' Entry point for showing the sheet. bModifiedInit stays True during setup and is cleared just
	''' before the form becomes visible.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByVal bExist As Boolean)
		Dim i As Integer
		
		SpcNavBar1.FinishEnabled = False
		
		bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		' Must be 0 before LoadData, which reads MeasInfo.DoorTypes(iDoorNum).
		iDoorNum = 0
		bExisting = bExist
		iMonth = 0
		LoadData()
		
		cmbLineItem.Items.Clear()
		' Items are numbered from 1 for display, while iDoorNum uses the zero-based SelectedIndex.
		' Setting SelectedIndex to 0 requires at least one door type and fires
		' cmbLineItem_SelectedIndexChanged.
		For i = 1 To MeasInfo.NumDoorTypes
			cmbLineItem.Items.Add(i)
		Next
		
		cmbLineItem.SelectedIndex = 0
		iDoorNum = 0
		
		Dim iMeasTypeID As GlobalVars.MeasureType
		Dim iNumForms As Short
		iMeasTypeID = GlobalVars.MeasureType.MEAS_RAPID_CLOSE_DOOR
		' Used in the header as "Sheet 4 of N" for existing mode or "Sheet 5 of N" for proposed
		' mode.
		iNumForms = Utils.SheetsPerMeasure(iMeasTypeID, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
		
		
		Dim strMeasureName As String
		strMeasureName = DatabaseFuncs.MeasureTypeIDToStr(iMeasTypeID)
		
		SetTableStyle(DataGrid1, False, New System.Collections.Specialized.BitVector32(0))
		If (bExisting) Then
			Call Utils.SetFormHeader(Me, strMeasureName, "Sheet 4 of " & CStr(iNumForms))
			lblExistingProposed.Text = "Door Operation"
		Else
			Call Utils.SetFormHeader(Me, strMeasureName, "Sheet 5 of " & CStr(iNumForms))
			lblExistingProposed.Text = "Proposed Door Operation"
		End If
		
		bModifiedInit = False
		Me.Visible = True
		
		' In step-by-step entry mode, a result of 1 from ProcessStepByStep moves on at once as if
		' Next were clicked.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If (ProcessStepByStep(Me) = 1) Then cmdNextPage_Click(Me, New System.EventArgs())
		End If
	End Sub
	
	''' <summary>
	''' Reads the site and measure names with parameterised commands; if no row is found, the label
	''' keeps its previous text. The measure is then loaded and shown for door type iDoorNum.
	''' </summary>
	Private Sub LoadData()
		Dim RS As ADODB.Recordset
		Dim Cmd As ADODB.Command
		
		Cmd = New ADODB.Command
		Cmd.ActiveConnection = WorkingDatabase
		Cmd.CommandText = "SELECT Name FROM Site WHERE ID=?"
		Cmd.Parameters.Append(Cmd.CreateParameter("ID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, CInt(iCurSiteID)))
		RS = Cmd.Execute()
		If (Not RS.EOF) Then lblSiteName.Text = RS.Fields("Name").Value
		RS.Close()
		
		Cmd = New ADODB.Command
		Cmd.ActiveConnection = WorkingDatabase
		Cmd.CommandText = "SELECT Name FROM Measure WHERE ID=?"
		Cmd.Parameters.Append(Cmd.CreateParameter("ID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, CInt(iCurMeasureID)))
		RS = Cmd.Execute()
		If (Not RS.EOF) Then lblMeasureName.Text = RS.Fields("Name").Value
		RS.Close()
		
		If (MeasInfo Is Nothing) Then
			MeasInfo = New RCDoorsMeasure.RapidCloseDoorMeasure
		End If
		
		' Handlers are removed first, so PopulateDataTable's writes bypass the range checks and do
		' not set bModified.
		UnbindControls()
		
		MeasInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
		
		CurDoorType = MeasInfo.DoorTypes(iDoorNum)
		' IIf evaluates both arguments, so both ExistingDoor.Operation and ProposedDoor.Operation
		' are read whichever is chosen.
		CurDoorOps = IIf(bExisting, CurDoorType.ExistingDoor.Operation, CurDoorType.ProposedDoor.Operation)
		PropDoorOps = CurDoorType.ProposedDoor.Operation
		
		PopulateDataTable()
		
		RebindControls()
	End Sub
	
	''' <summary>
	''' Grid values are copied into MeasInfo before SaveToDB. The missing-data flag for this form is
	''' recorded even when no measure is loaded.
	''' </summary>
	Private Sub SaveData()
		Dim MissingData As String
		
		If Not (MeasInfo Is Nothing) Then
			UnbindControls()
			SaveDataTable()
			
			MeasInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
			
			RebindControls()
		End If
		
		MissingData = Utils.GetMissingFields(Me)
		If Not (MissingData = "") Then
			Call DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
			Call DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub
	
	''' <summary>
	''' Nothing is saved unless CheckRequired passes. After saving, RCDoors1 refreshes its display
	''' and navigation returns to the previous page.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		
		'Can't save item & run the next page unless all required fields are populated
		If (Not Utils.CheckRequired(Me)) Then
			Exit Sub
		End If
		SaveData()
		Utils.SavePosition(Me, False)
		Call RCDoors1.DefInstance.UpdateFormDisplay()
		FormStack.GotoPrevPage(Me)
	End Sub
	
	''' <summary>
	''' After copying the working database, LoadData reloads the measure and redisplays the current
	''' iDoorNum.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
		LoadData()
	End Sub
	
	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Utils.PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
		Utils.SavePosition(Me, False)
	End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Utils2.SetFormColors(Me)
		Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)
	End Sub
	
	''' <summary>
	''' Catches the window close command; the low four bits of wParam are masked off before
	''' comparing with SC_CLOSE. If HandleQueryUnload returns False, the message is not passed on
	''' and the form stays open.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As Message)
		Const WM_SYSCOMMAND As Integer = &H112
		Const SC_CLOSE As Integer = &HF060
		If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
			If Not (Utils.HandleQueryUnload(Me)) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub
	
	''' <summary>
	''' Binds the grid to TempDS when MonthlyOps is set, otherwise to TempDS2. Turning off AllowNew
	''' and AllowDelete keeps the row count fixed at 12 or 1. Setting chkHasMonthlyOps.Checked here
	''' can fire its CheckedChanged handler, which sets MonthlyOps to the same value it already has.
	''' </summary>
	Private Sub RebindControls()
		If Not CurDoorType Is Nothing Then
			chkHasMonthlyOps.Checked = CurDoorType.MonthlyOps
			If (CurDoorType.MonthlyOps And Not TempDS Is Nothing) Then
				DataGrid1.DataSource = TempDS
				Dim PropGridCur As CurrencyManager = CType(BindingContext(DataGrid1.DataSource, DataGrid1.DataMember), CurrencyManager)
				Dim dv As DataView = PropGridCur.List
				dv.AllowNew = False
				dv.AllowDelete = False
				' Paired with the RemoveHandler calls in UnbindControls so each table has at most
				' one subscription at a time.
				AddHandler TempDS.ColumnChanging, AddressOf Data_ColumnChanging
			End If
			
			If (Not CurDoorType.MonthlyOps And Not TempDS2 Is Nothing) Then
				DataGrid1.DataSource = TempDS2
				Dim PropGridCur As CurrencyManager = CType(BindingContext(DataGrid1.DataSource, DataGrid1.DataMember), CurrencyManager)
				Dim dv As DataView = PropGridCur.List
				dv.AllowNew = False
				dv.AllowDelete = False
				AddHandler TempDS2.ColumnChanging, AddressOf Data_ColumnChanging
			End If
			
			SetTableStyle(DataGrid1, False, New System.Collections.Specialized.BitVector32(0))
		End If
	End Sub
	
	Private Sub UnbindControls()
		' RemoveHandler on a delegate that is not subscribed does nothing, so this is harmless
		' when a table was never bound.
		RemoveHandler TempDS.ColumnChanging, AddressOf Data_ColumnChanging
		RemoveHandler TempDS2.ColumnChanging, AddressOf Data_ColumnChanging
		
		' Clears only bindings on top-level controls; the grid's DataSource is replaced in
		' RebindControls instead.
		For Each ctrl As Control In Me.Controls
			ctrl.DataBindings.Clear()
		Next ctrl
	End Sub
	
	
	''' <summary>
	''' And binds tighter than Or in the test below, so a column is read-only when bReadOnly is set,
	''' or LockExisting applies on the existing sheet, or LockProposed applies on the proposed
	''' sheet.
	''' </summary>
	Private Sub SetTableStyle(ByVal dg As System.Windows.Forms.DataGrid, ByVal bReadOnly As Boolean, ByVal Highlights As System.Collections.Specialized.BitVector32)
		Dim ts As System.Windows.Forms.DataGridTableStyle
		Dim GridCol As System.Windows.Forms.DataGridTextBoxColumn
		
		Dim i As Integer
		
		'Set up a DataGridTableStyle
		ts = New System.Windows.Forms.DataGridTableStyle
		
		ts.MappingName = "RCDoorOperation"
		ts.HeaderBackColor = dg.HeaderBackColor
		ts.HeaderFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
		ts.HeaderForeColor = dg.HeaderForeColor
		
		For i = 0 To GridColumns.OPEN_TIME_P
			If (bReadOnly Or LockExisting(i) And bExisting Or LockProposed(i) And Not bExisting) Then
				GridCol = New TalmeZo.ReadonlyColumn
			Else
				GridCol = New System.Windows.Forms.DataGridTextBoxColumn
			End If
			GridCol.MappingName = ColNames(i)
			GridCol.HeaderText = ColLabels(i)
			GridCol.Width = ColWidths(i)
			If (TypeOf GridCol Is TalmeZo.ReadonlyColumn) Then
				' Read-only columns get a light grey background, RGB 224,224,224, to set them
				' apart from editable ones.
				CType(GridCol, TalmeZo.ReadonlyColumn).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
			End If
			GridCol.Format = ColFormats(i)
			ts.GridColumnStyles.Add(GridCol)
		Next
		
		' A DataGrid cannot hold two table styles with the same MappingName, so the old style is
		' cleared before the rebuilt one is added.
		dg.TableStyles.Clear()
		dg.TableStyles.Add(ts)
	End Sub
	
	''' <summary>
	''' Fills both tables every time, whatever MonthlyOps is, so toggling the checkbox shows current
	''' values. TempDS2 takes only the month-index-0 values. TEMP and HUMID come from MeasInfo's
	''' indexer and AverageHumid when the door does not open to conditioned space, and from
	''' CurDoorOps otherwise.
	''' </summary>
	Private Sub PopulateDataTable()
		Dim i As Integer
		
		For i = 0 To 11
			If Not (CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
				TempDS.Rows(i).Item(GridColumns.TEMP) = MeasInfo(i)
				TempDS.Rows(i).Item(GridColumns.HUMID) = MeasInfo.AverageHumid(i)
			Else
				TempDS.Rows(i).Item(GridColumns.TEMP) = CurDoorOps(i)
				TempDS.Rows(i).Item(GridColumns.HUMID) = CurDoorOps.OutsideHumid(i)
			End If
			
			TempDS.Rows(i).Item(GridColumns.INT_TEMP) = CurDoorOps.InsideTemp(i)
			TempDS.Rows(i).Item(GridColumns.WEEKDAY_HRS) = CurDoorOps.HoursPerDay(i)
			TempDS.Rows(i).Item(GridColumns.SATURDAY_HRS) = CurDoorOps.HoursPerSaturday(i)
			TempDS.Rows(i).Item(GridColumns.SUNDAY_HRS) = CurDoorOps.HoursPerSunday(i)
			TempDS.Rows(i).Item(GridColumns.OPEN_PER_HOUR) = CurDoorOps.OpeningsPerHour(i)
			TempDS.Rows(i).Item(GridColumns.OPEN_TIME_E) = CurDoorOps.TimeDoorStandsOpen(i)
			TempDS.Rows(i).Item(GridColumns.OPEN_TIME_P) = PropDoorOps.TimeDoorStandsOpen(i)
		Next
		
		If Not (CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
			TempDS2.Rows(0).Item(GridColumns.TEMP) = MeasInfo(0)
			TempDS2.Rows(0).Item(GridColumns.HUMID) = MeasInfo.AverageHumid(0)
		Else
			TempDS2.Rows(0).Item(GridColumns.TEMP) = CurDoorOps(0)
			TempDS2.Rows(0).Item(GridColumns.HUMID) = CurDoorOps.OutsideHumid(0)
		End If
		
		TempDS2.Rows(0).Item(GridColumns.INT_TEMP) = CurDoorOps.InsideTemp(0)
		TempDS2.Rows(0).Item(GridColumns.WEEKDAY_HRS) = CurDoorOps.HoursPerDay(0)
		TempDS2.Rows(0).Item(GridColumns.SATURDAY_HRS) = CurDoorOps.HoursPerSaturday(0)
		TempDS2.Rows(0).Item(GridColumns.SUNDAY_HRS) = CurDoorOps.HoursPerSunday(0)
		TempDS2.Rows(0).Item(GridColumns.OPEN_PER_HOUR) = CurDoorOps.OpeningsPerHour(0)
		TempDS2.Rows(0).Item(GridColumns.OPEN_TIME_E) = CurDoorOps.TimeDoorStandsOpen(0)
		TempDS2.Rows(0).Item(GridColumns.OPEN_TIME_P) = PropDoorOps.TimeDoorStandsOpen(0)
		
	End Sub
	
	''' <summary>
	''' Writes back only on the existing sheet. The same grid values go to both CurDoorOps and
	''' PropDoorOps, except the open time columns, which split pre-install to CurDoorOps and
	''' post-install to PropDoorOps. Temperature and humidity are written only for doors opening to
	''' conditioned space.
	''' </summary>
	Private Sub SaveDataTable()
		Dim i As Integer
		
		If (CurDoorType.MonthlyOps) Then
			For i = 0 To 11
				If bExisting Then
					If (CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
						CurDoorOps(i) = TempDS.Rows(i).Item(GridColumns.TEMP)
						PropDoorOps(i) = TempDS.Rows(i).Item(GridColumns.TEMP)
						CurDoorOps.OutsideHumid(i) = TempDS.Rows(i).Item(GridColumns.HUMID)
						PropDoorOps.OutsideHumid(i) = TempDS.Rows(i).Item(GridColumns.HUMID)
					End If
					CurDoorOps.InsideTemp(i) = TempDS.Rows(i).Item(GridColumns.INT_TEMP)
					CurDoorOps.HoursPerDay(i) = TempDS.Rows(i).Item(GridColumns.WEEKDAY_HRS)
					
					CurDoorOps.HoursPerSaturday(i) = TempDS.Rows(i).Item(GridColumns.SATURDAY_HRS)
					CurDoorOps.HoursPerSunday(i) = TempDS.Rows(i).Item(GridColumns.SUNDAY_HRS)
					
					CurDoorOps.OpeningsPerHour(i) = TempDS.Rows(i).Item(GridColumns.OPEN_PER_HOUR)
					CurDoorOps.TimeDoorStandsOpen(i) = TempDS.Rows(i).Item(GridColumns.OPEN_TIME_E)
					
					PropDoorOps.InsideTemp(i) = TempDS.Rows(i).Item(GridColumns.INT_TEMP)
					PropDoorOps.HoursPerDay(i) = TempDS.Rows(i).Item(GridColumns.WEEKDAY_HRS)
					
					PropDoorOps.HoursPerSaturday(i) = TempDS.Rows(i).Item(GridColumns.SATURDAY_HRS)
					PropDoorOps.HoursPerSunday(i) = TempDS.Rows(i).Item(GridColumns.SUNDAY_HRS)
					
					PropDoorOps.OpeningsPerHour(i) = TempDS.Rows(i).Item(GridColumns.OPEN_PER_HOUR)
					PropDoorOps.TimeDoorStandsOpen(i) = TempDS.Rows(i).Item(GridColumns.OPEN_TIME_P)
				End If
			Next 
		Else
			' Single-row mode spreads one value over the year; for example, 10 weekday hours in
			' TempDS2 sets HoursPerDay(0) through HoursPerDay(11) to 10.
			For i = 0 To 11
				If bExisting Then
					If (CurDoorType.ExistingDoor.OpensToConditionedSpace) Then
						CurDoorOps(i) = TempDS2.Rows(0).Item(GridColumns.TEMP)
						PropDoorOps(i) = TempDS2.Rows(0).Item(GridColumns.TEMP)
						
						CurDoorOps.OutsideHumid(i) = TempDS2.Rows(0).Item(GridColumns.HUMID)
						PropDoorOps.OutsideHumid(i) = TempDS2.Rows(0).Item(GridColumns.HUMID)
					End If
					CurDoorOps.InsideTemp(i) = TempDS2.Rows(0).Item(GridColumns.INT_TEMP)
					CurDoorOps.HoursPerDay(i) = TempDS2.Rows(0).Item(GridColumns.WEEKDAY_HRS)
					
					CurDoorOps.HoursPerSaturday(i) = TempDS2.Rows(0).Item(GridColumns.SATURDAY_HRS)
					CurDoorOps.HoursPerSunday(i) = TempDS2.Rows(0).Item(GridColumns.SUNDAY_HRS)
					
					CurDoorOps.OpeningsPerHour(i) = TempDS2.Rows(0).Item(GridColumns.OPEN_PER_HOUR)
					CurDoorOps.TimeDoorStandsOpen(i) = TempDS2.Rows(0).Item(GridColumns.OPEN_TIME_E)
					
					PropDoorOps.InsideTemp(i) = TempDS2.Rows(0).Item(GridColumns.INT_TEMP)
					PropDoorOps.HoursPerDay(i) = TempDS2.Rows(0).Item(GridColumns.WEEKDAY_HRS)
					
					PropDoorOps.HoursPerSaturday(i) = TempDS2.Rows(0).Item(GridColumns.SATURDAY_HRS)
					PropDoorOps.HoursPerSunday(i) = TempDS2.Rows(0).Item(GridColumns.SUNDAY_HRS)
					
					PropDoorOps.OpeningsPerHour(i) = TempDS2.Rows(0).Item(GridColumns.OPEN_PER_HOUR)
					PropDoorOps.TimeDoorStandsOpen(i) = TempDS2.Rows(0).Item(GridColumns.OPEN_TIME_P)
				End If
			Next 
		End If
	End Sub
	
	Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
		
	End Sub
	
	''' <summary>
	''' The grid is saved into the current door type before iDoorNum changes; reversing the order
	''' would write these edits into the newly selected door type.
	''' </summary>
	Private Sub cmbLineItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
		
		If Not (MeasInfo Is Nothing) Then
			UnbindControls()
			SaveDataTable()
			iDoorNum = cmbLineItem.SelectedIndex
			CurDoorType = MeasInfo.DoorTypes(iDoorNum)
			CurDoorOps = IIf(bExisting, CurDoorType.ExistingDoor.Operation, CurDoorType.ProposedDoor.Operation)
			PropDoorOps = CurDoorType.ProposedDoor.Operation
			PopulateDataTable()
			RebindControls()
		End If
	End Sub
	
	''' <summary>
	''' Out-of-range input is clamped to the nearest limit instead of rejected; for example, 30
	''' weekday hours becomes 24 and a message box is shown. TEMP and INT_TEMP are not
	''' range-checked. SetColumnError with an empty msg clears any earlier error on that cell.
	''' </summary>
	Private Sub Data_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
		
		Dim msg As String = ""
		bModified = True
		Dim value As Double
		
		If e.Column.Ordinal = GridColumns.WEEKDAY_HRS Then
			value = e.ProposedValue
			If value < 0 Or value > 24 Then
				e.ProposedValue = IIf(value < 0, 0, 24)
				msg = "Hours/weekday must be between 0 and 24."
			End If
		End If
		
		If e.Column.Ordinal = GridColumns.SATURDAY_HRS Then
			value = e.ProposedValue
			If value < 0 Or value > 24 Then
				e.ProposedValue = IIf(value < 0, 0, 24)
				msg = "Hours/Saturday must be between 0 and 24."
			End If
		End If
		
		If e.Column.Ordinal = GridColumns.SUNDAY_HRS Then
			value = e.ProposedValue
			If value < 0 Or value > 24 Then
				e.ProposedValue = IIf(value < 0, 0, 24)
				msg = "Hours/Sunday must be between 0 and 24."
			End If
		End If
		
		If e.Column.Ordinal = GridColumns.OPEN_PER_HOUR Then
			value = CInt(e.ProposedValue)
			If value < 0 Or value > 120 Then
				e.ProposedValue = IIf(value < 0, 0, 120)
				msg = "Openings/hour must be between 0 and 120."
			End If
		End If
		
		If e.Column.Ordinal = GridColumns.OPEN_TIME_E Then
			value = e.ProposedValue
			If value < 0 Or value > 60 Then
				e.ProposedValue = IIf(value < 0, 0, 60)
				msg = "Door open time must be between 0 and 60 minutes/hour."
			End If
		End If
		
		If e.Column.Ordinal = GridColumns.OPEN_TIME_P Then
			value = e.ProposedValue
			If value < 0 Or value > 60 Then
				e.ProposedValue = IIf(value < 0, 0, 60)
				msg = "Door open time must be between 0 and 60 minutes/hour."
			End If
		End If
		
		If e.Column.Ordinal = GridColumns.HUMID Then
			value = e.ProposedValue
			If value < 0 Or value > 100 Then
				e.ProposedValue = IIf(value < 0, 0, 100)
				msg = "RH must be between 0 and 100%."
			End If
		End If
		
		If Not msg = "" Then Call MsgBox(msg, MsgBoxStyle.Exclamation, "CALRENEX")
		e.Row.SetColumnError(e.Column, msg)
	End Sub
	
	''' <summary>
	''' SaveDataTable runs while the old table is still the source and MonthlyOps has its old value;
	''' only then is the flag flipped and the other table bound. For example, turning monthly on in
	''' existing mode copies the single row into all 12 months, so TempDS shows 12 identical rows.
	''' </summary>
	Private Sub chkHasMonthlyOps_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHasMonthlyOps.CheckedChanged
		bModified = True
		
		'Need to update and re-bind the control.
		UnbindControls()
		SaveDataTable()
		PopulateDataTable()
		CurDoorType.MonthlyOps = chkHasMonthlyOps.Checked
		RebindControls()
	End Sub
End Class
