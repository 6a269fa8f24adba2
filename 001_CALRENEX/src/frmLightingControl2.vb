' Edits the lighting fixtures and operating hours for up to 20 numbered line items of one
' lighting-control measure. LoadData reads the LightingControlDetail and
' LightingControlDetailCustom rows into the CurInfo and Custom arrays, indexed by line item
' number. The controls edit the slot picked in cmbLineItem (iCurItem), and gridSummary shows one
' row per line item. SaveData writes the arrays back, adding, updating or deleting rows. A
' standard fixture is chosen through chained combos (lamp type, length, ballast, lamps per
' fixture, watts per lamp), where each choice filters the next list; a custom fixture stores 999
' as its lamp type and uses free-text boxes. DoFormDisplay must run first, because it sets the
' measure ID and the data slot that every query and array access uses.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmLightingControl2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Project, sponsor and measure IDs passed in by DoFormDisplay. iCurMeasureID is the ID every
    ''' LightingControlDetail query filters on.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurMeasureID As Short
    ''' <summary>
    ''' One entry per line item, used at indexes 1 to 20; index 0 is never touched by the loops.
    ''' Each entry's per-fixture arrays are indexed by iExisting.
    ''' </summary>
    Private CurInfo(20) As LightingInfo
    ''' <summary>
    ''' Line item number being edited, from 1 to 20. The TextChanged handlers treat 0 as "no item
    ''' selected" and show an error instead of writing.
    ''' </summary>
    Private iCurItem As Short
    ''' <summary>
    ''' Slot index into the per-fixture arrays in CurInfo: 2 when DoFormDisplay gets bProposed True,
    ''' otherwise 1. frmLightingControl2_Load also assigns 1.
    ''' </summary>
    Private iExisting As Short
    ''' <summary>
    ''' IDs of the current standard-fixture combo choices. The Reload*Box methods use them to filter
    ''' the next combo in the chain, so each must be set before the next list is reloaded.
    ''' </summary>
    Private iCurLampType As Short
    Private iCurTubeLength As Short
    Private iCurBallastType As Short
    Private iCurLampsPerFix As Short
    Private iCurWattsPerLamp As Short
    ''' <summary>
    ''' Re-entrancy guard for the grid cell handlers, because assigning gridSummary.Col inside them
    ''' raises EnterCell and LeaveCell again.
    ''' </summary>
    Private bGridClicked As Boolean

    ''' <summary>
    ''' True while cmbLineItem_SelectedIndexChanged copies a line item into the controls. While it
    ''' is set, the combo handlers do not write the selections back into CurInfo, so loading a line
    ''' item does not overwrite its stored IDs.
    ''' </summary>
    Private bLoading As Boolean
    Private iCurControlType As Short

    ''' <summary>
    ''' Last index seen in cmbFixType, so bModified is raised only when the fixture kind really
    ''' changes and not when the same index is set again.
    ''' </summary>
    Private iFixType As Short
    Private Const FT_STANDARD As Short = 0
    Private Const FT_CUSTOM As Short = 1

    ''' <summary>
    ''' Control type codes compared with the result of LineItem2ControlType. Only OCCUPANCY_SENSOR
    ''' changes behaviour in this form.
    ''' </summary>
    Private Const EMS As Short = 1
    Private Const TIMECLOCK As Short = 2
    Private Const OCCUPANCY_SENSOR As Short = 3

    'UPGRADE_NOTE: Upgrade warning couldn't resolve all default values. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADB-D8FE-4819-A36C-6DEDAF088CC7"'
    Private Structure CustomFixture
        ''' <summary>
        ''' Free-text description of a custom fixture for one line item. It is kept in
        ''' LightingControlDetailCustom and shown whenever the line item's lamp type is the 999
        ''' marker.
        ''' </summary>
        Dim LampType As String
        Dim TubeLength As String
        Dim BallastType As String
        Dim LampsPerFix As Short
        Dim WattsPerLamp As Double
    End Structure

    ''' <summary>
    ''' Indexed by line item number 1 to 20, in parallel with CurInfo.
    ''' </summary>
    Private Custom(20) As CustomFixture


    'UPGRADE_NOTE: DefInstance was upgraded to a property which retains the old statements. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="1EED1CF2-B469-47E8-8D95-8CDE5F8475F1"'
    Private Shared m_vb6FormDefInstance As frmLightingControl2
    ''' <summary>
    ''' Set only while the DefInstance getter is building a new form, so the constructor knows to
    ''' register that instance as the default one.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared default instance and creates a new form when there is none or the old one
    ''' has been disposed. Other forms reach their own pages the same way, as
    ''' frmLightingControl1.DefInstance shows.
    ''' </summary>
    Public Shared Property DefInstance() As frmLightingControl2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLightingControl2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmLightingControl2)
            m_vb6FormDefInstance = value
        End Set
    End Property

    ''' <summary>
    ''' Registers the new form as the default instance when it is built by DefInstance, or when it
    ''' is the first one made and its type declares the assembly's entry point. Any exception from
    ''' that reflection check, for example when EntryPoint is Nothing, is ignored.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ''For the start-up form, the first instance created is the default instance.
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
    ''' Switches the line item between standard and custom fixture entry. Choosing Custom saves the
    ''' current standard lamp type ID in the Static Temp slot for the item and stores 999. Choosing
    ''' Standard puts the saved ID back. Example: item 3 has lamp type 12; Custom sets Temp(3)=12
    ''' and LampType=999; Standard then restores 12. When no ID was ever saved, Temp holds 0 and the
    ''' item falls back to empty standard combos.
    ''' </summary>
    Private Sub cmbFixType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFixType.SelectedIndexChanged
        Static Temp(20) As Short

        If iFixType <> cmbFixType.SelectedIndex Then
            iFixType = cmbFixType.SelectedIndex
            bModified = True
        End If

        Select Case cmbFixType.SelectedIndex
            Case FT_STANDARD

                If Not bLoading Then
                    ' This step is skipped while loading, because cmbLineItem_SelectedIndexChanged
                    ' sets this combo to reflect the stored type and must not change that stored
                    ' type.
                    CurInfo(iCurItem).LampType(iExisting) = Temp(iCurItem)
                End If

                cmbLampType.Visible = True
                cmbLength.Visible = True
                cmbBallastType.Visible = True
                cmbLampsPerFix.Visible = True
                cmbWattsPerLamp.Visible = True

                txtLampType.Visible = False
                txtLength.Visible = False
                txtBallastType.Visible = False
                txtLampsPerFix.Visible = False
                txtWattsPerLamp.Visible = False

                ' In standard mode the watts-per-fixture box is shown grey and borderless; in
                ' custom mode it becomes white with a 3D border. It stays editable in both modes.
                lblWattsPerFix.ReadOnly = False
                lblWattsPerFix.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                lblWattsPerFix.BorderStyle = System.Windows.Forms.BorderStyle.None
            Case FT_CUSTOM
                ' This saves the standard lamp type ID only when it is not already the 999 marker.
                ' Picking Custom twice in a row therefore cannot overwrite the saved ID with 999.
                ' Temp is Static, so it keeps its value between calls, with one slot per line
                ' item.
                If CurInfo(iCurItem).LampType(iExisting) <> 999 Then
                    Temp(iCurItem) = CurInfo(iCurItem).LampType(iExisting)
                End If
                CurInfo(iCurItem).LampType(iExisting) = 999

                cmbLampType.Visible = False
                cmbLength.Visible = False
                cmbBallastType.Visible = False
                cmbLampsPerFix.Visible = False
                cmbWattsPerLamp.Visible = False

                txtLampType.Visible = True
                txtLength.Visible = True
                txtBallastType.Visible = True
                txtLampsPerFix.Visible = True
                txtWattsPerLamp.Visible = True

                lblWattsPerFix.ReadOnly = False

                lblWattsPerFix.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                lblWattsPerFix.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        End Select

        ' Lets pending window messages run, such as repaints from the visibility changes above,
        ' before the line item is reloaded.
        System.Windows.Forms.Application.DoEvents()

        If Not bLoading Then
            ' Reloads the current line item into the now-visible controls. That handler sets
            ' bLoading and assigns cmbFixType.SelectedIndex again, and the re-entered call here
            ' skips this block because bLoading is True, so the two handlers do not recurse
            ' endlessly.
            cmbLineItem_SelectedIndexChanged(cmbLineItem, New System.EventArgs())
            DisplayRow(CShort(cmbLineItem.Text))
        End If

    End Sub
    ''' <summary>
    ''' First step of the standard-fixture chain. Each combo handler records its ID in an iCur
    ''' field, stores it in CurInfo unless loading, updates its grid column and reloads the next
    ''' combo. A lamp type change therefore cascades through length, ballast and lamps per fixture
    ''' down to watts per lamp.
    ''' </summary>
    Private Sub cmbLampType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLampType.SelectedIndexChanged
        bModified = True
        iCurLampType = LookupLightingID((cmbLampType.Text), "LampTypeID")

        If Not bLoading Then CurInfo(iCurItem).LampType(iExisting) = iCurLampType
        ' Column 2 of the grid is lamp type. Columns 3 to 6 follow in chain order, so each handler
        ' writes the column after the previous one.
        gridSummary.set_TextMatrix(iCurItem, 2, cmbLampType.Text)

        ReloadLengthBox()
    End Sub
    Private Sub cmbLength_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLength.SelectedIndexChanged
        bModified = True
        iCurTubeLength = LookupLightingID((cmbLength.Text), "TubeLengthID")

        If Not bLoading Then CurInfo(iCurItem).LampLength(iExisting) = iCurTubeLength
        gridSummary.set_TextMatrix(iCurItem, 3, cmbLength.Text)

        ReloadBallastBox()
    End Sub
    Private Sub cmbBallastType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBallastType.SelectedIndexChanged
        bModified = True
        iCurBallastType = LookupLightingID((cmbBallastType.Text), "BallastTypeID")

        If Not bLoading Then CurInfo(iCurItem).BallastType(iExisting) = iCurBallastType
        gridSummary.set_TextMatrix(iCurItem, 4, cmbBallastType.Text)

        ReloadLampsPerBox()
    End Sub
    Private Sub cmbLampsPerFix_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLampsPerFix.SelectedIndexChanged
        bModified = True
        iCurLampsPerFix = LookupLightingID((cmbLampsPerFix.Text), "LampsPerFixID")

        If Not bLoading Then CurInfo(iCurItem).LampsPerFix(iExisting) = iCurLampsPerFix
        gridSummary.set_TextMatrix(iCurItem, 5, cmbLampsPerFix.Text)

        ReloadWattsPerBox()
    End Sub
    ''' <summary>
    ''' Derives new operating hours for an occupancy-sensor item. The space type row is found by its
    ''' description, with single quotes doubled so the text stays a valid SQL literal. The result is
    ''' the row's Usage times the existing hours; for example, a Usage of 0.75 and 4000 hours gives
    ''' 3000 in grid column 9.
    ''' </summary>
    Private Sub cmbSpaceType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSpaceType.SelectedIndexChanged
        Dim strSQL As String
        Dim r As Recordset

        bModified = True
        Dim OpHours As Short = 0

        If cmbSpaceType.SelectedIndex <> -1 Then
            strSQL = "SELECT * FROM LightingSpaceTypes WHERE Description='" & Replace(SafeCStr(cmbSpaceType.SelectedItem), "'", "''") & "'"
            r = WorkingDatabase.Execute(strSQL)

            ' With no matching row, SpaceType keeps its old value and column 9 shows 0. The
            ' derived hours are only displayed here; SaveData computes them again from SpaceType.
            If Not r.EOF Then
                CurInfo(iCurItem).SpaceType = CShort(r.Fields("ID").Value)
                OpHours = CShort(r.Fields("Usage").Value * CurInfo(iCurItem).OpHours(iExisting))
            End If

            r.Close()

            gridSummary.set_TextMatrix(iCurItem, 9, SafeCStr(OpHours))
        End If


    End Sub
    ''' <summary>
    ''' Last step of the chain. WattsPerFix is looked up from all five stored IDs and is assigned
    ''' even while bLoading is set. Putting the value into lblWattsPerFix raises its TextChanged
    ''' handler, which sees the value unchanged and so does not set bModified.
    ''' </summary>
    Private Sub cmbWattsPerLamp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbWattsPerLamp.SelectedIndexChanged
        bModified = True
        iCurWattsPerLamp = LookupLightingID((cmbWattsPerLamp.Text), "WattsPerLampID")

        If Not bLoading Then CurInfo(iCurItem).WattsPerLamp(iExisting) = iCurWattsPerLamp
        CurInfo(iCurItem).WattsPerFix(iExisting) = LookupWattsPerFix((CurInfo(iCurItem).LampType(iExisting)), (CurInfo(iCurItem).LampLength(iExisting)), (CurInfo(iCurItem).BallastType(iExisting)), (CurInfo(iCurItem).LampsPerFix(iExisting)), (CurInfo(iCurItem).WattsPerLamp(iExisting)))
        gridSummary.set_TextMatrix(iCurItem, 6, cmbWattsPerLamp.Text)
        gridSummary.set_TextMatrix(iCurItem, 7, SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting)))
        lblWattsPerFix.Text = SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting))
    End Sub
    ''' <summary>
    ''' Copies the selected line item into the controls. iCurItem is set first, so the TextChanged
    ''' handlers fired by the assignments below target the new slot; they find the values equal to
    ''' the stored ones and leave bModified alone. Text outside 1 to 20 leaves the controls
    ''' unchanged and only moves the grid row.
    ''' </summary>
    Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged

        bModifiedInit = True
        bLoading = True
        iCurItem = SafeCInt((cmbLineItem.Text))

        If iCurItem > 0 And iCurItem <= 20 Then
            If CurInfo(iCurItem).NumFixtures(iExisting) > 0 Then
                txtNumFix.Text = CStr(CurInfo(iCurItem).NumFixtures(iExisting))
            Else
                txtNumFix.Text = "0"
            End If

            ' Zero or negative existing hours are treated as unset: the space type selection is
            ' cleared and both hour boxes show 0.
            If CurInfo(iCurItem).OpHours(iExisting) > 0 Then
                txtPreviousOpHours.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))
                txtNewOpHours.Text = CStr(CurInfo(iCurItem).NewOpHours)
            Else
                cmbSpaceType.SelectedIndex = -1
                txtPreviousOpHours.Text = "0"
                txtNewOpHours.Text = "0"
            End If


            ' The input box is picked per line item, so moving between items can swap the New Op
            ' Hours text box for the space type combo.
            iCurControlType = LineItem2ControlType(iCurItem, iCurMeasureID)
            DisplayInputBox(iCurControlType)

            ' A positive lamp type other than 999 is a standard fixture. Selecting the lamp type
            ' runs the whole reload chain, and the SelMatchingItem calls after it pick the stored
            ' length, ballast, lamps and watts in the lists that chain rebuilt.
            If CurInfo(iCurItem).LampType(iExisting) > 0 And CurInfo(iCurItem).LampType(iExisting) <> 999 Then
                cmbFixType.SelectedIndex = FT_STANDARD

                SelMatchingItem(cmbLampType, LookupLightingDesc((CurInfo(iCurItem).LampType(iExisting)), "LampTypeID"))

                If CurInfo(iCurItem).LampLength(iExisting) > 0 Then
                    SelMatchingItem(cmbLength, LookupLightingDesc((CurInfo(iCurItem).LampLength(iExisting)), "TubeLengthID"))
                Else
                    cmbLength.SelectedIndex = -1
                End If

                If CurInfo(iCurItem).BallastType(iExisting) > 0 Then
                    SelMatchingItem(cmbBallastType, LookupLightingDesc((CurInfo(iCurItem).BallastType(iExisting)), "BallastTypeID"))
                Else
                    cmbBallastType.SelectedIndex = -1
                End If

                If CurInfo(iCurItem).LampsPerFix(iExisting) > 0 Then
                    SelMatchingItem(cmbLampsPerFix, LookupLightingDesc((CurInfo(iCurItem).LampsPerFix(iExisting)), "LampsPerFixID"))
                Else
                    cmbLampsPerFix.SelectedIndex = -1
                End If

                If CurInfo(iCurItem).WattsPerLamp(iExisting) > 0 Then
                    SelMatchingItem(cmbWattsPerLamp, LookupLightingDesc((CurInfo(iCurItem).WattsPerLamp(iExisting)), "WattsPerLampID"))
                Else
                    cmbWattsPerLamp.SelectedIndex = -1
                End If


            ElseIf CurInfo(iCurItem).LampType(iExisting) = 999 Then
                cmbFixType.SelectedIndex = FT_CUSTOM

                txtLampType.Text = Custom(iCurItem).LampType
                txtLength.Text = Custom(iCurItem).TubeLength
                txtBallastType.Text = Custom(iCurItem).BallastType
                txtLampsPerFix.Text = VB6.Format(Custom(iCurItem).LampsPerFix)
                txtWattsPerLamp.Text = VB6.Format(Custom(iCurItem).WattsPerLamp)
                lblWattsPerFix.Text = VB6.Format(CurInfo(iCurItem).WattsPerFix(iExisting))
            Else
                ' A lamp type of 0 or less is a new or empty item: standard mode is shown with all
                ' combos blank.
                cmbFixType.SelectedIndex = FT_STANDARD
                cmbLampType.SelectedIndex = -1
                cmbLength.SelectedIndex = -1
                cmbBallastType.SelectedIndex = -1
                cmbLampsPerFix.SelectedIndex = -1
                cmbWattsPerLamp.SelectedIndex = -1
            End If
        End If

        ' Selects grid row SelectedIndex + 1 and scrolls it into view when it is hidden.
        gridSummary.Row = cmbLineItem.SelectedIndex + 1

        If Not gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 1) Then
            gridSummary.TopRow = cmbLineItem.SelectedIndex + 1
        End If

        bLoading = False
        bModifiedInit = False

    End Sub
    ''' <summary>
    ''' Back: saves the line items and the window position, refreshes frmLightingControl1 so it
    ''' shows the changes, then returns to the previous page.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        frmLightingControl1.DefInstance.UpdateFormDisplay()
        GotoPrevPage(Me)
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub
    ''' <summary>
    ''' Next: runs only when CheckRequired passes, and then does the same steps as Back.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        If CheckRequired(Me) Then
            SaveData()
            SavePosition(Me, False)
            frmLightingControl1.DefInstance.UpdateFormDisplay()
            GotoPrevPage(Me)
        End If
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub
    ''' <summary>
    ''' Order matters: SaveData writes the arrays to the working database before
    ''' CopyFromWorkingDB(Nothing) runs, and LoadData then rebuilds the arrays from it. Selecting
    ''' index 0 reloads the first line item into the controls.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()

        cmbLineItem.SelectedIndex = 0
        gridSummary.Col = 3
    End Sub
    ''' <summary>
    ''' Entry point for showing the page. It stores the IDs, picks the data slot, loads all 20 line
    ''' items, and rebuilds the grid and line item list from the items whose ControlType is not -1.
    ''' It then selects the first entry and makes the form visible. In step-by-step mode, a
    ''' ProcessStepByStep result of 1 moves on at once through the Next handler.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iMeasID As Short, ByRef bProposed As Boolean, ByRef sTitle As String, ByRef sSheet As String)
        Dim i As Short

        SpcNavBar1.FinishEnabled = False

        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurMeasureID = iMeasID

        SetFormHeader(Me, sTitle, sSheet)

        iExisting = CShort(IIf(bProposed, 2, 1))

        iCurItem = 0

        LoadData()

        cmbLineItem.Items.Clear()
        ' The grid is reset to the header row only. It then grows to each existing line item's
        ' number, so row i holds line item i.
        gridSummary.Rows = 1

        For i = 1 To 20
            If CurInfo(i).ControlType <> -1 Then
                gridSummary.Rows = i + 1
                gridSummary.set_TextMatrix(i, 0, SafeCStr(i))
                cmbLineItem.Items.Add(SafeCStr(i))
                DisplayInputBox(LineItem2ControlType(CShort(SafeCInt(cmbLineItem.SelectedIndex + 1)), iCurMeasureID))
                DisplayRow(CShort(gridSummary.Rows - 1))
            End If
        Next i

        ReloadLampTypeBox()

        cmbLineItem.SelectedIndex = 0
        gridSummary.Col = 3

        bModifiedInit = False

        ' Showing the form raises frmLightingControl2_Load on first display, which builds the grid
        ' headers.
        Me.Visible = True

        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                Call cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restores the saved window position each time the form is activated. Form_Deactivate stores
    ''' it again when focus leaves.
    ''' </summary>
    Private Sub frmLightingControl2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        SavePosition(Me, False)
    End Sub
    ''' <summary>
    ''' An OCCUPANCY_SENSOR control type replaces the New Op Hours box with the space type combo.
    ''' The new hours are then derived from the space type.
    ''' </summary>
    Private Sub DisplayInputBox(ByRef iControlType As Short)
        If iControlType = OCCUPANCY_SENSOR Then
            lblNewOpHours.Text = "Space Type"
            txtNewOpHours.Visible = False
            cmbSpaceType.Visible = True
            ' The space type list is rebuilt each time the combo is shown, so it also reselects
            ' the current line item's stored space type.
            ReloadSpaceTypeBox()
        Else
            lblNewOpHours.Text = "New Op Hours"
            cmbSpaceType.Visible = False
            txtNewOpHours.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Builds the grid header row. Row 0 is made twice as tall so the headers split with CR LF
    ''' ("Lamps/" over "Fixture") fit on two lines. The header numbers match the columns the
    ''' handlers write: 1 fixtures, 2 to 6 fixture parts, 7 watts per fixture, 8 previous hours, 9
    ''' new hours.
    ''' </summary>
    Private Sub frmLightingControl2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        DisplayInputBox(iCurControlType)
        iExisting = 1

        gridSummary.set_RowHeight(0, 2 * gridSummary.get_RowHeight(0))

        gridSummary.set_TextMatrix(0, 0, "Line Item")
        gridSummary.set_TextMatrix(0, 1, "Num Fixtures")
        gridSummary.set_TextMatrix(0, 2, "Lamp Type")
        gridSummary.set_TextMatrix(0, 3, "Tube Length")
        gridSummary.set_TextMatrix(0, 4, "Ballast Type")
        gridSummary.set_TextMatrix(0, 5, "Lamps/" & Chr(13) & Chr(10) & "Fixture")
        gridSummary.set_TextMatrix(0, 6, "Watts/" & Chr(13) & Chr(10) & "Lamp")
        gridSummary.set_TextMatrix(0, 7, "Watts/" & Chr(13) & Chr(10) & "Fixture")
        gridSummary.set_TextMatrix(0, 8, "Previous Op Hours")
        gridSummary.set_TextMatrix(0, 9, "New Op Hours")

        ReloadLampTypeBox()
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub
    ''' <summary>
    ''' Intercepts the system Close command. The low four bits of WParam are masked off (65520)
    ''' before comparing with SC_CLOSE. When HandleQueryUnload returns False, the message is not
    ''' passed on and the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And 65520) = SC_CLOSE AndAlso Not HandleQueryUnload(Me) Then

        Else
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Refills CurInfo and Custom from the working database with two queries per line item, 40 in
    ''' all. A line item with no detail row gets ControlType -1, which DoFormDisplay, DisplayRow and
    ''' SaveData all treat as absent.
    ''' </summary>
    Private Sub LoadData()
        Dim i As Short
        Dim j As Short
        Dim r As Recordset

        Const EXISTING As Short = 1

        gridSummary.set_ColWidth(1, 725)
        gridSummary.set_ColWidth(2, 1820)
        gridSummary.set_ColWidth(3, 700)
        gridSummary.set_ColWidth(4, 1100)
        gridSummary.set_ColWidth(5, 700)
        gridSummary.set_ColWidth(6, 700)
        gridSummary.set_ColWidth(7, 700)
        gridSummary.set_ColWidth(8, 900)
        gridSummary.set_ColWidth(9, 900)

        For i = 1 To 20
            CurInfo(i).Initialize()

            r = WorkingDatabase.Execute("SELECT * FROM LightingControlDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & CStr(i))

            If r.EOF Then
                CurInfo(i).ControlType = -1
                CurInfo(i).AreaDesc = ""
                CurInfo(i).UsageGroup = ""

                For j = 1 To 2
                    CurInfo(i).NumFixtures(j) = 0
                    CurInfo(i).LampType(j) = 0
                    CurInfo(i).LampLength(j) = 0
                    CurInfo(i).BallastType(j) = 0
                    CurInfo(i).LampsPerFix(j) = 0
                    CurInfo(i).WattsPerLamp(j) = 0
                    CurInfo(i).WattsPerFix(j) = 0
                    CurInfo(i).OpHours(j) = 0
                    CurInfo(i).NewOpHours = 0
                    CurInfo(i).SpaceType = 0
                Next j
            Else
                ' The stored ControlType is one higher than the value kept in memory; for example,
                ' 3 in the table loads as 2. iCurControlType is left holding the type of the last
                ' line item that has a row.
                iCurControlType = r.Fields("ControlType").Value - 1
                CurInfo(i).ControlType = iCurControlType
                CurInfo(i).AreaDesc = Trim(SafeCStr(r.Fields("AreaDescription")))
                CurInfo(i).UsageGroup = Trim(SafeCStr(r.Fields("UsageGroup")))
                ' Only slot 1 (EXISTING) is filled from the row; slot 2 keeps whatever Initialize
                ' left in it.
                CurInfo(i).NumFixtures(EXISTING) = CShort(r.Fields("NumFixtures").Value)
                CurInfo(i).LampType(EXISTING) = CShort(r.Fields("LampTypeID").Value)
                CurInfo(i).LampLength(EXISTING) = CShort(r.Fields("LampLengthID").Value)
                CurInfo(i).BallastType(EXISTING) = CShort(r.Fields("BallastTypeID").Value)
                CurInfo(i).LampsPerFix(EXISTING) = CShort(r.Fields("LampsPerFixID").Value)
                CurInfo(i).WattsPerLamp(EXISTING) = CShort(r.Fields("WattsPerLampID").Value)
                CurInfo(i).WattsPerFix(EXISTING) = CDbl(r.Fields("WattsPerFix").Value)
                CurInfo(i).OpHours(EXISTING) = CDbl(r.Fields("OpHoursE").Value)
                CurInfo(i).NewOpHours = CDbl(r.Fields("OpHoursP").Value)
                CurInfo(i).SpaceType = SafeCInt(r.Fields("SpaceTypeID"))
            End If

            r.Close()

            r = WorkingDatabase.Execute("SELECT * FROM LightingControlDetailCustom WHERE ID=" & SafeCStr(iCurMeasureID) & " AND LineItem=" & SafeCStr(i))

            ' A missing custom row gives blank text and zero counts, so DisplayRow shows empty
            ' custom columns rather than failing.
            If r.EOF Then
                Custom(i).LampType = ""
                Custom(i).TubeLength = ""
                Custom(i).BallastType = ""
                Custom(i).LampsPerFix = 0
                Custom(i).WattsPerLamp = 0
            Else
                Custom(i).LampType = "" & r.Fields("LampType").Value
                Custom(i).TubeLength = "" & r.Fields("LampLength").Value
                Custom(i).BallastType = "" & r.Fields("BallastType").Value
                Custom(i).LampsPerFix = SafeCInt(r.Fields("LampsPerFix"))
                Custom(i).WattsPerLamp = SafeCDbl(r.Fields("WattsPerLamp"))
            End If

            r.Close()
        Next i

    End Sub
    ''' <summary>
    ''' Writes every line item back, using a dynamic, pessimistically locked recordset per row.
    ''' Items with ControlType -1 have their detail row deleted. Other items get a row created with
    ''' defaults when missing, then their fields are written. The custom row for every line item is
    ''' written each time, including items that are absent.
    ''' </summary>
    Private Sub SaveData()
        Dim i As Short
        Dim r As Recordset
        Const EXISTING As Short = 1

        r = New Recordset

        For i = 1 To 20
            r.Open("SELECT * FROM LightingControlDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & CStr(i), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

            If CurInfo(i).ControlType = -1 Then
                If Not r.EOF Then r.Delete(AffectEnum.adAffectCurrent)
            Else
                If r.EOF Then
                    'The record doesn't exist, so create it
                    r.AddNew()
                    r.Fields("ID").Value = iCurMeasureID
                    r.Fields("LineItem").Value = i
                    ' A new row starts with placeholder values (ControlType 0, single spaces for
                    ' text, zeros elsewhere) before the real values below overwrite what applies.
                    r.Fields("ControlType").Value = 0
                    r.Fields("AreaDescription").Value = " "
                    r.Fields("UsageGroup").Value = " "
                    r.Fields("NumFixtures").Value = 0
                    r.Fields("OpHoursE").Value = 0
                    r.Fields("OpHoursP").Value = 0
                    r.Fields("SpaceTypeID").Value = 0
                    r.Fields("LampTypeID").Value = 0
                    r.Fields("LampLengthID").Value = 0
                    r.Fields("BallastTypeID").Value = 0
                    r.Fields("LampsPerFixID").Value = 0
                    r.Fields("WattsPerLampID").Value = 0
                    r.Fields("WattsPerFix").Value = 0
                End If

                'Store data in recordset and save changes to disk
                If iExisting = EXISTING Then
                    r.Fields("NumFixtures").Value = CurInfo(i).NumFixtures(iExisting)
                    r.Fields("LampTypeID").Value = CurInfo(i).LampType(iExisting)
                    r.Fields("LampLengthID").Value = CurInfo(i).LampLength(iExisting)
                    r.Fields("BallastTypeID").Value = CurInfo(i).BallastType(iExisting)
                    r.Fields("LampsPerFixID").Value = CurInfo(i).LampsPerFix(iExisting)
                    r.Fields("WattsPerLampID").Value = CurInfo(i).WattsPerLamp(iExisting)
                    r.Fields("WattsPerFix").Value = CurInfo(i).WattsPerFix(iExisting)

                    r.Fields("OpHoursE").Value = CurInfo(i).OpHours(iExisting)

                    ' For occupancy sensors the proposed hours are derived rather than taken from
                    ' the box. For example, with a usage factor of 0.5, 4000 existing hours are
                    ' saved as 2000.
                    If LineItem2ControlType(i, iCurMeasureID) = OCCUPANCY_SENSOR Then
                        r.Fields("SpaceTypeID").Value = CurInfo(i).SpaceType
                        r.Fields("OpHoursP").Value = CurInfo(i).OpHours(iExisting) * SpaceType2UsagePerc(CurInfo(i).SpaceType)
                    Else
                        r.Fields("OpHoursP").Value = CurInfo(i).NewOpHours
                        r.Fields("SpaceTypeID").Value = 0
                    End If
                End If

                r.Update()
            End If

            r.Close()

            r.Open("SELECT * FROM LightingControlDetailCustom WHERE ID=" & CStr(iCurMeasureID) & " AND LineItem=" & CStr(i), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

            If r.EOF Then
                r.AddNew()
                r.Fields("ID").Value = iCurMeasureID
                r.Fields("LineItem").Value = i
            End If


            ' Text is trimmed and then given one trailing space, so an empty value is saved as a
            ' single space. Because of the trim, a value loaded back as "abc " is saved as "abc "
            ' again instead of growing by one space on each save.
            r.Fields("LampType").Value = Trim(Custom(i).LampType) & " "
            r.Fields("LampLength").Value = Trim(Custom(i).TubeLength) & " "
            r.Fields("BallastType").Value = Trim(Custom(i).BallastType) & " "
            r.Fields("LampsPerFix").Value = Custom(i).LampsPerFix
            r.Fields("WattsPerLamp").Value = Custom(i).WattsPerLamp

            r.Update()
            r.Close()

        Next i

        ' Records for this measure whether the form still has required fields empty, as reported
        ' by GetMissingFields.
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If

    End Sub
    ''' <summary>
    ''' Reads every control into the current slot, recomputes WattsPerFix from the five chosen IDs,
    ''' and redraws the grid row. Blank fixture and hour boxes are stored as 0.
    ''' </summary>
    Private Sub GetUserInputs()
        'Keeps the data structure consistent with information
        'displayed on input tables

        If iCurItem > 0 Then
            If Len(Trim(Me.txtNumFix.Text)) > 0 Then
                CurInfo(iCurItem).NumFixtures(iExisting) = SafeCInt((txtNumFix.Text))
            Else
                CurInfo(iCurItem).NumFixtures(iExisting) = 0
            End If

            CurInfo(iCurItem).LampType(iExisting) = LookupLightingID((cmbLampType.Text), "LampTypeID")
            CurInfo(iCurItem).LampLength(iExisting) = LookupLightingID((cmbLength.Text), "TubeLengthID")
            CurInfo(iCurItem).BallastType(iExisting) = LookupLightingID((cmbBallastType.Text), "BallastTypeID")
            CurInfo(iCurItem).LampsPerFix(iExisting) = LookupLightingID((cmbLampsPerFix.Text), "LampsPerFixID")
            CurInfo(iCurItem).WattsPerLamp(iExisting) = LookupLightingID((cmbWattsPerLamp.Text), "WattsPerLampID")

            If Len(Trim(Me.txtPreviousOpHours.Text)) > 0 Then
                CurInfo(iCurItem).OpHours(iExisting) = SafeCInt((txtPreviousOpHours.Text))
            Else
                CurInfo(iCurItem).OpHours(iExisting) = 0
            End If


            CurInfo(iCurItem).NewOpHours = SafeCInt((txtNewOpHours.Text))

            CurInfo(iCurItem).WattsPerFix(iExisting) = LookupWattsPerFix(CurInfo(iCurItem).LampType(iExisting), CurInfo(iCurItem).LampLength(iExisting), CurInfo(iCurItem).BallastType(iExisting), CurInfo(iCurItem).LampsPerFix(iExisting), CurInfo(iCurItem).WattsPerLamp(iExisting))

            DisplayRow(iCurItem)
        End If
    End Sub
    ''' <summary>
    ''' Redraws one grid row from CurInfo and Custom. Rows outside 1 to 20 are ignored. Absent items
    ''' have columns 1 to 9 cleared, while column 0 keeps the line number.
    ''' </summary>
    Private Sub DisplayRow(ByRef iRow As Short)
        If iRow < 1 Or iRow > 20 Then
            Exit Sub
        End If

        Dim i As Short

        If CurInfo(iRow).ControlType > -1 Then
            gridSummary.set_TextMatrix(iRow, 1, SafeCStr(CurInfo(iRow).NumFixtures(iExisting)))
            gridSummary.set_TextMatrix(iRow, 7, SafeCStr(CurInfo(iRow).WattsPerFix(iExisting)))
            gridSummary.set_TextMatrix(iRow, 8, SafeCStr(CurInfo(iRow).OpHours(iExisting)))

            ' Column 9 is derived for occupancy sensors, in the same way SaveData computes
            ' OpHoursP, and stored for other control types. The "#,##0" format shows 3000 as
            ' "3,000".
            If LineItem2ControlType(iRow, iCurMeasureID) = OCCUPANCY_SENSOR Then
                gridSummary.set_TextMatrix(iRow, 9, VB6.Format(CurInfo(iRow).OpHours(iExisting) * SpaceType2UsagePerc(CurInfo(iRow).SpaceType), "#,##0"))
            Else
                gridSummary.set_TextMatrix(iRow, 9, VB6.Format(CurInfo(iRow).NewOpHours, "#,##0"))
            End If



            ' The fixture columns come from the lookup descriptions for standard fixtures, or from
            ' the Custom free text when the lamp type is 999.
            If CurInfo(iRow).LampType(iExisting) <> 999 Then
                gridSummary.set_TextMatrix(iRow, 2, LookupLightingDesc((CurInfo(iRow).LampType(iExisting)), "LampTypeID"))
                gridSummary.set_TextMatrix(iRow, 3, LookupLightingDesc((CurInfo(iRow).LampLength(iExisting)), "TubeLengthID"))
                gridSummary.set_TextMatrix(iRow, 4, LookupLightingDesc((CurInfo(iRow).BallastType(iExisting)), "BallastTypeID"))
                gridSummary.set_TextMatrix(iRow, 5, LookupLightingDesc((CurInfo(iRow).LampsPerFix(iExisting)), "LampsPerFixID"))
                gridSummary.set_TextMatrix(iRow, 6, LookupLightingDesc((CurInfo(iRow).WattsPerLamp(iExisting)), "WattsPerLampID"))
            Else
                gridSummary.set_TextMatrix(iRow, 2, Custom(iRow).LampType)
                gridSummary.set_TextMatrix(iRow, 3, Custom(iRow).TubeLength)
                gridSummary.set_TextMatrix(iRow, 4, Custom(iRow).BallastType)
                gridSummary.set_TextMatrix(iRow, 5, Custom(iRow).LampsPerFix)
                gridSummary.set_TextMatrix(iRow, 6, Custom(iRow).WattsPerLamp)
            End If
        Else
            For i = 1 To 9
                gridSummary.set_TextMatrix(iRow, i, "")
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Lists all space types in description order and then selects the current item's type by its
    ''' description. That selection can raise cmbSpaceType_SelectedIndexChanged, which recomputes
    ''' column 9.
    ''' </summary>
    Private Sub ReloadSpaceTypeBox()
        Dim r As Recordset
        Dim strSQL As String

        strSQL = "SELECT Description FROM LightingSpaceTypes ORDER BY Description ASC "

        r = WorkingDatabase.Execute(strSQL)
        cmbSpaceType.Items.Clear()

        Do While Not r.EOF
            cmbSpaceType.Items.Add(r.Fields("Description").Value)
            r.MoveNext()
        Loop
        r.Close()


        cmbSpaceType.SelectedItem = SpaceType2Description(CurInfo(iCurItem).SpaceType)

        AdjustDropDownWidth(cmbSpaceType)

    End Sub
    ''' <summary>
    ''' The lamp type list holds only the types that appear in LightingTable and, for the utilities
    ''' named in the Case lines, only the rows whose matching Allow column is TRUE. The filter
    ''' starts with WHERE here because the subquery has no other condition, while the later boxes
    ''' append AND.
    ''' </summary>
    Private Sub ReloadLampTypeBox()
        Dim strSQL As String
        Dim r As Recordset
        Dim strWhere As String
        Select Case iDefaultUtility
            Case Utility.PGE
                strWhere = " WHERE AllowPGE=TRUE"
            Case Utility.BELRAVEL
                strWhere = " WHERE AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                strWhere = " WHERE AllowSDGE=TRUE"
            Case Else
                strWhere = ""
        End Select

        strSQL = "SELECT Description FROM LightingTableDefs WHERE ID IN ("

        strSQL = strSQL & "SELECT DISTINCT LampTypeID FROM LightingTable" & strWhere & ") ORDER BY ID"

        r = WorkingDatabase.Execute(strSQL)
        cmbLampType.Items.Clear()

        Do While Not r.EOF
            cmbLampType.Items.Add(r.Fields("Description").Value)
            r.MoveNext()
        Loop

        r.Close()
    End Sub
    ''' <summary>
    ''' Lengths are limited to those paired with the current lamp type. A single option is selected
    ''' automatically, which raises its handler. Otherwise the handler is called directly, so
    ''' ballast and the later boxes are reloaded either way and the chain never stops at this level.
    ''' </summary>
    Private Sub ReloadLengthBox()
        Dim strSQL As String
        Dim r As Recordset
        Dim strWhere As String

        Select Case iDefaultUtility
            Case Utility.PGE
                strWhere = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                strWhere = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                strWhere = " AND AllowSDGE=TRUE"
            Case Else
                strWhere = ""
        End Select

        strSQL = "SELECT Description FROM LightingTableDefs WHERE ID IN ("

        strSQL = strSQL & "SELECT DISTINCT TubeLengthID FROM LightingTable WHERE "

        strSQL = strSQL & "LampTypeID=" & iCurLampType

        strSQL = strSQL & strWhere & ") ORDER BY ID"

        r = WorkingDatabase.Execute(strSQL)
        cmbLength.Items.Clear()

        Do While Not r.EOF
            cmbLength.Items.Add(r.Fields("Description").Value)
            r.MoveNext()
        Loop
        r.Close()


        If cmbLength.Items.Count = 1 Then
            cmbLength.SelectedIndex = 0
        Else
            cmbLength_SelectedIndexChanged(cmbLength, New System.EventArgs())
        End If

    End Sub
    ''' <summary>
    ''' Ballast types are filtered by both lamp type and length. A single result is picked
    ''' automatically, as in ReloadLengthBox, so the chain continues.
    ''' </summary>
    Private Sub ReloadBallastBox()
        Dim strSQL As String
        Dim r As Recordset
        Dim strWhere As String

        Select Case iDefaultUtility
            Case Utility.PGE
                strWhere = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                strWhere = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                strWhere = " AND AllowSDGE=TRUE"
            Case Else
                strWhere = ""
        End Select

        strSQL = "SELECT Description FROM LightingTableDefs WHERE ID IN ("

        strSQL = strSQL & "SELECT DISTINCT BallastTypeID FROM LightingTable WHERE "

        strSQL = strSQL & "LampTypeID=" & iCurLampType & " AND "
        strSQL = strSQL & "TubeLengthID=" & iCurTubeLength

        strSQL = strSQL & strWhere & ") ORDER BY ID"

        r = WorkingDatabase.Execute(strSQL)
        cmbBallastType.Items.Clear()

        Do While Not r.EOF
            cmbBallastType.Items.Add(r.Fields("Description").Value)
            r.MoveNext()
        Loop
        r.Close()

        If cmbBallastType.Items.Count = 1 Then
            cmbBallastType.SelectedIndex = 0
        Else
            cmbBallastType_SelectedIndexChanged(cmbBallastType, New System.EventArgs())
        End If

    End Sub
    ''' <summary>
    ''' Lamps-per-fixture options are filtered by lamp type, length and ballast. The single-option
    ''' rule is the same as in the boxes above.
    ''' </summary>
    Private Sub ReloadLampsPerBox()
        Dim strSQL As String
        Dim r As Recordset
        Dim strWhere As String

        Select Case iDefaultUtility
            Case Utility.PGE
                strWhere = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                strWhere = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                strWhere = " AND AllowSDGE=TRUE"
            Case Else
                strWhere = ""
        End Select

        strSQL = "SELECT Description FROM LightingTableDefs WHERE ID IN ("

        strSQL = strSQL & "SELECT DISTINCT LampsPerFixID FROM LightingTable WHERE "

        strSQL = strSQL & "LampTypeID=" & SafeCStr(iCurLampType) & " AND "
        strSQL = strSQL & "TubeLengthID=" & SafeCStr(iCurTubeLength) & " AND "
        strSQL = strSQL & "BallastTypeID=" & SafeCStr(iCurBallastType)

        strSQL = strSQL & strWhere & ") ORDER BY ID"

        r = WorkingDatabase.Execute(strSQL)
        cmbLampsPerFix.Items.Clear()

        Do While Not r.EOF
            cmbLampsPerFix.Items.Add(r.Fields("Description").Value)
            r.MoveNext()
        Loop
        r.Close()

        If cmbLampsPerFix.Items.Count = 1 Then
            cmbLampsPerFix.SelectedIndex = 0
        Else
            cmbLampsPerFix_SelectedIndexChanged(cmbLampsPerFix, New System.EventArgs())
        End If

    End Sub
    ''' <summary>
    ''' The last list is filtered by all four earlier choices. Its handler, reached either way,
    ''' computes watts per fixture.
    ''' </summary>
    Private Sub ReloadWattsPerBox()
        Dim strSQL As String
        Dim r As Recordset
        Dim strWhere As String
        Select Case iDefaultUtility
            Case Utility.PGE
                strWhere = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                strWhere = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                strWhere = " AND AllowSDGE=TRUE"
            Case Else
                strWhere = ""
        End Select

        strSQL = "SELECT Description FROM LightingTableDefs WHERE ID IN ("

        strSQL = strSQL & "SELECT DISTINCT WattsPerLampID FROM LightingTable WHERE "
        strSQL = strSQL & "LampTypeID=" & SafeCStr(iCurLampType) & " AND "
        strSQL = strSQL & "TubeLengthID=" & SafeCStr(iCurTubeLength) & " AND "
        strSQL = strSQL & "BallastTypeID=" & SafeCStr(iCurBallastType) & " AND "
        strSQL = strSQL & "LampsPerFixID=" & SafeCStr(iCurLampsPerFix)


        strSQL = strSQL & strWhere & ") ORDER BY ID"

        r = WorkingDatabase.Execute(strSQL)
        cmbWattsPerLamp.Items.Clear()

        While Not r.EOF
            cmbWattsPerLamp.Items.Add(r.Fields("Description").Value)
            r.MoveNext()
        End While
        r.Close()

        If cmbWattsPerLamp.Items.Count = 1 Then
            cmbWattsPerLamp.SelectedIndex = 0
        Else
            cmbWattsPerLamp_SelectedIndexChanged(cmbWattsPerLamp, New System.EventArgs())
        End If

    End Sub
    ''' <summary>
    ''' Highlights columns 1 to 9 of the row just entered. It then selects the matching cmbLineItem
    ''' entry (grid row minus 1), which loads that line item. Redraw is turned off while Col is
    ''' stepped across the nine columns, and bGridClicked stops the cell events this raises from
    ''' re-entering.
    ''' </summary>
    Private Sub gridSummary_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.EnterCell
        Dim i As Short

        If bGridClicked = False Then
            bGridClicked = True
            gridSummary.Redraw = False

            For i = 1 To 9
                gridSummary.Col = i
                gridSummary.CellForeColor = gridSummary.ForeColorSel
                gridSummary.CellBackColor = gridSummary.BackColorSel
            Next i

            gridSummary.Col = 1
            cmbLineItem.SelectedIndex = gridSummary.Row - 1
            gridSummary.Redraw = True

            bGridClicked = False
        End If

    End Sub
    ''' <summary>
    ''' Returns the cells of the row being left to the normal colours, under the same re-entrancy
    ''' guard.
    ''' </summary>
    Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell
        Dim i As Short

        If bGridClicked = False Then
            bGridClicked = True
            gridSummary.Redraw = False

            For i = 1 To 9
                gridSummary.Col = i
                gridSummary.CellForeColor = gridSummary.ForeColor
                gridSummary.CellBackColor = gridSummary.BackColor
            Next i

            gridSummary.Redraw = True
            bGridClicked = False
        End If
    End Sub

    ''' <summary>
    ''' Stores a typed watts-per-fixture value, parsed as a double, and shows it in column 7.
    ''' bModified is raised only when the value differs, so assigning the computed value from
    ''' cmbWattsPerLamp does not count as an edit.
    ''' </summary>
    Private Sub lblWattsPerFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblWattsPerFix.TextChanged
        If iCurItem > 0 Then
            If CurInfo(iCurItem).WattsPerFix(iExisting) <> SafeCDbl((lblWattsPerFix.Text)) Then
                bModified = True
                CurInfo(iCurItem).WattsPerFix(iExisting) = SafeCDbl((lblWattsPerFix.Text))
            End If

            gridSummary.set_TextMatrix(iCurItem, 7, SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting)))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If
    End Sub
    Private Sub lblWattsPerFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles lblWattsPerFix.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' If KeyAscii comes back as 0, the key is marked handled so the character is not entered.
        ' The other KeyPress handlers follow the same pattern, using the integer filter for
        ' whole-number boxes.
        TBDoubleOnly((lblWattsPerFix.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The custom text handlers write into the Custom slot and its grid column whenever the text
    ''' changes, whether or not the item is currently in custom mode.
    ''' </summary>
    Private Sub txtBallastType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBallastType.TextChanged
        If iCurItem > 0 Then
            If txtBallastType.Text <> Custom(iCurItem).BallastType Then
                bModified = True
                Custom(iCurItem).BallastType = SafeCStr((txtBallastType.Text))
            End If

            gridSummary.set_TextMatrix(iCurItem, 4, SafeCStr(Custom(iCurItem).BallastType))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If

    End Sub
    Private Sub txtLampsPerFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLampsPerFix.TextChanged
        If iCurItem > 0 Then
            If SafeCInt((txtLampsPerFix.Text)) <> Custom(iCurItem).LampsPerFix Then
                bModified = True
                Custom(iCurItem).LampsPerFix = CShort(SafeCInt((txtLampsPerFix.Text)))
            End If

            gridSummary.set_TextMatrix(iCurItem, 5, SafeCStr(Custom(iCurItem).LampsPerFix))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If


    End Sub
    Private Sub txtLampsPerFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLampsPerFix.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtLampsPerFix.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtLampType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLampType.TextChanged
        If iCurItem > 0 Then
            If txtLampType.Text <> Custom(iCurItem).LampType Then
                bModified = True
                Custom(iCurItem).LampType = SafeCStr((txtLampType.Text))
            End If

            gridSummary.set_TextMatrix(iCurItem, 2, SafeCStr(Custom(iCurItem).LampType))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If

    End Sub
    Private Sub txtLength_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.TextChanged
        If iCurItem > 0 Then
            If txtLength.Text <> Custom(iCurItem).TubeLength Then
                bModified = True
                Custom(iCurItem).TubeLength = SafeCStr((txtLength.Text))
            End If

            gridSummary.set_TextMatrix(iCurItem, 3, SafeCStr(Custom(iCurItem).TubeLength))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If

    End Sub
    Private Sub txtNumFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumFix.TextChanged
        If iCurItem > 0 Then
            If CurInfo(iCurItem).NumFixtures(iExisting) <> SafeCInt((txtNumFix.Text)) Then
                bModified = True
                CurInfo(iCurItem).NumFixtures(iExisting) = SafeCInt((txtNumFix.Text))
            End If

            gridSummary.set_TextMatrix(iCurItem, 1, SafeCStr(CurInfo(iCurItem).NumFixtures(iExisting)))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If

    End Sub
    Private Sub txtNumFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFix.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtNumFix.Text), KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Keeps focus in the box until the fixture count is between 1 and 1000; for example, 1500
    ''' shows the message and cancels leaving the box.
    ''' </summary>
    Private Sub txtNumFix_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumFix.Validating
        If SafeCInt((txtNumFix.Text)) < 1 Or SafeCInt((txtNumFix.Text)) > 1000 Then
            MsgBox("Please Enter a Value Between 1 and 1000 For 'Num Fixtures'", MsgBoxStyle.Exclamation, "CALRENEX")
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' A change to the existing hours also re-runs the space type handler, so the derived column 9
    ''' follows the new hours. Column 8 is refreshed on every change.
    ''' </summary>
    Private Sub txtPreviousOpHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPreviousOpHours.TextChanged
        If iCurItem > 0 Then
            If SafeCInt(CStr(txtPreviousOpHours.Text)) <> CurInfo(iCurItem).OpHours(iExisting) Then
                bModified = True
                CurInfo(iCurItem).OpHours(iExisting) = SafeCInt(CStr(txtPreviousOpHours.Text))
                cmbSpaceType_SelectedIndexChanged(eventSender, eventArgs)
            End If

            gridSummary.set_TextMatrix(iCurItem, 8, SafeCStr(CurInfo(iCurItem).OpHours(iExisting)))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If
    End Sub
    Private Sub txtPreviousOpHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPreviousOpHours.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtPreviousOpHours.Text), KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the typed new hours and shows them in column 9. For occupancy-sensor items this box
    ''' is hidden and column 9 is derived instead.
    ''' </summary>
    Private Sub txtNewOpHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNewOpHours.TextChanged
        If iCurItem > 0 Then
            If SafeCInt(CStr(txtNewOpHours.Text)) <> CurInfo(iCurItem).NewOpHours Then
                bModified = True
                CurInfo(iCurItem).NewOpHours = SafeCInt(CStr(txtNewOpHours.Text))
            End If

            gridSummary.set_TextMatrix(iCurItem, 9, SafeCStr(CurInfo(iCurItem).NewOpHours))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If
    End Sub
    Private Sub txtNewOpHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNewOpHours.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtNewOpHours.Text), KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The custom watts per lamp is kept as a double, so decimal values typed here are saved
    ''' unchanged.
    ''' </summary>
    Private Sub txtWattsPerLamp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWattsPerLamp.TextChanged
        If iCurItem > 0 Then
            If SafeCDbl((txtWattsPerLamp.Text)) <> Custom(iCurItem).WattsPerLamp Then
                bModified = True
                Custom(iCurItem).WattsPerLamp = SafeCDbl((txtWattsPerLamp.Text))
            End If

            gridSummary.set_TextMatrix(iCurItem, 6, SafeCStr(Custom(iCurItem).WattsPerLamp))
        Else
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
        End If

    End Sub
    Private Sub txtWattsPerLamp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWattsPerLamp.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtWattsPerLamp.Text), KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
