' Edits one existing-or-proposed sheet of a rapid-close-door measure, one door line item at a
' time. DoFormDisplay fills the combo lists, loads the measure with LoadData and selects line item
' 1. It then shows the form, or moves on at once in step mode. Text boxes are data-bound to the
' current DoorDefinition, and combos are written by hand in both directions. Every reload, line
' switch and save calls UnbindControls before RebindControls. On the existing sheet, unbinding
' also copies the shared door characteristics into the proposed definition. Back and Next save and
' return to RCDoors1, Home saves and goes to the main page, and Save commits and reloads.
Option Strict Off
Option Explicit On

''' <summary>
''' Form keeps a shared default instance in the VB6 style, so other forms reach it through
''' DefInstance and not through their own reference.
''' </summary>
Friend Class RCDoors2
    Inherits System.Windows.Forms.Form
    '**********************************************************************************
    ' RCDoors2.frm
    '
    ' Dialog for entering default RCDoors information
    '**********************************************************************************
    '
    Private Shared m_vb6FormDefInstance As RCDoors2
    ''' <summary>
    ''' Raised only while DefInstance runs the constructor, so that the new object registers itself
    ''' as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    '
    Dim iCurProjID As Short ' ** Project ID **
    Dim iCurSponID As Short ' ** Sponsor ID **
    Dim iCurSiteID As Short ' ** Site ID **
    Dim iCurMeasureID As Short ' ** Measure ID **
    Dim bExisting As Boolean
    ''' <summary>
    ''' Zero-based index into MeasInfo.DoorTypes, kept equal to cmbLineItem.SelectedIndex although
    ''' the list shows 1 to NumDoorTypes.
    ''' </summary>
    Dim iDoorTypeIdx As Integer ' Current index into MeasInfo.DoorTypes
    '
    ' This is the important stuff ...
    Dim MeasInfo As RCDoorsMeasure.RapidCloseDoorMeasure
    ''' <summary>
    ''' Line item whose NumDoors is bound to txtNumDoors; DoorTypes(iDoorTypeIdx) is assigned at
    ''' each reload and line-item switch.
    ''' </summary>
    Dim CurDoorType As RCDoorsMeasure.DoorType
    ''' <summary>
    ''' Points to ExistingDoor on the existing sheet and ProposedDoor otherwise; every binding and
    ''' combo handler reads or writes this object.
    ''' </summary>
    Dim CurDoorDef As RCDoorsMeasure.DoorDefinition
    ''' <summary>
    ''' Always the ProposedDoor of the current line; on the proposed sheet it is the same object as
    ''' CurDoorDef.
    ''' </summary>
    Dim PropDoorDef As RCDoorsMeasure.DoorDefinition
    '
    Dim bLoading As Boolean
    '
    Public Sub New()
        ' An instance registers as the default only when none exists yet and DefInstance is
        ' building it, or when this form is the program's start-up form.
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception from the entry-point lookup is swallowed, so the instance is
                ' simply not registered; EntryPoint can be Nothing, for example.
                Try
                    ' For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As RCDoors2
        Get
            ' A disposed default instance is replaced, so a closed form can be shown again; the
            ' flag is raised only around the constructor call.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New RCDoors2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As RCDoors2)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    '
    ' ** Set current project, site, measure information **
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByVal bExist As Boolean)
        '
        SpcNavBar1.FinishEnabled = False
        ' Flag is held True through all the setup below and dropped just before the form becomes
        ' visible.
        bModifiedInit = True
        '
        ' ** Set the current IDs **
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        bExisting = bExist
        iDoorTypeIdx = 0
        ' While bLoading is True, the combo handlers and TextBox_TextChanged change nothing, so
        ' filling and loading neither set bModified nor write to CurDoorDef.
        bLoading = True
        '
        LoadComboBoxes()
        LoadData()
        '
        bLoading = False
        '
        ' ** Set the current Door Type
        '
        Dim iNumSheets As Short
        Dim strMeasureName As String
        ' Existing data is sheet 2 of iNumSheets and proposed data is sheet 3, as the header text
        ' below shows.
        iNumSheets = SheetsPerMeasure(MeasureType.MEAS_RCDOORS, CalcMethod.METHOD_MEASURED_SAVINGS)
        strMeasureName = MeasureTypeIDToStr(MeasureType.MEAS_RCDOORS)
        '
        cmbLineItem.Items.Clear()
        Dim iDoorIdx As Integer
        ' Items are the 1-based numbers 1..NumDoorTypes; with three door types the list holds 1,
        ' 2, 3 and index 0 maps to DoorTypes(0).
        For iDoorIdx = 1 To MeasInfo.NumDoorTypes
            cmbLineItem.Items.Add(iDoorIdx)
        Next iDoorIdx
        cmbLineItem.SelectedIndex = 0
        iDoorTypeIdx = 0
        '
        ' ** Set the form header information **
        If bExisting Then
            SetFormHeader(Me, strMeasureName, "Sheet 2 of " & CStr(iNumSheets))
            lblExistingProposed.Text = "Existing Doorway Characteristics"
        Else
            SetFormHeader(Me, strMeasureName, "Sheet 3 of " & CStr(iNumSheets))
            lblExistingProposed.Text = "Proposed Doorway Characteristics"
        End If
        '
        ' Only allow the Existing Equipment to be edited 
        ' (remainder of this form is not editted).
        txtBuildingID.Enabled = bExisting
        txtNumDoors.Enabled = bExisting
        txtWidth.Enabled = bExisting
        txtHeight.Enabled = bExisting
        cmbOpensTo.Enabled = bExisting
        txtRefrigerationEff.Enabled = bExisting
        cmbEff.Enabled = bExisting
        txtExteriorEff.Enabled = bExisting
        cmbExteriorEff.Enabled = bExisting
        cmbCondenserType.Enabled = bExisting
        cmbHeadType.Enabled = bExisting
        '
        If Not MeasInfo Is Nothing Then
            CurDoorType = MeasInfo.DoorTypes(iDoorTypeIdx)
            CurDoorDef = IIf(bExisting, CurDoorType.ExistingDoor, CurDoorType.ProposedDoor)
            PropDoorDef = CurDoorType.ProposedDoor
        End If
        bModifiedInit = False
        '
        ' ** Finally, show this Form **
        Me.Visible = True

        ' In step mode, a KEY_NEXT result from ProcessStepByStep runs the Next handler at once, so
        ' its validation and save still apply.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = ProcessStepByStepResult.KEY_NEXT Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    '
    Private Sub LoadData()
        Dim rs As ADODB.Recordset
        '
        rs = WorkingDatabase.Execute("SELECT Name FROM Site WHERE ID=" & CStr(iCurSiteID))
        If Not rs.EOF Then
            lblSiteName.Text = rs.Fields("Name").Value
        End If
        rs.Close()
        '
        rs = WorkingDatabase.Execute("SELECT Name FROM Measure WHERE ID=" & CStr(iCurMeasureID))
        If Not rs.EOF Then
            lblMeasureName.Text = rs.Fields("Name").Value
        End If
        rs.Close()
        '
        If MeasInfo Is Nothing Then
            ' MeasInfo is created once and reused; each later call reloads the same object from
            ' the database.
            MeasInfo = New RCDoorsMeasure.RapidCloseDoorMeasure
        End If
        '
        UnbindControls()
        ' Unbinding first is required: it releases the old bindings, and on the existing sheet it
        ' syncs the proposed definition before LoadFromDB replaces the data.
        MeasInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        CurDoorType = MeasInfo.DoorTypes(iDoorTypeIdx)
        CurDoorDef = IIf(bExisting, CurDoorType.ExistingDoor, CurDoorType.ProposedDoor)
        PropDoorDef = CurDoorType.ProposedDoor
        RebindControls()
    End Sub

    '
    Private Sub SaveData()
        '
        If Not MeasInfo Is Nothing Then
            ' Unbinding before SaveToDB also copies the shared existing values into the proposed
            ' definition, so both are saved consistent; rebinding restores the display.
            UnbindControls()
            MeasInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
            RebindControls()
        End If
        '
        If GetMissingFields(Me) <> "" Then
            ' Missing-data flag for this form and measure is set True when GetMissingFields
            ' returns any text, and cleared when it returns an empty string.
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
    End Sub

    ''' <summary>
    ''' Bound to the Back button; it saves without range or required checks, refreshes RCDoors1 and
    ''' returns to the previous page.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        '
        SaveData()
        SavePosition(Me, False)
        RCDoors1.DefInstance.UpdateFormDisplay()
        FormStack.GotoPrevPage(Me)
        '
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        '
        HandleHelpButton(Me, "")
        '
    End Sub

    ''' <summary>
    ''' Home saves without validation and, unlike Back and Next, does not refresh RCDoors1 before
    ''' leaving.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        '
        SaveData()
        SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
        '
    End Sub

    ''' <summary>
    ''' Next saves only after CheckRanges and CheckRequired both pass; a failure leaves the user on
    ''' this sheet.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        '
        If Not CheckRanges() Then Exit Sub
        '
        If Not CheckRequired(Me) Then Exit Sub
        '
        SaveData()
        SavePosition(Me, False)
        RCDoors1.DefInstance.UpdateFormDisplay()
        FormStack.GotoPrevPage(Me)
        '
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        '
        SaveData()
        ' Commits the working database and then reloads, so the controls are rebound to freshly
        ' loaded objects.
        CopyFromWorkingDB(Nothing)
        LoadData()
        '
    End Sub

    Private Sub Form_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        '
        PositionForm(Me, False)
        '
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        '
        SavePosition(Me, False)
        '
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '
        SetFormColors(Me)
        '
        PositionForm(Me, False)
        ' Handlers are attached here rather than in DoFormDisplay, so repeated displays of the
        ' same instance do not attach them again.
        FormStack.SetToolTips(Me)
        '
        ' ** Populate the Form controls **
        ' ** Set textboxes to select all onEnter
        ' ** Set double textboxes to validate and pad onLeave
        ' ** Set integer textboxes to validate onKeyPress
        '
        AddHandler txtBuildingID.Enter, AddressOf TextBox_Enter
        AddHandler txtBuildingID.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtNumDoors.Enter, AddressOf TextBox_Enter
        AddHandler txtNumDoors.KeyPress, AddressOf TextBox_Integer
        AddHandler txtNumDoors.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtWidth.Enter, AddressOf TextBox_Enter
        AddHandler txtWidth.KeyPress, AddressOf TextBox_Double
        AddHandler txtWidth.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtHeight.Enter, AddressOf TextBox_Enter
        AddHandler txtHeight.KeyPress, AddressOf TextBox_Double
        AddHandler txtHeight.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtRefrigerationEff.Enter, AddressOf TextBox_Enter
        AddHandler txtRefrigerationEff.KeyPress, AddressOf TextBox_Double
        AddHandler txtRefrigerationEff.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtExteriorEff.Enter, AddressOf TextBox_Enter
        AddHandler txtExteriorEff.KeyPress, AddressOf TextBox_Double
        AddHandler txtExteriorEff.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtInsulation.Enter, AddressOf TextBox_Enter
        AddHandler txtInsulation.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtThickness.Enter, AddressOf TextBox_Enter
        AddHandler txtThickness.KeyPress, AddressOf TextBox_Double
        AddHandler txtThickness.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtUFactor.Enter, AddressOf TextBox_Enter
        AddHandler txtUFactor.KeyPress, AddressOf TextBox_Double
        AddHandler txtUFactor.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtOpenCloseTime1.Enter, AddressOf TextBox_Enter
        AddHandler txtOpenCloseTime1.KeyPress, AddressOf TextBox_Double
        AddHandler txtOpenCloseTime1.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtVisHeaterKW.Enter, AddressOf TextBox_Enter
        AddHandler txtVisHeaterKW.KeyPress, AddressOf TextBox_Double
        AddHandler txtVisHeaterKW.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtUFactor2.Enter, AddressOf TextBox_Enter
        AddHandler txtUFactor2.KeyPress, AddressOf TextBox_Double
        AddHandler txtUFactor2.TextChanged, AddressOf TextBox_TextChanged
        '
        AddHandler txtOpenCloseTime2.Enter, AddressOf TextBox_Enter
        AddHandler txtOpenCloseTime2.KeyPress, AddressOf TextBox_Double
        AddHandler txtOpenCloseTime2.TextChanged, AddressOf TextBox_TextChanged
        '
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Low four bits of wParam are masked off, as usual for WM_SYSCOMMAND, so every form of the
        ' close command is matched.
        If ((m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE)) Then 'Capture the Alt+F4 or Close routines and run our own Unload routine
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        ' Reached for all other messages, and for a close that HandleQueryUnload allows; a refused
        ' close is swallowed and the window stays open.
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Each Add throws if the control already has a Text binding, so UnbindControls must run first;
    ''' every caller keeps that order.
    ''' </summary>
    Private Sub RebindControls()
        '
        If Not MeasInfo Is Nothing Then
            '
            Dim fmt As New RCDoorsMeasure.RCDoorsFormatter
            '
            ' ** Common information
            txtBuildingID.DataBindings.Add("Text", CurDoorDef, "BuildingID")
            txtHeight.DataBindings.Add("Text", CurDoorDef, "Height")
            txtInsulation.DataBindings.Add("Text", CurDoorDef, "InsulationMaterial")
            txtNumDoors.DataBindings.Add("Text", CurDoorType, "NumDoors")
            txtOpenCloseTime2.DataBindings.Add("Text", CurDoorDef, "OpenCloseTime2")
            txtRefrigerationEff.DataBindings.Add("Text", CurDoorDef, "RefrigerationEff")
            txtExteriorEff.DataBindings.Add("Text", CurDoorDef, "ExteriorRefrigEff")
            ' Combos are set directly, not bound. Once bLoading is False, as when switching line
            ' items, these assignments run the SelectedIndexChanged handlers, which set bModified
            ' and write the same value back.
            ' The lists' IDs are Integer: a Short value matches none of them under Mono.
            cmbDoorDevice.SelectedValue = CInt(CurDoorDef.DoorDevice)
            cmbOpenDoorDevice.SelectedValue = CInt(CurDoorDef.OpenDoorDevice)
            cmbOpensTo.SelectedItem = fmt.Format("enum", CurDoorDef.OpensTo, Nothing)
            ' Units are stored 1-based and combo indexes 0-based, so units 2 selects index 1; the
            ' handlers add 1 back.
            cmbEff.SelectedIndex = CurDoorDef.RefrigerationEffUnits - 1
            cmbExteriorEff.SelectedIndex = CurDoorDef.ExteriorRefrigEffUnits - 1
            cmbCondenserType.SelectedItem = fmt.Format("enum", CurDoorDef.CondenserType, Nothing)
            cmbHeadType.SelectedItem = fmt.Format("enum", CurDoorDef.HeadType, Nothing)
            '
            ' ** Proposed information (will be copied from Existing when the values change)
            txtUFactor.DataBindings.Add("Text", CurDoorDef, "UFactor")
            ' Every remaining text binding also targets CurDoorDef, so these fields are written to
            ' the existing or proposed definition, whichever sheet is open.
            txtVisHeaterKW.DataBindings.Add("Text", CurDoorDef, "VisHeaterKW")
            txtUFactor2.DataBindings.Add("Text", CurDoorDef, "OpenUFactor")
            txtThickness.DataBindings.Add("Text", CurDoorDef, "InsulationThickness")
            txtWidth.DataBindings.Add("Text", CurDoorDef, "Width")
            txtOpenCloseTime1.DataBindings.Add("Text", CurDoorDef, "OpenCloseTime1")
            '
        End If

    End Sub

    ''' <summary>
    ''' Releases the bindings of each control in the form's top-level Controls collection, then
    ''' mirrors the shared fields from existing to proposed.
    ''' </summary>
    Private Sub UnbindControls()
        Dim ctl As Windows.Forms.Control
        '
        ' ** First, unbind any types
        For Each ctl In Controls
            ClearBindings(ctl)
        Next ctl
        '
        ' ** Now, copy any control back to the PropDoorDef
        If bExisting Then
            If Not CurDoorDef Is Nothing Then
                If Not PropDoorDef Is Nothing Then
                    ' Copy runs only on the existing sheet and with both objects present; editing
                    ' an existing width of 10 gives the proposed door width 10 at the next unbind.
                    PropDoorDef.BuildingID = CurDoorDef.BuildingID
                    PropDoorDef.Width = CurDoorDef.Width
                    PropDoorDef.Height = CurDoorDef.Height
                    PropDoorDef.OpensTo = CurDoorDef.OpensTo
                    PropDoorDef.RefrigerationEff = CurDoorDef.RefrigerationEff
                    PropDoorDef.RefrigerationEffUnits = CurDoorDef.RefrigerationEffUnits
                    PropDoorDef.ExteriorRefrigEff = CurDoorDef.ExteriorRefrigEff
                    PropDoorDef.ExteriorRefrigEffUnits = CurDoorDef.ExteriorRefrigEffUnits
                    PropDoorDef.CondenserType = CurDoorDef.CondenserType
                    PropDoorDef.HeadType = CurDoorDef.HeadType
                End If
            End If
        End If
        '
    End Sub

    ''' <summary>
    ''' Public entry for other forms; it only reloads from the database and rebinds the current line
    ''' item.
    ''' </summary>
    Public Sub UpdateFormDisplay()
        LoadData()
    End Sub

    Private Sub cmbLineItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
        '
        If Not MeasInfo Is Nothing Then
            UnbindControls()
            ' Current line is unbound first, so its existing-to-proposed copy happens before
            ' CurDoorDef moves to the newly chosen door type.
            iDoorTypeIdx = cmbLineItem.SelectedIndex
            CurDoorType = MeasInfo.DoorTypes(iDoorTypeIdx)
            CurDoorDef = IIf(bExisting, CurDoorType.ExistingDoor, CurDoorType.ProposedDoor)
            PropDoorDef = CurDoorType.ProposedDoor
            RebindControls()
        End If
        '
    End Sub

    Private Sub cmbEff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEff.SelectedIndexChanged
        '
        If Not bLoading Then
            bModified = True
            ' Index 0 stores units 1, the inverse of the assignment in RebindControls.
            CurDoorDef.RefrigerationEffUnits = cmbEff.SelectedIndex + 1
        End If
        '
    End Sub

    Private Sub cmbExteriorEff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExteriorEff.SelectedIndexChanged
        '
        If Not bLoading Then
            bModified = True
            CurDoorDef.ExteriorRefrigEffUnits = cmbExteriorEff.SelectedIndex + 1
        End If
        '
    End Sub

    Private Sub cmbOpensTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOpensTo.SelectedIndexChanged
        '
        If Not bLoading Then
            ' Selected display text is parsed back to an OpeningType by the same formatter that
            ' produced it in LoadComboBoxes.
            bModified = True
            '
            Dim fmt As New RCDoorsMeasure.RCDoorsFormatter
            '
            CurDoorDef.OpensTo = fmt.Parse(GetType(RCDoorsMeasure.DoorDefinition.OpeningType), cmbOpensTo.SelectedItem)
        End If
        '
    End Sub

    Private Sub cmbDoorDevice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDoorDevice.SelectedIndexChanged
        '
        If Not bLoading Then
            bModified = True
            If cmbDoorDevice.SelectedIndex >= 0 Then
                ' Guard skips the write when nothing is selected; SelectedValue is the ID column
                ' of RCDDoorTypes.
                CurDoorDef.DoorDevice = cmbDoorDevice.SelectedValue
            End If
        End If
        '
    End Sub

    Private Sub cmbOpenDoorDevice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOpenDoorDevice.SelectedIndexChanged
        '
        If Not bLoading Then
            bModified = True
            If cmbOpenDoorDevice.SelectedIndex >= 0 Then
                CurDoorDef.OpenDoorDevice = cmbOpenDoorDevice.SelectedValue
            End If
        End If
        '
    End Sub

    Private Sub cmbCondenserType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCondenserType.SelectedIndexChanged
        '
        If Not bLoading Then
            bModified = True
            If cmbCondenserType.SelectedIndex >= 0 Then
                Dim fmt As New RCDoorsMeasure.RCDoorsFormatter
                '
                CurDoorDef.CondenserType = fmt.Parse(GetType(RCDoorsMeasure.DoorDefinition.CondenserTypes), cmbCondenserType.SelectedItem)
            End If
        End If
        '
    End Sub

    Private Sub cmbHeadType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHeadType.SelectedIndexChanged
        '
        If Not bLoading Then
            bModified = True
            If cmbHeadType.SelectedIndex >= 0 Then
                Dim fmt As New RCDoorsMeasure.RCDoorsFormatter
                '
                CurDoorDef.HeadType = fmt.Parse(GetType(RCDoorsMeasure.DoorDefinition.HeadTypes), cmbHeadType.SelectedItem)
            End If
        End If
        '
    End Sub

    ''' <summary>
    ''' Fills every fixed-choice combo from its source; the same formatter is used later to select
    ''' an item and parse it back.
    ''' </summary>
    Private Sub LoadComboBoxes()
        '
        ' ** Load the comboboxes with idiot-proof options
        Dim fmt As New RCDoorsMeasure.RCDoorsFormatter
        Dim dtDoorDevices As New DataTable
        Dim dtOpenDoorDevices As New DataTable
        '
        ' ** OpensTo
        cmbOpensTo.Items.Clear()
        ' Eight opening types are added in a fixed order; RebindControls selects among them by
        ' their formatted text.
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.EXTERIOR_FROM_DOCK, Nothing))
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.EXTERIOR_FROM_COOLER, Nothing))
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.EXTERIOR_FROM_FREEZER, Nothing))
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.UNC_DOCK_FROM_COOLER, Nothing))
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.UNC_DOCK_FROM_FREEZER, Nothing))
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.DOCK_FROM_COOLER, Nothing))
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.DOCK_FROM_FREEZER, Nothing))
        cmbOpensTo.Items.Add(fmt.Format("enum", RCDoorsMeasure.DoorDefinition.OpeningType.COOLER_FROM_FREEZER, Nothing))
        '
        ' ** Condenser Types
        cmbCondenserType.Items.Clear()
        Dim alCondenserTypes As RCDoorsMeasure.DoorDefinition.CondenserTypes()
        ' Condenser and head types list every enum member in the order Enum.GetValues returns
        ' them.
        alCondenserTypes = System.Enum.GetValues(GetType(RCDoorsMeasure.DoorDefinition.CondenserTypes))
        Dim cti As RCDoorsMeasure.DoorDefinition.CondenserTypes
        For Each cti In alCondenserTypes
            cmbCondenserType.Items.Add(fmt.Format("enum", cti, Nothing))
        Next
        '
        ' ** Head Types
        cmbHeadType.Items.Clear()
        Dim alHeadTypes As RCDoorsMeasure.DoorDefinition.HeadTypes()
        alHeadTypes = System.Enum.GetValues(GetType(RCDoorsMeasure.DoorDefinition.HeadTypes))
        Dim ht As RCDoorsMeasure.DoorDefinition.HeadTypes
        For Each ht In alHeadTypes
            cmbHeadType.Items.Add(fmt.Format("enum", ht, Nothing))
        Next
        '
        ' ** Protection devices (need better names in the DB)
        Dim rs As ADODB.Recordset
        cmbDoorDevice.Items.Clear()
        cmbOpenDoorDevice.Items.Clear()
        '
        rs = WorkingDatabase.Execute("SELECT * FROM RCDDoorTypes")
        ' Full RCDDoorTypes table becomes the door-device list.
        rs.Fill(dtDoorDevices)
        rs.Close()
        '
        rs = WorkingDatabase.Execute("SELECT * FROM RCDDoorTypes WHERE Description not like 'standard%'")
        ' Open-door list holds the same table minus rows whose Description begins with "standard".
        rs.Fill(dtOpenDoorDevices)
        rs.Close()
        rs = Nothing
        '
        cmbDoorDevice.DataSource = dtDoorDevices
        cmbDoorDevice.DisplayMember = "Description"
        cmbDoorDevice.ValueMember = "ID"
        '
        cmbOpenDoorDevice.DataSource = dtOpenDoorDevices
        cmbOpenDoorDevice.DisplayMember = "Description"
        cmbOpenDoorDevice.ValueMember = "ID"
        '
    End Sub

    ''' <summary>
    ''' Any bound text edit outside loading marks the data modified, including changes pushed by
    ''' rebinding after a line-item switch.
    ''' </summary>
    Public Sub TextBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        '
        If Not bLoading Then bModified = True
        '
    End Sub

    ''' <summary>
    ''' Returns False at the first failing check and shows one message; the efficiency limit is
    ''' checked before the other ranges.
    ''' </summary>
    Private Function CheckRanges() As Boolean
        Dim bValid As Boolean
        '
        ' Check if any of the efficiencies will be over 2.5 kW/ton (under 160 COP)
        Dim dEffKwTon As Double
        ' Efficiency is converted to kW/ton, so one limit of 2.5 applies whatever units the user
        ' chose.
        dEffKwTon = ConvertEff(CurDoorDef.RefrigerationEff, CurDoorDef.RefrigerationEffUnits, EfficiencyUnits.KW_PER_TON)
        '
        If dEffKwTon > 2.5 Then
            Dim fmt As New RCDoorsMeasure.RCDoorsFormatter
            Dim dTemp As Double
            Dim strMsg As String
            ' Limit of 2.5 kW/ton is converted back into the user's units and shown with one
            ' decimal when those units are not kW/ton.
            dTemp = Utils.ConvertEff(2.5, EfficiencyUnits.KW_PER_TON, CurDoorDef.RefrigerationEffUnits)
            strMsg = "Refrigeration system efficiency must be <= 2.5 kW/ton"
            If CurDoorDef.RefrigerationEffUnits <> RCDoorsMeasure.DoorDefinition.EffUnits.KW_PER_TON Then
                strMsg &= " (>= " & Format(dTemp, "0.0") & " " & fmt.Format("Enum", CurDoorDef.RefrigerationEffUnits, Nothing) & ")"
            End If
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "CALRENEX")
            bValid = False
        Else
            '
            bValid = ValidateRange(CurDoorDef.OpenCloseTime1, 0, 25, True, "Open-close time must be less than 25 seconds.", txtOpenCloseTime1)
            If Not bValid Then Return False
            '
            bValid = ValidateRange(CurDoorDef.OpenCloseTime2, 0, 25, True, "Open-close time must be less than 25 seconds.", txtOpenCloseTime2)
            If Not bValid Then Return False
            '
            bValid = ValidateRange(CurDoorDef.UFactor, 0, 1.5, True, "Overall U-factor must be less than 1.5.", txtUFactor)
            If Not bValid Then Return False
            '
            bValid = ValidateRange(CurDoorDef.OpenUFactor, 0, 1.5, True, "U-factor must be less than 1.5.", txtUFactor2)
            If Not bValid Then Return False
            '
            bValid = True
            '
        End If
        '
        Return bValid
        '
    End Function

End Class
