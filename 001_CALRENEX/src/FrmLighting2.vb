' Edits up to 20 lighting line items of one measure, for either the existing (baseline) side or
' the proposed side; DoFormDisplay chooses the side once per display. LoadData fills the CurInfo
' and Custom arrays from the LightingDetail and LightingDetailCustom tables. cmbLineItem chooses
' which item the controls show, and each control's change handler writes back into those arrays
' and into the matching gridSummary cell. Standard fixtures are chosen through five cascading
' combo boxes, and each reload queries LightingTable with every choice made so far; custom
' fixtures use free-text boxes and mark the item with lamp type 999. SaveData writes the arrays
' back whenever the user leaves through the back, home, next or save buttons, and bLoading and
' bModifiedInit are raised around programmatic control changes so that refreshing the display is
' not taken as a user edit.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmLighting2
	Inherits System.Windows.Forms.Form
    '-----------------------------------------------------------------
    ' Module:       frmLighting2.frm
    ' Description:  Form for entering measure-specific data for lighting measures
    '-----------------------------------------------------------------
    ' Called By:    frmLighting
    ' Calls:        frmLighting1
    '
    ' Modification history:
    '
    ' 02/16/2004          Previously, the way the lighting calculations
    '                     were derived, the change in heating and cooling
    '                     due to lighting was "embedded" within the hours
    '                     of operation.  This meant that the built-in
    '                     engineering estimates (in the ComprehensiveLighting
    '                     table) had to "build in" these assumptions.
    '                     This was modified to accommodate the 2004
    '                     calculation methodology for cooling and heating
    '                     trade-offs.  Data entry for hours of operation
    '                     added.
    ' 04/12/2004          If the user selects an installed lamp type not
    '                     in the ComprehensiveLighting table, then set
    '                     HRSCE and HRSHTG to zero by default. (This value
    '                     can be overwritten by the user.)  Do NOT set
    '                     these values to zero by default if the selected
    '                     lamp type is not in the table.
    ' 07/20/2004        1. Added a method (LampTypeID2ComprehensiveLighting)
    '                     for determining if a LampType ID pair is in
    '                     the ComprehensiveLighting table.
    ' 07/27/2004        1. Set iCurMeasureID to SHORT.  This value should
    '                     NOT exceed 32,000 (places where iCurMeasureID
    '                     is comprised of the utility (in the 100,000
    '                     place) and measure type ID (in the 10,000 and
    '                     the 1,000 places) need to be converted to LONG.
    ' 09/15/2004          Displays the operating hours from Page 2 of
    '                     the Measure form if they exist.
    '-----------------------------------------------------------------

    Dim iCurProjID As Short         ' Project number
    Dim iCurSponID As Short         ' Sponsor ID number
    ''' <summary>
    ''' Used as the ID key in every LightingDetail and LightingDetailCustom query and passed to
    ''' SetMissingData, so DoFormDisplay must set it before LoadData or SaveData runs.
    ''' </summary>
    Dim iCurMeasureID As Short      ' Index into MeasureInfo array of current measure
    ''' <summary>
    ''' Indexed by line item 1 to 20; slot 0 is allocated but no row is ever loaded into it. Each
    ''' entry holds two-element arrays addressed by iExisting, so element 1 is existing equipment
    ''' and element 2 proposed, and a MeasureType_Renamed of -1 marks an item with no stored
    ''' LightingDetail row.
    ''' </summary>
    Dim CurInfo(20) As LightingInfo
    ''' <summary>
    ''' Holds the line item number parsed from cmbLineItem's text, not the combo's index. Every
    ''' change handler writes into CurInfo(iCurItem) and Custom(iCurItem), and the text-box handlers
    ''' refuse to store anything while it is zero or less.
    ''' </summary>
    Dim iCurItem As Short           ' Current line item
    ''' <summary>
    ''' Chooses element 1 or 2 of every CurInfo array and whether the E or P database columns are
    ''' read and written; the form's Load event sets it to 1 and DoFormDisplay overwrites it.
    ''' </summary>
    Dim iExisting As Short          ' Existing (1) or proposed (2)
    ''' <summary>
    ''' These five iCur fields hold the lookup IDs last chosen in the cascading combo boxes and feed
    ''' the WHERE clauses of the Reload*Box queries, so they are updated even while bLoading blocks
    ''' writes to CurInfo.
    ''' </summary>
    Dim iCurLampType As Short       ' Lamp Type for current line item
    Dim iCurTubeLength As Short     ' Tube Length for current line item
    Dim iCurBallastType As Short    ' Ballast Type for current line item
    Dim iCurLampsPerFix As Short    ' Lamps per fixture for current line item
    Dim iCurWattsPerLamp As Short   ' Watts per lamp for current line item

    ''' <summary>
    ''' Needed because the EnterCell and LeaveCell handlers change gridSummary.Col, which raises
    ''' those same events again.
    ''' </summary>
    Dim bGridClicked As Boolean     ' Flag to prevent recursive calls when
    '                               ' grid is clicked
    Dim bLoading As Boolean
    ''' <summary>
    ''' Last index seen in cmbFixType, FT_STANDARD (0) or FT_CUSTOM (1); kept so that re-selecting
    ''' the type an item already has does not set bModified.
    ''' </summary>
    Dim iFixType As Short           ' Fixture type for current measure
    Const FT_STANDARD As Short = 0
    Const FT_CUSTOM As Short = 1

    ''' <summary>
    ''' CheckGeneration rejects a proposed equipment combination whose highest Generation value in
    ''' LightingTable is below this number.
    ''' </summary>
    Const MIN_GENERATION As Short = 2   ' Generation 1 measures not allowed for custom fixtures

    ''' <summary>
    ''' Free-text fixture descriptions and numbers per line item, used while the current side's lamp
    ''' type is 999. It holds only one side at a time, because LoadData reads either the E or the P
    ''' columns depending on iExisting.
    ''' </summary>
    Dim Custom(20) As CustomFixture 'Info on user-specified fixtures

    ''' <summary>
    ''' Registers the new instance as the shared default when DefInstance is creating it, or when
    ''' this form is the assembly's start-up form. Any exception from reading the entry point is
    ''' ignored, and InitializeComponent runs in every case.
    ''' </summary>
    Public Sub New()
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

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmLighting2
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates the shared instance on first use and creates a new one if the previous instance was
    ''' disposed. m_InitializingDefInstance is raised only around that New, so the constructor
    ''' stores itself. The setter replaces the stored instance without touching the old one.
    ''' </summary>
    Public Shared Property DefInstance() As frmLighting2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLighting2
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLighting2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    '-----------------------------------------------------------------
    ' DoFormDisplay
    '
    ' Called by form frmLighting to handle the selection of an
    ' individual lighting measure.
    '
    ' The form title and introductory text are set to display information
    ' about the type of measure being displayed.  The form is then
    ' loaded from the Database function; at this point, it is ready
    ' to be displayed by the user.
    '
    ' Parameters sent to the form:
    '
    ' iProjID - This project ID.
    ' iSponID - The sponsor ID related to this project
    ' iMeasID - The measure identification, which is an index into the
    '           MeasureInfo array
    ' bProposed - TRUE if this is a proposed measure; FALSE if it is
    '             an existing (baseline) measure
    ' sTitle - The form's title
    ' sSheet - The form's sheet ID
    '-----------------------------------------------------------------
    ' Called by:
    '
    ' frmLighting.lblMeasure_Click
    '
    ' Calls:
    '
    ' LoadData
    ' DisplayRow
    ' ReloadLampTypeBox
    '-----------------------------------------------------------------

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iMeasID As Short, ByRef bProposed As Boolean, ByRef sTitle As String, ByRef sSheet As String)

        ' Finish stays disabled on this page. bModifiedInit stays raised until setup ends, so the
        ' control events fired while loading are counted as initialization rather than edits.
        SpcNavBar1.FinishEnabled = False
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurMeasureID = iMeasID
        Utils.SetFormHeader(Me, sTitle, sSheet)

        ' Example: bProposed True gives iExisting 2. Only the existing side gets an editable hours
        ' box; the proposed side shows lblOpHoursP, which cmbLineItem fills from element 2, and
        ' LoadData reads element 2 from the OpHoursE column.
        iExisting = IIf(bProposed, 2, 1)
        If iExisting = 1 Then
            txtOpHours.Visible = True
            lblOpHoursP.Visible = False
        Else
            txtOpHours.Visible = False
            lblOpHoursP.Visible = True
        End If

        ' The grid restarts at its header row and gains one row per stored item. Line item i
        ' always writes grid row i, and its number goes into column 0 and into cmbLineItem.
        iCurItem = 0                    ' Selected line item
        LoadData()
        cmbLineItem.Items.Clear()
        gridSummary.Rows = 1
        Dim i As Short
        For i = 1 To 20
            ' Example: if only items 1 and 2 have stored rows, Rows goes from 1 to 3, and
            ' cmbLineItem holds "1" and "2".
            If CurInfo(i).MeasureType_Renamed <> -1 Then
                gridSummary.Rows = gridSummary.Rows + 1
                gridSummary.set_TextMatrix(i, 0, SafeCStr(i))
                cmbLineItem.Items.Add(SafeCStr(i))
                DisplayRow(gridSummary.Rows - 1)
            End If
        Next i
        ' The lamp-type list must be filled before an item is selected, because
        ' cmbLineItem_SelectedIndexChanged matches the stored description against the combo's
        ' items.
        ReloadLampTypeBox()
        ' Setting index 0 raises cmbLineItem_SelectedIndexChanged, which loads the first stored
        ' item's values into the controls.
        cmbLineItem.SelectedIndex = 0
        gridSummary.Col = 3

        bModifiedInit = False
        Me.Visible = True
        ' In step-by-step entry, a result of 1 from ProcessStepByStep moves on exactly as a Next
        ' click would: check required fields, save and return to the previous page.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then ' if NEXT
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches the current line item between standard and custom entry. sLampType is Static and
    ''' keeps one saved lamp type per line item for the life of the form.
    ''' </summary>
    Private Sub cmbFixType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFixType.SelectedIndexChanged
        ' Event handler for cmbFixType control
        Static sLampType(20) As Short

        ' Only a real change of fixture type counts as an edit; re-raising the event with the same
        ' index leaves bModified alone.
        If iFixType <> cmbFixType.SelectedIndex Then
            iFixType = cmbFixType.SelectedIndex
            bModified = True
        End If

        Select Case cmbFixType.SelectedIndex
            Case FT_STANDARD
                'Restore LampType
                If bLoading = False Then
                    ' Restores the standard lamp type saved when the item was switched to custom.
                    ' This is skipped while bLoading, because cmbLineItem selects FT_STANDARD only
                    ' for items whose stored lamp type is already a standard one.
                    CurInfo(iCurItem).LampType(iExisting) = sLampType(iCurItem)
                End If
                'Shut off the text-boxes, display the drop-down boxes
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
                ' lblWattsPerFix stays editable in both modes. Only its background and border
                ' differ between standard and custom entry.
                lblWattsPerFix.ReadOnly = False
                lblWattsPerFix.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                lblWattsPerFix.BorderStyle = System.Windows.Forms.BorderStyle.None

            Case FT_CUSTOM
                'Set LampType to special "custom fixture" code and save current
                'Lamp Type
                If CurInfo(iCurItem).LampType(iExisting) <> 999 Then sLampType(iCurItem) = CurInfo(iCurItem).LampType(iExisting)
                ' 999 is the marker that cmbLineItem_SelectedIndexChanged and DisplayRow test to
                ' show the Custom text, and SaveData stores it as the lamp type ID.
                CurInfo(iCurItem).LampType(iExisting) = 999   'Error return from LookupLampType
                'Shut off the drop-down boxes, display the text-boxes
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
        ' Lets pending events from the visibility changes run before the item's values are pushed
        ' into the controls.
        System.Windows.Forms.Application.DoEvents()

        ' Outside loading, re-running the line-item display fills whichever set of controls is now
        ' visible, and DisplayRow refreshes the grid row. CShort needs cmbLineItem.Text to be a
        ' number at this point.
        If Not bLoading Then
            cmbLineItem_SelectedIndexChanged(cmbLineItem, New System.EventArgs())
            DisplayRow(CShort(cmbLineItem.Text))
        End If

    End Sub

    ''' <summary>
    ''' Converts the chosen description to a LampTypeID and stores it for the current side. It then
    ''' starts the cascade: ReloadLengthBox refills the tube lengths for this lamp type, and each
    ''' later box is refilled in turn down to watts per lamp.
    ''' </summary>
    Private Sub cmbLampType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLampType.SelectedIndexChanged
        ' Event handler for cmbLampType control
        Dim bComprehensive1 As Boolean
        Dim bComprehensive2 As Boolean
        Dim iLampType As Short

        bModified = True
        iCurLampType = LookupLightingID(cmbLampType.Text, "LampTypeID")

        ' iProjectYear >= 2003 and the current item has matching lamp types, check Comprehensive Lighting
        bComprehensive1 = True
        bComprehensive2 = True
        ' 3 - iExisting addresses the other side: when editing existing (1) it reads proposed
        ' element 2, and when editing proposed (2) it reads element 1. The check runs only for
        ' project years from 2003 on, and only when both sides have a positive lamp type.
        If iProjectYear >= 2003 And iCurLampType > 0 And CurInfo(iCurItem).LampType(3 - iExisting) > 0 Then
            ' Find out if this measure is in Comprehensive Lighting
            If iExisting = 1 Then   ' comparing lamp types Existing vs. Proposed
                ' The existing ID is always passed first and the proposed ID second, matching the
                ' LampTypeIDE and LampTypeIDP columns the lookup filters on.
                bComprehensive1 = LampTypeID2ComprehensiveLighting(iCurLampType, CurInfo(iCurItem).LampType(2))
            Else
                bComprehensive1 = LampTypeID2ComprehensiveLighting(CurInfo(iCurItem).LampType(1), iCurLampType)
            End If

            ' check to see if measure matches others in Comprehensive Lighting
            bComprehensive2 = bComprehensive1
            ' Compares against every other item whose two sides both have lamp types, and stops at
            ' the first item whose membership differs from the current pair, leaving
            ' bComprehensive2 with that item's result.
            For iLampType = 1 To 20
                If iLampType <> iCurItem Then
                    If CurInfo(iLampType).LampType(1) > 0 And CurInfo(iLampType).LampType(2) > 0 Then
                        bComprehensive2 = LampTypeID2ComprehensiveLighting(CurInfo(iLampType).LampType(1), CurInfo(iLampType).LampType(2))
                        If bComprehensive1 <> bComprehensive2 Then Exit For
                    End If
                End If
            Next iLampType
        End If

        If Not bLoading Then
            CurInfo(iCurItem).LampType(iExisting) = iCurLampType
        End If
        ' Grid columns are 1 fixtures, 2 lamp type, 3 tube length, 4 ballast, 5 lamps per fixture,
        ' 6 watts per lamp, 7 watts per fixture and 8 hours, matching the headers written in the
        ' form's Load event.
        gridSummary.set_TextMatrix(iCurItem, 2, cmbLampType.Text)
        ReloadLengthBox()

    End Sub

    ''' <summary>
    ''' Same pattern as the lamp-type handler. It stores the tube length for the current side unless
    ''' loading, shows it in grid column 3, and refills ballast types filtered by lamp type and this
    ''' length.
    ''' </summary>
    Private Sub cmbLength_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLength.SelectedIndexChanged
        ' Event handler for cmbLength control
        bModified = True
        iCurTubeLength = LookupLightingID(cmbLength.Text, "TubeLengthID")
        If Not bLoading Then CurInfo(iCurItem).LampLength(iExisting) = iCurTubeLength
        gridSummary.set_TextMatrix(iCurItem, 3, cmbLength.Text)
        ReloadBallastBox()

    End Sub

    ''' <summary>
    ''' Stores the ballast ID, shows it in grid column 4, and refills lamps-per-fixture choices for
    ''' the lamp, length and ballast chosen so far.
    ''' </summary>
    Private Sub cmbBallastType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBallastType.SelectedIndexChanged
        ' Event handler for cmbBallastType control
        bModified = True
        iCurBallastType = LookupLightingID(cmbBallastType.Text, "BallastTypeID")
        If Not bLoading Then CurInfo(iCurItem).BallastType(iExisting) = iCurBallastType
        gridSummary.set_TextMatrix(iCurItem, 4, cmbBallastType.Text)
        ReloadLampsPerBox()

    End Sub

    ''' <summary>
    ''' Stores the lamps-per-fixture ID, shows it in grid column 5, and refills the watts-per-lamp
    ''' choices with all four earlier IDs as filters.
    ''' </summary>
    Private Sub cmbLampsPerFix_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLampsPerFix.SelectedIndexChanged
        ' Event handler for cmbLampsPerFix control
        bModified = True
        iCurLampsPerFix = LookupLightingID(cmbLampsPerFix.Text, "LampsPerFixID")
        If Not bLoading Then CurInfo(iCurItem).LampsPerFix(iExisting) = iCurLampsPerFix
        gridSummary.set_TextMatrix(iCurItem, 5, cmbLampsPerFix.Text)
        ReloadWattsPerBox()

    End Sub

    ''' <summary>
    ''' Last step of the cascade. After storing the watts-per-lamp ID, it looks up watts per fixture
    ''' from the five IDs now held for the current side. It shows the result in grid column 7 and in
    ''' lblWattsPerFix, whose TextChanged handler then finds the value unchanged.
    ''' </summary>
    Private Sub cmbWattsPerLamp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbWattsPerLamp.SelectedIndexChanged
        ' Event handler for cmbWattsPerLamp control
        Dim sMsg As String
        Dim iLampType As Short
        Dim iTubeLen As Short
        Dim iBallast As Short
        Dim iLampsPer As Short
        Dim iWattsPer As Short

        bModified = True
        iCurWattsPerLamp = LookupLightingID(cmbWattsPerLamp.Text, "WattsPerLampID")
        If Not bLoading Then CurInfo(iCurItem).WattsPerLamp(iExisting) = iCurWattsPerLamp
        ' Reads the IDs back from CurInfo rather than the iCur fields, so during bLoading the
        ' wattage and generation check use the item's stored combination.
        iLampType = CurInfo(iCurItem).LampType(iExisting)
        iTubeLen = CurInfo(iCurItem).LampLength(iExisting)
        iBallast = CurInfo(iCurItem).BallastType(iExisting)
        iLampsPer = CurInfo(iCurItem).LampsPerFix(iExisting)
        iWattsPer = CurInfo(iCurItem).WattsPerLamp(iExisting)
        CurInfo(iCurItem).WattsPerFix(iExisting) = LookupWattsPerFix(iLampType, iTubeLen, iBallast, iLampsPer, iWattsPer)
        gridSummary.set_TextMatrix(iCurItem, 6, cmbWattsPerLamp.Text)
        gridSummary.set_TextMatrix(iCurItem, 7, SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting)))
        lblWattsPerFix.Text = SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting))

        ' Only project years after 2001 are checked, and CheckGeneration itself passes every
        ' existing-side combination.
        If iProjectYear > 2001 Then
            If CheckGeneration(iLampType, iTubeLen, iBallast, iLampsPer, iWattsPer) = False Then
                sMsg = "The selected equipment is not eligible for replacement equipment in the CALRENEX program."
                MsgBox(sMsg, vbExclamation, "CALRENEX")
                ' Temporary KLUDGE
                If iWattsPer > 0 And cmbWattsPerLamp.Items.Count > 1 Then
                    cmbWattsPerLamp.SelectedIndex = -1
                ElseIf iLampsPer > 0 And cmbLampsPerFix.Items.Count > 1 And (iWattsPer = 0 Or cmbWattsPerLamp.Items.Count = 1) Then
                    cmbLampsPerFix.SelectedIndex = -1
                ElseIf iBallast > 0 And cmbBallastType.Items.Count > 1 And (iLampsPer = 0 Or cmbLampsPerFix.Items.Count = 1) Then
                    cmbBallastType.SelectedIndex = -1
                ElseIf iTubeLen > 0 And cmbLength.Items.Count > 1 And (iBallast = 0 Or cmbBallastType.Items.Count = 1) Then
                    cmbLength.SelectedIndex = -1
                ElseIf iLampType > 0 And cmbLampType.Items.Count > 1 And (iTubeLen = 0 Or cmbLength.Items.Count = 1) Then
                    cmbLampType.SelectedIndex = -1
                End If
            End If
        End If

    End Sub

    '-----------------------------------------------------------------
    ' cmbLineItem_Click
    '
    ' Handles the Click event on the Line Item control and sets the
    ' control's behavior depending upon what type of data needed to
    ' be entered by the user.
    '
    ' Displays the stored values for the current line item.
    '-----------------------------------------------------------------
    ' Calls:
    '
    ' LookupLightingDesc
    ' Utils.SelMatchingItem
    '-----------------------------------------------------------------
    Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
        ' Event handler for cmbLineItem control

        Dim sLampType As String

        ' If this procedure would normally set bModified to TRUE, just set
        ' bModifiedInit to let the system know that the values were set as
        ' part of a data initialization process.
        bModifiedInit = True

        ' While bLoading is set, the combo handlers fired by the selections below update only the
        ' iCur fields and the grid, and do not overwrite the item's stored IDs.
        bLoading = True
        iCurItem = SafeCInt(cmbLineItem.Text)

        ' Text outside 1 to 20 leaves the controls showing the previous item, but the grid row is
        ' still moved below.
        If iCurItem > 0 And iCurItem <= 20 Then
            ' Writing these boxes raises their TextChanged handlers, which compare against the
            ' same stored values and so do not set bModified.
            txtNumFix.Text = CStr(CurInfo(iCurItem).NumFixtures(iExisting))
            txtOpHours.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))
            lblOpHoursP.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))

            ' The stored lamp type decides the display: a positive ID other than 999 is a standard
            ' fixture, 999 is a custom fixture, and anything else means the item's equipment has
            ' not been entered.
            If CurInfo(iCurItem).LampType(iExisting) > 0 And CurInfo(iCurItem).LampType(iExisting) <> 999 Then 'Standard fluorescent
                cmbFixType.SelectedIndex = FT_STANDARD

                'Lamp type
                Utils.SelMatchingItem(cmbLampType, LookupLightingDesc(CurInfo(iCurItem).LampType(iExisting), "LampTypeID"))

                'Lamp length
                If CurInfo(iCurItem).LampLength(iExisting) > 0 Then
                    ' sLampType is reused to hold each level's description in turn, not only the
                    ' lamp type.
                    sLampType = LookupLightingDesc(CurInfo(iCurItem).LampLength(iExisting), "TubeLengthID")
                    If sLampType <> cmbLength.Text Then
                        Utils.SelMatchingItem(cmbLength, sLampType)
                    End If
                Else
                    ' A zero ID means that level was never chosen, so the combo is cleared.
                    cmbLength.SelectedIndex = -1
                End If

                'Ballast type
                If CurInfo(iCurItem).BallastType(iExisting) > 0 Then
                    sLampType = LookupLightingDesc(CurInfo(iCurItem).BallastType(iExisting), "BallastTypeID")
                    If sLampType <> cmbBallastType.Text Then
                        Utils.SelMatchingItem(cmbBallastType, sLampType)
                    End If
                Else
                    cmbBallastType.SelectedIndex = -1
                End If

                'Lamps per fixture
                If CurInfo(iCurItem).LampsPerFix(iExisting) > 0 Then
                    sLampType = LookupLightingDesc(CurInfo(iCurItem).LampsPerFix(iExisting), "LampsPerFixID")
                    If sLampType <> cmbLampsPerFix.Text Then
                        Utils.SelMatchingItem(cmbLampsPerFix, sLampType)
                    End If
                Else
                    cmbLampsPerFix.SelectedIndex = -1
                End If

                'Watts per lamp
                If CurInfo(iCurItem).WattsPerLamp(iExisting) > 0 Then
                    sLampType = LookupLightingDesc(CurInfo(iCurItem).WattsPerLamp(iExisting), "WattsPerLampID")
                    If sLampType <> cmbWattsPerLamp.Text Then
                        Utils.SelMatchingItem(cmbWattsPerLamp, sLampType)
                    End If
                Else
                    cmbWattsPerLamp.SelectedIndex = -1
                End If

            ElseIf CurInfo(iCurItem).LampType(iExisting) = 999 Then   'Custom fixture
                ' The text boxes receive the Custom values, and their TextChanged handlers find
                ' them equal to what is stored.
                cmbFixType.SelectedIndex = FT_CUSTOM
                txtLampType.Text = Custom(iCurItem).LampType
                txtLength.Text = Custom(iCurItem).TubeLength
                txtBallastType.Text = Custom(iCurItem).BallastType
                txtLampsPerFix.Text = VB6.Format(Custom(iCurItem).LampsPerFix)
                txtWattsPerLamp.Text = VB6.Format(Custom(iCurItem).WattsPerLamp)
                ' Shows the stored watts per fixture, because custom fixtures have no lookup to
                ' compute it from.
                lblWattsPerFix.Text = VB6.Format(CurInfo(iCurItem).WattsPerFix(iExisting))

            Else    'Not yet entered
                ' Nothing entered yet: every combo is cleared so the user starts from the lamp
                ' type.
                cmbFixType.SelectedIndex = FT_STANDARD
                cmbLampType.SelectedIndex = -1
                cmbLength.SelectedIndex = -1
                cmbBallastType.SelectedIndex = -1
                cmbLampsPerFix.SelectedIndex = -1
                cmbWattsPerLamp.SelectedIndex = -1
            End If

        End If

        ' Grid row 0 is the header, so combo index n maps to grid row n + 1. The grid scrolls only
        ' when that row is off screen.
        gridSummary.Row = cmbLineItem.SelectedIndex + 1
        'Shift to the currently-selected line
        If Not gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 1) Then
            gridSummary.TopRow = cmbLineItem.SelectedIndex + 1
        End If
        ' Both flags are lowered only after every control has been set, so later changes count as
        ' user edits.
        bLoading = False

        'Signals return to normal handling of forcing bModified to equal TRUE.
        bModifiedInit = False

    End Sub

    '-----------------------------------------------------------------
    ' cmdCancel_Click
    '
    ' Event handler for the "Cancel" button click event.
    '-----------------------------------------------------------------
    ' Calls:
    '
    ' SaveData
    ' SavePosition
    ' frmLighting1.UpdateFormDisplay
    '-----------------------------------------------------------------
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        ' Back still saves everything before leaving, then refreshes frmLighting1 so it reflects
        ' the edits, then returns to the previous page.
        Call SaveData()
        Call SavePosition(Me, False)
        frmLighting1.DefInstance.UpdateFormDisplay()
        FormStack.GotoPrevPage(Me)

    End Sub

    '-----------------------------------------------------------------
    ' cmdHelp_Click
    '
    ' Diplays help files
    '
    '-----------------------------------------------------------------
    ' Calls:
    '
    ' HandleHelpButton
    '-----------------------------------------------------------------
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        ' Passes an empty topic string to HandleHelpButton along with this form.
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdLegend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLegend.Click
        ' Event handler for cmdLegend control

        Dim sFile As String

        ' An empty file name means the project year has no legend (2001 and 2002), so nothing is
        ' opened. Otherwise the viewer opens the file at LegendPage and is kept above this form.
        sFile = LegendFile()
        If sFile <> "" Then
            frmHelpViewer.DefInstance.LoadFile(AddManualDirectory(sFile, 0))
            frmHelpViewer.DefInstance.ShowPage(LegendPage())
            frmHelpViewer.DefInstance.Show()
            Utils.SetWindowAbove(Me, frmHelpViewer.DefInstance)
        End If

    End Sub

    '-----------------------------------------------------------------
    ' cmdMainPage_Click
    '
    ' Event handler for the "Go to Main Page" button click event.
    '-----------------------------------------------------------------
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        ' Saves and records the window position before jumping to the main page, like the other
        ' navigation buttons.
        Call SaveData()
        Call SavePosition(Me, False)
        FormStack.GotoMainPage(Me)

    End Sub


    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Event handler for cmdNextPage control
        If Not Utils.CheckRequired(Me) Then Exit Sub  ' required fields
        Call SaveData()
        Call SavePosition(Me, False)
        frmLighting1.DefInstance.UpdateFormDisplay()
        FormStack.GotoPrevPage(Me)

    End Sub

    ''' <summary>
    ''' Nothing happens here, and DoFormDisplay keeps the Finish button disabled.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' Event handler for cmdOK control - currently inactive
    End Sub

    '---------------------------------------------------------
    ' cmdSave_Click
    '
    ' Event handler for save button.  This doesn't really
    '   close the form - it just saves the data from
    '   the current screen.
    '---------------------------------------------------------
    ' Calls:
    '
    ' SaveData
    ' CopyFromWorkingDB
    ' LoadData
    '---------------------------------------------------------
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Writes the arrays to the working database, calls CopyFromWorkingDB, and rereads the
        ' arrays with LoadData. It then reselects the first line item so the controls show the
        ' reloaded values.
        Call SaveData()
        Call CopyFromWorkingDB(Nothing)
        Call LoadData()

        cmbLineItem.SelectedIndex = 0
        gridSummary.Col = 3
    End Sub

    '-----------------------------------------------------------------
    ' LoadData
    '
    ' Populates the user controls on the form using data taken from
    ' the user's database.
    '-----------------------------------------------------------------
    Private Sub LoadData()
        ' Initialize and load data into the form

        Dim rsData As ADODB.Recordset, iRow As Short, iExist As Short

        ' Sets widths for data columns 1 through 8; column 0 keeps the width it already has.
        gridSummary.set_ColWidth(1, 725)
        gridSummary.set_ColWidth(2, 2720)
        gridSummary.set_ColWidth(3, 700)
        gridSummary.set_ColWidth(4, 1100)
        gridSummary.set_ColWidth(5, 700)
        gridSummary.set_ColWidth(6, 700)
        gridSummary.set_ColWidth(7, 700)
        gridSummary.set_ColWidth(8, 900)

        ' Each of the 20 line items costs two queries, one for the standard data and one for the
        ' custom data, so a load runs 40 queries.
        For iRow = 1 To 20
            rsData = WorkingDatabase.Execute("SELECT * FROM LightingDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & iRow)
            ' Initialize runs on each entry before any of its element arrays is written.
            Call CurInfo(iRow).Initialize()
            'Capture existing data

            If rsData.EOF = True Then
                ' With no stored row, -1 marks the item empty, so DoFormDisplay leaves it out of
                ' the grid and SaveData deletes rather than writes it. Both sides' values are
                ' zeroed.
                CurInfo(iRow).MeasureType_Renamed = -1
                CurInfo(iRow).AreaDesc = ""
                CurInfo(iRow).UsageGroup = ""
                For iExist = 1 To 2
                    CurInfo(iRow).NumFixtures(iExist) = 0
                    CurInfo(iRow).LampType(iExist) = 0
                    CurInfo(iRow).LampLength(iExist) = 0
                    CurInfo(iRow).BallastType(iExist) = 0
                    CurInfo(iRow).LampsPerFix(iExist) = 0
                    CurInfo(iRow).WattsPerLamp(iExist) = 0
                    CurInfo(iRow).WattsPerFix(iExist) = 0
                    CurInfo(iRow).OpHours(iExist) = 0
                Next iExist
            Else
                ' 2001 projects store MeasureType one higher than later years, so it is reduced by
                ' one: a stored 3 becomes 2.
                If iProjectYear = 2001 Then
                    CurInfo(iRow).MeasureType_Renamed = rsData.Fields("MeasureType").Value - 1
                Else
                    CurInfo(iRow).MeasureType_Renamed = rsData.Fields("MeasureType").Value
                End If
                CurInfo(iRow).AreaDesc = Trim(SafeCStr(rsData.Fields("AreaDescription")))
                CurInfo(iRow).UsageGroup = Trim(SafeCStr(rsData.Fields("UsageGroup")))
                ' Both sides are always loaded: the E columns into element 1 and the P columns
                ' into element 2, whichever side is being displayed.
                CurInfo(iRow).NumFixtures(1) = SafeCInt(rsData.Fields("NumFixturesE"))
                CurInfo(iRow).LampType(1) = SafeCInt(rsData.Fields("LampTypeIDE"))
                CurInfo(iRow).LampLength(1) = SafeCInt(rsData.Fields("LampLengthIDE"))
                CurInfo(iRow).BallastType(1) = SafeCInt(rsData.Fields("BallastTypeIDE"))
                CurInfo(iRow).LampsPerFix(1) = SafeCInt(rsData.Fields("LampsPerFixIDE"))
                CurInfo(iRow).WattsPerLamp(1) = SafeCInt(rsData.Fields("WattsPerLampIDE"))
                CurInfo(iRow).WattsPerFix(1) = SafeCDbl(rsData.Fields("WattsPerFixE"))
                CurInfo(iRow).OpHours(1) = SafeCDbl(rsData.Fields("OpHoursE"))
                CurInfo(iRow).NumFixtures(2) = SafeCInt(rsData.Fields("NumFixturesP"))
                CurInfo(iRow).LampType(2) = SafeCInt(rsData.Fields("LampTypeIDP"))
                CurInfo(iRow).LampLength(2) = SafeCInt(rsData.Fields("LampLengthIDP"))
                CurInfo(iRow).BallastType(2) = SafeCInt(rsData.Fields("BallastTypeIDP"))
                CurInfo(iRow).LampsPerFix(2) = SafeCInt(rsData.Fields("LampsPerFixIDP"))
                CurInfo(iRow).WattsPerLamp(2) = SafeCInt(rsData.Fields("WattsPerLampIDP"))
                CurInfo(iRow).WattsPerFix(2) = SafeCDbl(rsData.Fields("WattsPerFixP"))
                ' The proposed element is read from OpHoursE, the same column as element 1, so
                ' both sides start with the existing hours.
                CurInfo(iRow).OpHours(2) = SafeCDbl(rsData.Fields("OpHoursE"))
            End If
            rsData.Close()

            'Capture custom fixture data
            rsData = WorkingDatabase.Execute("SELECT * FROM LightingDetailCustom WHERE ID=" & SafeCStr(iCurMeasureID) & " AND LineItem=" & SafeCStr(iRow))
            ' Unlike the standard data, only the side being displayed is loaded into Custom,
            ' chosen by iExisting. A missing row gives empty text and zero numbers.
            If rsData.EOF = True Then
                'Custom data not available
                Custom(iRow).LampType = ""
                Custom(iRow).TubeLength = ""
                Custom(iRow).BallastType = ""
                Custom(iRow).LampsPerFix = 0
                Custom(iRow).WattsPerLamp = 0
            ElseIf iExisting = 1 Then
                'Existing custom data
                Custom(iRow).LampType = "" & rsData.Fields("LampTypeE").Value
                Custom(iRow).TubeLength = "" & rsData.Fields("LampLengthE").Value
                Custom(iRow).BallastType = "" & rsData.Fields("BallastTypeE").Value
                Custom(iRow).LampsPerFix = SafeCInt(rsData.Fields("LampsPerFixE"))
                Custom(iRow).WattsPerLamp = SafeCDbl(rsData.Fields("WattsPerLampE"))
            Else
                'Proposed custom data
                Custom(iRow).LampType = "" & rsData.Fields("LampTypeP").Value
                Custom(iRow).TubeLength = "" & rsData.Fields("LampLengthP").Value
                Custom(iRow).BallastType = "" & rsData.Fields("BallastTypeP").Value
                Custom(iRow).LampsPerFix = SafeCInt(rsData.Fields("LampsPerFixP"))
                Custom(iRow).WattsPerLamp = SafeCDbl(rsData.Fields("WattsPerLampP"))
            End If
            rsData.Close()

        Next iRow
    End Sub

    '-----------------------------------------------------------------
    ' SaveData
    '
    ' Saves the data currently being displayed on the form to the
    ' user's database file.
    '-----------------------------------------------------------------
    Private Sub SaveData()
        ' Save all entries into the database
        Dim rsData As New ADODB.Recordset, iRow As Short

        ' Opens a dynamic, pessimistically locked recordset per line item, so the row can be
        ' deleted, added or updated in place.
        For iRow = 1 To 20
            ' Save standard fixture data
            rsData.Open("SELECT * FROM LightingDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & iRow, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            If CurInfo(iRow).MeasureType_Renamed = -1 Then
                ' Items marked -1 lose any stored row.
                If rsData.EOF = False Then rsData.Delete()
            Else
                If rsData.EOF = True Then
                    ' A new row first gets zero or single-space values in every column, so the
                    ' side not being edited still has a value; the current side's real values are
                    ' written next.
                    rsData.AddNew()
                    rsData.Fields("ID").Value = iCurMeasureID
                    rsData.Fields("LineItem").Value = iRow
                    rsData.Fields("MeasureType").Value = 0 ' dummy placeholder
                    rsData.Fields("AreaDescription").Value = " " ' dummy placeholder
                    rsData.Fields("UsageGroup").Value = " " ' dummy placeholder
                    rsData.Fields("NumFixturesE").Value = 0 ' dummy placeholder
                    rsData.Fields("LampTypeIDE").Value = 0 ' dummy placeholder
                    rsData.Fields("LampLengthIDE").Value = 0 ' dummy placeholder
                    rsData.Fields("BallastTypeIDE").Value = 0 ' dummy placeholder
                    rsData.Fields("LampsPerFixIDE").Value = 0 ' dummy placeholder
                    rsData.Fields("WattsPerLampIDE").Value = 0 ' dummy placeholder
                    rsData.Fields("WattsPerFixE").Value = 0 ' dummy placeholder
                    rsData.Fields("OpHoursE").Value = 0 ' dummy placeholder
                    rsData.Fields("NumFixturesP").Value = 0 ' dummy placeholder
                    rsData.Fields("LampTypeIDP").Value = 0 ' dummy placeholder
                    rsData.Fields("LampLengthIDP").Value = 0 ' dummy placeholder
                    rsData.Fields("BallastTypeIDP").Value = 0 ' dummy placeholder
                    rsData.Fields("LampsPerFixIDP").Value = 0 ' dummy placeholder
                    rsData.Fields("WattsPerLampIDP").Value = 0 ' dummy placeholder
                    rsData.Fields("WattsPerFixP").Value = 0 ' dummy placeholder
                    rsData.Fields("OpHoursP").Value = 0 ' dummy placeholder
                End If
                ' Only the current side's columns are written, so the other side keeps whatever
                ' was saved the last time that side was edited.
                If iExisting = 1 Then
                    rsData.Fields("NumFixturesE").Value = CurInfo(iRow).NumFixtures(iExisting)
                    rsData.Fields("LampTypeIDE").Value = CurInfo(iRow).LampType(iExisting)
                    rsData.Fields("LampLengthIDE").Value = CurInfo(iRow).LampLength(iExisting)
                    rsData.Fields("BallastTypeIDE").Value = CurInfo(iRow).BallastType(iExisting)
                    rsData.Fields("LampsPerFixIDE").Value = CurInfo(iRow).LampsPerFix(iExisting)
                    rsData.Fields("WattsPerLampIDE").Value = CurInfo(iRow).WattsPerLamp(iExisting)
                    rsData.Fields("WattsPerFixE").Value = CurInfo(iRow).WattsPerFix(iExisting)
                    rsData.Fields("OpHoursE").Value = CurInfo(iRow).OpHours(iExisting)
                Else
                    rsData.Fields("NumFixturesP").Value = CurInfo(iRow).NumFixtures(iExisting)
                    rsData.Fields("LampTypeIDP").Value = CurInfo(iRow).LampType(iExisting)
                    rsData.Fields("LampLengthIDP").Value = CurInfo(iRow).LampLength(iExisting)
                    rsData.Fields("BallastTypeIDP").Value = CurInfo(iRow).BallastType(iExisting)
                    rsData.Fields("LampsPerFixIDP").Value = CurInfo(iRow).LampsPerFix(iExisting)
                    rsData.Fields("WattsPerLampIDP").Value = CurInfo(iRow).WattsPerLamp(iExisting)
                    rsData.Fields("WattsPerFixP").Value = CurInfo(iRow).WattsPerFix(iExisting)
                    ' Proposed hours are written from element 1, the existing hours, matching
                    ' LoadData, which fills element 2 from OpHoursE.
                    rsData.Fields("OpHoursP").Value = CurInfo(iRow).OpHours(1)
                End If
                rsData.Update()
            End If
            rsData.Close()

            'Save custom-fixture data
            rsData.Open("SELECT * FROM LightingDetailCustom WHERE ID=" & iCurMeasureID & " AND LineItem=" & iRow, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            ' A custom row is ensured for every line item, including empty and standard items, and
            ' only the current side's custom columns are written into it.
            If rsData.EOF = True Then
                rsData.AddNew()
                rsData.Fields("ID").Value = iCurMeasureID
                rsData.Fields("LineItem").Value = iRow
            End If
            If iExisting = 1 Then
                rsData.Fields("LampTypeE").Value = "" & Custom(iRow).LampType
                rsData.Fields("LampLengthE").Value = "" & Custom(iRow).TubeLength
                rsData.Fields("BallastTypeE").Value = "" & Custom(iRow).BallastType
                rsData.Fields("LampsPerFixE").Value = Custom(iRow).LampsPerFix
                rsData.Fields("WattsPerLampE").Value = Custom(iRow).WattsPerLamp
            Else
                rsData.Fields("LampTypeP").Value = "" & Custom(iRow).LampType
                rsData.Fields("LampLengthP").Value = "" & Custom(iRow).TubeLength
                rsData.Fields("BallastTypeP").Value = "" & Custom(iRow).BallastType
                rsData.Fields("LampsPerFixP").Value = Custom(iRow).LampsPerFix
                rsData.Fields("WattsPerLampP").Value = Custom(iRow).WattsPerLamp
            End If
            rsData.Update()
            rsData.Close()
        Next iRow

        ' After all rows are written, the measure is flagged with or without missing data
        ' according to whether GetMissingFields reports any empty required field on this form.
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If

    End Sub

    ''' <summary>
    ''' Pulls every control value into the current item in one pass. Combo texts are converted back
    ''' to IDs, an empty box counts as zero, watts per fixture is recomputed from the five IDs, and
    ''' the grid row is redrawn. It does nothing when no item is selected.
    ''' </summary>
    Private Sub GetUserInputs()
        ' Get current values from user entries
        If iCurItem > 0 Then
            If Len(Trim(txtNumFix.Text)) > 0 Then
                CurInfo(iCurItem).NumFixtures(iExisting) = SafeCInt(txtNumFix.Text)
            Else
                CurInfo(iCurItem).NumFixtures(iExisting) = 0
            End If
            CurInfo(iCurItem).LampType(iExisting) = LookupLightingID(cmbLampType.Text, "LampTypeID")
            CurInfo(iCurItem).LampLength(iExisting) = LookupLightingID(cmbLength.Text, "TubeLengthID")
            CurInfo(iCurItem).BallastType(iExisting) = LookupLightingID(cmbBallastType.Text, "BallastTypeID")
            CurInfo(iCurItem).LampsPerFix(iExisting) = LookupLightingID(cmbLampsPerFix.Text, "LampsPerFixID")
            CurInfo(iCurItem).WattsPerLamp(iExisting) = LookupLightingID(cmbWattsPerLamp.Text, "WattsPerLampID")

            If Len(Trim(txtOpHours.Text)) > 0 Then
                CurInfo(iCurItem).OpHours(iExisting) = SafeCInt(txtOpHours.Text)
            Else
                CurInfo(iCurItem).OpHours(iExisting) = 0
            End If

            CurInfo(iCurItem).WattsPerFix(iExisting) = _
                LookupWattsPerFix(CurInfo(iCurItem).LampType(iExisting), _
                                    CurInfo(iCurItem).LampLength(iExisting), _
                                    CurInfo(iCurItem).BallastType(iExisting), _
                                    CurInfo(iCurItem).LampsPerFix(iExisting), _
                                    CurInfo(iCurItem).WattsPerLamp(iExisting))
            Call DisplayRow(iCurItem)
        End If

    End Sub

    ''' <summary>
    ''' iRow is both the line item number and the grid row; anything outside 1 to 20 is ignored. A
    ''' stored item shows lookup descriptions for standard fixtures or the Custom text when its lamp
    ''' type is 999. An empty item has columns 1 to 8 blanked, and column 0 keeps its number.
    ''' </summary>
    Private Sub DisplayRow(ByRef iRow As Short)
        ' Display a row in the lighting summary grid
        Dim N As Object
        If iRow < 1 Or iRow > 20 Then Exit Sub
        If CurInfo(iRow).MeasureType_Renamed > -1 Then
            gridSummary.set_TextMatrix(iRow, 1, SafeCStr(CurInfo(iRow).NumFixtures(iExisting)))
            gridSummary.set_TextMatrix(iRow, 7, SafeCStr(CurInfo(iRow).WattsPerFix(iExisting)))
            gridSummary.set_TextMatrix(iRow, 8, SafeCStr(CurInfo(iRow).OpHours(iExisting)))
            If CurInfo(iRow).LampType(iExisting) <> 999 Then
                gridSummary.set_TextMatrix(iRow, 2, LookupLightingDesc(CurInfo(iRow).LampType(iExisting), "LampTypeID"))
                gridSummary.set_TextMatrix(iRow, 3, LookupLightingDesc(CurInfo(iRow).LampLength(iExisting), "TubeLengthID"))
                gridSummary.set_TextMatrix(iRow, 4, LookupLightingDesc(CurInfo(iRow).BallastType(iExisting), "BallastTypeID"))
                gridSummary.set_TextMatrix(iRow, 5, LookupLightingDesc(CurInfo(iRow).LampsPerFix(iExisting), "LampsPerFixID"))
                gridSummary.set_TextMatrix(iRow, 6, LookupLightingDesc(CurInfo(iRow).WattsPerLamp(iExisting), "WattsPerLampID"))
            Else
                gridSummary.set_TextMatrix(iRow, 2, Custom(iRow).LampType)
                gridSummary.set_TextMatrix(iRow, 3, Custom(iRow).TubeLength)
                gridSummary.set_TextMatrix(iRow, 4, Custom(iRow).BallastType)
                gridSummary.set_TextMatrix(iRow, 5, CStr(Custom(iRow).LampsPerFix))
                gridSummary.set_TextMatrix(iRow, 6, CStr(Custom(iRow).WattsPerLamp))
            End If
        Else
            For N = 1 To 8
                gridSummary.set_TextMatrix(iRow, N, "")
            Next N
        End If
    End Sub

    Private Sub ReloadLampTypeBox()
        ' Loads the lamp type box with the lamp types from LightingTable
        '   that are allowed for the default utility.
        Dim strQuery As String, rsList As ADODB.Recordset, sUtil As String

        ' Restricts the list to LightingTable rows allowed for the default utility; any other
        ' utility value applies no filter. This query starts the WHERE clause, while the other
        ' reload methods append to an existing one with AND.
        Select Case iDefaultUtility
            Case Utility.PGE
                sUtil = " WHERE AllowPGE=TRUE"
            Case Utility.BELRAVEL
                sUtil = " WHERE AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                sUtil = " WHERE AllowSDGE=TRUE"
            Case Else
                sUtil = ""
        End Select

        ' Takes the distinct lamp type IDs used in LightingTable and returns their descriptions
        ' from LightingTableDefs in ID order, so the list order follows the IDs, not the text.
        strQuery = "SELECT Description FROM LightingTableDefs WHERE ID IN ("
        strQuery = strQuery & "SELECT DISTINCT LampTypeID FROM LightingTable" & sUtil & ") ORDER BY ID"
        rsList = WorkingDatabase.Execute(strQuery)
        cmbLampType.Items.Clear()
        Do Until rsList.EOF
            cmbLampType.Items.Add(rsList.Fields("Description").Value)
            rsList.MoveNext()
        Loop

    End Sub

    ''' <summary>
    ''' Lists the tube lengths that LightingTable pairs with the current lamp type, limited to the
    ''' default utility's allowed rows.
    ''' </summary>
    Private Sub ReloadLengthBox()
        ' Loads the tube length box
        Dim strQuery As String, rsList As ADODB.Recordset, sUtil As String

        Select Case iDefaultUtility
            Case Utility.PGE
                sUtil = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                sUtil = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                sUtil = " AND AllowSDGE=TRUE"
            Case Else
                sUtil = ""
        End Select

        strQuery = "SELECT Description FROM LightingTableDefs WHERE ID IN ("
        strQuery = strQuery & "SELECT DISTINCT TubeLengthID FROM LightingTable WHERE "
        strQuery = strQuery & "LampTypeID=" & iCurLampType
        strQuery = strQuery & sUtil & ") ORDER BY ID"
        rsList = WorkingDatabase.Execute(strQuery)
        cmbLength.Items.Clear()
        Do Until rsList.EOF
            cmbLength.Items.Add(rsList.Fields("Description").Value)
            rsList.MoveNext()
        Loop
        ' A single choice is selected automatically, which raises the change handler. Otherwise
        ' the handler is called directly, so the ballast box is still refilled for the new,
        ' possibly empty, selection. Example: a lamp type with one tube length fills the ballast
        ' list at once.
        If cmbLength.Items.Count = 1 Then
            cmbLength.SelectedIndex = 0
        Else
            cmbLength_SelectedIndexChanged(cmbLength, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Lists ballast types matching both the current lamp type and tube length; one choice is
    ''' auto-selected, and otherwise its handler is invoked directly, as with the length box.
    ''' </summary>
    Private Sub ReloadBallastBox()
        ' Loads the ballast type box
        Dim strQuery As String, rsList As ADODB.Recordset, sUtil As String

        Select Case iDefaultUtility
            Case Utility.PGE
                sUtil = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                sUtil = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                sUtil = " AND AllowSDGE=TRUE"
            Case Else
                sUtil = ""
        End Select

        strQuery = "SELECT Description FROM LightingTableDefs WHERE ID IN ("
        strQuery = strQuery & "SELECT DISTINCT BallastTypeID FROM LightingTable WHERE "
        strQuery = strQuery & "LampTypeID=" & iCurLampType & " AND "
        strQuery = strQuery & "TubeLengthID=" & iCurTubeLength
        strQuery = strQuery & sUtil & ") ORDER BY ID"
        rsList = WorkingDatabase.Execute(strQuery)
        cmbBallastType.Items.Clear()
        Do Until rsList.EOF
            cmbBallastType.Items.Add(rsList.Fields("Description").Value)
            rsList.MoveNext()
        Loop
        If cmbBallastType.Items.Count = 1 Then
            cmbBallastType.SelectedIndex = 0
        Else
            cmbBallastType_SelectedIndexChanged(cmbBallastType, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Adds the ballast type as a third filter. This box continues the cascade into the
    ''' watts-per-lamp box the same way.
    ''' </summary>
    Private Sub ReloadLampsPerBox()
        ' Loads the lamps per fixture box
        Dim strQuery As String, rsList As ADODB.Recordset, sUtil As String

        Select Case iDefaultUtility
            Case Utility.PGE
                sUtil = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                sUtil = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                sUtil = " AND AllowSDGE=TRUE"
            Case Else
                sUtil = ""
        End Select

        strQuery = "SELECT Description FROM LightingTableDefs WHERE ID IN ("
        strQuery = strQuery & "SELECT DISTINCT LampsPerFixID FROM LightingTable WHERE "
        strQuery = strQuery & "LampTypeID=" & SafeCStr(iCurLampType) & " AND "
        strQuery = strQuery & "TubeLengthID=" & SafeCStr(iCurTubeLength) & " AND "
        strQuery = strQuery & "BallastTypeID=" & SafeCStr(iCurBallastType)
        strQuery = strQuery & sUtil & ") ORDER BY ID"
        rsList = WorkingDatabase.Execute(strQuery)
        cmbLampsPerFix.Items.Clear()
        Do Until rsList.EOF
            cmbLampsPerFix.Items.Add(rsList.Fields("Description").Value)
            rsList.MoveNext()
        Loop
        If cmbLampsPerFix.Items.Count = 1 Then
            cmbLampsPerFix.SelectedIndex = 0
        Else
            cmbLampsPerFix_SelectedIndexChanged(cmbLampsPerFix, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' The deepest filter uses all four earlier IDs. Its handler ends the cascade by computing
    ''' watts per fixture and running the generation check.
    ''' </summary>
    Private Sub ReloadWattsPerBox()
        ' Loads the watts per lamp box
        Dim strQuery As String, rsList As ADODB.Recordset, sUtil As String

        Select Case iDefaultUtility
            Case Utility.PGE
                sUtil = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                sUtil = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                sUtil = " AND AllowSDGE=TRUE"
            Case Else
                sUtil = ""
        End Select

        strQuery = "SELECT Description FROM LightingTableDefs WHERE ID IN ("
        strQuery = strQuery & "SELECT DISTINCT WattsPerLampID FROM LightingTable WHERE "
        strQuery = strQuery & "LampTypeID=" & SafeCStr(iCurLampType) & " AND "
        strQuery = strQuery & "TubeLengthID=" & SafeCStr(iCurTubeLength) & " AND "
        strQuery = strQuery & "BallastTypeID=" & SafeCStr(iCurBallastType) & " AND "
        strQuery = strQuery & "LampsPerFixID=" & SafeCStr(iCurLampsPerFix)
        strQuery = strQuery & sUtil & ") ORDER BY ID"
        rsList = WorkingDatabase.Execute(strQuery)
        cmbWattsPerLamp.Items.Clear()
        Do Until rsList.EOF
            cmbWattsPerLamp.Items.Add(rsList.Fields("Description").Value)
            rsList.MoveNext()
        Loop
        If cmbWattsPerLamp.Items.Count = 1 Then
            cmbWattsPerLamp.SelectedIndex = 0
        Else
            cmbWattsPerLamp_SelectedIndexChanged(cmbWattsPerLamp, New System.EventArgs())
        End If
    End Sub

    '-----------------------------------------------------------------
    ' gridSummary_EnterCell
    '
    ' Handles the EnterCell event on the gridSummary control by
    ' highlighting the cell entered.
    '-----------------------------------------------------------------
    Private Sub gridSummary_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.EnterCell

        Dim iCol As Short

        ' Setting Col inside the loop raises EnterCell and LeaveCell again; the flag makes those
        ' nested calls return at once. Redraw stays off while the eight data cells of the entered
        ' row are recoloured.
        If bGridClicked = True Then Exit Sub
        bGridClicked = True
        gridSummary.Redraw = False
        For iCol = 1 To 8
            gridSummary.Col = iCol
            gridSummary.CellForeColor = gridSummary.ForeColorSel
            gridSummary.CellBackColor = gridSummary.BackColorSel
        Next iCol
        gridSummary.Col = 1
        ' Selecting combo index Row - 1 loads that row's line item into the controls, the reverse
        ' of the mapping in cmbLineItem_SelectedIndexChanged.
        cmbLineItem.SelectedIndex = gridSummary.Row - 1
        gridSummary.Redraw = True
        bGridClicked = False

    End Sub

    '-----------------------------------------------------------------
    ' gridSummary_LeaveCell
    '
    ' Handles the LeaveCell event on the gridSummary control by
    ' restoring the original colors to the cell being left.
    '-----------------------------------------------------------------
    Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell

        Dim iCol As Short

        ' Guarded by the same flag as EnterCell. It restores the normal colours on all eight data
        ' cells of the row being left.
        If bGridClicked = True Then Exit Sub
        bGridClicked = True
        gridSummary.Redraw = False
        For iCol = 1 To 8
            gridSummary.Col = iCol
            gridSummary.CellForeColor = gridSummary.ForeColor
            gridSummary.CellBackColor = gridSummary.BackColor
        Next iCol
        gridSummary.Redraw = True
        bGridClicked = False

    End Sub

    ''' <summary>
    ''' Lets the user override the computed watts per fixture. The typed value replaces the stored
    ''' one and goes into grid column 7; bModified is set only when the value actually differs.
    ''' </summary>
    Private Sub lblWattsPerFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblWattsPerFix.TextChanged
        ' Event handler for lblWattsPerFix control
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If CurInfo(iCurItem).WattsPerFix(iExisting) <> SafeCDbl(lblWattsPerFix.Text) Then
                bModified = True
                CurInfo(iCurItem).WattsPerFix(iExisting) = SafeCDbl(lblWattsPerFix.Text)
            End If
            gridSummary.set_TextMatrix(iCurItem, 7, SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting)))
        End If
    End Sub

    Private Sub lblWattsPerFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles lblWattsPerFix.KeyPress
        ' Event handler for lblWattsPerFix control
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' A KeyAscii of 0 after TBDoubleOnly returns means the key is discarded by marking the
        ' event handled.
        Call TBDoubleOnly(lblWattsPerFix.Text, KeyAscii)


        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Keeps Custom in step with the free-text ballast box and the grid's column 4. The stored text
    ''' and bModified change only when the text differs from what is held.
    ''' </summary>
    Private Sub txtBallastType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBallastType.TextChanged
        ' Event handler for txtBallastType control
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If txtBallastType.Text <> Custom(iCurItem).BallastType Then
                bModified = True
                Custom(iCurItem).BallastType = SafeCStr(txtBallastType.Text)
            End If

            gridSummary.set_TextMatrix(iCurItem, 4, SafeCStr(Custom(iCurItem).BallastType))
        End If
    End Sub


    ''' <summary>
    ''' The comparison is made on the converted number, so text that converts to the stored count
    ''' does not mark the form modified.
    ''' </summary>
    Private Sub txtLampsPerFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLampsPerFix.TextChanged
        ' Event handler for txtLampsPerFix control
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If SafeCInt(txtLampsPerFix.Text) <> Custom(iCurItem).LampsPerFix Then
                bModified = True
                Custom(iCurItem).LampsPerFix = SafeCInt(txtLampsPerFix.Text)
            End If
            gridSummary.set_TextMatrix(iCurItem, 5, SafeCStr(Custom(iCurItem).LampsPerFix))
        End If
    End Sub

    Private Sub txtLampsPerFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLampsPerFix.KeyPress
        ' Event handler for txtLampsPerFix control
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Same filtering pattern as the other KeyPress handlers, with TBIntegerOnly used for a
        ' whole-number field.
        Call TBIntegerOnly(txtLampsPerFix.Text, KeyAscii)


        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the custom lamp-type text into Custom and grid column 2, setting bModified only on a
    ''' real difference.
    ''' </summary>
    Private Sub txtLampType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLampType.TextChanged
        ' Event handler for txtLampType control
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If txtLampType.Text <> Custom(iCurItem).LampType Then
                bModified = True
                Custom(iCurItem).LampType = SafeCStr(txtLampType.Text)
            End If
            gridSummary.set_TextMatrix(iCurItem, 2, SafeCStr(Custom(iCurItem).LampType))
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the custom tube-length text into Custom and grid column 3, setting bModified only on
    ''' a real difference.
    ''' </summary>
    Private Sub txtLength_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.TextChanged
        ' Event handler for txtLength control
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If txtLength.Text <> Custom(iCurItem).TubeLength Then
                bModified = True
                Custom(iCurItem).TubeLength = SafeCStr(txtLength.Text)
            End If
            gridSummary.set_TextMatrix(iCurItem, 3, SafeCStr(Custom(iCurItem).TubeLength))
        End If
    End Sub

    ''' <summary>
    ''' Stores the fixture count for the current side only, so switching between existing and
    ''' proposed keeps separate counts.
    ''' </summary>
    Private Sub txtNumFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumFix.TextChanged
        ' Event handler for txtNumFix control
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If CurInfo(iCurItem).NumFixtures(iExisting) <> SafeCInt(txtNumFix.Text) Then
                bModified = True
                CurInfo(iCurItem).NumFixtures(iExisting) = SafeCInt(txtNumFix.Text)
            End If
            gridSummary.set_TextMatrix(iCurItem, 1, SafeCStr(CurInfo(iCurItem).NumFixtures(iExisting)))
        End If
    End Sub

    Private Sub txtNumFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFix.KeyPress
        ' Event handler for txtNumFix control
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Fixture counts accept only what TBIntegerOnly allows; a rejected key comes back as 0 and
        ' is suppressed.
        Call TBIntegerOnly(txtNumFix.Text, KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Hours are compared and stored as doubles for the current side, and are echoed into grid
    ''' column 8.
    ''' </summary>
    Private Sub txtOpHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOpHours.TextChanged
        ' Event handler for txtOpHours control
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If SafeCDbl(txtOpHours.Text) <> CurInfo(iCurItem).OpHours(iExisting) Then
                bModified = True
                CurInfo(iCurItem).OpHours(iExisting) = SafeCDbl(txtOpHours.Text)
            End If
            gridSummary.set_TextMatrix(iCurItem, 8, SafeCStr(CurInfo(iCurItem).OpHours(iExisting)))
        End If
    End Sub

    Private Sub txtOpHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOpHours.KeyPress
        ' Event handler for txtOpHours control
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Hours accept fractional input through TBDoubleOnly, unlike the integer-only fixture
        ' count.
        Call TBDoubleOnly(txtOpHours.Text, KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the custom watts per lamp as a double and shows it in grid column 6. It does not
    ''' recompute watts per fixture, which the user enters directly in lblWattsPerFix.
    ''' </summary>
    Private Sub txtWattsPerLamp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWattsPerLamp.TextChanged
        ' Event handler for txtWattsPerLamp control

        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", vbCritical, "CALRENEX")
        Else
            If SafeCDbl(txtWattsPerLamp.Text) <> Custom(iCurItem).WattsPerLamp Then
                bModified = True
                Custom(iCurItem).WattsPerLamp = SafeCDbl(txtWattsPerLamp.Text)
            End If
            gridSummary.set_TextMatrix(iCurItem, 6, SafeCStr(Custom(iCurItem).WattsPerLamp))
        End If
    End Sub

    Private Sub txtWattsPerLamp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWattsPerLamp.KeyPress
        ' Event handler for txtWattsPerLamp control
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call TBDoubleOnly(txtWattsPerLamp.Text, KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns False only for a proposed-side combination whose highest Generation value in
    ''' LightingTable is below MIN_GENERATION. A filter is added only for each positive ID. Example:
    ''' lamp 5, tube 2, ballast 3 with the other two unset queries WHERE LampTypeID=5 AND
    ''' TubeLengthID=2 AND BallastTypeID=3; a maximum of 1 gives False.
    ''' </summary>
    Private Function CheckGeneration(ByRef iLampType As Short, ByRef iTubeLen As Short, _
                                    ByRef iBallast As Short, ByRef iLampsPer As Short, _
                                    ByRef iWattsPer As Short) As Boolean
        ' Return TRUE if the selected measure is at least generation 2 or if CCT is
        ' configured to allow any measures
        Dim strQuery As String, rs As ADODB.Recordset

        CheckGeneration = True

        ' The existing side and projects up to 2001 always pass.
        If iExisting = 2 And iProjectYear > 2001 Then
            strQuery = "SELECT MAX(Generation) FROM LightingTable"
            If iLampType > 0 Then strQuery = strQuery & " WHERE LampTypeID=" & iLampType
            If iTubeLen > 0 Then strQuery = strQuery & " AND TubeLengthID=" & iTubeLen
            If iBallast > 0 Then strQuery = strQuery & " AND BallastTypeID=" & iBallast
            If iLampsPer > 0 Then strQuery = strQuery & " AND LampsPerFixID=" & iLampsPer
            If iWattsPer > 0 Then strQuery = strQuery & " AND WattsPerLampID=" & iWattsPer

            rs = WorkingDatabase.Execute(strQuery)

            ' An aggregate query without GROUP BY returns one row even when no LightingTable row
            ' matches, so the value read here decides the result.
            If rs.EOF = False Then
                If SafeCInt(rs.Fields(0)) < MIN_GENERATION Then CheckGeneration = False
            End If
        End If

    End Function

    ''' <summary>
    ''' True when ComprehensiveLightingTest has at least one row pairing this existing lamp type ID
    ''' with this proposed one; the order of the arguments matters.
    ''' </summary>
    Public Function LampTypeID2ComprehensiveLighting(ByRef iLampTypeE As Short, ByRef iLampTypeP As Short) As Boolean
        'finds out of the combination of Existing and Proposed Lamp types are in Comprehensive Lighting
        Dim strQuery As String
        Dim rsData As ADODB.Recordset

        strQuery = "SELECT * FROM ComprehensiveLightingTest"
        strQuery = strQuery & " WHERE (LampTypeIDE = " & iLampTypeE & ")"
        strQuery = strQuery & " AND (LampTypeIDP = " & iLampTypeP & ")"
        rsData = WorkingDatabase.Execute(strQuery)
        If rsData.EOF = False Then
            LampTypeID2ComprehensiveLighting = True
        Else
            LampTypeID2ComprehensiveLighting = False
        End If

    End Function

    ''' <summary>
    ''' Same test as the ID version, but matching on description text. The strings go in as
    ''' positional command parameters sized to their length plus one, not joined into the SQL.
    ''' </summary>
    Public Function LampTypeStr2ComprehensiveLighting(ByRef sLampTypeE As String, ByRef sLampTypeP As String) As Boolean
        'finds out of the combination of Existing and Proposed Lamp types are in Comprehensive Lighting
        Dim strQuery As String
        Dim cmdQuery As New ADODB.Command

        Dim rsData As ADODB.Recordset

        strQuery = "SELECT * FROM ComprehensiveLightingTest"
        strQuery = strQuery & " WHERE (LampTypeE = ?)"
        strQuery = strQuery & " AND (LampTypeP = ?)"
        cmdQuery.ActiveConnection = WorkingDatabase
        cmdQuery.CommandText = strQuery
        cmdQuery.Parameters.Append(cmdQuery.CreateParameter("LampTypeE", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(sLampTypeE) + 1, "" & sLampTypeE))
        cmdQuery.Parameters.Append(cmdQuery.CreateParameter("LampTypeP", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(sLampTypeP) + 1, "" & sLampTypeP))
        rsData = cmdQuery.Execute()
        If rsData.EOF = False Then
            LampTypeStr2ComprehensiveLighting = True
        Else
            LampTypeStr2ComprehensiveLighting = False
        End If


    End Function


    ''' <summary>
    ''' Chooses the legend document by project year and, for 2006 to 2009, by default utility.
    ''' Example: 2007 with a utility not listed gets the shared file. The name is relative and
    ''' AddManualDirectory resolves it; years after 2009 use the unified manual.
    ''' </summary>
    Private Function LegendFile() As String
        ' Return the filename containing the information about lamp codes
        Select Case iProjectYear
            Case 2001, 2002
                LegendFile = ""
            Case 2003, 2004, 2005 '20050802 added 2005 to be the same as 2004
                LegendFile = "B Standard Fixture Watts.pdf"
            Case 2006, 2007, 2008, 2009
                Select Case iDefaultUtility
                    Case Utility.PGE
                        LegendFile = "PGE\PG&E B Standard Fixture Watts.pdf"
                    Case Utility.BELRAVEL
                        LegendFile = "BELRAVEL\BELRAVEL B Standard Fixture Watts.pdf"
                    Case Utility.SDGE
                        LegendFile = "SDGE\SDG&E B Standard Fixture Watts.pdf"
                    Case Else
                        LegendFile = "B Standard Fixture Watts.pdf"
                End Select
            Case Else
                LegendFile = "UnifiedManual\App B Standard Fixture Watts.pdf"
        End Select

    End Function

    ''' <summary>
    ''' Page to open within the file LegendFile returns for the same year and utility. Example: 2004
    ''' opens page 38, and a year after 2009 opens page 27.
    ''' </summary>
    Private Function LegendPage() As Integer
        ' Return the page number within the legend file showing the lamp
        ' code information
        Select Case iProjectYear
            Case 2001
                LegendPage = 1
            Case 2002
                LegendPage = 1
            Case 2003
                LegendPage = 34
            Case 2004
                LegendPage = 38
            Case 2005
                LegendPage = 38
            Case 2006, 2007, 2008, 2009
                Select Case iDefaultUtility
                    Case Utility.PGE
                        LegendPage = 27
                    Case Utility.BELRAVEL
                        LegendPage = 28
                    Case Utility.SDGE
                        LegendPage = 28
                    Case Else
                        LegendPage = 28
                End Select
            Case Else
                LegendPage = 27
        End Select

    End Function

    Private Sub frmLighting2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Restores the saved window position each time the form becomes active.
        Call PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Records the position whenever the form loses focus, so a later Activated event restores
        ' it.
        Call SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Sets up the grid headers and the lamp-type list before any DoFormDisplay call. iExisting
    ''' defaults to 1 until DoFormDisplay sets it, and the header row is doubled in height to fit
    ''' the titles that contain line breaks.
    ''' </summary>
    Private Sub frmLighting2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Initialize the form
        Call SetFormColors(Me)
        iExisting = 1
        gridSummary.set_RowHeight(0, gridSummary.get_RowHeight(0) * 2) 'This makes the title line of the grid twice as high
        gridSummary.set_TextMatrix(0, 0, "Line Item")
        gridSummary.set_TextMatrix(0, 1, "Num Fixtures")
        gridSummary.set_TextMatrix(0, 2, "Lamp Type")
        gridSummary.set_TextMatrix(0, 3, "Tube Length")
        gridSummary.set_TextMatrix(0, 4, "Ballast Type")
        gridSummary.set_TextMatrix(0, 5, "Lamps/" & vbCrLf & "Fixture")
        gridSummary.set_TextMatrix(0, 6, "Watts/" & vbCrLf & "Lamp")
        gridSummary.set_TextMatrix(0, 7, "Watts/" & vbCrLf & "Fixture")
        gridSummary.set_TextMatrix(0, 8, "Hours of Operation")
        ReloadLampTypeBox()
        Call PositionForm(Me, False)
        Call SetToolTips(Me)

        ' Hides the legend button for years before 2003, matching LegendFile returning no file for
        ' 2001 and 2002.
        If iProjectYear < 2003 Then
            cmdLegend.Visible = False
        Else
            cmdLegend.Visible = True
        End If
    End Sub

    '-----------------------------------------------------------------
    ' WndProc
    '
    ' Handles the top-right corner "x" like a Cancel button if
    ' called from the main form
    '-----------------------------------------------------------------
    ' Calls:
    '
    ' HandleQueryUnload
    '-----------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Handles the top-right corner "x" like a Cancel button if
        ' called from the main form
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And 65520) = SC_CLOSE Then
            ' A system-menu close, including the title-bar X, arrives as WM_SYSCOMMAND with
            ' SC_CLOSE, after masking off the four low-order bits with 65520 (&HFFF0). When
            ' HandleQueryUnload returns False the message is swallowed and the form stays open.
            If HandleQueryUnload(Me) = False Then
                Return
            End If
        End If
        ' Every other message, and any close HandleQueryUnload allows, goes to the base form's
        ' handling.
        MyBase.WndProc(m)
    End Sub
End Class
