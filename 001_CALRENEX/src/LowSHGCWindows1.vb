''' <summary>
''' Edits the first sheet of a low-SHGC window measure: building and HVAC type, the compass
''' directions each of two window types faces, and the U-factor, SHGC and performance-data choice
''' for existing and proposed windows, plus window areas per direction. DoFormDisplay must run
''' before any button handler, because it stores the project, sponsor, site and measure IDs and
''' calls LoadData, which creates MeasInfo and copies its stored values into the controls. Event
''' handlers keep dependent controls in step during editing: existing direction boxes drive their
''' proposed twins and the area boxes, and area edits refresh the total labels. Next runs CheckFatal
''' and then CheckFields before SaveData writes the controls back through MeasInfo, while Home, Save
''' and Finish save without validating. bModifiedInit is raised while loading so the building-type
''' handler does not prompt the user.
''' </summary>
Public Class LowSHGCWindows1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Project, sponsor, site and measure IDs captured by DoFormDisplay; the measure ID keys every
    ''' load and save, and all four are handed to the next sheet in cmdNextPage_Click.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short

    ''' <summary>
    ''' Measure object shared by LoadData, SaveData and the building-type handler. It is created
    ''' lazily in LoadData, so SaveData and the handler depend on LoadData having run first.
    ''' </summary>
    Private MeasInfo As LowSHGCWindowsMeasureFuncs.LowSHGCWindowsMeasure

#Region "Upgrade Support"
    ''' <summary>
    ''' Single instance returned by DefInstance, replaced whenever it is Nothing or has been
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As LowSHGCWindows1
    ''' <summary>
    ''' True only while DefInstance is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared form, building a new one on first use or after the previous one was
    ''' closed and disposed, so callers never get a disposed window; the setter lets other code
    ''' substitute a specific instance.
    ''' </summary>
    Public Shared Property DefInstance() As LowSHGCWindows1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New LowSHGCWindows1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As LowSHGCWindows1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

    'FORM SET UP ROUTINES******************

    Public Sub DoFormDisplay(ByVal iProjID As Short, ByVal iSponID As Short, ByVal iSiteID As Short, ByVal iMeasID As Short)

        ' Finish is disabled on this first sheet of the measure.
        SpcNavBar1.FinishEnabled = False
        ' Raised so that selection changes made while the form is being filled do not trigger the
        ' building-type prompt in cboBuildingType_SelectedIndexChanged; it is lowered again once
        ' LoadData returns.
        bModifiedInit = True
       iCurProjID = iProjID
       iCurSponID = iSponID
       iCurSiteID = iSiteID
       iCurMeasureID = iMeasID

       'Set up the form's header
       Dim eMeas As MeasureType = LookupMeasureType(iCurMeasureID)
       Dim iSheets As Short
       ' The sheet count goes into the header; for example, if SheetsPerMeasure returns 3, the
       ' header reads "Sheet 1 of 3".
       iSheets = SheetsPerMeasure(eMeas, CalcMethod.METHOD_MEASURED_SAVINGS)
       Dim sMeasTypeText As String = LookupMeasureTypeStr(iCurMeasureID)
       SetFormHeader(Me, sMeasTypeText & " - " & "Equipment Description", "Sheet 1 of " & iSheets)

       'Put the site name on the form header
       Dim rs As ADODB.Recordset = WorkingDatabase.Execute("SELECT Name " & _
       "FROM Site WHERE ID=" & iCurSiteID)
       ' If no site row matches, the label keeps its current text instead of failing.
       If Not rs.EOF Then
            lblSiteName.Text = rs("Name").Value
       End If
       rs.Close()

       'Put the measure name on the form header
       rs = WorkingDatabase.Execute("SELECT Name " & _
           "FROM Measure WHERE ID=" & iCurMeasureID)
       If Not rs.EOF Then
            lblMeasureName.Text = rs("Name").Value
       End If
       rs.Close()


       Dim sTemp As String
       Dim strArr() As String

       ' The building list is rebuilt each time the form is displayed. It must be filled before
       ' LoadData so that the stored building type can be matched against its items.
       strArr = EngageEngine.EngageEngine.LookupAllowableBuildings(CCT_BldgType.LOW_SHGC_WINDOWS)
       cboBuildingType.Items.Clear()

       For Each sTemp In strArr
           cboBuildingType.Items.Add(sTemp)
       Next
       SetDropDownWidth(cboBuildingType)

       LoadData()
       bModifiedInit = False
       'Show the form
       Me.Visible = True
       'If in step mode, run InputBox step and go to the next page
       If iEntryMode = DataEntryMode.MODE_STEP Then
           ' In step mode the guided input runs after the form is visible; an OK result leads to
           ' no further action inside this method.
           If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
               'Move to the next step
           End If
       End If

    End Sub
    'LOAD ROUTINE************************
    Private Sub LoadData()
        ' Created once per form instance and reused on later loads, such as the reload from
        ' UpdateFormDisplay.
        If MeasInfo Is Nothing Then
            MeasInfo = New LowSHGCWindowsMeasureFuncs.LowSHGCWindowsMeasure
        End If

        ' If the measure cannot be loaded, the controls keep the values they already hold, for
        ' example the defaults set in the Load handler.
        If MeasInfo.LoadFromDatabase(iCurMeasureID) Then
            With MeasInfo
                ' An ID of 0 or less means nothing was stored, so the combo is left alone. The
                ' building type is selected first: if that changes the selection,
                ' cboBuildingType_SelectedIndexChanged refills cmbHVACSystemType, which the HVAC
                ' match below then searches.
                If .BuildingTypeID > 0 Then
                    SelMatchingItem(cboBuildingType, LookupStringField("Description", _
                        "EngageSymbols", "ID=" & .BuildingTypeID & " AND Type='BuildingType' ", ""))
                End If
                If .HVACSystemTypeID > 0 Then
                     SelMatchingItem(cmbHVACSystemType, LookupStringField("Description", _
                        "EngageLowSHGCWindows", "ID=" & .HVACSystemTypeID, ""))
                End If
                ' The first index of WindowProperties is existing (0) or proposed (1), and the
                ' second is window type 1 (0) or 2 (1). A stored flag of 1 checks the box and any
                ' other value clears it. Each existing box set here also fires its CheckedChanged
                ' handler, which copies the state to the proposed box, so the proposed lines must
                ' come after these to restore the stored proposed flags.
                cbxExisting1North.Checked = (.WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = 1)
                cbxExisting1South.Checked = (.WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = 1)
                cbxExisting1East.Checked = (.WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = 1)
                cbxExisting1West.Checked = (.WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = 1)
                cbxExisting2North.Checked = (.WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = 1)
                cbxExisting2South.Checked = (.WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = 1)
                cbxExisting2East.Checked = (.WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = 1)
                cbxExisting2West.Checked = (.WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = 1)
                cbxProposed1North.Checked = (.WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = 1)
                cbxProposed1South.Checked = (.WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = 1)
                cbxProposed1East.Checked = (.WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = 1)
                cbxProposed1West.Checked = (.WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = 1)
                cbxProposed2North.Checked = (.WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = 1)
                cbxProposed2South.Checked = (.WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = 1)
                cbxProposed2East.Checked = (.WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = 1)
                cbxProposed2West.Checked = (.WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = 1)
                ' Stored indexes are one-based and the combos are zero-based: a stored 1 selects
                ' the first entry, and a stored 0 gives -1, meaning no selection. Selecting entry
                ' 0 on an existing combo can fill blank U-factor and SHGC boxes with defaults,
                ' which the lines below then overwrite with the stored values.
                cmbExisting1PerfData.SelectedIndex = .WindowProperties(0, 0).PerformanceDataIndex - 1
                cmbExisting2PerfData.SelectedIndex = .WindowProperties(0, 1).PerformanceDataIndex - 1
                cmbProposed1PerfData.SelectedIndex = .WindowProperties(1, 0).PerformanceDataIndex - 1
                cmbProposed2PerfData.SelectedIndex = .WindowProperties(1, 1).PerformanceDataIndex - 1
                txtExisting1Ufactor.Text = .WindowProperties(0, 0).Ufactor
                txtExisting2Ufactor.Text = .WindowProperties(0, 1).Ufactor
                txtProposed1Ufactor.Text = .WindowProperties(1, 0).Ufactor
                txtProposed2Ufactor.Text = .WindowProperties(1, 1).Ufactor
                txtExisting1SHGC.Text = .WindowProperties(0, 0).SHGC
                txtExisting2SHGC.Text = .WindowProperties(0, 1).SHGC
                txtProposed1SHGC.Text = .WindowProperties(1, 0).SHGC
                txtProposed2SHGC.Text = .WindowProperties(1, 1).SHGC
                txtWindowArea.Text = .TotalWindowArea

                ' Windows is indexed by window type and DirectionType. Each assignment fires that
                ' box's TextChanged handler, so the total labels are recomputed as the values
                ' arrive.
                txt1North.Text = .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.NORTH)
                txt1South.Text = .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH)
                txt1East.Text = .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.EAST)
                txt1West.Text = .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.WEST)
                txt2North.Text = .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.NORTH)
                txt2South.Text = .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH)
                txt2East.Text = .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.EAST)
                txt2West.Text = .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.WEST)

            End With
        End If
    End Sub
    'SAVE ROUTINE********************
    Private Sub SaveData()
        With MeasInfo
            ' The building type is saved by ID, found by matching the selected description.
            ' Doubling single quotes keeps the SQL literal intact, so a description A'B is
            ' searched as 'A''B'.
            .BuildingTypeID = LookupIntegerField("ID", "EngageSymbols", "Description='" & Replace(CStr(cboBuildingType.SelectedItem), "'", "''") & "'")
            ' A selected HVAC item must expose ID; with none selected, 0 is stored, which LoadData
            ' shows as unselected. CheckFatal enforces the selection only on the Next path; Home,
            ' Save and Finish call this directly.
            If cmbHVACSystemType.SelectedItem IsNot Nothing Then
                .HVACSystemTypeID = cmbHVACSystemType.SelectedItem.ID
            Else
                .HVACSystemTypeID = 0
            End If
            ' A checked box is stored as 1 and an unchecked box as 0, which matches the = 1 test
            ' in LoadData.
            .WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = IIf(cbxExisting1North.Checked, 1, 0)
            .WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = IIf(cbxExisting1South.Checked, 1, 0)
            .WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = IIf(cbxExisting1East.Checked, 1, 0)
            .WindowProperties(0, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = IIf(cbxExisting1West.Checked, 1, 0)
            .WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = IIf(cbxExisting2North.Checked, 1, 0)
            .WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = IIf(cbxExisting2South.Checked, 1, 0)
            .WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = IIf(cbxExisting2East.Checked, 1, 0)
            .WindowProperties(0, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = IIf(cbxExisting2West.Checked, 1, 0)
            .WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = IIf(cbxProposed1North.Checked, 1, 0)
            .WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = IIf(cbxProposed1South.Checked, 1, 0)
            .WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = IIf(cbxProposed1East.Checked, 1, 0)
            .WindowProperties(1, 0)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = IIf(cbxProposed1West.Checked, 1, 0)
            .WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = IIf(cbxProposed2North.Checked, 1, 0)
            .WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = IIf(cbxProposed2South.Checked, 1, 0)
            .WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = IIf(cbxProposed2East.Checked, 1, 0)
            .WindowProperties(1, 1)(LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = IIf(cbxProposed2West.Checked, 1, 0)
            'store index
            .WindowProperties(0, 0).PerformanceDataIndex = cmbExisting1PerfData.SelectedIndex + 1
            ' Each index is saved one-based, so a combo with no selection (-1) is stored as 0 and
            ' comes back from LoadData as no selection.
            .WindowProperties(0, 1).PerformanceDataIndex = cmbExisting2PerfData.SelectedIndex + 1
            .WindowProperties(1, 0).PerformanceDataIndex = cmbProposed1PerfData.SelectedIndex + 1
            .WindowProperties(1, 1).PerformanceDataIndex = cmbProposed2PerfData.SelectedIndex + 1
            ' Home, Save and Finish reach this point without CheckFatal, so these SafeCDbl
            ' conversions may see text that has not been validated.
            .WindowProperties(0, 0).Ufactor = SafeCDbl(txtExisting1Ufactor.Text)
            .WindowProperties(0, 1).Ufactor = SafeCDbl(txtExisting2Ufactor.Text)
            .WindowProperties(1, 0).Ufactor = SafeCDbl(txtProposed1Ufactor.Text)
            .WindowProperties(1, 1).Ufactor = SafeCDbl(txtProposed2Ufactor.Text)
            .WindowProperties(0, 0).SHGC = SafeCDbl(txtExisting1SHGC.Text)
            .WindowProperties(0, 1).SHGC = SafeCDbl(txtExisting2SHGC.Text)
            .WindowProperties(1, 0).SHGC = SafeCDbl(txtProposed1SHGC.Text)
            .WindowProperties(1, 1).SHGC = SafeCDbl(txtProposed2SHGC.Text)
            .TotalWindowArea = SafeCDbl(txtWindowArea.Text)
            ' Area boxes hidden by an unchecked direction are still read and saved.
            .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = SafeCDbl(txt1North.Text)
            .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = SafeCDbl(txt1South.Text)
            .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = SafeCDbl(txt1East.Text)
            .Windows(0, LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = SafeCDbl(txt1West.Text)
            .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.NORTH) = SafeCDbl(txt2North.Text)
            .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.SOUTH) = SafeCDbl(txt2South.Text)
            .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.EAST) = SafeCDbl(txt2East.Text)
            .Windows(1, LowSHGCWindowsMeasureFuncs.DirectionType.WEST) = SafeCDbl(txt2West.Text)
        End With
        ' Called only after every field has been copied into MeasInfo, so the database receives
        ' one consistent set of values.
        MeasInfo.SaveToDatabase(iCurMeasureID)
    End Sub
    'OTHER ROUTINES*********************************
    Public Sub UpdateFormDisplay() 'Called when the form is finished and we need to update its display.

        'Load necessary data to update the display
        LoadData()

        'Refresh so that changed information is correctly displayed.
        Me.Refresh()

    End Sub

    'ERROR CHECKING ROUTINES******************************
    Private Function CheckFatal() As Boolean


        ' Stops at the first problem, shows it and focuses the control, then returns False. It
        ' checks for a missing building or HVAC type, then for any visible, enabled U-factor, SHGC
        ' or area box whose non-blank text will not convert. It returns True otherwise. Blank
        ' boxes pass here and are left to CheckFields.
        Dim i As Integer
        Dim ErrMsg As String
        Dim CurControl As Control

        'Check for fatal errors -- These cause immediate exit of the error checking

        If cboBuildingType.SelectedIndex = -1 Then
            ErrMsg = "You must select a " & "Building Type" & " before continuing."
            MsgBox(ErrMsg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "CALRENEX")
            cboBuildingType.Focus()
            CheckFatal = False
            Exit Function
        End If

        ' Checked only after the building type, because the HVAC list is filled from the
        ' building-type selection.
        If cmbHVACSystemType.SelectedIndex = -1 Then
            ErrMsg = "You must select a " & "HVAC System Type" & " before continuing."
            MsgBox(ErrMsg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "CALRENEX")
            cmbHVACSystemType.Focus()
            CheckFatal = False
            Exit Function
        End If

        'The following check the value of fields against some criteria

        Dim vTemp As String
        'This method checks for valid range for items entred.

        Dim TextBoxArr() As Object
        Dim iVal As Short
        Dim ErrArr() As String
        ' TextBoxArr and ErrArr are parallel: entry i of ErrArr names control i, so both must keep
        ' the same order and length when fields are added.
        TextBoxArr = New Object() {txtExisting1Ufactor, txtExisting1SHGC, txtExisting2Ufactor, _
                                   txtExisting2SHGC, txtProposed1Ufactor, txtProposed1SHGC, _
                                   txtProposed2Ufactor, txtProposed2SHGC}
        ErrArr = New String() {"Existing Ufactor for Type 1", "Existing SHGC for Type 1", _
                               "Existing Ufactor for Type 2", "Existing SHGC for Type 2", _
                               "Proposed Ufactor for Type 1", "Proposed SHGC for Type 1", _
                               "Proposed Ufactor for Type 2", "Proposed SHGC for Type 2"}
        For i = LBound(TextBoxArr) To UBound(TextBoxArr)
            Try
                CurControl = TextBoxArr(i)
                ' Hidden or disabled boxes and blank text are not checked.
                If (CurControl.Visible And CurControl.Enabled) Then
                    If Not (Trim(CurControl.Text) = "") Then
                            ' Assigning the text to the Short iVal throws when the text cannot be
                            ' converted, and the Catch turns that into the message for this
                            ' control; any text that converts to a Short passes.
                            iVal = CurControl.Text
                    End If
                End If
            Catch ex As Exception
                ErrMsg = "Invalid value for " & ErrArr(i) & "."
                MsgBox(ErrMsg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "CALRENEX")
                ' CurControl already holds the failing control, because the assignment that sets
                ' it runs before the conversion.
                CurControl.Focus()
                CheckFatal = False
                Exit Function
            End Try
        Next

        ' The area boxes are checked the same way, converting with CInt; text that CInt rejects
        ' raises the error below.
        TextBoxArr = New Object() {txtWindowArea, txt1North, txt1South, txt1East, _
                                   txt1West, txt2North, txt2South, txt2East, txt2West}
        ErrArr = New String() {"Window Area", "North Window Area Type 1", "South Window Area Type 1", _
                                "East Window Area Type 1", "West Window Area Type 1", "North Window Area Type 2", _
                                "South Window Area Type 2", "East Window Area Type 2", "West Window Area Type 2"}
        For i = LBound(TextBoxArr) To UBound(TextBoxArr)
            Try
                CurControl = TextBoxArr(i)
                If (CurControl.Visible And CurControl.Enabled) Then
                    If Not (Trim(CurControl.Text) = "") Then
                        vTemp = CInt(CurControl.Text)
                    End If
                End If
            Catch ex As Exception
                ErrMsg = "Invalid value for " & ErrArr(i) & "."
                MsgBox(ErrMsg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "CALRENEX")
                CurControl.Focus()
                CheckFatal = False
                Exit Function
            End Try
        Next

        CheckFatal = True

    End Function

    ''' <summary>
    ''' Collects warnings that do not block and asks the user whether to continue. Returns False
    ''' only when the user answers No, and True when there are no warnings or the user answers Yes.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim sMsgs As String ' Stores warning messages
        Dim bEnable As Boolean
        Dim ControlArr() As Object
        Dim ErrArr() As String
        Dim CheckControl As Control
        Dim i As Integer
        Dim Reply As MsgBoxResult


        'This method checks for missing or incorrect values
        'It returns TRUE if the form is OK Otherwise it returns False

        'Special case -- values which don't meet requirements but we don't want to jump out on exit.
        sMsgs = ""

        'Have to have atleast one equipment direction on the sheet
        If cbxExisting1North.Checked = True Or cbxExisting1South.Checked = True Or cbxExisting1East.Checked = True Or cbxExisting1West.Checked = True Then
        Else
            ' Each warning is appended with a leading comma, and that comma later becomes a line
            ' break, so warning texts must not contain commas themselves.
            sMsgs = sMsgs & ",No direction selected for Type 1"
        End If

        ' Only the existing checkboxes are tested, because the proposed ones follow them through
        ' the CheckedChanged handlers.
        If cbxExisting2North.Checked = True Or cbxExisting2South.Checked = True Or cbxExisting2East.Checked = True Or cbxExisting2West.Checked = True Then
        Else
            sMsgs = sMsgs & ",No direction selected for Type 2"
        End If

        'Report a warning for blanks if necessary.

        ControlArr = New Object() {cmbExisting1PerfData, txtExisting1Ufactor, txtExisting1SHGC, cmbExisting2PerfData, txtExisting2Ufactor, txtExisting2SHGC, cmbProposed1PerfData, txtProposed1Ufactor, _
                                   txtProposed1SHGC, cmbProposed2PerfData, txtProposed2Ufactor, txtProposed2SHGC, _
                                   txtWindowArea, txt1North, txt1South, txt1East, txt1West, txt2North, txt2South, txt2East, txt2West}
        ' ErrArr must stay index-aligned with ControlArr, which holds 21 entries each.
        ErrArr = New String() {"Existing Performance Data for Type 1", "Existing Ufactor for Type 1", _
                   "Existing SHGC for Type 1", "Existing Performance Data for Type 2", _
                   "Existing Ufactor for Type 2", _
                   "Existing SHGC for Type 2", "Proposed Performance Data for Type 1", "Proposed Ufactor for Type 1", "Proposed SHGC for Type 1", "Proposed Performance Data for Type 2", _
                                   "Proposed Ufactor for Type 2", _
                   "Proposed SHGC for Type 2", _
                   "Window Area", "North Window Area Type 1", "South Window Area Type 1", "East Window Area Type 1", "West Window Area Type 1", "North Window Area Type 2", "South Window Area Type 2", "East Window Area Type 2", "West Window Area Type 2"}
        For i = LBound(ControlArr) To UBound(ControlArr)
            CheckControl = ControlArr(i)
            ' A control counts only when its parent is visible and the control itself is visible
            ' and enabled, so area boxes hidden by an unchecked direction are never reported as
            ' blank.
            bEnable = ((CheckControl.Parent.Visible) And (CheckControl.Enabled)) And _
                        (CheckControl.Visible)
            If bEnable And IsControlEmpty(CheckControl) Then
                sMsgs = sMsgs & "," & ErrArr(i) & "; " & "Blank Field"
            End If
        Next

        Dim winArea As Double
        ' Example: a Window Area of 100 with lblTotal at 120, which is the sum of all eight
        ' direction boxes from UpdateTotals, adds the warning below; equal values add no warning.
        winArea = SafeCDbl(txtWindowArea.Text)

        Dim winAreaTotal As Double
        winAreaTotal = SafeCDbl(lblTotal.Text)

        'total not be less than total windows to replace
        If winArea < winAreaTotal Then
            sMsgs = sMsgs & "," & "Total Window Area is less than Total Replacement Window Area"
        End If

        If Not (sMsgs = "") Then 'One or more warnings issued (and the use chose to continue).
            Dim sMsg1 As String
            Dim sMsg2 As String
            sMsg1 = "The following warning(s) were found:"
            sMsg2 = ControlChars.NewLine & "Would you like to continue anyway?"
            ' Mid drops the leading comma and Replace puts each warning on its own indented line,
            ' so ",A,B" becomes "A,B" and then gets a newline and tab before A and before B.
            sMsgs = Mid(sMsgs, 2)
            sMsgs = ControlChars.NewLine & ControlChars.Tab & Replace(sMsgs, ",", ControlChars.NewLine & ControlChars.Tab)
            Reply = MsgBox(sMsg1 & sMsgs & sMsg2, MsgBoxStyle.YesNo Or MsgBoxStyle.Question _
                            Or MsgBoxStyle.Critical, "CALRENEX")
            If Reply = MsgBoxResult.No Then
                CheckFields = False
                Exit Function
            End If
        End If
        CheckFields = True
    End Function

    Private Sub LowSHGCWindows1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Restores the saved window position each time the form is activated, paired with
        ' SavePosition when it is deactivated.
        PositionForm(Me, False)
    End Sub

    Private Sub LowSHGCWindows1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Sets defaults for a new measure. Checking these boxes fires their CheckedChanged handlers,
    ''' which check the matching proposed boxes and show the matching area boxes. Setting the
    ''' existing performance combos to 0 fills blank U-factor and SHGC boxes with defaults. When the
    ''' form is shown before DoFormDisplay, as cmdNextPage_Click does for the next page, LoadData
    ''' then replaces these values with stored ones.
    ''' </summary>
    Private Sub LowSHGCWindows1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Call SetFormColors(GroupBox1)
        Call SetFormColors(GroupBox2)
        Call SetFormColors(GroupBox3)
        Call SetFormColors(GroupBox4)

        ' Set measure specific controls to the initial state
        cbxExisting1North.Checked = True
        cbxExisting2South.Checked = True
        cbxExisting2East.Checked = True
        cbxExisting2West.Checked = True
        cmbExisting1PerfData.SelectedIndex = 0
        cmbExisting2PerfData.SelectedIndex = 0
        cmbProposed1PerfData.SelectedIndex = 0
        cmbProposed2PerfData.SelectedIndex = 0

    End Sub
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub
    ''' <summary>
    ''' Home saves without CheckFatal or CheckFields, so incomplete data is stored as it stands
    ''' before leaving.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' SaveData writes to the working database first, so CopyFromWorkingDB then sees the
        ' just-saved measure.
        SaveData()
        CopyFromWorkingDB()
    End Sub

    ''' <summary>
    ''' Back does not save. ExitMeasure decides whether leaving is allowed, and a False result keeps
    ''' the user on this sheet.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        If Not ExitMeasure(Me) Then Exit Sub
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Saving and moving on happen only when both checks pass. The next form is shown before its
    ''' DoFormDisplay call, and this form is pushed on FormStack and hidden rather than closed, so
    ''' it can be returned to.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        'Check for fields that must be filled in with certain data in order
        'to continue.
        If Not CheckFatal() Then Exit Sub  'We don't exit if there are missing fields.

        'Check for fields that contain incorrect or missing data
        If Not CheckFields() Then Exit Sub
        SaveData()

        'Save position
        SavePosition(Me, False)

        frmBuildingDef1.DefInstance.Show()
        FormStack.PushForm(Me)
        Me.Visible = False
        frmBuildingDef1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' DoFormDisplay disables Finish on this sheet, so this handler runs only if FinishEnabled is
    ''' set back to True. It saves without validating.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
        SaveData()
        SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Intercepts WM_SYSCOMMAND (&amp;H112) carrying SC_CLOSE (&amp;HF060), the window's close
    ''' command, after masking off the low four bits of WParam. If HandleQueryUnload returns False,
    ''' the message is dropped and the form stays open. All other messages pass through unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub


    ''' <summary>
    ''' Each existing direction box sets its proposed twin and shows or hides the matching area box.
    ''' A hidden area box is then skipped by CheckFatal and CheckFields, but SaveData still saves
    ''' it.
    ''' </summary>
    Private Sub cbxExisting1North_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting1North.CheckedChanged
        cbxProposed1North.Checked = cbxExisting1North.Checked
        txt1North.Visible = cbxExisting1North.Checked
    End Sub

    Private Sub cbxExisting1South_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting1South.CheckedChanged
        cbxProposed1South.Checked = cbxExisting1South.Checked
        txt1South.Visible = cbxExisting1South.Checked
    End Sub

    Private Sub cbxExisting1East_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting1East.CheckedChanged
        cbxProposed1East.Checked = cbxExisting1East.Checked
        txt1East.Visible = cbxExisting1East.Checked
    End Sub

    Private Sub cbxExisting1West_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting1West.CheckedChanged
        cbxProposed1West.Checked = cbxExisting1West.Checked
        txt1West.Visible = cbxExisting1West.Checked
    End Sub

    ''' <summary>
    ''' Window type 2 follows the same pattern as type 1.
    ''' </summary>
    Private Sub cbxExisting2North_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting2North.CheckedChanged
        cbxProposed2North.Checked = cbxExisting2North.Checked
        txt2North.Visible = cbxExisting2North.Checked
    End Sub

    Private Sub cbxExisting2South_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting2South.CheckedChanged
        cbxProposed2South.Checked = cbxExisting2South.Checked
        txt2South.Visible = cbxExisting2South.Checked
    End Sub

    Private Sub cbxExisting2East_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting2East.CheckedChanged
        cbxProposed2East.Checked = cbxExisting2East.Checked
        txt2East.Visible = cbxExisting2East.Checked
    End Sub




    Private Sub cbxExisting2West_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExisting2West.CheckedChanged
        cbxProposed2West.Checked = cbxExisting2West.Checked
        txt2West.Visible = cbxExisting2West.Checked
    End Sub

    ''' <summary>
    ''' Choosing the first performance-data entry fills a default U-factor of 0.77 and SHGC of 0.61
    ''' for type 1, but only into blank boxes, so typed or loaded values are kept.
    ''' </summary>
    Private Sub cmbExisting1PerfData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExisting1PerfData.SelectedIndexChanged

        If cmbExisting1PerfData.SelectedIndex = 0 Then
            If txtExisting1Ufactor.Text = "" Then txtExisting1Ufactor.Text = "0.77"
            If txtExisting1SHGC.Text = "" Then txtExisting1SHGC.Text = "0.61"
        End If
    End Sub

    ''' <summary>
    ''' Type 2 uses the same U-factor default with an SHGC default of 0.34. The proposed combos have
    ''' no such handler.
    ''' </summary>
    Private Sub cmbExisting2PerfData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExisting2PerfData.SelectedIndexChanged
        If cmbExisting2PerfData.SelectedIndex = 0 Then
            If txtExisting2Ufactor.Text = "" Then txtExisting2Ufactor.Text = "0.77"
            If txtExisting2SHGC.Text = "" Then txtExisting2SHGC.Text = "0.34"
        End If
    End Sub


    ''' <summary>
    ''' Recomputes every total label from the eight area boxes: each direction across both types,
    ''' each type across all directions, and the grand total from the two type totals. Example: type
    ''' 1 boxes N10 S20 E0 W0 and type 2 boxes N5 S0 E0 W5 give a North total of 15, type totals of
    ''' 30 and 10, and lblTotal 40. Hidden boxes still count.
    ''' </summary>
    Private Sub UpdateTotals()
        lblNorthTotal.Text = SafeCDbl(txt1North.Text) + SafeCDbl(txt2North.Text)
        lblSouthTotal.Text = SafeCDbl(txt1South.Text) + SafeCDbl(txt2South.Text)
        lblEastTotal.Text = SafeCDbl(txt1East.Text) + SafeCDbl(txt2East.Text)
        lblWestTotal.Text = SafeCDbl(txt1West.Text) + SafeCDbl(txt2West.Text)
        lbl1Total.Text = SafeCDbl(txt1North.Text) + SafeCDbl(txt1South.Text) + SafeCDbl(txt1East.Text) + SafeCDbl(txt1West.Text)
        lbl2Total.Text = SafeCDbl(txt2North.Text) + SafeCDbl(txt2South.Text) + SafeCDbl(txt2East.Text) + SafeCDbl(txt2West.Text)
        ' Reads back the two labels just written, so it must stay after them.
        lblTotal.Text = SafeCDbl(lbl1Total.Text) + SafeCDbl(lbl2Total.Text)
    End Sub


    ''' <summary>
    ''' Every area box refreshes all totals on each text change, including the changes LoadData
    ''' makes.
    ''' </summary>
    Private Sub txt1North_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1North.TextChanged
        UpdateTotals()
    End Sub

    Private Sub txt1South_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1South.TextChanged
        UpdateTotals()
    End Sub

    Private Sub txt1East_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1East.TextChanged
        UpdateTotals()
    End Sub


    Private Sub txt1West_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1West.TextChanged
        UpdateTotals()
    End Sub

    Private Sub txt2North_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2North.TextChanged
        UpdateTotals()
    End Sub

    Private Sub txt2South_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2South.TextChanged
        UpdateTotals()
    End Sub

    Private Sub txt2East_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2East.TextChanged
        UpdateTotals()
    End Sub


    Private Sub txt2West_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2West.TextChanged
        UpdateTotals()
    End Sub

    ''' <summary>
    ''' Looks up the ID of the chosen building type and reloads the HVAC list for it. Outside
    ''' initialization it also sets MeasInfo.BuildingTypeExt. For the office-public-area type the
    ''' user is asked a two-way question, and an InputBoxValue of 1 gives 1 while anything else
    ''' gives 2. The convenience-store type gives 11, and any other type gives 0.
    ''' </summary>
    Private Sub cboBuildingType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBuildingType.SelectedIndexChanged

        Dim i As Integer, j As Short, InputBoxValue As Short

        ' Uses the same description-to-ID lookup, with quote doubling, as SaveData.
        i = LookupIntegerField("ID", "EngageSymbols", "Description='" & Replace(CStr(cboBuildingType.SelectedItem), "'", "''") & "'")

        If Not bModifiedInit Then
            If i = CCT_BldgType.OFFICE_PUBLIC_AREA Then
                AblePictureBoxes(Me, False)
                j = getOptionInput("Enter Selection.", "Public Areas", "Guest Rooms", True, Me, "", InputBoxValue)
                AblePictureBoxes(Me, True)
                If j = 2 Then
                    MeasInfo.BuildingTypeExt = 0
                End If
                If InputBoxValue = 1 Then
                    MeasInfo.BuildingTypeExt = 1
                Else
                    MeasInfo.BuildingTypeExt = 2
                End If
            ElseIf i = CCT_BldgType.CONVENIENCE_STORE Then
                MeasInfo.BuildingTypeExt = 11
            Else
                MeasInfo.BuildingTypeExt = 0
            End If
        End If

        ' IDs above 100 are reduced by 100 before the HVAC lookup, so 105 loads the same HVAC list
        ' as 5. BuildingTypeExt above was decided from the unreduced ID.
        If i > 100 Then
            i = i - 100
        End If

        LoadLowSHGCWindowsHVACTypes(cmbHVACSystemType, i)
        SetDropDownWidth(cmbHVACSystemType) 'Adjust width to content

    End Sub

    ''' <summary>
    ''' Widens the drop-down list to fit its longest item. The width starts at the combo's own
    ''' width, grows to the widest measured item text, and then gets 20 pixels added. Example: a
    ''' 120-pixel combo whose widest item measures 180 gets a 200-pixel list. The Graphics object
    ''' from CreateGraphics is disposed at the end.
    ''' </summary>
    Sub SetDropDownWidth(ByRef ctrl As ComboBox)
        Dim g As Graphics = ctrl.CreateGraphics()
        Dim i As Integer
        Dim w As Long = ctrl.Size.Width
        For i = 0 To ctrl.Items.Count - 1
            w = Math.Max(w, g.MeasureString(ctrl.Items(i).ToString, ctrl.Font).Width)
        Next
        ctrl.DropDownWidth = w + 20
        ctrl.SelectionLength = 0
        g.Dispose()
    End Sub

End Class
