Option Strict Off
Option Explicit On
''' <summary>
''' The rapid-close doors calculation by month: existing and proposed refrigeration kWh of all
''' doors (number of doors times DoorDefinition.UsageKWh) and the difference. Read-only view;
''' Back and Next return to RCDoors1.
''' </summary>
Friend Class RCDoors4a
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As RCDoors4a
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurMeasureID As Short
	''' <summary>
	''' Every column is text, so the numbers are formatted before they go into the grid.
	''' </summary>
	Private tblCalcs As New DataTable("RCDoorCalcs")

	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' The columns are added once when the form is built. Only the rows are rebuilt on each
		' display.
		tblCalcs.Columns.Add("Month", GetType(String))
		tblCalcs.Columns.Add("Existing kWh", GetType(String))
		tblCalcs.Columns.Add("Proposed kWh", GetType(String))
		tblCalcs.Columns.Add("Saved kWh", GetType(String))
		grdCalcs.DataSource = tblCalcs
		grdCalcs.ReadOnly = True
	End Sub

	Public Shared Property DefInstance() As RCDoors4a
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New RCDoors4a()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As RCDoors4a)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim MeasInfo As New RCDoorsMeasure.RapidCloseDoorMeasure
		Dim i, m As Integer
		Dim dExist, dProp As Double
		' Finish is off because this view has no Finish handler and stores nothing.
		SpcNavBar1.FinishEnabled = False
		iCurMeasureID = iMeasID
		Call Utils.SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_RAPID_CLOSE_DOORS), "Calculations")
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iMeasID, "", Nothing)
		' The door data is read from the working database, so it reflects the edits made so far in
		' this session.
		MeasInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
		' Clearing the rows first keeps a repeated display from appending a second set of twelve
		' months.
		tblCalcs.Rows.Clear()
		' The month index 0 to 11 is passed both to UsageKWh and to DMonthName, giving one row per
		' month.
		For m = 0 To 11
			' Both totals are reset for each month, so each row holds only that month's sum over
			' all door types.
			dExist = 0
			dProp = 0
			For i = 0 To MeasInfo.NumDoorTypes - 1
				' For example, 4 doors using 150 kWh each in a month add 600 to that month's
				' existing total.
				dExist += MeasInfo.DoorTypes(i).NumDoors * MeasInfo.DoorTypes(i).ExistingDoor.UsageKWh(m)
				dProp += MeasInfo.DoorTypes(i).NumDoors * MeasInfo.DoorTypes(i).ProposedDoor.UsageKWh(m)
			Next
			' Saved kWh is taken from the unrounded totals, and each column is rounded on its own.
			' For example, 600.6 and 200.4 show as "601" and "200", with a saved value of "400".
			tblCalcs.Rows.Add(Utils.DMonthName(m), Format(dExist, "#,##0"), Format(dProp, "#,##0"), Format(dExist - dProp, "#,##0"))
		Next
		Me.Visible = True
		Me.Refresh()
	End Sub

	Private Sub RCDoors4a_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	''' <summary>
	''' Back and Next both return to the previous page without saving, since this view changes
	''' nothing.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked, SpcNavBar1.NextClicked
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoPrevPage(Me)
	End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Call Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoMainPage(Me)
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		' Save only copies the working database, because this form computes nothing that needs
		' storing.
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
	End Sub
End Class
