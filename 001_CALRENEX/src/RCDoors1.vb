Option Strict Off
Option Explicit On

Friend Class RCDoors1
	Inherits System.Windows.Forms.Form
	'**********************************************************************************
	'   Written:  12/29/98
	'   Revisions:
	'
	'   This form contains the measure specific data entry fields.
	'**********************************************************************************

	Private Shared m_vb6FormDefInstance As RCDoors1
	Private Shared m_InitializingDefInstance As Boolean

	'Current project, sponsor, site, and measure ID's
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short

	Private WithEvents MeasInfo As RCDoorsMeasure.RapidCloseDoorMeasure

	''' <summary>
	''' These five arrays run in parallel, and index i describes the same column in each one. They
	''' must keep the same length and order, because PopulateDataTable writes the cells by position.
	''' </summary>
	Private ColNames() As String = {"DoorTypeNum", "BldgID", "NumDoors", "OpensTo", _
									"AnnualHours", "OpenClose1E", "OpenClose2E", "KWHE", _
									"OpenClose1P", "OpenClose2P", "KWHP"}
	Private ColLabels() As String = {"Door" & vbCrLf & "Type", "Bldg ID", "Qty", "Opens To", _
									 "Annual Op" & vbCrLf & "Hours", "Open-Close1" & vbCrLf & "Time", _
									 "Open-Close2" & vbCrLf & "Time", "kWh/" & vbCrLf & "Door", _
									 "Open-Close1" & vbCrLf & "Time", "Open-Close2" & vbCrLf & "Time", _
									 "kWh/" & vbCrLf & "Door"}
	Private ColFormats() As String = {"0", "", "0", "", "#,###.0", "#.0", "#.0", "###,###.0", _
									  "#.0", "#.0", "###,###.0"}
	Private ColTypes() As Type = {GetType(Integer), GetType(String), GetType(Integer), _
								  GetType(String), GetType(Double), GetType(Double), _
								  GetType(Double), GetType(Double), GetType(Double), _
								  GetType(Double), GetType(Double)}
	Private ColWidths() As Integer = {40, 90, 60, 90, 70, 80, 80, 55, 80, 80, 55}

	Private TempDS As DataTable

	Public Sub New()
		MyBase.New()
		' DefInstance sets m_InitializingDefInstance so that the instance it creates registers
		' itself. Otherwise only the first instance of the start-up form becomes the default one.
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

		TempDS = New DataTable("RCDoor")
		Dim i As Integer
		For i = 0 To ColNames.GetUpperBound(0)
			TempDS.Columns.Add(ColNames(i), ColTypes(i))
		Next
	End Sub

	Public Shared Property DefInstance() As RCDoors1
		Get
			' A closed form is disposed, so a fresh one is created in its place.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New RCDoors1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As RCDoors1)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

		SpcNavBar1.FinishEnabled = False
		' bModifiedInit is held True only while this method loads. Save and UpdateFormDisplay call
		' LoadData without it.
		bModifiedInit = True

		'Save project, sponsor, site, and measure ID's
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID

		'Load data from database
		LoadData()

		'Update form header with measure type and sheet number
		Dim iNumSheets As Short = SheetsPerMeasure(MeasureType.MEASURE_RAPID_CLOSE_DOOR, CalcMethod.METHOD_MEASURED_SAVINGS)
		Dim sMeasureType As String = MeasureTypeIDToStr(MeasureType.MEASURE_RAPID_CLOSE_DOOR)

		SetTableStyle(DataGrid1, False, New Collections.Specialized.BitVector32(0))

		SetFormHeader(Me, sMeasureType, "Sheet 1 of " & CStr(iNumSheets))

		bModifiedInit = False

		Me.Visible = True

		'If we are in step by step entry mode, then call the function to prompt
		'  the user for input
		If iEntryMode = DataEntryMode.MODE_STEP Then
			' A return of 1 moves on as if Next were pressed, including its required-field and
			' city checks.
			If ProcessStepByStep(Me) = 1 Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub

	Private Sub LoadData()
		Dim rs As ADODB.Recordset

		'Go to the database, load the site and measure names; then update the form
		rs = WorkingDatabase.Execute("SELECT Name FROM Site WHERE ID=" & CStr(iCurSiteID))
		' When no row matches, the label keeps its earlier text.
		If Not rs.EOF Then
			lblSiteName.Text = rs.Fields("Name").Value
		End If
		rs.Close()

		rs = WorkingDatabase.Execute("SELECT Name FROM Measure WHERE ID=" & CStr(iCurMeasureID))
		If Not rs.EOF Then
			lblMeasureName.Text = rs.Fields("Name").Value
		End If
		rs.Close()

		'Next, unbind the controls; load data into the RapidCloseDoor object from the database
		'  then load form controls
		If MeasInfo Is Nothing Then
			MeasInfo = New RCDoorsMeasure.RapidCloseDoorMeasure()
		End If
		' The bindings are cleared before loading and added again afterwards. Adding a second Text
		' binding to txtNumTypes would throw, so RebindControls must always follow UnbindControls.
		UnbindControls()
		MeasInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)

		PopulateDataTable()

		RebindControls()

	End Sub

	Private Sub SaveData()
		Dim sFormName As String
		Dim sMissingData As String
		Dim tType As GlobalVars.FormType


		'First, update the data in the databaseobject
		If Not MeasInfo Is Nothing Then
			UnbindControls()
			MeasInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
			RebindControls()
		End If

		'Check to see if data is missing on this form; if so, update the
		'zipped database appropriately
		sMissingData = GetMissingFields(Me)
		If sMissingData <> "" Then
			sFormName = Me.Name
			tType = FormType.FORM_MEASURE
			SetMissingData(sFormName, iCurMeasureID, tType, True)
			Me.Name = sFormName
		Else
			sFormName = Me.Name
			tType = FormType.FORM_MEASURE
			SetMissingData(sFormName, iCurMeasureID, tType, False)
			Me.Name = sFormName
		End If

	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		'First, ask if the user really wants to quit entering data
		If Not ExitMeasure(Me) Then Exit Sub

		'Unload this form and bring back the previous page
		SavePosition(Me, False)
		GotoPrevPage(Me)

		'Load the appropriate parent form
		Select Case iSubmitLevel
			' For SUBMIT_1YEAR and SUBMIT_INSTALL, no parent form is shown after GotoPrevPage.
			Case SubmittalLevel.SUBMIT_1YEAR

			Case SubmittalLevel.SUBMIT_PRELIM

				'Show the Measure Selection form
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)

			Case SubmittalLevel.SUBMIT_APP
				'Show the Measure Selection form
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)

			Case SubmittalLevel.SUBMIT_INSTALL

		End Select
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

		'First, save the data
		SaveData()

		'Goto the current sheet of the generic measure form
		SavePosition(Me, False)
		GotoMainPage(Me)

	End Sub

	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

		'First, make sure that required fields are filled
		If Not CheckRequired(Me) Then Exit Sub

		If validCity() = False Then Exit Sub

		'Second, save the data
		SaveData()

		'Show the next sheet of the generic measure form
		SavePosition(Me, False)
		RCDoors4.DefInstance.Show()
		PushForm(Me)
		Me.Visible = False
		RCDoors4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub

	Protected Function validCity() As Boolean

		' With a DropDownList, empty text means no city was chosen.
		If cmbCity.Text = String.Empty Or cmbCity.Text Is Nothing Then
			MsgBox("Please select a city to continue", , "City Is Required")
			Return False
		Else
			Return True
		End If
	End Function

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

		'Save the data, then reload it from the database to the form
		SaveData()
		' The form is reloaded after the copy so that it shows what was stored.
		CopyFromWorkingDB(Nothing)

		LoadData()

	End Sub

	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		SavePosition(Me, False)
	End Sub

	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		SetFormColors(Me)
		SavePosition(Me, False)
		PositionForm(Me, False)

		'Set the enter and keypress functions for textboxes
		AddHandler txtNumTypes.Enter, AddressOf TextBox_Enter
		AddHandler txtNumTypes.KeyPress, AddressOf TextBox_Integer

		'View Calcs button is only visible for debugging
		Dim oSavedConfig As New AppConfig()
		' When the setting is absent, this defaults to False.
		cmdViewCalcs.Visible = CBool(oSavedConfig.GetValue("RCDViewCalcs", GetType(Boolean), False))

		Dim cbox As ComboBox = cmbCity
		LoadWeatherList(cbox)
		cmbCity = cbox

		'Load data into the rapid door closing measure object and populate form controls
		DoFormDisplay(0, 0, 0, 0)

		'Set the tooltips for each control
		SetToolTips(Me)

	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' Passing the message on is what closes the window, so returning early cancels the close.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If HandleQueryUnload(Me) = False Then
				Return
			Else
				MyBase.WndProc(m)
			End If
		Else
			MyBase.WndProc(m)
		End If
	End Sub

	'**
	' Rebind all controls on the form to the storage objects
	'**
	Private Sub RebindControls()
		'Rebind the general form controls to the database object
		If Not MeasInfo Is Nothing Then
			txtNumTypes.DataBindings.Add("Text", MeasInfo, "NumDoorTypes")
			' With a DropDownList, setting Text selects the matching item. That fires
			' cmbCity_SelectedIndexChanged, which sets bModified and writes the same city back to
			' MeasInfo.
			cmbCity.Text = MeasInfo.City
		End If

		'Rebind the data grid
		If Not TempDS Is Nothing Then
			DataGrid1.DataSource = TempDS
			' The grid shows only rows built by PopulateDataTable, so the user cannot add or
			' delete rows.
			With DirectCast(BindingContext.Item(DataGrid1.DataSource, DataGrid1.DataMember), CurrencyManager)
				With DirectCast(.List, DataView)
					.AllowNew = False
					.AllowDelete = False
				End With
			End With
		End If

	End Sub

	'**
	' Unbind all controls on the form to the storage objects
	'**
	Private Sub UnbindControls()

		With Me.Controls
			' This clears only the direct children of the form. Labels inside fraHeader keep their
			' bindings.
			For Each obj As Control In Me.Controls
				obj.DataBindings.Clear()
			Next
		End With


	End Sub

	Private Sub cmdExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExisting.Click
		'First, save the data
		SaveData()

		'Show the next sheet of the generic measure form
		SavePosition(Me, False)
		RCDoors2.DefInstance.Show()
		PushForm(Me)
		Me.Visible = False
		' True opens the existing-door sheet and False opens the proposed one.
		RCDoors2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID, True)
	End Sub

	Private Sub cmdProposed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProposed.Click
		'First, save the data
		SaveData()

		'Show the next sheet of the generic measure form
		SavePosition(Me, False)
		RCDoors2.DefInstance.Show()
		PushForm(Me)
		Me.Visible = False
		RCDoors2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID, False)
	End Sub

	Public Sub UpdateFormDisplay()
		LoadData()
	End Sub

	Private Sub txtNumTypes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumTypes.TextChanged
		bModified = True
	End Sub

	Private Sub SetTableStyle(ByVal dg As System.Windows.Forms.DataGrid, ByVal bReadOnly As Boolean, ByVal Highlights As Collections.Specialized.BitVector32)
		Dim ts As New DataGridTableStyle
		Dim tcs As DataGridTextBoxColumn
		Dim i As Integer

		' The spans 5 + 3 + 3 must add up to the 11 grid columns, and the order must match
		' ColNames: five shared columns, then three existing, then three proposed.
		With DataGridHeader1
			.Cells(0).Text = ""
			.Cells(0).ColSpan = 5
			.Cells(1).Text = "Existing"
			.Cells(1).ColSpan = 3
			.Cells(2).Text = "Proposed"
			.Cells(2).ColSpan = 3
		End With

		' This must equal the DataTable name given in New, or the grid ignores the style and shows
		' default columns.
		ts.MappingName = "RCDoor"
		ts.HeaderBackColor = dg.HeaderBackColor
		ts.HeaderFont = New Font("Arial", 8, FontStyle.Bold)
		ts.HeaderForeColor = dg.HeaderForeColor

		For i = 0 To ColNames.GetUpperBound(0)
			tcs = New TalmeZo.ReadonlyColumn
			tcs.MappingName = ColNames(i)
			tcs.HeaderText = ColLabels(i)
			tcs.Width = ColWidths(i)

			' Bit i of Highlights marks column i, so the mask is 2 ^ i; for example, column 3
			' (Opens To) is tested with mask 8. All 11 columns fit in the 32-bit vector.
			' DoFormDisplay passes an empty vector, so no header gets an asterisk.
			If Highlights(CInt(2 ^ i)) Then
				tcs.HeaderText = "*" & tcs.HeaderText
			End If

			DirectCast(tcs, TalmeZo.ReadonlyColumn).BackColor = System.Drawing.Color.White
			tcs.Format = ColFormats(i)

			ts.GridColumnStyles.Add(tcs)
		Next

		dg.TableStyles.Clear()
		dg.TableStyles.Add(ts)
	End Sub


	Private Sub PopulateDataTable()
		Dim d As Integer
		Dim ThisDoor As RCDoorsMeasure.DoorType
		Dim r As DataRow
		Dim oFormatter As New RCDoorsMeasure.RCDoorsFormatter

		' DoEvents lets the wait cursor paint before the rows are rebuilt.
		Cursor = Cursors.WaitCursor
		Application.DoEvents()

		If MeasInfo Is Nothing = False Then

			' Rows are cleared and rebuilt in full each time. A count of zero leaves the grid
			' empty.
			TempDS.Rows.Clear()

			For d = 0 To MeasInfo.NumDoorTypes - 1
				ThisDoor = MeasInfo.DoorTypes(d)
				r = TempDS.NewRow

				' Door types are shown numbered from 1, while DoorTypes is indexed from 0.
				r.Item(0) = d + 1
				r.Item(1) = ThisDoor.ExistingDoor.BuildingID
				r.Item(2) = ThisDoor.NumDoors
				' The enum is turned into text because the column is typed String.
				r.Item(3) = oFormatter.Format("enum", ThisDoor.ExistingDoor.OpensTo, Nothing)
				r.Item(4) = ThisDoor.ExistingDoor.Operation.AnnualOpHours
				r.Item(5) = ThisDoor.ExistingDoor.OpenCloseTime1
				r.Item(6) = ThisDoor.ExistingDoor.OpenCloseTime2
				' kWh is computed while the row is filled and is not read from stored data.
				r.Item(7) = ThisDoor.ExistingDoor.CalcAnnualKWh()
				r.Item(8) = ThisDoor.ProposedDoor.OpenCloseTime1
				r.Item(9) = ThisDoor.ProposedDoor.OpenCloseTime2
				r.Item(10) = ThisDoor.ProposedDoor.CalcAnnualKWh()

				TempDS.Rows.Add(r)

			Next
		End If

		Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' A new door count pushed from txtNumTypes through its binding rebuilds every grid row.
	''' </summary>
	Private Sub MeasInfo_NumDoorTypesChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MeasInfo.NumDoorTypesChanged
		PopulateDataTable()

	End Sub

	Private Sub cmbCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
		' During Form_Load the city list is filled before MeasInfo exists, so the selection
		' changes it causes are ignored here.
		If MeasInfo Is Nothing = False Then
			bModified = True
			MeasInfo.City = cmbCity.Text
		End If

	End Sub

	Private Sub cmdOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOperation.Click

		'First, save the data
		SaveData()

		'Show the next sheet of the generic measure form
		SavePosition(Me, False)
		RCDoors3.DefInstance.Show()
		PushForm(Me)
		Me.Visible = False
		RCDoors3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID, True)

	End Sub

	Private Sub cmdViewCalcs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcs.Click
		'First, save the data
		SaveData()

		'Show the next sheet of the generic measure form
		SavePosition(Me, False)
		RCDoors4a.DefInstance.Show()
		PushForm(Me)
		Me.Visible = False
		RCDoors4a.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)


	End Sub
End Class
