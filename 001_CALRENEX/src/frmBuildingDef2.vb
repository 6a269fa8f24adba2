' Drives the second building-definition sheet of a measure, where each weekday gets a peak start
' hour, a peak end hour and a usage level, stored in one StartStopTimes row linked from the
' measure's BuildingDetail row. DoFormDisplay must run first: it records the project, sponsor,
' site and measure IDs, picks the measure table and building ID, then calls LoadData to fill the
' per-day combo arrays. SaveData writes the combos back and links the row to the building; every
' navigation button calls it before leaving. Next also requires CheckRanges to pass, then chooses
' a results form by measure type and hands it the same IDs.
Imports System.Windows.Forms
Imports ADODB
Imports CALRENEX.Utils
Imports CALRENEX.Utils2
Imports CALRENEX.DatabaseFuncs
Imports CALRENEX.InputBoxFuncs
Imports CALRENEX.GlobalVars
Imports CALRENEX.FormStack

Friend Class frmBuildingDef2
    Inherits System.Windows.Forms.Form
    '**************************************************************
    '
    'Project Name:   CCT
    '
    'File Name:      frmBuildingDef2.frm
    '
    'Description:    Customer Building Definition - sheet 2.
    '                Entry of start/stop time schedules for
    '                each day of the week
    '
    'Creation Date:  12/06/2001
    '
    '**************************************************************

    '------------------------------------------------------------
    'Declare variables to hold current and other project
    '   information
    '------------------------------------------------------------
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private iCurBldgID As Short
    Private iCurMeasType As MeasureType

    ''' <summary>
    ''' The fields below are shared by LoadData, SaveData and CheckRanges; iStartStopID is the
    ''' StartStopTimes row key and becomes positive once SaveData has created or found a row.
    ''' </summary>
    Private iEngageMeasure As Integer
    Private sMeasureTable As String
    Private iStartStopID As Short
    ''' <summary>
    ''' Declared with bounds 0 to 7, but only indexes 0 (Monday) to 6 (Sunday) are used; these hold
    ''' the stored On/Off hours that CheckRanges treats as the outer limits.
    ''' </summary>
    Private iOnTime(7) As Integer
    Private iOffTime(7) As Integer

#Region "Upgrade Support "
    ''' <summary>
    ''' Lazily created single default instance, so other forms can reach this one through
    ''' DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmBuildingDef2
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            ' When DefInstance is building the form, the flag makes the constructor register
            ' itself as the default instance.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' A form constructed directly also becomes the default when its type is the
                    ' application's entry-point type; any failure in this lookup is ignored.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmBuildingDef2
        Get
            ' A disposed instance is replaced, so DefInstance always returns a usable form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmBuildingDef2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBuildingDef2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region 

    '--------------------------------------------------------------------------------
    'Procedure  : cmdCancel_Click
    '
    'Purpose    : Return to previous screen
    '             Save the form location prior to leaving
    '
    '------------------------------------------------------------
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        'Save any changes

        SaveData()

        'Hide Current form
        SavePosition(Me, False)

        ' The page is left only after SaveData has written to the working database and the
        ' position is stored.
        GotoPrevPage(Me)

    End Sub
    '--------------------------------------------------------------------------------
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked

        Call HandleHelpButton(Me, "")

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        'Save any changes
        SaveData()

        SavePosition(Me, False)

        'Return to CCT main form
        Call GotoMainPage(Me)

    End Sub

    '--------------------------------------------------------------------------------
    'Procedure  : cmdNextPage_Click
    '
    'Purpose    : Proceed to next page
    '             Save the form location prior to leaving
    '
    '------------------------------------------------------------
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim NewResultForm As System.Windows.Forms.Form

        ' Both checks run before anything is saved, so a failing page keeps its edits on screen
        ' and writes nothing.
        If Not CheckRequired(Me) Then Return
        If Not CheckRanges() Then Return

        'Save any changes
        SaveData()

        SavePosition(Me, False)

        ' The result forms are opened only when RunEngage returns True for this measure.
        If RunEngage(iCurMeasureID, Me) Then

            ' Several HVAC-style measure types share one results form; the boiler, VSD and
            ' low-SHGC window types each have their own.
            If iCurMeasType = MeasureType.TYPE_HVAC Then
                NewResultForm = frmHVACClgUnit2a.DefInstance
            ElseIf iCurMeasType = MeasureType.TYPE_CHILLER_VSD Then
                NewResultForm = frmHVACClgUnit2a.DefInstance
            ElseIf iCurMeasType = MeasureType.TYPE_VSD Then
                NewResultForm = frmHvacVSD2.DefInstance
            ElseIf iCurMeasType = MeasureType.TYPE_ECONO_CYCLE Then
                NewResultForm = frmHVACClgUnit2a.DefInstance
            ElseIf iCurMeasType = MeasureType.TYPE_COOLING_TOWER_VSD Then
                NewResultForm = frmHVACClgUnit2a.DefInstance
            ElseIf iCurMeasType = MeasureType.TYPE_BOILER Then
                NewResultForm = frmNewBoiler3.DefInstance
            ElseIf iCurMeasType = MeasureType.TYPE_LOW_SHGC_WINDOWS Then
                NewResultForm = LowSHGCWindows2.DefInstance
            Else
                MsgBox("The results page for this measure type is not available.  Please contact the Custom Calculation Tool support team at helpdesk@calctool.example.", MsgBoxStyle.Critical, "CALRENEX")
                ' Data has already been saved at this point, so an unsupported type stops
                ' navigation without losing edits.
                Exit Sub
            End If

            NewResultForm.Show()
            ' Pushing this form lets the back button of the results page return here; it is hidden
            ' rather than closed so its state survives.
            PushForm(Me)
            Me.Visible = False


            ' Called after Show so the results form is already visible when it receives the IDs of
            ' this measure.
            Call CallDoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID, NewResultForm)

        End If

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

        'Save changed data
        SaveData()

        'Copy changes to master
        CopyFromWorkingDB(Nothing)

        'Reload any changed data
        LoadData()

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub frmBuildingDef2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' Repositions the form each time it is activated, using the location stored by
        ' SavePosition.
        Call PositionForm(Me, False)

    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Storing the position on deactivation keeps it current when another form takes focus.
        SavePosition(Me, False)
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub frmBuildingDef2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)

        Call PositionForm(Me, False)

        Call SetToolTips(Me)

    End Sub

    '----------------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' WM_SYSCOMMAND with SC_CLOSE comes from the title-bar close button or Alt+F4.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And 65520) = SC_CLOSE Then
            ' The mask clears the low four bits of the system-command code, which Windows uses
            ' internally, before comparing with SC_CLOSE; when HandleQueryUnload returns False the
            ' message is swallowed and the form stays open.
            If Not Utils.HandleQueryUnload(Me) Then Exit Sub
        End If

        MyBase.WndProc(m)
    End Sub

    '--------------------------------------------------------------------------------
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short,
                 ByRef iMeasID As Short)
        Dim iSheetCount As Short
        Dim sMeasureName As String
        Dim Sheetstr As String

        ' Finish is disabled because this sheet is not the last one of the measure.
        SpcNavBar1.FinishEnabled = False
        bModifiedInit = True 'Do this before load otherwise the events in the form will tickle it to be modified

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iCurMeasType = LookupMeasureType(iCurMeasureID)

        ' The sheet label counts from the measured-savings sheet total; for example a count of 4
        ' gives "Sheet 3b of 4".
        iSheetCount = SheetsPerMeasure(iCurMeasType, CalcMethod.METHOD_MEASURED_SAVINGS)
        sMeasureName = MeasureTypeIDToStr(iCurMeasType)
        Sheetstr = String.Format("Sheet {0}b of {1}", iSheetCount - 1, iSheetCount)

        'Determine the table to insert results into based on
        'current measure type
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
            MsgBox("An error has occurred on reaching this page.  Please contact the Custom Calculation Tool support team at helpdesk@calctool.example.", MsgBoxStyle.Critical, "CALRENEX")
        End If

        'Is this an early retirement measure?
        If iProjectYear >= 2004 Then
            If LookupIntegerField("EarlyRetirement", "Measure", "ID=" & CStr(iCurMeasureID), 0, Nothing) <> 0 Then
                sMeasureName = "Early Retirement of " & sMeasureName
            End If
        End If

        'Set form header information
        SetFormHeader(Me, sMeasureName, Sheetstr)

        If sMeasureTable <> "Unknown" Then
            'Look up table ID
            iCurBldgID = LookupIntegerField("BuildingDetail", sMeasureTable, "ID=" & CStr(iCurMeasureID), -1, Nothing)
            LoadData()
        End If

        ' Cleared only after LoadData, so the SelectedIndexChanged events raised while filling
        ' combos do not count as user edits.
        bModifiedInit = False 'now set to false once everything is loaded

        Me.Visible = True
        Me.Refresh()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' In step-by-step entry mode a result of 1 advances automatically, using the same
            ' checks as the Next button.
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub
    '--------------------------------------------------------------------------------
    Public Sub LoadData()
        Dim rs As Recordset
        Dim day As Short

        ' The building row's StartStopTimes column holds the key of the schedule row; -1 means
        ' none is linked yet.
        iStartStopID = LookupIntegerField("StartStopTimes", "BuildingDetail",
            "ID=" & CStr(iCurBldgID), -1, Nothing)


        rs = WorkingDatabase.Execute("SELECT * FROM StartStopTimes WHERE ID=" & CStr(iStartStopID))
        If Not rs.EOF Then
            For day = 0 To 6
                ' Column names are built from the day name, e.g. day 0 reads MondayOn, MondayOff,
                ' MondayPeakOn, MondayPeakOff and MondayLevel.
                iOnTime(day) = SafeCInt(rs.Fields(IndexToDay(day) & "On"))
                iOffTime(day) = SafeCInt(rs.Fields(IndexToDay(day) & "Off"))
                ' The stored peak values are used directly as list positions, so a stored 8
                ' selects the ninth entry.
                txtOnTime.Item(day).SelectedIndex = SafeCInt(rs.Fields(IndexToDay(day) & "PeakOn"))
                txtOffTime.Item(day).SelectedIndex = SafeCInt(rs.Fields(IndexToDay(day) & "PeakOff"))
                ' The stored level fraction is turned back into a list position by band, e.g. 0.3
                ' falls in the 0.2 to 0.4 band and selects index 1.
                cmbLevel.Item(day).SelectedIndex = LevelValueToIndex(SafeCDbl(rs.Fields(IndexToDay(day) & "Level")))
            Next day

            ' The On/Off hours are only shown as whole-hour labels, e.g. 7 becomes "7:00"; the
            ' user does not edit them here.
            lblMondayOn.Text = CStr(iOnTime(0)) & ":00"
            lblMondayOff.Text = CStr(iOffTime(0)) & ":00"

            lblTuesdayOn.Text = CStr(iOnTime(1)) & ":00"
            lblTuesdayOff.Text = CStr(iOffTime(1)) & ":00"

            lblWednesdayOn.Text = CStr(iOnTime(2)) & ":00"
            lblWednesdayOff.Text = CStr(iOffTime(2)) & ":00"

            lblThursdayOn.Text = CStr(iOnTime(3)) & ":00"
            lblThursdayOff.Text = CStr(iOffTime(3)) & ":00"

            lblFridayOn.Text = CStr(iOnTime(4)) & ":00"
            lblFridayOff.Text = CStr(iOffTime(4)) & ":00"

            lblSaturdayOn.Text = CStr(iOnTime(5)) & ":00"
            lblSaturdayOff.Text = CStr(iOffTime(5)) & ":00"

            lblSundayOn.Text = CStr(iOnTime(6)) & ":00"
            lblSundayOff.Text = CStr(iOffTime(6)) & ":00"

        Else
            ' With no schedule row, all hours become 0 and every combo selects its first entry.
            For day = 0 To 6
                iOnTime(day) = 0
                iOffTime(day) = 0

                txtOnTime.Item(day).SelectedIndex = 0
                txtOffTime.Item(day).SelectedIndex = 0

                cmbLevel.Item(day).SelectedIndex = 0
            Next day
        End If

        rs.Close()

    End Sub
    '--------------------------------------------------------------------------------
    Public Sub SaveData()
        Dim day As Short
        Dim rs As Recordset

        rs = New Recordset

        ' An existing key reopens that row; if it has been deleted, a new row is added under the
        ' same key so the building link stays valid.
        If iStartStopID > 0 Then
            rs.Open("SELECT * FROM StartStopTimes WHERE ID=" & CStr(iStartStopID), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("ID").Value = iStartStopID
            End If
        Else
            ' With no key yet, a new key is one past the largest existing ID, read from the last
            ' row of the ID-ordered set: a last ID of 41 gives 42, and an empty table gives 1.
            rs.Open("SELECT * FROM StartStopTimes ORDER BY ID", WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rs.EOF Then
                rs.AddNew()
                iStartStopID = 1
                rs.Fields("ID").Value = iStartStopID
            Else
                rs.MoveLast()
                iStartStopID = rs.Fields("ID").Value + 1
                rs.AddNew()
                rs.Fields("ID").Value = iStartStopID
            End If
        End If

        ' Only the peak start, peak end and level columns are written; each day's On/Off columns
        ' keep whatever the row already holds.
        For day = 0 To 6
            rs.Fields(IndexToDay(day) & "PeakOn").Value = SafeCInt(txtOnTime.Item(day).SelectedIndex)
            rs.Fields(IndexToDay(day) & "PeakOff").Value = SafeCInt(txtOffTime.Item(day).SelectedIndex)
            ' Level positions 0 to 3 map to 0.15, 0.3, 0.5 and 0.7, the values LevelValueToIndex
            ' reads back into the same positions.
            rs.Fields(IndexToDay(day) & "Level").Value = LevelIndexToValue(cmbLevel.Item(day).SelectedIndex)
        Next day

        rs.Update()
        rs.Close()

        ' Links the building row to the schedule row, which matters when the key was just created
        ' above; both values go in as parameters.
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = WorkingDatabase
        cmd.CommandText = "UPDATE BuildingDetail SET StartStopTimes=? WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("StartStopTimes", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, iStartStopID))
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, iCurBldgID))
        cmd.Execute()

        ' Flags the measure as having missing data whenever any required field on this form is
        ' still empty.
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub txtOffTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOffTime.SelectedIndexChanged
        Dim index As Short = txtOffTime.GetIndex(eventSender)
        ' Any selection change marks data as modified unless bModifiedInit is set during loading.
        bModified = True
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub txtOffTime_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOffTime.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtOffTime.GetIndex(eventSender)

        Dim ClipData As New DataObject

        ' Ctrl+C arrives as character 3 and copies the selected list position as text.
        If KeyAscii = 3 Then
            ClipData.SetData(CStr(txtOffTime(Index).SelectedIndex))
            Clipboard.SetDataObject(ClipData)
        ElseIf KeyAscii = 22 Then
            ' Only text that is one of the list's indexes is pasted.
            Dim iPaste As Integer
            ' A pasted -1 clears the selection; numbers outside the list, or non-numeric text, are
            ' ignored.
            If Integer.TryParse(Clipboard.GetText(), iPaste) AndAlso iPaste >= -1 AndAlso iPaste < txtOffTime(Index).Items.Count Then
                txtOffTime(Index).SelectedIndex = iPaste
            End If
        End If

        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub
    '--------------------------------------------------------------------------------
    Private Sub txtOnTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOnTime.SelectedIndexChanged
        Dim index As Short = txtOnTime.GetIndex(eventSender)
        bModified = True
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub txtOnTime_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOnTime.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtOnTime.GetIndex(eventSender)

        Dim ClipData As New DataObject


        If KeyAscii = 3 Then
            ClipData.SetData(CStr(txtOnTime(Index).SelectedIndex))
            Clipboard.SetDataObject(ClipData)
        ElseIf KeyAscii = 22 Then
            ' Only text that is one of the list's indexes is pasted.
            Dim iPaste As Integer
            ' Same rule as the off-time list: -1 clears, out-of-range or non-numeric text does
            ' nothing.
            If Integer.TryParse(Clipboard.GetText(), iPaste) AndAlso iPaste >= -1 AndAlso iPaste < txtOnTime(Index).Items.Count Then
                txtOnTime(Index).SelectedIndex = iPaste
            End If
        End If


        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    ''' <summary>
    ''' Lists each day whose peak hours are not inside that day's stored On/Off hours, or whose peak
    ''' start is after its peak end. For example, On=6 and Off=18 with peak 8 to 17 passes, while a
    ''' peak start of 5 fails because 6 &gt; 5.
    ''' </summary>
    Private Function CheckRanges() As Boolean
        Dim errList As String = ""
        For day As Short = 0 To 6
            ' Peak combo positions are compared directly with the stored hours, so position n
            ' stands for hour n.
            If (iOnTime(day) > txtOnTime(day).SelectedIndex Or iOffTime(day) < txtOffTime(day).SelectedIndex) _
                    Or txtOnTime(day).SelectedIndex > txtOffTime(day).SelectedIndex Then
                errList &= IndexToDay(day) & vbCrLf
            End If
        Next

        ' All failing days are reported together in one message, one day name per line.
        If errList <> "" Then
            MsgBox("Invalid Start/End Time - Building Normal Usage Hours should be within the Air Conditioning System Operating Hours. Please check the specified hours and correct for the following date(s)." & vbCrLf & vbCrLf & errList, MsgBoxStyle.Critical, "CALRENEX")
            Return False
        End If
        Return True
    End Function

    Private Function LevelIndexToValue(ByVal i As Integer) As Double
        ' Positions outside 0 to 3 match no case and return the Double default of 0.
        Select Case i
            Case 0
                Return 0.15
            Case 1
                Return 0.3
            Case 2
                Return 0.5
            Case 3
                Return 0.7
        End Select

    End Function

    Private Function LevelValueToIndex(ByVal d As Double) As Integer
        ' Bands are split at the midpoints between the four level values, so values read from the
        ' table map to the nearest position.
        If d <= 0.2 Then
            Return 0
        ElseIf d <= 0.4 Then
            Return 1
        ElseIf d <= 0.6 Then
            Return 2
        Else
            Return 3
        End If

    End Function

    Private Function IndexToDay(ByVal i As Integer) As String
        ' Position 0 gives Monday and 6 gives Sunday, because the week is set to start on Monday;
        ' the day name is also the prefix of each StartStopTimes column.
        Return WeekdayName(i + 1, False, FirstDayOfWeek.Monday)
    End Function

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each button copies the day before it to its own day, e.g. Button1 copies Monday to
        ' Tuesday; no button targets Monday.
        CopyPreviousDay(1)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        CopyPreviousDay(2)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        CopyPreviousDay(3)
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        CopyPreviousDay(4)
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        CopyPreviousDay(5)
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        CopyPreviousDay(6)
    End Sub

    ''' <summary>
    ''' Copies the peak start, peak end and level of day i-1 onto day i; setting the selections
    ''' raises SelectedIndexChanged and so marks the form modified.
    ''' </summary>
    Private Sub CopyPreviousDay(ByVal i As Short)
        Dim j As Short = i - 1
        ' Guards day 0, which has no previous day.
        If j >= 0 Then
            txtOnTime(i).SelectedIndex = txtOnTime(j).SelectedIndex
            txtOffTime(i).SelectedIndex = txtOffTime(j).SelectedIndex
            cmbLevel(i).SelectedIndex = cmbLevel(j).SelectedIndex
        End If
    End Sub
End Class
