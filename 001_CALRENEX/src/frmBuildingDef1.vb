' Shows and saves the building details for one measure: building type, weather city, vintage,
' areas, floor count and a weekly on/off schedule with its yearly hours. DoFormDisplay is the
' entry point: it records the project, sponsor, site and measure IDs, picks the measure's table,
' finds the linked BuildingDetail row and calls LoadData. LoadData fills the controls from
' BuildingDetail and StartStopTimes. SaveData writes them back, creating rows with the next free
' ID when none are linked. The navigation handlers call SaveData before leaving the page, and Next
' also runs CheckRanges and CheckRequired before moving to a page chosen by measure type.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmBuildingDef1
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmBuildingDef1
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the single shared form, building a new one when none exists yet or the last one has
	''' been disposed. m_InitializingDefInstance is True only while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmBuildingDef1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmBuildingDef1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmBuildingDef1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	'Locional variables to keep track of.
	Dim iCurProjID As Short
	''' <summary>
	''' These IDs come from DoFormDisplay and are passed on unchanged to the next page through
	''' CallDoFormDisplay.
	''' </summary>
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	''' <summary>
	''' BuildingDetail row linked to the measure. Zero or less means no row is linked yet, and
	''' SaveData then creates a row and links it.
	''' </summary>
	Dim iCurBldgID As Short
	''' <summary>
	''' Picks both the measure table in DoFormDisplay and the results page in cmdNextPage_Click.
	''' </summary>
	Dim iCurMeasType As MeasureType
	''' <summary>
	''' Set in LoadData from the engine's measure info. ReloadBuildings and ReloadVintages use it to
	''' limit the lists, so it must be set before either runs.
	''' </summary>
	Dim iEngageMeasure As Integer
	''' <summary>
	''' Name of the table that holds this measure's BuildingDetail link. "Unknown" makes LoadData
	''' skip and SaveData exit at once.
	''' </summary>
	Dim sMeasureTable As String
	''' <summary>
	''' StartStopTimes row read from BuildingDetail. Zero or less makes SaveData append a new row;
	''' LoadData sets -1 when no building row exists.
	''' </summary>
	Dim iStartStopID As Short
	
    ''' <summary>
    ''' Runs when the user picks a type and also when LoadData calls it directly, so the vintage
    ''' list and the floor lock follow the loaded type.
    ''' </summary>
    Private Sub cboBuildingType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboBuildingType.SelectedIndexChanged
        Dim iIndex As Integer
        Dim iMinFl, iMaxFl As Integer

        'Set modification flag
        bModified = True

        'Enable or disable the custom button
        If InStr(cboBuildingType.Text, "(Custom)") > 0 Then
            cmdCustomBldg.Enabled = True
        Else
            cmdCustomBldg.Enabled = False
        End If
        ' Rebuilds the vintage list for the new type, keeping the current vintage only if the new
        ' type still allows it.
        ReloadVintages()

        iIndex = EngageEngine.EngageEngine.BuildingStr2ID(cboBuildingType.Text)
        iMinFl = EngageEngine.EngageEngine.LookupBuildingMinFloors(iIndex)
        iMaxFl = EngageEngine.EngageEngine.LookupBuildingMaxFloors(iIndex)
        ' A type whose minimum and maximum floors match gets a fixed count: min 3 and max 3 writes
        ' "3" and locks the box. Otherwise the box is unlocked and keeps whatever it held.
        If iMinFl = iMaxFl Then
            txtNumFloors.Text = CStr(iMinFl)
            Call EnableControl(txtNumFloors, False)
        Else
            Call EnableControl(txtNumFloors, True)
        End If
    End Sub
	
    Private Sub cboCity_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCity.SelectedIndexChanged

        'Set modification flag
        bModified = True

    End Sub
	
    ''' <summary>
    ''' "No" unlocks all seven day rows. Any other choice locks each day from index 0 to 24, which
    ''' UpdateAnnualHours counts as 24 hours a day: 168 × 365/7 = 8760.0 hours.
    ''' </summary>
    Private Sub cmb24Hour_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb24Hour.SelectedIndexChanged
        Dim i As Short

        If cmb24Hour.Text = "No" Then
            'If 24 hour, grey out start and stop times
            For i = 0 To 6
                txtOnTime(i).Enabled = True
                txtOffTime(i).Enabled = True
            Next i
        Else
            For i = 0 To 6
                txtOnTime(i).Enabled = False
                txtOnTime(i).SelectedIndex = 0
                txtOffTime(i).Enabled = False
                txtOffTime(i).SelectedIndex = 24
            Next i
            ' Hours are recomputed only on this branch. On the "No" branch the text stays until an
            ' on or off time changes.
            UpdateAnnualHours()
        End If


    End Sub
	
	
    Private Sub cmdCustomBldg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCustomBldg.Click
        '----------------------------------------------------------------------
        'This button is going to be disabled.
        '----------------------------------------------------------------------
        Exit Sub


    End Sub
	
	
    ''' <summary>
    ''' Saves and stores the window position before going back, so edits are kept without the range
    ''' checks that Next runs.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me)
        GotoPrevPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        'Give the user help
        HandleHelpButton(Me)
    End Sub

    ''' <summary>
    ''' Same save order as Back, then goes to the main page.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me)
        GotoMainPage(Me)
    End Sub
	

    ''' <summary>
    ''' Leaves only when a type is chosen, the values pass CheckRanges and CheckRequired, and (for
    ''' the non-custom path) RunEngage returns True. Any failure keeps the user here.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim frmNext As System.Windows.Forms.Form

        'Make sure that our user has actually selected a building
        '75001 Select New Building
        If 0 And (cboBuildingType.SelectedIndex = cboBuildingType.Items.Count - 1) Then
            MsgBox("'New Building' is an invalid building type selection.  Please select another building type or click 'Edit Custom Building' to create a new building.")
            Exit Sub
        End If
        ' An empty or blank type gives BuildingStr2ID nothing to look up, so it is stopped here
        ' before the range checks use it.
        If (Trim(cboBuildingType.Text) = "") Then
            MsgBox("Please select a valid building type to continue.")
            Exit Sub
        End If

        If Not CheckRanges() Then Exit Sub
        If Not CheckRequired(Me) Then Exit Sub

        ' The data is saved before the next page opens so that page and RunEngage read the current
        ' values from the working database.
        SaveData()
        SavePosition(Me)
        ' A custom profile goes to the second building page. Any other profile runs the
        ' calculation and goes straight to the results page for the measure type.
        If cmbCustomProfile.Text = "Custom" Then
            frmNext = frmBuildingDef2.DefInstance
            frmNext.Show()
            ' The form is pushed before being hidden, so Back on the next page can return here.
            PushForm(Me)
            Me.Visible = False
            CallDoFormDisplay(Me.iCurProjID, Me.iCurSponID, Me.iCurSiteID, Me.iCurMeasureID, frmNext)
        Else
            ' When RunEngage returns False nothing happens and the page stays open.
            If RunEngage(iCurMeasureID, Me) Then
                ' HVAC, chiller VSD, economizer and cooling tower VSD share one results page. VSD,
                ' boiler and low-SHGC windows each have their own. Any other type shows an error
                ' and stays here.
                If iCurMeasType = MeasureType.TYPE_HVAC Then
                    frmNext = frmHVACClgUnit2a.DefInstance
                ElseIf iCurMeasType = MeasureType.TYPE_CHILLER_VSD Then
                    frmNext = frmHVACClgUnit2a.DefInstance
                ElseIf iCurMeasType = MeasureType.TYPE_VSD Then
                    frmNext = frmHvacVSD2.DefInstance
                ElseIf iCurMeasType = MeasureType.TYPE_ECONO_CYCLE Then
                    frmNext = frmHVACClgUnit2a.DefInstance
                ElseIf iCurMeasType = MeasureType.TYPE_COOLING_TOWER_VSD Then
                    frmNext = frmHVACClgUnit2a.DefInstance
                ElseIf iCurMeasType = MeasureType.TYPE_BOILER Then
                    frmNext = frmNewBoiler3.DefInstance
                ElseIf iCurMeasType = MeasureType.TYPE_LOW_SHGC_WINDOWS Then
                    frmNext = LowSHGCWindows2.DefInstance
                Else
                    MsgBox("The results page for this measure type is not available.  Please contact the Custom Calculation Tool support team at helpdesk@calctool.example.", MsgBoxStyle.Critical, "CALRENEX")
                    Exit Sub
                End If
                frmNext.Show()
                PushForm(Me)
                Me.Visible = False
                CallDoFormDisplay(Me.iCurProjID, Me.iCurSponID, Me.iCurSiteID, Me.iCurMeasureID, frmNext)
            End If
        End If

    End Sub
	
	

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub

    ''' <summary>
    ''' SaveData runs first so the working database holds the current edits before
    ''' CopyFromWorkingDB. LoadData then refills the controls and picks up any IDs that SaveData
    ''' created.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        Call CopyFromWorkingDB(Nothing)
        Call LoadData()
    End Sub

    Private Sub frmBuildingDef1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Call PositionForm(Me)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        'Save our position
        SavePosition(Me)
    End Sub

  
    ''' <summary>
    ''' Load fills the city list, so it must run before LoadData sets cboCity.SelectedIndex. 24-hour
    ''' defaults to its first entry until LoadData reads the schedule.
    ''' </summary>
    Private Sub frmBuildingDef1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Call SetFormColors(Me)
        Call LoadWeatherList(cboCity)
        cmb24Hour.SelectedIndex = 0
        Call PositionForm(Me)
        Call SetToolTips(Me)
    End Sub
	
    '75001 NEW BUILDING SCREENS
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_SYSCOMMAND with SC_CLOSE is sent by the title-bar close button or the system menu.
        ' When HandleQueryUnload returns False the message is dropped and the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            ' The low four bits of wParam are used by Windows itself, so the command is masked
            ' with &HFFF0 before it is compared with SC_CLOSE.
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub


    ''' <summary>
    ''' bModifiedInit stays True while the controls are filled, covering the change handlers that
    ''' fire during LoadData, and is cleared after loading.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, _
                         ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim sTemp As String
        Dim sMeasType As String
        Dim iNumSheets As Short

        'Disable Finish until the last page
        SpcNavBar1.FinishEnabled = False

        bModifiedInit = True
        'Setup variables for the current project
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        iCurMeasType = LookupMeasureType(iCurMeasureID)
        iNumSheets = SheetsPerMeasure(iCurMeasType)
        sMeasType = MeasureTypeIDToStr(iCurMeasType)
        ' The header shows the page before the last one of this measure: three sheets gives "Sheet
        ' 2 of 3".
        sTemp = String.Format("Sheet {0} of {1}", iNumSheets - 1, iNumSheets)

        ' Several HVAC-type measures share HVACMeasure. An unrecognised type gets "Unknown", which
        ' makes LoadData and SaveData skip all database work for this page.
        If iCurMeasType = MeasureType.TYPE_HVAC Then
            sMeasureTable = "HVACMeasure"
        ElseIf iCurMeasType = MeasureType.TYPE_CHILLER_VSD Then
            sMeasureTable = "HVACMeasure"
        ElseIf iCurMeasType = MeasureType.TYPE_VSD Then
            sMeasureTable = "VSDMeasure"
        ElseIf iCurMeasType = MeasureType.TYPE_ECONO_CYCLE Then
            sMeasureTable = "HVACMeasure"
        ElseIf iCurMeasType = MeasureType.TYPE_COOLING_TOWER_VSD Then
            sMeasureTable = "HVACMeasure"
        ElseIf iCurMeasType = MeasureType.TYPE_BOILER Then
            sMeasureTable = "BoilerDetail"
        ElseIf iCurMeasType = MeasureType.TYPE_LOW_SHGC_WINDOWS Then
            sMeasureTable = "LowSHGCWindowsMeasure"
        Else
            sMeasureTable = "Unknown"
            MsgBox("An error has occurred on reaching this page.  Please contact the Custom Calculation " & _
                    "Tool support team at helpdesk@calctool.example.", MsgBoxStyle.Critical, "CALRENEX")
        End If

        Dim tb, fl, cr As String
        Dim EarlyRetFlag As Short

        'EarlyRetirement check -- Set dynamic early retirement flag
        If iProjectYear >= 2004 Then
            tb = "EarlyRetirement"
            fl = "Measure"
            cr = "ID=" & CStr(iCurMeasureID)
            EarlyRetFlag = LookupIntegerField(tb, fl, cr, 0)
            If EarlyRetFlag > 0 Then
                sMeasType = "Early Retirement of " & sMeasType
            End If
        End If

        Call SetFormHeader(Me, sMeasType, sTemp)

        If sMeasureTable <> "Unknown" Then
            ' Reads the BuildingDetail column of the measure's row. With no row the default -1
            ' makes LoadData clear the form and SaveData create a new building.
            iCurBldgID = LookupIntegerField("BuildingDetail", sMeasureTable, "ID=" & CStr(iCurMeasureID), -1)
            Call LoadData()
        End If
        bModifiedInit = False

        Me.Visible = True
        Me.Refresh()

        ' In step-by-step mode, when ProcessStepByStep returns 1 the page moves on at once as if
        ' Next were clicked, including its checks and save.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills the controls from the linked rows in a fixed order: engine measure info, allowed
    ''' buildings, building row, vintages, then schedule. Each list must be filled before its value
    ''' is set.
    ''' </summary>
    Public Sub LoadData()
        Dim rsTemp As Recordset
        Dim lowSHGChighefflighting As Boolean
        Dim iIndex As Short
        Dim i As Short
        Dim oldBuildingTypeID As Integer

        'Getting engage measure type to be used for finding allowable buildings for that measure
        Dim EngagMeasGet As New EngageEngine.EngageEngine
        ' iEngageMeasure must be set before ReloadBuildings, which filters the type list by it.
        EngagMeasGet.LoadMeasureInfo(iCurMeasureID)
        iEngageMeasure = EngagMeasGet.EngageMeasure

        Call ReloadBuildings()
        'Open our recordset
        rsTemp = WorkingDatabase.Execute("SELECT * FROM BuildingDetail WHERE ID=" & CStr(iCurBldgID))
        If Not rsTemp.EOF Then
            'Load in our Project table
            cboBuildingType.Text = EngageEngine.EngageEngine.BuildingID2Str(CInt(rsTemp.Fields("BldgType").Value))
            ' City is stored 1-based, so stored 1 selects the first city. SaveData adds the 1
            ' back.
            cboCity.SelectedIndex = rsTemp.Fields("City").Value - 1
            ' Vintages depend on the building type just set, so the list is rebuilt before the
            ' vintage text is written.
            Call ReloadVintages()
            cmbVintage.Text = EngageEngine.EngageEngine.VintageID2Str(CInt(rsTemp.Fields("VintageID").Value))
            txtCondArea.Text = VB6.Format(rsTemp.Fields("ConditionedArea").Value, "0")
            txtTotalArea.Text = VB6.Format(rsTemp.Fields("TotalArea").Value, "0")
            txtNumFloors.Text = VB6.Format(rsTemp.Fields("NumFloors").Value, "0")
            iStartStopID = SafeCInt(rsTemp.Fields("StartStopTimes"))
            ' The recordset is closed before the type handler runs because the variable is reused
            ' for the schedule query.
            rsTemp.Close()
            cboBuildingType_SelectedIndexChanged(Me, New System.EventArgs())

            'Reset the myrecordset
            rsTemp = WorkingDatabase.Execute("SELECT * FROM StartStopTimes WHERE ID=" & CStr(iStartStopID))
            If Not rsTemp.EOF Then
                'Load our start stop times
                txtOnTime(0).SelectedIndex = CInt(rsTemp.Fields("MondayOn").Value)
                txtOffTime(0).SelectedIndex = CInt(rsTemp.Fields("MondayOff").Value)
                txtOnTime(1).SelectedIndex = CInt(rsTemp.Fields("TuesdayOn").Value)
                txtOffTime(1).SelectedIndex = CInt(rsTemp.Fields("TuesdayOff").Value)
                txtOnTime(2).SelectedIndex = CInt(rsTemp.Fields("WednesdayOn").Value)
                txtOffTime(2).SelectedIndex = CInt(rsTemp.Fields("WednesdayOff").Value)
                txtOnTime(3).SelectedIndex = CInt(rsTemp.Fields("ThursdayOn").Value)
                txtOffTime(3).SelectedIndex = CInt(rsTemp.Fields("ThursdayOff").Value)
                txtOnTime(4).SelectedIndex = CInt(rsTemp.Fields("FridayOn").Value)
                txtOffTime(4).SelectedIndex = CInt(rsTemp.Fields("FridayOff").Value)
                txtOnTime(5).SelectedIndex = CInt(rsTemp.Fields("SaturdayOn").Value)
                txtOffTime(5).SelectedIndex = CInt(rsTemp.Fields("SaturdayOff").Value)
                txtOnTime(6).SelectedIndex = CInt(rsTemp.Fields("SundayOn").Value)
                txtOffTime(6).SelectedIndex = CInt(rsTemp.Fields("SundayOff").Value)
                cmbCustomProfile.SelectedIndex = SafeCInt(rsTemp.Fields("CustomProfile"))

                ' The 24-hour choice is not stored. It is worked out from the days: every day from
                ' index 0 to at least 24 selects "Yes", and any later start or earlier end selects
                ' "No".
                lowSHGChighefflighting = True
                For iIndex = 0 To 6
                    If txtOnTime(iIndex).SelectedIndex > 0 Or txtOffTime(iIndex).SelectedIndex < 24 Then
                        lowSHGChighefflighting = False
                    End If
                Next

                If lowSHGChighefflighting = True Then
                    cmb24Hour.SelectedIndex = 1
                Else
                    cmb24Hour.SelectedIndex = 0
                End If
                UpdateAnnualHours()
            Else
                ' With no schedule row all times go to index 0. UpdateAnnualHours then counts no
                ' hours, and CheckRanges stops Next until times are entered.
                For iIndex = 0 To 6
                    txtOnTime(iIndex).SelectedIndex = 0
                    txtOffTime(iIndex).SelectedIndex = 0
                Next iIndex
            End If
            rsTemp.Close()
        Else
            ' With no building row every control is reset. iStartStopID becomes -1 so SaveData
            ' appends a new schedule row.
            rsTemp.Close()
            cboBuildingType.SelectedIndex = -1
            cboCity.SelectedIndex = -1
            iStartStopID = -1
            txtCondArea.Text = "0"
            For i = 0 To 6
                txtOnTime(i).SelectedIndex = 0
                txtOffTime(i).SelectedIndex = 0
            Next i
            cmbCustomProfile.SelectedIndex = 0
            cmb24Hour.SelectedIndex = 0
        End If

        oldBuildingTypeID = -1
        ' For low-SHGC windows the type comes from the measure row, overriding the BuildingDetail
        ' value, and the combo is locked so the user cannot change it.
        If iCurMeasType = MeasureType.TYPE_LOW_SHGC_WINDOWS Then
            oldBuildingTypeID = LookupIntegerField("BuildingTypeID", "LowSHGCWindowsMeasure", "ID=" & CStr(iCurMeasureID), -1)
            Call EnableControl(cboBuildingType, False)
        Else
            Call EnableControl(cboBuildingType, True)
        End If

        If oldBuildingTypeID <> -1 Then
            cboBuildingType.Text = EngageEngine.EngageEngine.BuildingID2Str(oldBuildingTypeID)
        End If
    End Sub
    ''' <summary>
    ''' Writes the schedule first so its ID exists before the building row refers to it. It then
    ''' writes the building row, the hour values for the results, and the missing-data flag.
    ''' </summary>
    Public Sub SaveData()
        Dim rsTemp As New Recordset
        Dim lCalcs As CalcResults.CALC_RESULTS2
        ' A page opened for an unsupported measure type has no measure table to save against.
        If sMeasureTable = "Unknown" Then Exit Sub
        'Code to Save Start and Stop Times
        'Open our recordset
        If iStartStopID > 0 Then
            rsTemp.Open("SELECT * FROM StartStopTimes WHERE ID=" & CStr(iStartStopID), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rsTemp.EOF Then
                rsTemp.AddNew()
                rsTemp.Fields("ID").Value = iStartStopID
            End If
        Else
            ' With no schedule ID the new ID is one more than the last ID in ascending order: IDs
            ' 1, 2, 7 give 8, and an empty table gives 1.
            rsTemp.Open("SELECT * FROM StartStopTimes ORDER BY ID", WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rsTemp.EOF Then
                rsTemp.AddNew()
                iStartStopID = 1
                rsTemp.Fields("ID").Value = iStartStopID
            Else
                rsTemp.MoveLast()
                iStartStopID = rsTemp.Fields("ID").Value + 1
                rsTemp.AddNew()
                rsTemp.Fields("ID").Value = iStartStopID
            End If
        End If
        'Start saving values
        rsTemp.Fields("MondayOn").Value = CDbl(txtOnTime(0).SelectedIndex)
        rsTemp.Fields("MondayOff").Value = CDbl(txtOffTime(0).SelectedIndex)
        rsTemp.Fields("TuesdayOn").Value = CDbl(txtOnTime(1).SelectedIndex)
        rsTemp.Fields("TuesdayOff").Value = CDbl(txtOffTime(1).SelectedIndex)
        rsTemp.Fields("WednesdayOn").Value = CDbl(txtOnTime(2).SelectedIndex)
        rsTemp.Fields("WednesdayOff").Value = CDbl(txtOffTime(2).SelectedIndex)
        rsTemp.Fields("ThursdayOn").Value = CDbl(txtOnTime(3).SelectedIndex)
        rsTemp.Fields("ThursdayOff").Value = CDbl(txtOffTime(3).SelectedIndex)
        rsTemp.Fields("FridayOn").Value = CDbl(txtOnTime(4).SelectedIndex)
        rsTemp.Fields("FridayOff").Value = CDbl(txtOffTime(4).SelectedIndex)
        rsTemp.Fields("SaturdayOn").Value = CDbl(txtOnTime(5).SelectedIndex)
        rsTemp.Fields("SaturdayOff").Value = CDbl(txtOffTime(5).SelectedIndex)
        rsTemp.Fields("SundayOn").Value = CDbl(txtOnTime(6).SelectedIndex)
        rsTemp.Fields("SundayOff").Value = CDbl(txtOffTime(6).SelectedIndex)
        ' The profile index is stored with the times, so LoadData restores it from the same row.
        rsTemp.Fields("CustomProfile").Value = cmbCustomProfile.SelectedIndex
        'Save our data
        rsTemp.Update()
        rsTemp.Close()

        'Save our building data
        If iCurBldgID > 0 Then
            rsTemp.Open("SELECT * FROM BuildingDetail WHERE ID=" & CStr(iCurBldgID), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rsTemp.EOF Then
                rsTemp.AddNew()
                rsTemp.Fields("ID").Value = iCurBldgID
            End If
        Else
            ' A new building row gets the next ID the same way. The measure row is then updated to
            ' point at it, so later loads find the same building.
            rsTemp.Open("SELECT * FROM BuildingDetail ORDER BY ID", WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rsTemp.EOF Then
                'If there is no entry in the table, add one
                rsTemp.AddNew()
                iCurBldgID = 1
                rsTemp.Fields("ID").Value = iCurBldgID
            Else
                'Find the highest number, add 1
                rsTemp.MoveLast()
                iCurBldgID = rsTemp.Fields("ID").Value + 1
                rsTemp.AddNew()
                rsTemp.Fields("ID").Value = iCurBldgID
            End If

            WorkingDatabase.Execute("UPDATE " & sMeasureTable & " SET BuildingDetail=" & CStr(iCurBldgID) & _
                                    " WHERE ID=" & CStr(iCurMeasureID))
        End If
        rsTemp.Fields("BldgType").Value = EngageEngine.EngageEngine.BuildingStr2ID(cboBuildingType.Text)
        ' Converts back to the 1-based city number that LoadData subtracts 1 from. No selection
        ' (-1) is stored as 0.
        rsTemp.Fields("City").Value = cboCity.SelectedIndex + 1
        rsTemp.Fields("VintageID").Value = EngageEngine.EngageEngine.VintageStr2ID(cmbVintage.Text)
        rsTemp.Fields("ConditionedArea").Value = SafeCDbl(txtCondArea.Text)
        rsTemp.Fields("TotalArea").Value = SafeCDbl(txtTotalArea.Text)
        rsTemp.Fields("NumFloors").Value = SafeCInt(txtNumFloors.Text)
        rsTemp.Fields("StartStopTimes").Value = iStartStopID
        ' The weather correction is always written as 1.0 and this page has no control for it.
        rsTemp.Fields("WeatherCorrection").Value = 1.0#
        rsTemp.Update()

        rsTemp.Close()

        ' The current measure results are loaded and both hour values are set to the yearly total
        ' shown here before saving. The results then use this page's schedule.
        lCalcs = New CalcResults.CALC_RESULTS2()
        lCalcs.LoadMeasureResults(iCurMeasureID, WorkingDatabase)
        lCalcs.BaselineHourMod = lblTotalHours.Text
        lCalcs.ProposedHourMod = lblTotalHours.Text
        lCalcs.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
        ' The measure is flagged as having missing data whenever GetMissingFields finds any
        ' required field empty on this form.
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
    End Sub
	
	
    Private Sub txtCondArea_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCondArea.TextChanged
        'Set modification flag
        bModified = True
    End Sub
	
	
    ''' <summary>
    ''' The text is wrapped in parentheses so it is passed as a value. TBIntegerOnly signals a
    ''' rejected key by setting KeyAscii to 0, and the key is then marked handled so it never
    ''' reaches the box.
    ''' </summary>
    Private Sub txtCondArea_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCondArea.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TBIntegerOnly((txtCondArea.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	
    Private Sub txtTotalArea_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalArea.TextChanged
        'Set modification flag
        bModified = True
    End Sub
    Private Sub txtTotalArea_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalArea.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TBIntegerOnly((txtTotalArea.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	
    Private Sub txtNumFloors_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumFloors.TextChanged
        'Set modification flag
        bModified = True
    End Sub
	
	
    Private Sub txtNumFloors_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFloors.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TBIntegerOnly((txtNumFloors.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	
    ''' <summary>
    ''' Adds up (off − on) for each day where off is after on, multiplied by 365/7 ≈ 52.142857
    ''' weeks. Seven days from index 8 to 17 give 63 × 52.142857 = 3285.0. A day with off at or
    ''' before on counts zero.
    ''' </summary>
    Public Sub UpdateAnnualHours()
        Dim sngWeeksPerYear As Double
        Dim sngTempStartTime As Double
        Dim sngTempEndTime As Double
        Dim sngTotalWorkHrs As Double
        Dim iIndex As Short

        sngTotalWorkHrs = 0
        sngWeeksPerYear = 365.0# / 7.0#
        For iIndex = 0 To 6
            sngTempStartTime = txtOnTime(iIndex).SelectedIndex
            sngTempEndTime = txtOffTime(iIndex).SelectedIndex
            If sngTempStartTime >= 0.0# And sngTempEndTime > sngTempStartTime Then
                sngTotalWorkHrs = sngTotalWorkHrs + (sngTempEndTime - sngTempStartTime) * sngWeeksPerYear
            End If
        Next iIndex

        ' The label text is the value that CheckRanges tests and that SaveData stores as both hour
        ' values.
        lblTotalHours.Text = VB6.Format(sngTotalWorkHrs, "0.0")
    End Sub
	
    ''' <summary>
    ''' Takes a 1-based building ID and selects the matching row of the reloaded list: ID 1 selects
    ''' index 0.
    ''' </summary>
    Public Sub UpdateBuildingType(ByRef iBldgID As Short)
        Call LoadBuildingTypeList(cboBuildingType)
        cboBuildingType.SelectedIndex = iBldgID - 1
    End Sub
	
    ''' <summary>
    ''' Any change of an off time marks the form modified and refreshes the yearly total. Index is
    ''' read but not used.
    ''' </summary>
    Private Sub txtOffTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOffTime.SelectedIndexChanged
        Dim Index As Short = txtOffTime.GetIndex(eventSender)

        'Set the modification flag
        bModified = True

        Call UpdateAnnualHours()
    End Sub
	
    Private Sub txtOffTime_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOffTime.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Dim Index As Short = txtOffTime.GetIndex(eventSender)
        Dim d As New DataObject
        ' Ctrl+C (code 3) puts the selected index on the clipboard as text. Ctrl+V (code 22)
        ' applies it to this day's list.
        If KeyAscii = 3 Then 'copy cell
            d.SetData(CStr(txtOffTime(Index).SelectedIndex))
            Clipboard.SetDataObject(d)
        ElseIf KeyAscii = 22 Then 'paste cell
            ' Only text that is one of the list's indexes is pasted.
            Dim iPaste As Integer
            ' Only whole numbers from -1 to the last index are applied. -1 clears the selection
            ' and anything else is ignored.
            If Integer.TryParse(Clipboard.GetText(), iPaste) AndAlso iPaste >= -1 AndAlso iPaste < txtOffTime(Index).Items.Count Then
                txtOffTime(Index).SelectedIndex = iPaste

            End If
        End If
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtOnTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOnTime.SelectedIndexChanged
        Dim Index As Short = txtOnTime.GetIndex(eventSender)
        'Set modification flag
        bModified = True
        Call UpdateAnnualHours()
    End Sub

    ''' <summary>
    ''' Same copy and paste handling as the off-time lists, applied to the on-time list of the day
    ''' that raised the key.
    ''' </summary>
    Private Sub txtOnTime_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOnTime.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Dim Index As Short = txtOnTime.GetIndex(eventSender)
        Dim d As New DataObject
        If KeyAscii = 3 Then 'copy cell
            d.SetData(CStr(txtOnTime(Index).SelectedIndex))
            Clipboard.SetDataObject(d)
        ElseIf KeyAscii = 22 Then 'paste cell
            ' Only text that is one of the list's indexes is pasted.
            Dim iPaste As Integer
            If Integer.TryParse(Clipboard.GetText(), iPaste) AndAlso iPaste >= -1 AndAlso iPaste < txtOnTime(Index).Items.Count Then
                txtOnTime(Index).SelectedIndex = iPaste
            End If
        End If
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
	
	
	
    ''' <summary>
    ''' The current type is kept only when the new allowed list contains it. Otherwise the type has
    ''' to be chosen again.
    ''' </summary>
    Private Sub ReloadBuildings()
        Dim strBuildings() As String
        Dim str As String
        Dim strCurrent As String

        strBuildings = EngageEngine.EngageEngine.LookupAllowableBuildings(iEngageMeasure)

        strCurrent = cboBuildingType.Text
        cboBuildingType.Items.Clear()
        For Each str In strBuildings
            cboBuildingType.Items.Add(str)
        Next str
        If cboBuildingType.Items.Contains(strCurrent) Then
            cboBuildingType.Text = strCurrent
        End If
    End Sub

    ''' <summary>
    ''' Works like ReloadBuildings, with the list filtered by both the measure and the selected
    ''' type.
    ''' </summary>
    Private Sub ReloadVintages()
        Dim strCurrent As String
        Dim str As String

        Dim strVintages() As String
        Dim iIndex As Integer
        iIndex = EngageEngine.EngageEngine.BuildingStr2ID(cboBuildingType.Text)

        strVintages = EngageEngine.EngageEngine.LookupAllowableVintages(iEngageMeasure, iIndex)


        strCurrent = cmbVintage.Text
        cmbVintage.Items.Clear()
        For Each str In strVintages
            cmbVintage.Items.Add(str)
        Next str
        If cmbVintage.Items.Contains(strCurrent) Then
            cmbVintage.Text = strCurrent
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first failed check, shows its message and focuses the box when there is one.
    ''' Total 10000 with conditioned 12000 fails the first check.
    ''' </summary>
    Private Function CheckRanges() As Boolean
        Dim sMessage As String
        Dim dblTotalArea, dblConditionedArea, dblTotalHours, dblCalcMenu As Double
        Dim iBuildingType, iNumFloors As Integer
        Dim dblMinSize As Double
        Dim dblMaxSize As Double
        Dim dblMinFloors As Double
        Dim dblMaxFloors As Double


        iBuildingType = EngageEngine.EngageEngine.BuildingStr2ID(cboBuildingType.Text)
        dblMinSize = EngageEngine.EngageEngine.LookupBuildingMinSize(iBuildingType)
        dblMaxSize = EngageEngine.EngageEngine.LookupBuildingMaxSize(iBuildingType)
        dblMinFloors = EngageEngine.EngageEngine.LookupBuildingMinFloors(iBuildingType)
        dblMaxFloors = EngageEngine.EngageEngine.LookupBuildingMaxFloors(iBuildingType)

        dblTotalArea = SafeCDbl(txtTotalArea.Text)
        dblConditionedArea = SafeCDbl(txtCondArea.Text)
        iNumFloors = SafeCInt(txtNumFloors.Text)

        'Check conditioned area must be in range
        If dblConditionedArea < 0.0 OrElse dblConditionedArea > dblTotalArea Then
            sMessage = String.Format("Conditioned area must be between 0 and {0} square feet.", dblTotalArea)
            MsgBox(sMessage, MsgBoxStyle.Exclamation, "CALRENEX")
            txtCondArea.Focus()
            CheckRanges = False
            Exit Function
        End If

        'Check number of floors.
        If iNumFloors < dblMinFloors OrElse iNumFloors > dblMaxFloors Then
            sMessage = String.Format("Building type '{0}' must have between {1} and {2} floors.", cboBuildingType.Text, dblMinFloors, dblMaxFloors)
            MsgBox(sMessage, MsgBoxStyle.Exclamation, "CALRENEX")
            txtNumFloors.Focus()
            CheckRanges = False
            Exit Function
        End If

        'Check for valid hours
        dblCalcMenu = 0.0#
        dblTotalHours = SafeCDbl(lblTotalHours.Text)
        ' Zero total hours means no day has an off time after its on time.
        If dblTotalHours <= 0 Then
            MsgBox("Building annual hours must be greater than zero.", MsgBoxStyle.Exclamation, "CALRENEX")
            CheckRanges = False
            Exit Function
        End If


        CheckRanges = True

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CopyPreviousDay(1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CopyPreviousDay(2)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CopyPreviousDay(3)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        CopyPreviousDay(4)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        CopyPreviousDay(5)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        CopyPreviousDay(6)
    End Sub
    ''' <summary>
    ''' Copies day i−1's on and off times into day i. The buttons pass 1 to 6, so Monday is never
    ''' overwritten, and i = 0 would do nothing.
    ''' </summary>
    Private Sub CopyPreviousDay(ByVal i As Short)
        Dim j As Short
        j = i - 1
        If j >= 0 Then
            txtOnTime(i).SelectedIndex = txtOnTime(j).SelectedIndex
            txtOffTime(i).SelectedIndex = txtOffTime(j).SelectedIndex
        End If
    End Sub
End Class
