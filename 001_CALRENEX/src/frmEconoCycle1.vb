' Edits the economizer-cycle details of one measure and passes the user on to the building form.
' DoFormDisplay stores the project, sponsor, site and measure IDs, fills the cooling-system list
' and the sheet header, then calls LoadData. LoadData finds the detail record through the
' EconoCycleMeasure row, reads it into CurEconoCycleInfo and copies it into the controls. Each
' control's change handler writes its value back into CurEconoCycleInfo and sets
' GlobalVars.bModified. SaveData writes the record and the missing-data flag. Home and Next call
' SaveData before moving on, while Back does not save.
Option Strict Off
Option Explicit On
Friend Class frmEconoCycle1
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	''' <summary>
	''' Shared default instance returned by DefInstance, so other forms can reach this form without
	''' holding a reference to it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmEconoCycle1
	''' <summary>
	''' True only while the DefInstance getter is building a new form, so the constructor adopts
	''' that object as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		' The first instance becomes the default when DefInstance creates it, or when this form's
		' type declares the entry point. The empty Catch ignores failures such as a Nothing
		' EntryPoint.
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
	End Sub

	Public Shared Property DefInstance() As frmEconoCycle1
		Get
			' A disposed form is replaced with a new one, so callers always get a form they can
			' show after it has been closed.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmEconoCycle1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmEconoCycle1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
#Region "Form Module Variables"
    ''' <summary>
    ''' IDs kept from DoFormDisplay for the SQL in LoadData, the missing-data flag and the hand-off
    ''' to the next form.
    ''' </summary>
    Dim iCurProjID, iCurSponID, iCurSiteID As Short
    Dim iCurMeasureID As Short
    ''' <summary>
    ''' Key of the detail record loaded and saved through EconoCycle. It stays 0 when the measure
    ''' has no EconoCycleMeasure row.
    ''' </summary>
    Dim iCurEconoCycle As Short
    Dim iCurBuilding As Short

    ''' <summary>
    ''' Working copy of the detail record. The control handlers edit it and SaveData writes it.
    ''' </summary>
    Dim CurEconoCycleInfo As EconoCycle.EconoCycleInfo
#End Region

    ' Displays an existing survey for editing/reorganizing
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        Dim iCalcMethod, iTotalSheets As Short
        Dim i As Object

        'Defaults
        SpcNavBar1.FinishEnabled = False           'Don't allow finish on this sheet

        ' Raised while controls are filled from the database, because setting their Text raises
        ' the same change handlers that user edits do.
        GlobalVars.bModifiedInit = True   ' loading data from database

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        Utils.LoadCoolSystemType(cboClgSysType, GlobalVars.MeasureType.TYPE_HVAC)

        ' The total comes from the measure's type under the measured-savings method. A total of 3,
        ' for example, gives the header "Sheet 1 of 3".
        iTotalSheets = Utils.SheetsPerMeasure(DatabaseFuncs.LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)

        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_ECONO_CYCLE), "Sheet 1 of " & CStr(iTotalSheets))

        LoadData()

        GlobalVars.bModifiedInit = False  ' done loading data from database
        Me.Visible = True          ' show the form

        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            ' In step mode, an OK from the step-by-step prompt advances as if Next were clicked,
            ' so CheckRequired still gates the move.
            If InputBoxFuncs.ProcessStepByStep(Me) = MsgBoxResult.Ok Then cmdNextPage_Click(Me, New System.EventArgs())
        End If
    End Sub

    Private Sub LoadData()
        Dim rs As ADODB.Recordset

        ' The IDs are Short values, so only numeric text is concatenated into these queries.
        rs = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & CStr(iCurSiteID))
        If Not rs.EOF Then
            lblSiteName.Text = Utils.SafeCStr(rs.Fields("Name"))
        End If
        rs.Close()

        rs = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & CStr(iCurMeasureID))
        If Not rs.EOF Then
            lblMeasureName.Text = Utils.SafeCStr(rs.Fields("Name"))
        End If
        rs.Close()

        ' If no row exists, iCurEconoCycle stays 0, as on a newly created form.
        iCurEconoCycle = 0
        iCurBuilding = 0
        ' The row is keyed by the measure ID and gives the detail and building record IDs.
        rs = WorkingDatabase.Execute("SELECT * FROM EconoCycleMeasure WHERE ID=" & CStr(iCurMeasureID))
        If Not rs.EOF Then
            iCurEconoCycle = SafeCInt(rs.Fields("EconoCycleDetail"))
            iCurBuilding = SafeCInt(rs.Fields("BuildingDetail"))
        End If

        rs.Close()

        ' The detail is loaded even when iCurEconoCycle is 0. Each control assignment below raises
        ' its handler, which writes the value straight back into CurEconoCycleInfo.
        EconoCycle.LoadEconoCycleDetail(iCurEconoCycle, CurEconoCycleInfo)
        txtNumberofUnits.Text = CStr(CurEconoCycleInfo.NumUnits)
        txtSizeTons.Text = CStr(CurEconoCycleInfo.Size)
        ' EffUnits is stored 1-based, so a stored 2 selects index 1. The handler below adds the 1
        ' back.
        cboEffUnits.SelectedIndex = CurEconoCycleInfo.EffUnits - 1
        txtEffciency.Text = CStr(CurEconoCycleInfo.Efficiency)
        cboClgSysType.Text = SystemTypeIDToString(CurEconoCycleInfo.SysType)

        ' Modulating is stored as the list position itself, with no offset.
        cboModOnOff.SelectedIndex = CurEconoCycleInfo.Modulating
        cboEconoType.Text = Utils.EconomizerTypeToStr(CurEconoCycleInfo.EconoType)

    End Sub

    Private Sub SaveData()
        ' The record is written under the key found by LoadData. The missing-data flag is then set
        ' from whether any required field on the form is empty.
        EconoCycle.SaveEconoCycleDetail(iCurEconoCycle, CurEconoCycleInfo, 1)

        If Utils.GetMissingFields(Me) = "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        End If
    End Sub

    Private Sub cboClgSysType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboClgSysType.SelectedIndexChanged
        GlobalVars.bModified = True   ' database is modified
        CurEconoCycleInfo.SysType = CShort(SystemTypeStringToID(cboClgSysType.Text))
    End Sub

    Private Sub cboEconoType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboEconoType.SelectedIndexChanged
        GlobalVars.bModified = True   ' database is modified
        CurEconoCycleInfo.EconoType = CShort(Utils.EconomizerStrToType(cboEconoType.Text))
    End Sub

    Private Sub cboEffUnits_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboEffUnits.SelectedIndexChanged
        GlobalVars.bModified = True   ' database is modified
        ' Inverse of the -1 in LoadData, keeping the stored value 1-based.
        CurEconoCycleInfo.EffUnits = CShort(cboEffUnits.SelectedIndex + 1)     ' start indexing at 1
    End Sub

    Private Sub cboModOnOff_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboModOnOff.SelectedIndexChanged
        GlobalVars.bModified = True   ' database is modified
        CurEconoCycleInfo.Modulating = CShort(cboModOnOff.SelectedIndex)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' back out of form
        If Not FormStack.ExitMeasure(Me) Then Exit Sub
        Utils.SavePosition(Me, False)

        FormStack.GotoPrevPage(Me)
        ' Only the preliminary and application levels reopen frmMeasureData1 for this measure. The
        ' 1-year and install levels do nothing further after GotoPrevPage.
        Select Case GlobalVars.iSubmitLevel
            Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
            Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
        End Select
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        ' show online help
        Utils.HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' return to main menu
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' save changes
        SaveData()

        ' After saving, the working data is copied back and the form is reloaded, so the controls
        ' show the stored values.
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub frmEconoCycle1_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub frmEconoCycle1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)

        ' populate ComboBoxes with enum descriptions
        cboEconoType.Items.Clear()
        cboEconoType.Items.Add(Utils.EconomizerTypeToStr(GlobalVars.EconomizerType.INTEGRATED))
        cboEconoType.Items.Add(Utils.EconomizerTypeToStr(GlobalVars.EconomizerType.NONINTEGRATED))
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of a WM_SYSCOMMAND wParam are used by the system, so the value is
        ' masked with 65520 (0xFFF0) before it is compared with SC_CLOSE. Returning without
        ' calling the base cancels the close.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And 65520) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub lblTotalTons_Click()

    End Sub

    Private Sub txtEffciency_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEffciency.TextChanged
        GlobalVars.bModified = True
        CurEconoCycleInfo.Efficiency = Utils.SafeCDbl(txtEffciency.Text)
    End Sub

    Private Sub txtEffciency_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEffciency.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        ' The extra parentheses pass a copy of the text. A KeyAscii set to 0 means the key was
        ' rejected, and Handled then stops it from reaching the box.
        Utils.TBDoubleOnly((txtEffciency.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNumberofUnits_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumberofUnits.TextChanged
        GlobalVars.bModified = True
        CurEconoCycleInfo.NumUnits = CShort(SafeCInt(txtNumberofUnits.Text))
    End Sub

    Private Sub txtNumberofUnits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumberofUnits.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Utils.TBIntegerOnly((txtNumberofUnits.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSizeTons_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSizeTons.TextChanged
        GlobalVars.bModified = True
        CurEconoCycleInfo.Size = SafeCDbl(txtSizeTons.Text)
    End Sub

    Private Sub txtSizeTons_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSizeTons.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Utils.TBIntegerOnly((txtSizeTons.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' A failed required-field check leaves the user on this sheet with nothing saved.
        If Not CheckRequired(Me) Then
            Exit Sub
        End If
        SaveData()
        Utils.SavePosition(Me, False)

        ' The next form is shown and this one is pushed and hidden before the next form loads its
        ' data for the same IDs.
        frmBuildingDef1.DefInstance.Show()
        FormStack.PushForm(Me)
        Me.Visible = False
        frmBuildingDef1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Function SystemTypeStringToID(ByVal s As String) As Integer
        ' Returns ID in CoolSystemType table based on name
        SystemTypeStringToID = LookupIntegerField("ID", _
         "CoolSystemType", _
         "Name='" & Replace(s, "'", "''") & "'", _
         0, Nothing)
    End Function

    Private Function SystemTypeIDToString(ByVal i As Integer) As String
        ' Returns name in CoolSystemType table based on ID
        SystemTypeIDToString = LookupStringField("Name", "CoolSystemType", "ID=" & CStr(i), "", Nothing)
    End Function
End Class
