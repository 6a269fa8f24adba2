' Presents every measure in the working database whose name is not blank and lets the user enter
' first-year actual kWh savings and verification notes for each one. LoadData fills a private
' array and the combo box together, so combo index i always refers to array element i. Picking an
' entry or editing the text boxes changes only that in-memory array. SaveData writes the whole
' array to Year1Measure before any navigation or save. Each measure's incentive scales its
' original incentive by actual over estimated savings. A caption warns when the project total
' passes 110% of the approved application incentive.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Imports System.Windows.Forms

Friend Class frmYear1Measure
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support"
    ''' <summary>
    ''' Shared default instance that other forms reach through DefInstance, for example
    ''' frmYear1Scope opening this form.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmYear1Measure
    ''' <summary>
    ''' Raised only while DefInstance builds a new form, so the constructor knows to register that
    ''' object as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' An instance becomes the default only when DefInstance creates it, or when this form type
    ''' declares the entry point and no default exists yet. Any exception from the reflection lookup
    ''' is swallowed, which leaves the default unset.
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

    Public Shared Property DefInstance() As frmYear1Measure
        Get
            ' A disposed form cannot be shown again, so a closed default is replaced by a new
            ' instance instead of being returned.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmYear1Measure()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmYear1Measure)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Parallel to cmbMeasures.Items: it is Nothing until LoadData finds a named measure, then
    ''' holds one element per combo entry in Measure ID order.
    ''' </summary>
    Dim Year1Meas() As TypeYear1Measure
    ''' <summary>
    ''' Starts True so that the first Activated event loads the list. The VisibleChanged handler
    ''' sets it again whenever the form is hidden.
    ''' </summary>
    Private bReloadOnActivate As Boolean = True
    ''' <summary>
    ''' Per-measure working copy. ExistingKWh comes from BaselineKWh, EstSavedKWh and OrigIncentive
    ''' come from the Measure table, and ActSavedKWh, ActualKWh, Incentive and Verification hold the
    ''' first-year values that are edited and saved.
    ''' </summary>
    Private Structure TypeYear1Measure
        Dim ID As Integer
        Dim CalcMethodID As Integer
        Dim CalApproachID As Integer
        Dim ExistingKWh As Double
        Dim ProposedKWh As Double
        Dim ActualKWh As Double
        Dim SavedKW As Double
        Dim EstSavedKWh As Double
        Dim ActSavedKWh As Double
        Dim SavedTherm As Double
        Dim Verification As String
        Dim Rate_Renamed As Double
        Dim Incentive As Double
        Dim UnitType As Integer
        Dim OrigIncentive As Double
    End Structure

    '*******************************************************************************
    'Form to edit first year (vr2) measure savings
    'called from: frmYear1Scope
    '*******************************************************************************

    Public Function DoFormDisplay(ByRef iSite As Short) As Object
        ' Selects the measure at 1-based position iSite. In step mode it asks whether to keep
        ' working on it; No moves on to the next measure recursively, or, on the last one, behaves
        ' like the Next button. The function never assigns a return value.
        Dim iAnswer As Short

        If cmbMeasures.Items.Count <= 0 Then Exit Function

        ' iSite is 1-based, so iSite = 3 selects the third combo entry, and the selection handler
        ' then refreshes the labels.
        cmbMeasures.SelectedIndex = iSite - 1
        Me.Refresh()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            iAnswer = MsgBox("Would you like to continue working on this measure?", MsgBoxStyle.YesNo, "CALRENEX")
            If iAnswer = MsgBoxResult.No Then
                If iSite < cmbMeasures.Items.Count Then
                    Me.DoFormDisplay(iSite + 1)
                Else
                    cmdNextPage_Click(Me, New System.EventArgs())
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' True when the sum of all measure incentives plus one exceeds 110% of the project's
    ''' AppIncentive. With AppIncentive 10000 the limit is 11000, so a total of 10999.50 gives
    ''' 11000.50 and already shows the cap caption.
    ''' </summary>
    Private Function SavingsBiggerThanMax(ByRef iProjID As Short) As Boolean
        Dim MaxIncentive As Double
        Dim rsProj As Recordset
        Dim TotalIncentive As Double = getSavingsForAllMeasures() + 1

        ' Only the first returned row is read. The ID is joined straight into the SQL text.
        rsProj = WorkingDatabase.Execute("SELECT AppIncentive FROM Project WHERE ID =" & iProjID)
        MaxIncentive = SafeCDbl(rsProj.Fields("AppIncentive")) * 1.1
        rsProj.Close()

        SavingsBiggerThanMax = TotalIncentive > MaxIncentive
    End Function

    ''' <summary>
    ''' Recomputes every incentive from the array instead of summing the stored Incentive fields, so
    ''' measures that have not been edited are counted with their loaded figures.
    ''' </summary>
    Private Function getSavingsForAllMeasures() As Double
        Dim i As Integer
        Dim TotalIncentive As Double = 0

        For i = 0 To UBound(Year1Meas, 1)
            TotalIncentive = TotalIncentive + getSavingsForMeasure(i)
        Next

        getSavingsForAllMeasures = TotalIncentive
    End Function

    ''' <summary>
    ''' If ActualKWh or ProposedKWh is zero the incentive is zero; otherwise OrigIncentive is scaled
    ''' by ActSaved/EstSaved. Example: 5000 original, 20000 estimated, 15000 actual gives 3750. A
    ''' non-positive estimate returns the original incentive unscaled.
    ''' </summary>
    Private Function getSavingsForMeasure(ByRef MeasureNum As Integer) As Double
        Dim ActSaved As Double
        Dim EstSaved As Double
        Dim MeasIncentive As Double

        If Year1Meas(MeasureNum).ActualKWh = 0 Or Year1Meas(MeasureNum).ProposedKWh = 0 Then
            MeasIncentive = 0
        Else
            EstSaved = Year1Meas(MeasureNum).EstSavedKWh
            ActSaved = Year1Meas(MeasureNum).ActSavedKWh
            If EstSaved > 0 Then
                MeasIncentive = Year1Meas(MeasureNum).OrigIncentive * (ActSaved / EstSaved)
            Else
                MeasIncentive = Year1Meas(MeasureNum).OrigIncentive
            End If
        End If

        getSavingsForMeasure = MeasIncentive
    End Function

    ''' <summary>
    ''' Rebuilds the array and combo box from the database, dropping any unsaved in-memory edits.
    ''' </summary>
    Public Sub LoadData()
        bModifiedInit = True
        cmbMeasures.Items.Clear()

        Dim bUseEstimates As Boolean
        Dim iCount As Short = 0
        Dim rsMeas As Recordset
        Dim rsYear1 As Recordset
        Dim sName As String

        rsMeas = WorkingDatabase.Execute("SELECT * FROM Measure ORDER BY ID")
        Do While Not rsMeas.EOF
            sName = RTrim(rsMeas.Fields("Name").Value)
            ' Measures with a blank name are skipped in both the array and the combo, which keeps
            ' the two indexes aligned.
            If sName <> "" Then
                iCount = iCount + 1
                ' The array grows by one element per accepted row, and earlier elements are kept.
                ReDim Preserve Year1Meas(iCount - 1)
                Year1Meas(iCount - 1).ID = rsMeas.Fields("ID").Value
                Year1Meas(iCount - 1).CalcMethodID = rsMeas.Fields("CalcMethodID").Value
                Year1Meas(iCount - 1).CalApproachID = rsMeas.Fields("ApproachID").Value
                Year1Meas(iCount - 1).SavedKW = rsMeas.Fields("SavedKW").Value
                Year1Meas(iCount - 1).EstSavedKWh = rsMeas.Fields("SavedKWh").Value
                Year1Meas(iCount - 1).SavedTherm = rsMeas.Fields("SavedTherm").Value
                Year1Meas(iCount - 1).UnitType = GetType_Renamed(Year1Meas(iCount - 1).ID)
                ' The incentive rate is computed through a helper keyed by measure ID rather than
                ' read from this row.
                Year1Meas(iCount - 1).Rate_Renamed = getMeasureIncentiveRate(SafeCInt(rsMeas.Fields("ID")))
                Year1Meas(iCount - 1).OrigIncentive = rsMeas.Fields("Incentive").Value
                Year1Meas(iCount - 1).ExistingKWh = rsMeas.Fields("BaselineKWh").Value
                Year1Meas(iCount - 1).ProposedKWh = rsMeas.Fields("ProposedKWh").Value

                rsYear1 = WorkingDatabase.Execute("SELECT * FROM Year1Measure WHERE ID = " & Year1Meas(iCount - 1).ID)
                ' With no Year1Measure row, or CalcMethodID 1, the estimates are taken as the
                ' actuals. Actual kWh equals proposed, actual savings equal estimated, and the
                ' incentive equals the original, so getSavingsForMeasure returns the full original
                ' incentive.
                If rsYear1.EOF Or Year1Meas(iCount - 1).CalcMethodID = 1 Then
                    Year1Meas(iCount - 1).ActualKWh = Year1Meas(iCount - 1).ProposedKWh
                    Year1Meas(iCount - 1).ActSavedKWh = Year1Meas(iCount - 1).EstSavedKWh
                    Year1Meas(iCount - 1).Incentive = Year1Meas(iCount - 1).OrigIncentive
                    Year1Meas(iCount - 1).Verification = ""
                    bUseEstimates = True
                Else
                    Year1Meas(iCount - 1).ActualKWh = rsYear1.Fields("ActualKWh").Value
                    Year1Meas(iCount - 1).ActSavedKWh = rsYear1.Fields("SavedKWh").Value
                    Year1Meas(iCount - 1).Incentive = rsYear1.Fields("Incentive").Value
                    ' Concatenating with an empty string turns a Null verification into an empty
                    ' string.
                    Year1Meas(iCount - 1).Verification = "" & rsYear1.Fields("Verification").Value
                End If
                rsYear1.Close()

                cmbMeasures.Items.Add(sName)
            End If
            rsMeas.MoveNext()
        Loop
        rsMeas.Close()

        ' Next is enabled only when at least one measure was loaded.
        SpcNavBar1.NextEnabled = cmbMeasures.Items.Count > 0
        bModifiedInit = False

        If cmbMeasures.Items.Count > 0 Then
            ' Setting the index raises SelectedIndexChanged, which fills the labels for the first
            ' measure after the init flag has been cleared.
            cmbMeasures.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Upserts one Year1Measure row per array element. The row is opened with a pessimistic lock
    ''' and added with the measure ID when missing. SavedKW and SavedTherm are copied unchanged from
    ''' the Measure values, while the SavedKWh column receives the first-year actual savings.
    ''' </summary>
    Public Sub SaveData()
        Dim i As Short
        Dim rsYear1 As Recordset

        ' The array stays Nothing when LoadData found no named measure, and then there is nothing
        ' to write.
        If Year1Meas Is Nothing Then Exit Sub

        For i = 0 To UBound(Year1Meas, 1)
            rsYear1 = New Recordset
            ' A dynamic cursor with pessimistic locking lets AddNew and Update write through this
            ' recordset.
            rsYear1.Open("SELECT * FROM Year1Measure WHERE ID = " & Year1Meas(i).ID, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rsYear1.EOF Then
                rsYear1.AddNew()
                rsYear1.Fields("ID").Value = Year1Meas(i).ID
            End If
            rsYear1.Fields("ActualKWh").Value = Year1Meas(i).ActualKWh
            rsYear1.Fields("Verification").Value = "" & Year1Meas(i).Verification
            rsYear1.Fields("SavedKW").Value = Year1Meas(i).SavedKW
            rsYear1.Fields("SavedKWh").Value = Year1Meas(i).ActSavedKWh
            rsYear1.Fields("SavedTherm").Value = Year1Meas(i).SavedTherm
            rsYear1.Fields("Incentive").Value = Year1Meas(i).Incentive
            rsYear1.Fields("UnitType").Value = Year1Meas(i).UnitType
            rsYear1.Update()
            rsYear1.Close()
        Next
        rsYear1 = Nothing
    End Sub

    '**************************************************************
    'Event: cmbMeasures_SelectedIndexChanged
    'Pupose: 1) Update form labels based on current measure
    '        2) Compute actual measure saving
    '**************************************************************
    Private Sub cmbMeasures_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMeasures.SelectedIndexChanged
        ' Load the current measure's data
        lblMeasEstKWh.Text = VB6.Format(Year1Meas(cmbMeasures.SelectedIndex).EstSavedKWh, "###,###,##0")
        lblMeasEstSav.Text = VB6.Format(Year1Meas(cmbMeasures.SelectedIndex).OrigIncentive, "$###,###,##0.00")
        ' Assigning this text raises txtMeasActKWh_TextChanged, which writes back only when the
        ' parsed value differs from the stored ActSavedKWh.
        txtMeasActKWh.Text = VB6.Format(Year1Meas(cmbMeasures.SelectedIndex).ActSavedKWh, "###,###,##0")
        ' Actual savings can be typed only when CalcMethodID is not 1. The approach check below
        ' can still disable the box.
        txtMeasActKWh.Enabled = (Year1Meas(cmbMeasures.SelectedIndex).CalcMethodID <> 1)

        ' Approach 1 always disables input and swaps the caption text. The caption is shown only
        ' when the cap test below is true.
        If Year1Meas(cmbMeasures.SelectedIndex).CalApproachID = 1 Then
            txtMeasActKWh.Enabled = False
            lblCap.Text = "Savings verification is not necessary for calculated savings measures."
        Else
            txtMeasActKWh.Enabled = (Year1Meas(cmbMeasures.SelectedIndex).CalcMethodID <> 1)
            lblCap.Text = "Revised project incentive will be limited to 110% of approved application incentive."
        End If

        ' The displayed incentive is recalculated from the savings ratio, not read from the stored
        ' Incentive field.
        lblMeasActSav.Text = VB6.Format(getSavingsForMeasure((cmbMeasures.SelectedIndex)), "$###,###,##0.00")
        ' The verification handler sees identical text here and therefore does not flag the form
        ' as modified.
        txtVerification.Text = Year1Meas(cmbMeasures.SelectedIndex).Verification
        lblCap.Visible = SavingsBiggerThanMax(MeasureID2ProjectID(SafeCInt(Year1Meas(cmbMeasures.SelectedIndex).ID)))

        ' Step-by-step processing is skipped while frmYear1Scope is submitting. The form is shown
        ' first so that the step processing works on a visible window.
        If iEntryMode = DataEntryMode.MODE_STEP And Not frmYear1Scope.DefInstance.isSubmitting Then
            If Not Me.Visible Then Me.Show()
            ProcessStepByStep(Me)
        End If
    End Sub

    ''' <summary>
    ''' Back saves the array and the window position, then returns control to frmYear1Scope. The
    ''' Next handler below does the same.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
        Call frmYear1Scope.DefInstance.ReturnFromForm("frmYear1Measure")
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
    ''' Saves the edits, then opens the detailed entry screen that matches the selected measure's
    ''' calculation method and type. Unsupported combinations only show a message and leave this
    ''' form open.
    ''' </summary>
    Private Sub cmdMeasures_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasures.Click
        Dim NextScreen As System.Windows.Forms.Form
        Dim iMeasTypeID As MeasureType
        Dim iCalcMethod As CalcMethod
        Dim iProjID As Short
        Dim iSiteID As Short
        Dim iSponsorID As Short

        Dim rsProj As Recordset

        If cmbMeasures.SelectedIndex < 0 Then
            MsgBox("Please select a measure to edit", MsgBoxStyle.OkOnly, "CALRENEX")
            Exit Sub
        End If

        'Save my data
        SaveData()

        'determine which screen to go to next
        SavePosition(Me, False)
        NextScreen = Nothing

        iMeasTypeID = LookupMeasureType(SafeCInt(Year1Meas(cmbMeasures.SelectedIndex).ID))
        iCalcMethod = LookupMeasureCalcMethod(SafeCInt(Year1Meas(cmbMeasures.SelectedIndex).ID))

        ' Calculated savings has a detail screen only for lighting, HVAC, VSD and air compressor
        ' measures; every other type shown here gets a message.
        If iCalcMethod = CalcMethod.METHOD_CALC_SAVINGS Then
            Select Case iMeasTypeID
                Case MeasureType.TYPE_GENERAL
                    MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for general measures.")

                Case MeasureType.TYPE_LIGHTING : NextScreen = frmCalcSavings1.DefInstance
                Case MeasureType.TYPE_HVAC : NextScreen = frmCalcSavings1.DefInstance
                Case MeasureType.TYPE_VSD : NextScreen = frmCalcSavings1.DefInstance
                Case MeasureType.TYPE_BOILER : MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for boiler replacement.")
                Case MeasureType.TYPE_PVSD : MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for process VSD.")
                Case MeasureType.TYPE_INJ_MOLD : MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for injection molders.")
                Case MeasureType.TYPE_MOTOR : MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for motor replacement.")
                Case MeasureType.TYPE_AIR_COMP : NextScreen = frmCSAirComp1.DefInstance
                Case MeasureType.TYPE_ECONO_CYCLE : MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for " & MeasureTypeIDToStr(9) & ".")

                Case MeasureType.TYPE_DAIRY_PUMP : MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for dairy pumps.")

                Case MeasureType.TYPE_COOLROOF : MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for cool roof.")

            End Select
        ElseIf iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS Then
            ' Measured savings maps every type except general to its own screen. Economizer cycles
            ' reuse the HVAC cooling unit screen.
            Select Case iMeasTypeID
                Case MeasureType.TYPE_GENERAL
                    MsgBox(CalcMethodID2Name(CalcMethod.METHOD_MEASURED_SAVINGS) & " can not be used for general measures.")
                Case MeasureType.TYPE_LIGHTING : NextScreen = frmLighting1.DefInstance
                Case MeasureType.TYPE_HVAC : NextScreen = frmHVACClgUnit1.DefInstance
                Case MeasureType.TYPE_VSD : NextScreen = frmHvacVSD1.DefInstance
                Case MeasureType.TYPE_BOILER : NextScreen = frmNewBoiler1.DefInstance
                Case MeasureType.TYPE_PVSD : NextScreen = frmCMPVSD1.DefInstance
                Case MeasureType.TYPE_INJ_MOLD : NextScreen = frmInjMolder1.DefInstance
                Case MeasureType.TYPE_MOTOR : NextScreen = frmCMMotors1.DefInstance
                Case MeasureType.TYPE_AIR_COMP : NextScreen = frmCMAirComp1.DefInstance
                Case MeasureType.TYPE_ECONO_CYCLE : NextScreen = frmHVACClgUnit1.DefInstance

                Case MeasureType.TYPE_DAIRY_PUMP : NextScreen = frmCSDairyPumps1.DefInstance

                Case MeasureType.TYPE_COOLROOF : NextScreen = frmCoolRoof1.DefInstance
            End Select
        Else
            'user defined
            NextScreen = frmGeneral1.DefInstance
        End If

        ' NextScreen stays Nothing when a message was shown or no case matched, and then nothing
        ' further happens.
        If Not NextScreen Is Nothing Then

            'find out what my site id is
            rsProj = WorkingDatabase.Execute("SELECT * FROM Project")
            ' Only the first Project row is read, so the working database is expected to hold a
            ' single project.
            iProjID = SafeCInt(rsProj.Fields("ID"))
            iSponsorID = SafeCInt(rsProj.Fields("SponsorID"))
            rsProj.Close()
            rsProj = Nothing
            ' The site is looked up from the selected measure's own row.
            rsProj = WorkingDatabase.Execute("SELECT SiteID FROM Measure WHERE ID = " & Year1Meas(cmbMeasures.SelectedIndex).ID)
            iSiteID = SafeCInt(rsProj.Fields("SiteID"))
            rsProj.Close()
            rsProj = Nothing

            'Get ready to load the next screen
            BeginMeasure(SafeCInt(Year1Meas(cmbMeasures.SelectedIndex).ID))
            NextScreen.Show()
            ' The form is pushed so that the detail screen can return here. Hiding it sets
            ' bReloadOnActivate, so values changed on that screen are reloaded on return.
            PushForm(Me)
            Me.Visible = False

            'Tell it who I am
            Call CallDoFormDisplay(iProjID, iSponsorID, iSiteID, SafeCInt(Year1Meas(cmbMeasures.SelectedIndex).ID), NextScreen)

        End If

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
        Call frmYear1Scope.DefInstance.ReturnFromForm("frmYear1Measure")
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub
    ''' <summary>
    ''' Saves the array into the working database and then copies the working database out.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub frmYear1Measure_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, including on return from a measure
        ' screen. The list is rebuilt from the database only on the first activation after the
        ' form was hidden, so in-memory values are kept while the form stays visible.
        If bReloadOnActivate Then
            bReloadOnActivate = False
            LoadData()
        End If
        PositionForm(Me, False)
    End Sub
    Private Sub frmYear1Measure_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Any hide, including the one before opening a detail screen, forces a reload on the next
        ' activation.
        If Not Me.Visible Then bReloadOnActivate = True
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' The window position is stored whenever the form loses focus, so PositionForm can restore
        ' it.
        SavePosition(Me, False)
    End Sub
    Private Sub frmYear1Measure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)

        SetFormHeader(Me, "Measure Summary Information", "")
        Call SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Intercepts the window's Close command so that HandleQueryUnload can cancel it.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' System command codes use their low four bits internally, so the value is masked before
        ' comparing it with SC_CLOSE.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            ' Returning without calling the base procedure discards the close request, and the
            ' form stays open.
            If Not HandleQueryUnload(Me) Then Return
        End If
        MyBase.WndProc(m)
    End Sub
    Private Sub lblMeasActSav_Change()
        Year1Meas(cmbMeasures.SelectedIndex).Incentive = SafeCDbl(lblMeasActSav)
    End Sub
    '**************************************************************
    'Event: txtMeasActKWh_Change
    'Pupose: Validate actual savings as measure is updated. Compute
    '        actual savings & incentive as well.
    '**************************************************************
    Private Sub txtMeasActKWh_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMeasActKWh.TextChanged
        ' Updates the selected measure only when the parsed text differs from its stored actual
        ' savings. Programmatic assignments of the same value therefore change nothing and do not
        ' mark the form modified.
        Dim OldValue As Double
        Dim NewValue As Double

        OldValue = Year1Meas(cmbMeasures.SelectedIndex).ActSavedKWh

        'Validate
        NewValue = SafeCDbl(txtMeasActKWh.Text)

        If Not OldValue = NewValue Then

            Year1Meas(cmbMeasures.SelectedIndex).ActSavedKWh = SafeCDbl(txtMeasActKWh.Text)
            ' CInt rounds both figures, so typing 10000 against an estimate of 10000.4 stores
            ' exactly 10000.4. The ratio is then 1 and the full original incentive applies.
            If CInt(Year1Meas(cmbMeasures.SelectedIndex).EstSavedKWh) = CInt(Year1Meas(cmbMeasures.SelectedIndex).ActSavedKWh) Then
                'Make actual equal required estimated if the difference is less than a kWh.
                Year1Meas(cmbMeasures.SelectedIndex).ActSavedKWh = Year1Meas(cmbMeasures.SelectedIndex).EstSavedKWh
            End If

            ' Actual usage is baseline minus actual savings, for example 50000 − 15000 = 35000.
            ' Savings equal to the baseline make ActualKWh zero, and getSavingsForMeasure then
            ' returns a zero incentive.
            Year1Meas(cmbMeasures.SelectedIndex).ActualKWh = Year1Meas(cmbMeasures.SelectedIndex).ExistingKWh - Year1Meas(cmbMeasures.SelectedIndex).ActSavedKWh
            Year1Meas(cmbMeasures.SelectedIndex).Incentive = getSavingsForMeasure((cmbMeasures.SelectedIndex))
            lblMeasActSav.Text = VB6.Format(Year1Meas(cmbMeasures.SelectedIndex).Incentive, "$###,###,##0.00")

            ' The cap check is repeated after every change because the total covers all measures.
            lblCap.Visible = SavingsBiggerThanMax(MeasureID2ProjectID(CShort(Year1Meas(cmbMeasures.SelectedIndex).ID)))
            bModified = True
        End If
    End Sub
    Private Sub txtVerification_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVerification.TextChanged
        ' The comparison keeps the programmatic text load in the selection handler from marking
        ' the form modified.
        If Not Year1Meas(cmbMeasures.SelectedIndex).Verification = txtVerification.Text Then
            Year1Meas(cmbMeasures.SelectedIndex).Verification = txtVerification.Text
            bModified = True
        End If
    End Sub
End Class
