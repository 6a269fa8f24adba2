Option Strict Off
Option Explicit On
''' <summary>
''' Monthly operating data of one tank item of a refrigerated-tank insulation measure: average
''' refrigerant and tank inside temperatures (F) and operating days, kept in DataPerMonth through
''' TankinsItem. Opened from Tankins2, to which it returns.
''' </summary>
Friend Class Tankins3
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance of the form, created on first use and replaced whenever the previous
	''' one has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As Tankins3
	''' <summary>
	''' True only while the constructor runs inside DefInstance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	Private iCurTankinsItemIdx As Short
	Private iCurTankinsItem As TankinsMeasureFuncs.TankinsItem
	''' <summary>
	''' Holds one row per month, with rows 0 to 11 matching month index m. SaveData reads columns 1
	''' to 3 by position, so the column order set in New must stay as it is.
	''' </summary>
	Private tblMonths As New DataTable("TankinsMonths")

	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' The month name column is read-only, so only the three numeric columns can be edited in
		' the grid.
		tblMonths.Columns.Add("Month", GetType(String)).ReadOnly = True
		tblMonths.Columns.Add("Refrigerant Temp (F)", GetType(Double))
		tblMonths.Columns.Add("Inside Tank Temp (F)", GetType(Double))
		tblMonths.Columns.Add("Operating Days", GetType(Double))
		grdMonths.DataSource = tblMonths
	End Sub

	Public Shared Property DefInstance() As Tankins3
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Tankins3()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Tankins3)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' bModifiedInit stays True while LoadData fills the grid and is cleared before the form is
	''' shown. Finish is disabled because Back, Next and Home are the ways out.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef iLineItem As Short, ByRef sTitle As String, ByRef sSheet As String)
		SpcNavBar1.FinishEnabled = False
		bModifiedInit = True
		iCurProjID = iProjID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		iCurTankinsItemIdx = iLineItem
		' An empty title falls back to the refrigerated-tank measure type name, and an empty sheet
		' falls back to "Sheet 3".
		Call Utils.SetFormHeader(Me, IIf(sTitle = "", MeasureTypeIDToStr(MeasureType.TYPE_REFRIGERATED_TANK), sTitle), IIf(sSheet = "", "Sheet 3", sSheet))
		LoadData()
		bModifiedInit = False
		Me.Visible = True
		Me.Refresh()
	End Sub

	Private Sub LoadData()
		Dim m As Integer
		' A new item is created on every load, so values from a previously shown tank item are not
		' carried over.
		iCurTankinsItem = New TankinsMeasureFuncs.TankinsItem
		iCurTankinsItem.LoadFromDatabase(iCurMeasureID, iCurTankinsItemIdx)
		lblItemDesc.Text = iCurTankinsItem.Description
		' Clearing first keeps exactly twelve rows, so Rows(m) in SaveData is the row for month m.
		tblMonths.Rows.Clear()
		For m = 0 To 11
			tblMonths.Rows.Add(Utils.DMonthName(m), iCurTankinsItem.AvgRefrigerantTemp(m), iCurTankinsItem.AvgInsideTemp(m), iCurTankinsItem.OperDaysMonth(m))
		Next
	End Sub

	Private Sub SaveData()
		Dim m As Integer
		' Commits a cell that is still being edited. Without this, the last value typed could be
		' missing from tblMonths when it is read below.
		grdMonths.EndEdit()
		For m = 0 To 11
			iCurTankinsItem.AvgRefrigerantTemp(m) = SafeCDbl(tblMonths.Rows(m)(1))
			iCurTankinsItem.AvgInsideTemp(m) = SafeCDbl(tblMonths.Rows(m)(2))
			iCurTankinsItem.OperDaysMonth(m) = SafeCDbl(tblMonths.Rows(m)(3))
		Next
		iCurTankinsItem.SaveToDatabase(iCurMeasureID, iCurTankinsItemIdx)
		' The form is flagged as having missing data when GetMissingFields returns a non-empty
		' string.
		Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, GetMissingFields(Me) <> "")
	End Sub

	''' <summary>
	''' Tankins2 reloads its item, so its next save keeps the data entered here.
	''' </summary>
	Private Sub ReturnToTank()
		Call Utils.SavePosition(Me, False)
		Tankins2.DefInstance.UpdateFormDisplay()
		Call FormStack.GotoPrevPage(Me)
	End Sub

	Private Sub Tankins3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub Tankins3_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' Intercepts WM_SYSCOMMAND with SC_CLOSE, the window's close command. The low four bits
		' are masked off before comparing. If HandleQueryUnload returns False, the message is
		' dropped and the form stays open.
		If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	''' <summary>
	''' Back saves as well, so it behaves the same as Next.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		ReturnToTank()
	End Sub

	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		SaveData()
		ReturnToTank()
	End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Call Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
		' Unlike ReturnToTank, this goes straight to the main page without refreshing Tankins2.
		SaveData()
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoMainPage(Me)
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
		' Reloads the item so the grid shows the values as they now stand in the database.
		LoadData()
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub
End Class
