' Drives the first sheet of the lighting measure editor. It holds up to twenty lighting line items
' in memory (measure type, area description, usage group, and existing and proposed equipment
' figures), loads them from and saves them to the working database's LightingDetail rows, and
' mirrors them in a summary grid. A line item combo box, the grid and the text boxes all edit
' whichever item iCurItem points at. DoFormDisplay must be called first, because it sets the
' project, sponsor, site and measure IDs that every query uses. Other buttons open the existing
' and proposed equipment sheets (frmLighting2) or the next sheet (frmLighting3), after saving.
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports TalmeZo
Partial Friend Class frmLighting1
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Shared default instance handed out by DefInstance. The constructor fills it while
    ''' DefInstance is building a new form, or when this form type declares the program's entry
    ''' point.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmLighting1
    ''' <summary>
    ''' True only while DefInstance is constructing a form, so the constructor knows to register
    ''' itself as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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

    ''' <summary>
    ''' Creates a new form lazily when none exists or the last one was disposed, so callers such as
    ''' Show and DoFormDisplay always get a usable form.
    ''' </summary>
    Public Shared Property DefInstance() As frmLighting1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLighting1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLighting1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#Region "Form code - called by form designer"

    'Current measure being worked on:
    Private iCurProjID As Short
    ''' <summary>
    ''' Unlike the other IDs, the site ID is only used to look up the site name and to pass on to
    ''' frmLighting3.
    ''' </summary>
    Private iCurSponID As Short
    Private iCurSiteID As Short
    ''' <summary>
    ''' Keys the LightingDetail rows (column ID) and selects the sheet count through
    ''' LookupMeasureType.
    ''' </summary>
    Private iCurMeasureID As Short

    'Lighting info:
    Private CurInfo(20) As LightingInfo

    'Currently selected item #:
    Private iCurItem As Short

    ''' <summary>
    ''' Line item i sits at combo index i-1 and grid row i+1, because grid rows 0 and 1 are headers.
    ''' For example, combo index 4 gives iCurItem 5 and grid row 6.
    ''' </summary>
    Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
        bModifiedInit = True

        'Save selection:
        iCurItem = CShort(cmbLineItem.SelectedIndex + 1)
        ' Back and Next move between pages, so they stay available for every line item.
        SpcNavBar1.BackEnabled = True
        SpcNavBar1.NextEnabled = True

        'Display current info:
        If iCurItem > 0 Then
            ' Setting the combo fires cmbMeasureType_SelectedIndexChanged, which writes the same
            ' value back. An empty item stores -1, and that clears the combo selection.
            cmbMeasureType.SelectedIndex = CurInfo(iCurItem).MeasureType_Renamed
            If iProjectYear >= 2002 Then lblMeasureType.Text = "Efficiency Upgrade"
            ' Assigning the text boxes fires their TextChanged handlers, which copy the trimmed
            ' text straight back into the same CurInfo entry.
            txtDescription.Text = Trim(CurInfo(iCurItem).AreaDesc)
            txtUsageGroup.Text = Trim(CurInfo(iCurItem).UsageGroup)
        End If

        gridSummary.Row = cmbLineItem.SelectedIndex + 2
        ' Scrolls the grid only when the selected row is off screen, so the visible rows don't
        ' jump on every selection.
        If Not gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 2) Then gridSummary.TopRow = cmbLineItem.SelectedIndex + 2

        bModifiedInit = False
    End Sub

    ''' <summary>
    ''' The in-memory measure type is the combo index, which is 0-based, and -1 marks an unused line
    ''' item. SaveData stores it plus one.
    ''' </summary>
    Private Sub cmbMeasureType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMeasureType.SelectedIndexChanged
        bModified = True
        'Change measure type of currently selected item:
        If iCurItem > 0 Then
            CurInfo(iCurItem).MeasureType_Renamed = CShort(cmbMeasureType.SelectedIndex)
            gridSummary.set_TextMatrix(iCurItem + 1, 1, GetTypeDesc(CurInfo(iCurItem).MeasureType_Renamed))
        End If
    End Sub

    ''' <summary>
    ''' Opens frmLighting2 in existing-equipment mode (False). It shares the validation and save
    ''' steps with cmdProposed_Click.
    ''' </summary>
    Private Sub cmdExisting_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExisting.Click
        Dim iSheets As Short

        'Check that valid info is present:
        If CurInfo(1).MeasureType_Renamed = -1 Then
            If iProjectYear = 2001 Then
                MsgBox("At least one measure type must be selected.", MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                MsgBox("At least one usage group or area description must be entered.", MsgBoxStyle.Exclamation, "CALRENEX")
            End If
            Exit Sub
        End If

        'Save data:
        SaveData()

        'Record position and call next page:
        SavePosition(Me, False)
        ' The sheet is shown and this form is pushed onto the navigation stack before it is
        ' hidden. DoFormDisplay is called last, so frmLighting2 loads its data only after it is
        ' visible.
        frmLighting2.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False

        ' The total sheet count comes from the measure's type under the measured-savings method.
        ' It feeds the "Sheet 2 of N" header.
        iSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
        frmLighting2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, False, "Lighting - Existing Equipment Specification", "Sheet 2 of " & CStr(iSheets))
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Same flow as cmdExisting_Click. The only differences are that it passes True for the
    ''' proposed-equipment view and the header reads "Sheet 3 of N".
    ''' </summary>
    Private Sub cmdProposed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProposed.Click
        Dim iSheets As Short

        'Check that valid info is present:
        If CurInfo(1).MeasureType_Renamed = -1 Then
            If iProjectYear = 2001 Then
                MsgBox("At least one measure type must be selected.", MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                MsgBox("At least one usage group or area description must be entered.", MsgBoxStyle.Exclamation, "CALRENEX")
            End If
            Exit Sub
        End If

        'Save data:
        SaveData()

        'Record position and call next page:
        SavePosition(Me, False)
        frmLighting2.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False

        iSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
        frmLighting2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, True, "Lighting - Proposed Equipment Specification", "Sheet 3 of " & CStr(iSheets))
    End Sub

    ''' <summary>
    ''' Handles the Back button without saving. ExitMeasure decides whether leaving is allowed.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        'Exit this measure?
        If Not ExitMeasure(Me) Then Exit Sub

        'Reset screen position:
        SavePosition(Me, False)

        'Move back:
        GotoPrevPage(Me)

        'Update form if necessary:
        Select Case iSubmitLevel
            ' No refresh of the previous page is done for these submittal levels. Only the
            ' preliminary and application levels redisplay frmMeasureData1.
            Case SubmittalLevel.SUBMIT_1YEAR
            Case SubmittalLevel.SUBMIT_PRELIM
                ' Reloads the measure data page for this measure, so it shows any changes after
                ' moving back.
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL ' Insulation to be DNQ for installation reports
        End Select
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        'Save data:
        SaveData()

        'Go to main page:
        SavePosition(Me, False)
        ' Unlike Back, Home saves first. It does not run the CheckRequired test that Next runs.
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Only this route runs CheckRequired before saving. The existing and proposed buttons only
    ''' check that line item 1 is filled.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        'Check for required information:
        If Not CheckRequired(Me) Then Exit Sub

        'Save data:
        SaveData()

        'Record screen position and call next page:
        SavePosition(Me, False)
        frmLighting3.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False

        'Pass current info to new form:
        frmLighting3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    ''' <summary>
    ''' Saves to the working database, copies it out, then reloads. The reload shows the line items
    ''' renumbered as SaveData compacts them.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        'Save data:
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    ''' <summary>
    ''' Entry point for this sheet. It records the four IDs, resets the current item and loads all
    ''' twenty line items. In step-by-step entry mode it can also drive the later sheets
    ''' automatically.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        SpcNavBar1.FinishEnabled = False

        ' Held True while LoadData fires the selection and text handlers, and released before the
        ' form is shown.
        bModifiedInit = True

        'Save specified item:
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        'Set header form text:
        SetFormHeader(Me, "Lighting - Measure Information", "Sheet 1 of " & CStr(SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)))

        'Initialize lighting information:
        iCurItem = 0
        LoadData()

        bModifiedInit = False

        'Display screen:
        Me.Visible = True
        Me.Refresh()  'screen redraw

        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' When ProcessStepByStep returns 1, the existing sheet and then the proposed sheet are
            ' opened. Each time, messages are pumped until frmLighting2 hides itself before moving
            ' on, and then the next page is requested.
            If ProcessStepByStep(Me) = 1 Then
                cmdExisting_Click(cmdExisting, New System.EventArgs())
                System.Windows.Forms.Application.DoEvents()
                Do While frmLighting2.DefInstance.Visible = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                cmdProposed_Click(cmdProposed, New System.EventArgs())
                System.Windows.Forms.Application.DoEvents()
                Do While frmLighting2.DefInstance.Visible = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Public Sub UpdateFormDisplay()
        'Update form with current data for this ID:
        LoadData()
    End Sub

    ''' <summary>
    ''' Clears the grid re-entry flag each time the form becomes active, so a flag left set cannot
    ''' block row highlighting.
    ''' </summary>
    Private Sub frmLighting1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        'Position the form:
        PositionForm(Me, False)

        bGridClicked = False

    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Sets up the grid and combo boxes once per form instance. Line labels 1 to 20 go in grid
    ''' column 0, rows 2 to 21, and in the line item combo.
    ''' </summary>
    Private Sub frmLighting1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        'Set form colors:
        SetFormColors(Me)

        'MSHFlexGrid initialization:
        cmbLineItem.Items.Clear()
        For i = 1 To 20
            gridSummary.set_TextMatrix(i + 1, 0, CStr(i))
            cmbLineItem.Items.Add((CStr(i)))
        Next i

        ' In 2001 the user picks one of three measure types. In other years the only choice is
        ' index 0, shown as a label, and the hidden combo is set by the text handlers.
        If iProjectYear = 2001 Then
            'Set type to "efficiency upgrade":
            lblMeasureType.Visible = False
            cmbMeasureType.Visible = True
            cmbMeasureType.Items.Clear()
            cmbMeasureType.Items.Add(("Efficiency Upgrade"))
            cmbMeasureType.Items.Add(("Occupancy Sensor"))
            cmbMeasureType.Items.Add(("Delamping"))
        Else
            cmbMeasureType.Visible = False
            cmbMeasureType.Items.Clear()
            cmbMeasureType.Items.Add(("Efficiency Upgrade"))
            lblMeasureType.Visible = True
            lblMeasureType.Text = "Efficiency Upgrade"
        End If

        gridSummary.set_ColWidth(1, 950)
        gridSummary.set_ColWidth(2, 1600)
        gridSummary.set_ColWidth(3, 1050)
        gridSummary.set_ColWidth(4, 700)
        gridSummary.set_ColWidth(5, 700)
        gridSummary.set_ColWidth(6, 800)
        gridSummary.set_ColWidth(7, 700)
        gridSummary.set_ColWidth(8, 700)
        gridSummary.set_ColWidth(9, 800)

        ' Row 0 repeats each group title across its columns, so merging joins the matching cells
        ' into one General, Existing or Proposed heading.
        gridSummary.set_MergeRow(0, True)
        ' Header row 1 is doubled in height to fit the two-line "Watts/Fixture" captions built
        ' with vbCrLf.
        gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)
        gridSummary.set_TextMatrix(0, 0, "")
        gridSummary.set_TextMatrix(0, 1, "General")
        gridSummary.set_TextMatrix(0, 2, "General")
        gridSummary.set_TextMatrix(0, 3, "General")
        gridSummary.set_TextMatrix(0, 4, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 5, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 6, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 7, "Proposed Equipment")
        gridSummary.set_TextMatrix(0, 8, "Proposed Equipment")
        gridSummary.set_TextMatrix(0, 9, "Proposed Equipment")

        gridSummary.set_TextMatrix(1, 0, "Line Item")
        gridSummary.set_TextMatrix(1, 1, "Measure Type")
        gridSummary.set_TextMatrix(1, 2, "Area Description")
        gridSummary.set_TextMatrix(1, 3, "Usage Group")
        gridSummary.set_TextMatrix(1, 4, "Num Fixtures")
        gridSummary.set_TextMatrix(1, 5, "Watts/" & vbCrLf & "Fixture")
        gridSummary.set_TextMatrix(1, 6, "Hours of Operation")
        gridSummary.set_TextMatrix(1, 7, "Num Fixtures")
        gridSummary.set_TextMatrix(1, 8, "Watts/" & vbCrLf & "Fixture")
        gridSummary.set_TextMatrix(1, 9, "Hours of Operation")

        PositionForm(Me, False)
        bGridClicked = False
        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Catches the window's close command and lets HandleQueryUnload cancel it. Skipping
    ''' MyBase.WndProc drops the close.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'WM_SYSCOMMAND with SC_CLOSE:
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And 65520) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Custom private routines
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub LoadData()
        Dim rsTemp As ADODB.Recordset
        Dim iItem As Short
        ' The site and measure names only fill labels. When no row matches, the labels keep their
        ' old text.
        rsTemp = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & CStr(iCurSiteID))
        If Not rsTemp.EOF Then lblSiteName.Text = rsTemp.Fields("Name").Value
        rsTemp.Close()
        rsTemp = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & CStr(iCurMeasureID))
        If Not rsTemp.EOF Then lblMeasureName.Text = rsTemp.Fields("Name").Value
        rsTemp.Close()

        'Initialize lighting item info:
        For iItem = 1 To 20
            'Clear CurInfo variable:
            CurInfo(iItem).Initialize()

            'Load this row of data:
            rsTemp = WorkingDatabase.Execute("SELECT * FROM LightingDetail WHERE ID=" & CStr(iCurMeasureID) & " AND LineItem=" & CStr(iItem))
            If rsTemp.EOF Then
                CurInfo(iItem).MeasureType_Renamed = CShort(-1) '0, if measure type needs to be turned back on again
                CurInfo(iItem).AreaDesc = ""
                CurInfo(iItem).UsageGroup = ""
                Dim j As Short
                ' Index 1 of each equipment array holds the existing equipment and index 2 the
                ' proposed, matching the E and P suffixes of the columns.
                For j = 1 To 2
                    CurInfo(iItem).NumFixtures(j) = 0
                    CurInfo(iItem).LampType(j) = 0
                    CurInfo(iItem).LampLength(j) = 0
                    CurInfo(iItem).BallastType(j) = 0
                    CurInfo(iItem).LampsPerFix(j) = 0
                    CurInfo(iItem).WattsPerLamp(j) = 0
                    CurInfo(iItem).WattsPerFix(j) = 0
                    CurInfo(iItem).OpHours(j) = 0
                Next j
            Else
                ' The database stores the type 1-based, so a stored 1 becomes combo index 0.
                CurInfo(iItem).MeasureType_Renamed = rsTemp.Fields("MeasureType").Value - 1
                ' The Trim also removes the trailing space that SaveData appends to both text
                ' columns.
                CurInfo(iItem).AreaDesc = Trim(SafeCStr(rsTemp.Fields("AreaDescription")))
                CurInfo(iItem).UsageGroup = Trim(SafeCStr(rsTemp.Fields("UsageGroup")))

                CurInfo(iItem).NumFixtures(1) = rsTemp.Fields("NumFixturesE").Value
                CurInfo(iItem).LampType(1) = rsTemp.Fields("LampTypeIDE").Value
                CurInfo(iItem).LampLength(1) = rsTemp.Fields("LampLengthIDE").Value
                CurInfo(iItem).BallastType(1) = rsTemp.Fields("BallastTypeIDE").Value
                CurInfo(iItem).LampsPerFix(1) = rsTemp.Fields("LampsPerFixIDE").Value
                CurInfo(iItem).WattsPerLamp(1) = rsTemp.Fields("WattsPerLampIDE").Value
                CurInfo(iItem).WattsPerFix(1) = rsTemp.Fields("WattsPerFixE").Value
                CurInfo(iItem).OpHours(1) = rsTemp.Fields("OpHoursE").Value

                CurInfo(iItem).NumFixtures(2) = rsTemp.Fields("NumFixturesP").Value
                CurInfo(iItem).LampType(2) = rsTemp.Fields("LampTypeIDP").Value
                CurInfo(iItem).LampLength(2) = rsTemp.Fields("LampLengthIDP").Value
                CurInfo(iItem).BallastType(2) = rsTemp.Fields("BallastTypeIDP").Value
                CurInfo(iItem).LampsPerFix(2) = rsTemp.Fields("LampsPerFixIDP").Value
                CurInfo(iItem).WattsPerLamp(2) = rsTemp.Fields("WattsPerLampIDP").Value
                CurInfo(iItem).WattsPerFix(2) = rsTemp.Fields("WattsPerFixP").Value
                CurInfo(iItem).OpHours(2) = rsTemp.Fields("OpHoursP").Value
            End If
            rsTemp.Close()

            'Update summary flexgrid display:
            DisplayRow(iItem)
        Next iItem

        ' Selecting index 0 fires cmbLineItem_SelectedIndexChanged, which sets iCurItem to 1 and
        ' shows item 1 in the editors.
        cmbLineItem.SelectedIndex = 0
        gridSummary.Col = 3
    End Sub

    Private Sub SaveData()
        Dim rsTemp As ADODB.Recordset
        Dim iItem As Short
        Dim iMID As Short
        ' iMID is the next LineItem number to write. It only advances for non-empty items, so
        ' saved items are renumbered 1, 2, 3 without gaps.
        iMID = 1
        rsTemp = New ADODB.Recordset
        For iItem = 1 To 20
            ' Each row is opened by its on-screen line number, but it may be written back under a
            ' smaller number. For example, with items 1 and 3 filled and 2 empty, item 2's row is
            ' deleted and item 3's row is saved as LineItem 2.
            rsTemp.Open("SELECT * FROM LightingDetail WHERE ID=" & CStr(iCurMeasureID) & " AND LineItem=" & CStr(iItem), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            If CurInfo(iItem).MeasureType_Renamed = -1 Then
                ' An item marked -1 is deleted if a row exists, and nothing happens if none does.
                If Not rsTemp.EOF Then rsTemp.Delete(ADODB.AffectEnum.adAffectCurrent)
            Else
                If rsTemp.EOF Then
                    ' New rows start with zero equipment figures. Those columns are then left
                    ' alone here, so figures edited on the other sheets survive later saves.
                    rsTemp.AddNew()
                    rsTemp.Fields("ID").Value = iCurMeasureID
                    rsTemp.Fields("LineItem").Value = iMID
                    rsTemp.Fields("NumFixturesE").Value = 0
                    rsTemp.Fields("LampTypeIDE").Value = 0
                    rsTemp.Fields("LampLengthIDE").Value = 0
                    rsTemp.Fields("BallastTypeIDE").Value = 0
                    rsTemp.Fields("LampsPerFixIDE").Value = 0
                    rsTemp.Fields("WattsPerLampIDE").Value = 0
                    rsTemp.Fields("WattsPerFixE").Value = 0
                    rsTemp.Fields("OpHoursE").Value = 0
                    rsTemp.Fields("NumFixturesP").Value = 0
                    rsTemp.Fields("LampTypeIDP").Value = 0
                    rsTemp.Fields("LampLengthIDP").Value = 0
                    rsTemp.Fields("BallastTypeIDP").Value = 0
                    rsTemp.Fields("LampsPerFixIDP").Value = 0
                    rsTemp.Fields("WattsPerLampIDP").Value = 0
                    rsTemp.Fields("WattsPerFixP").Value = 0
                    rsTemp.Fields("OpHoursP").Value = 0
                End If
                rsTemp.Fields("LineItem").Value = iMID
                ' Stored 1-based. For example, combo index 2 ("Delamping" in 2001) is saved as 3.
                rsTemp.Fields("MeasureType").Value = CurInfo(iItem).MeasureType_Renamed + 1
                rsTemp.Fields("AreaDescription").Value = CurInfo(iItem).AreaDesc & " "
                rsTemp.Fields("UsageGroup").Value = CurInfo(iItem).UsageGroup & " "

                rsTemp.Update()
                iMID = iMID + 1
            End If
            rsTemp.Close()

            'Update summary flexgrid display:
            DisplayRow(iItem)
        Next iItem
        ' Flags this measure's form as missing data whenever GetMissingFields reports any field.
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
    End Sub

    ''' <summary>
    ''' Copies all three editors into the current item at once and refreshes its grid row. It does
    ''' nothing before an item is selected.
    ''' </summary>
    Private Sub GetUserInputs()
        'Get user inputs for currently selected item:
        If iCurItem > 0 Then
            CurInfo(iCurItem).MeasureType_Renamed = CShort(cmbMeasureType.SelectedIndex)
            CurInfo(iCurItem).AreaDesc = Trim(txtDescription.Text)
            CurInfo(iCurItem).UsageGroup = Trim(txtUsageGroup.Text)
            DisplayRow(iCurItem)
        End If
    End Sub

    ''' <summary>
    ''' Grid row iRow+1 shows item iRow. An empty item (type -1) blanks columns 1 to 9 so no stale
    ''' values remain, and out-of-range rows are ignored.
    ''' </summary>
    Private Sub DisplayRow(ByRef iRow As Short)
        Dim i As Object
        If iRow < 1 Or iRow > 20 Then Exit Sub
        If CurInfo(iRow).MeasureType_Renamed > -1 Then
            gridSummary.set_TextMatrix(iRow + 1, 1, GetTypeDesc(CurInfo(iRow).MeasureType_Renamed))
            gridSummary.set_TextMatrix(iRow + 1, 2, CurInfo(iRow).AreaDesc)
            gridSummary.set_TextMatrix(iRow + 1, 3, CurInfo(iRow).UsageGroup)
            gridSummary.set_TextMatrix(iRow + 1, 4, CStr(CurInfo(iRow).NumFixtures(1)))
            gridSummary.set_TextMatrix(iRow + 1, 5, CStr(CurInfo(iRow).WattsPerFix(1)))
            gridSummary.set_TextMatrix(iRow + 1, 6, CStr(CurInfo(iRow).OpHours(1)))
            gridSummary.set_TextMatrix(iRow + 1, 7, CStr(CurInfo(iRow).NumFixtures(2)))
            gridSummary.set_TextMatrix(iRow + 1, 8, CStr(CurInfo(iRow).WattsPerFix(2)))
            gridSummary.set_TextMatrix(iRow + 1, 9, CStr(CurInfo(iRow).OpHours(2)))
        Else
            For i = 1 To 9
                gridSummary.set_TextMatrix(iRow + 1, i, "")
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Turns a type index into the combo's text, and returns an empty string for -1 or any index
    ''' past the list. Outside 2001 the list has one entry, so a stored type of 2 shows blank.
    ''' </summary>
    Private Function GetTypeDesc(ByRef iMeasureType As Short) As String
        If iMeasureType < 0 Or iMeasureType > cmbMeasureType.Items.Count - 1 Then
            GetTypeDesc = ""
        Else
            GetTypeDesc = GetItemString(cmbMeasureType, iMeasureType)
        End If
    End Function

    ''' <summary>
    ''' Re-entry guard shared by the grid's EnterCell and LeaveCell handlers, which change Col
    ''' themselves while recolouring a row.
    ''' </summary>
    Dim bGridClicked As Boolean
    ''' <summary>
    ''' Paints columns 1 to 9 of the entered row in selection colours, then selects the matching
    ''' line item, for example grid row 5 selects combo index 3. Redraw is off meanwhile so the row
    ''' is painted in one step.
    ''' </summary>
    Private Sub gridSummary_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.EnterCell
        Dim i As Short
        If bGridClicked Then Exit Sub
        bGridClicked = True
        gridSummary.Redraw = False
        For i = 1 To 9
            gridSummary.Col = i
            gridSummary.CellForeColor = gridSummary.ForeColorSel
            gridSummary.CellBackColor = gridSummary.BackColorSel
        Next i
        gridSummary.Col = 1
        cmbLineItem.SelectedIndex = gridSummary.Row - 2
        gridSummary.Redraw = True
        bGridClicked = False
    End Sub

    ''' <summary>
    ''' Deleting asks for confirmation, marks the item at the current grid row (row minus one) as
    ''' empty, then saves and reloads. Because of compaction, later items move up one line.
    ''' </summary>
    Private Sub gridSummary_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyUpEvent) Handles gridSummary.KeyUpEvent
        Dim KeyCode As Short = e.keyCode
        If KeyCode = 46 Then ' Delete key pressed
            Dim response As Short = MsgBox("Are you sure you want to delete Line Item " & CStr(gridSummary.Row - 1) & "?" & vbCrLf & vbCrLf & "This operation cannot be undone.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Delete Item")
            If response = MsgBoxResult.Yes Then ' Yes pressed
                On Error GoTo DelError
                CurInfo(gridSummary.Row - 1).MeasureType_Renamed = -1
                SaveData()
                LoadData()
                ' LoadData resets the selection to item 1, so the deleted line's index is chosen
                ' again. The handler is called directly so the editors show whatever item now sits
                ' there.
                cmbLineItem.SelectedIndex = gridSummary.Row - 2
                cmbLineItem_SelectedIndexChanged(Me, New System.EventArgs())
            Else
                Exit Sub
            End If
        End If

        Exit Sub
' On any error the message is shown and the data is reloaded from the database, throwing away the
' in-memory state of the failed delete.
DelError:
        MsgBox("Error deleting record - " & Err.Description & vbCrLf & vbCrLf & "Please try again.", MsgBoxStyle.OkOnly, "CALRENEX")
        LoadData()
    End Sub

    ''' <summary>
    ''' Restores the normal colours on columns 1 to 9 of the row being left, using the same guard as
    ''' EnterCell.
    ''' </summary>
    Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell
        Dim i As Short
        If bGridClicked Then Exit Sub
        bGridClicked = True
        gridSummary.Redraw = False
        For i = 1 To 9
            gridSummary.Col = i
            gridSummary.CellForeColor = gridSummary.ForeColor
            gridSummary.CellBackColor = gridSummary.BackColor
        Next i
        gridSummary.Redraw = True
        bGridClicked = False
    End Sub

    ''' <summary>
    ''' Writes the edit into the current item and its grid cell as the user types.
    ''' </summary>
    Private Sub txtDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDescription.TextChanged
        'Change area description of currently selected item:
        bModified = True

        If iCurItem > 0 Then
            'Save change:
            CurInfo(iCurItem).AreaDesc = Trim(txtDescription.Text)

            'Update Flexgrid:
            gridSummary.set_TextMatrix(iCurItem + 1, 2, CurInfo(iCurItem).AreaDesc)

            ' From 2002 on, the measure type follows the text. Any description or usage group sets
            ' type 0, which makes the item count as filled. Clearing both sets -1, so the next
            ' save deletes it.
            If iProjectYear >= 2002 Then
                If CurInfo(iCurItem).AreaDesc <> "" Then
                    cmbMeasureType.SelectedIndex = 0
                Else
                    If CurInfo(iCurItem).UsageGroup = "" Then
                        cmbMeasureType.SelectedIndex = -1
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the description handler. The type is cleared only when the area description is empty
    ''' too.
    ''' </summary>
    Private Sub txtUsageGroup_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUsageGroup.TextChanged
        'Change usage group of currently selected item:
        bModified = True

        If iCurItem > 0 Then
            'Save change:
            CurInfo(iCurItem).UsageGroup = Trim(txtUsageGroup.Text)

            'Update Flexgrid:
            gridSummary.set_TextMatrix(iCurItem + 1, 3, CurInfo(iCurItem).UsageGroup)

            If iProjectYear >= 2002 Then
                If CurInfo(iCurItem).UsageGroup <> "" Then
                    cmbMeasureType.SelectedIndex = 0
                Else
                    If CurInfo(iCurItem).AreaDesc = "" Then
                        cmbMeasureType.SelectedIndex = -1
                    End If
                End If
            End If
        End If
    End Sub
#End Region
End Class
