''' <summary>
''' Shows the fourth sheet for a thermal oxidizer measure: it loads the measure from the working
''' database, runs its savings calculation and lists the detailed existing-versus-proposed results
''' in a flex grid. DoFormDisplay is the entry point, and it stores the project, sponsor, site and
''' measure IDs that the load, save and navigation code all reuse. Every navigation handler saves
''' the measure before leaving. Moving forward sets the measure field to Nothing, so reactivating
''' the form reloads it from the database. RebindControls recalculates and redraws the grid, but
''' only while a measure is loaded.
''' </summary>
Friend Class frmThermalOxidizers3a
	Inherits System.Windows.Forms.Form
	Implements SPCFormWithRebind
	
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	Private fElecIncentRate As Double
	Private fGasIncentRate As Double
	Private IntermediateRes As DataTable
	
    Private m_ThermalOxMeasure As ThermalOxidizerMeasure

	''' <summary>
	''' The new form becomes the shared default only when DefInstance is constructing it, or when
	''' this form type declares the program entry point. Any exception from the reflection check is
	''' swallowed, and the field is then left unchanged.
	''' </summary>
	Public Sub New()
		MyBase.New()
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

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmThermalOxidizers3a
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns a single shared form, and builds a new one when none exists or the last one was
	''' disposed. The flag raised around construction lets the constructor record the new form as
	''' the default.
	''' </summary>
	Public Shared Property DefInstance() As frmThermalOxidizers3a
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmThermalOxidizers3a()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

    ''' <summary>
    ''' The ByRef IDs are only read here. They are kept in fields so that LoadData, SaveData and the
    ''' next sheet all use the same measure.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short) Implements SPCFormWithRebind.DoFormDisplay
        Me.iCurProjID = iProjID
        Me.iCurSponID = iSponID
        Me.iCurSiteID = iSiteID
        Me.iCurMeasureID = iMeasID

        ' Disable Finish buttons on form
        SpcNavBar1.FinishEnabled = False

        ' Set Form Header Labels (e.g. "Sheet 4 of 4")
        Dim sheets As Short = Utils.SheetsPerMeasure(GlobalVars.MeasureType.MEASURE_THERMALOXIDIZERS, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(GlobalVars.MeasureType.MEASURE_THERMALOXIDIZERS), "Sheet 4 of " & sheets)

        ' Load the data into the form
        LoadData()

        ' Must follow LoadData, because CalcSavings does nothing while the measure field is
        ' Nothing.
        CalcSavings()
       
        ' Display the form
        Visible = True
        Refresh()

        ' In step-by-step entry mode, a return value of 1 from ProcessStepByStep advances straight
        ' to the next sheet.
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
                Call cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        ' Display application help
		Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Save all data on the screen to the working db - note that data validation
        ' is not done.
        SaveData()
        ' SaveData has already written to the working database, so the copy picks up the current
        ' screen values.
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Save data and return to prev screen
		SaveData()
		UnbindControls()
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
	End Sub
	''' <summary>
	''' The order matters. Saving and unbinding happen before the form is hidden and pushed on the
	''' stack, and the measure is cleared so Form_Activated reloads it when the user comes back. The
	''' next sheet receives the same four IDs.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Save data, then make visible the next sheet in sequence
		SaveData()
		Utils.SavePosition(Me, False)
		UnbindControls()
        frmThermalOxidizers4.DefInstance.Show()
		FormStack.PushForm(Me)
		Visible = False
        m_ThermalOxMeasure = Nothing
        frmThermalOxidizers4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Set background colors
        Utils2.SetFormColors(Me)

        ' Position the form on the screen
        Utils.PositionForm(Me, False)

        ' Set standard tooltips
        FormStack.SetToolTips(Me)
    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
        ' The field is Nothing after Next was used, so returning to this sheet reloads fresh data.
        If m_ThermalOxMeasure Is Nothing Then
            LoadData()
        End If

    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub LoadData()
        m_ThermalOxMeasure = New ThermalOxidizerMeasure
        m_ThermalOxMeasure.LoadFromDatabase(iCurMeasureID, GlobalVars.WorkingDatabase)

    End Sub

    ''' <summary>
    ''' Needs a loaded measure; every caller reaches this only after DoFormDisplay or Form_Activated
    ''' has run LoadData.
    ''' </summary>
    Private Sub SaveData()
        m_ThermalOxMeasure.SaveToDatabase(iCurMeasureID, GlobalVars.WorkingDatabase)
    End Sub

    ''' <summary>
    ''' Recalculates the measure, writes the header row, then inserts one grid row per result row
    ''' starting at row 1.
    ''' </summary>
    Private Function CalcSavings() As Boolean

        If Not m_ThermalOxMeasure Is Nothing Then
            Call m_ThermalOxMeasure.CalcSavings()
            IntermediateRes = m_ThermalOxMeasure.GetDetailedResults()

            AxMSFlexGrid1.Row = 0
            AxMSFlexGrid1.Col = 0
            AxMSFlexGrid1.Text = "Parameter"
            AxMSFlexGrid1.Col = 1
            AxMSFlexGrid1.Text = "Existing"
            AxMSFlexGrid1.Col = 2
            AxMSFlexGrid1.Text = "Proposed"
            AxMSFlexGrid1.set_ColWidth(0, 4500)
            AxMSFlexGrid1.set_ColWidth(1, 1600)
            AxMSFlexGrid1.set_ColWidth(2, 1600)

            Dim i As Integer = 1
            ' Column 0 of each result row is the label. Columns 1 and 2 are shown with thousands
            ' separators and two decimals, so 12345.6 appears as "12,345.60".
            For Each row As DataRow In IntermediateRes.Rows
                AxMSFlexGrid1.AddItem(CStr(row.Item(0)), i)
                AxMSFlexGrid1.Row = i
                AxMSFlexGrid1.Col = 1
                AxMSFlexGrid1.Text = Format(row.Item(1), "#,##0.00")
                AxMSFlexGrid1.Col = 2
                AxMSFlexGrid1.Text = Format(row.Item(2), "#,##0.00")
                i = i + 1
            Next

            ' Blank remainder of rows if data from last result was more than needed for this calc
            Do Until AxMSFlexGrid1.Rows <= i
                AxMSFlexGrid1.Row = 0
                ' Removes surplus rows left from a longer earlier result. For example, a grid with
                ' 10 rows and 6 results ends with i = 7, so rows 9, 8 and 7 are removed, leaving
                ' 7.
                AxMSFlexGrid1.RemoveItem(AxMSFlexGrid1.Rows - 1)
            Loop

        End If
    End Function

    ''' <summary>
    ''' Only controls placed directly on the form lose their bindings; controls nested inside
    ''' containers keep theirs.
    ''' </summary>
    Private Sub UnbindControls()
        For Each unbind As Control In Me.Controls
            unbind.DataBindings.Clear()
        Next
    End Sub


    Public Sub RebindControls() Implements SPCFormWithRebind.RebindControls
        If Not m_ThermalOxMeasure Is Nothing Then
            Call CalcSavings()

        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Intercept closing of window
        ' This is required to disable closing a window using the system box icon and
        ' ALT-F4 keystroke
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        ' The low four bits of wParam are masked off before comparing with SC_CLOSE. When
        ' HandleQueryUnload returns False, the message is dropped and the window stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not Utils.HandleQueryUnload(Me) Then
                ' Ignore close command
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub
End Class
