' Data-entry form for the second sheet of the wastewater aeration replacement measure, where
' baseline and proposed study values are edited side by side. DoFormDisplay is the entry point: it
' records the IDs, shows or hides the proposed panel by install type, then fills the controls
' through LoadData. LoadData and SaveData share m_CurInfo as the buffer between the controls and
' WasteWaterMeasure. Every navigation handler except Help calls SaveData before leaving. Change
' handlers set bModified, and key handlers keep the numeric boxes to numeric input.
Option Strict Off
Option Explicit On

Imports Engage_API

Friend Class frmWasteWater2a
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set only by DoFormDisplay; used in the title lookups and the save, and handed back to
    ''' frmWasteWater1 on Finish.
    ''' </summary>
    Private iCurProjID, iCurSponID As Short
	Private iCurSiteID, iCurMeasureID As Short
    ''' <summary>
    ''' Created anew in each LoadData call, so SaveData depends on LoadData having run first or the
    ''' SaveToDatabase call has no object.
    ''' </summary>
    Private m_WasteWaterMeasure As WasteWaterMeasure
    ''' <summary>
    ''' Both LoadData and SaveData use this buffer; each of its arrays holds the baseline entry at
    ''' iBaseID and the proposed entry at iPropID.
    ''' </summary>
    Private m_CurInfo As WasteWaterMeasure.WasteWaterInfo

    ''' <summary>
    ''' Read from the measure in DoFormDisplay and used only to decide whether the proposed panel is
    ''' visible.
    ''' </summary>
    Private iInstallType As GlobalVars.InstallType
	
	Const iBaseID As Short = 1 '// Array index of baseline equipment in TWasteStudy array
	Const iPropID As Short = 2 '// Array index of proposed equipment in TWasteStudy array

    Public m_PrevForm As System.Windows.Forms.Form

    ''' <summary>
    ''' A default instance is registered only if none exists yet, either because DefInstance is
    ''' building it (flag set) or because this form type declares the application's entry point; any
    ''' reflection failure is ignored and leaves the default unset.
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
    Private Shared m_vb6FormDefInstance As frmWasteWater2a
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Lazily builds a new instance when there is none or the old one is disposed; the flag tells
    ''' the constructor to register that instance as the default.
    ''' </summary>
    Public Shared Property DefInstance() As frmWasteWater2a
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmWasteWater2a()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmWasteWater2a)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#Region "Menu Event Handlers"
    ''' <summary>
    ''' Back saves without the required-field check that Finish applies, so incomplete data is still
    ''' written and flagged as missing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        Utils.SavePosition(Me)
        FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me)
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Utils.SavePosition(Me)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
    End Sub

    ''' <summary>
    ''' Exits early if required fields are empty, leaving the form open. Otherwise it saves, returns
    ''' to the previous page and redisplays frmWasteWater1 with the same IDs so that sheet reloads
    ''' the saved values.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If (Not Utils.CheckRequired(Me)) Then Exit Sub
        SaveData()
        Utils.SavePosition(Me)
        FormStack.GotoPrevPage(Me)

        frmWasteWater1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' Saves to the working database, calls CopyFromWorkingDB, then reloads so the controls show
    ''' the values as read back, which also recreates m_WasteWaterMeasure.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        DatabaseFuncs.CopyFromWorkingDB()
        LoadData()
    End Sub
#End Region

#Region "Form Event Handlers"
    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me)
	End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me)
    End Sub

    ''' <summary>
    ''' Both lists must stay in ID order: SaveData stores list position plus one as the aeration
    ''' type ID, so position 0 is read back as ID 1.
    ''' </summary>
    Private Sub frmWasteWater2a_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors(Me)

        Utils.PositionForm(Me)
        FormStack.SetToolTips(Me)

        Utils.LoadComboBoxItems _
            (cmbExAerationType, "AerationType", "WastewaterAeratorDef", "ORDER BY ID")
        Utils.LoadComboBoxItems _
            (cmbPrAerationType, "AerationType", "WastewaterAeratorDef", "ORDER BY ID")
    End Sub

    ''' <summary>
    ''' The low four bits of WParam are used by the system, so they are masked before comparing; for
    ''' example &amp;HF062 And &amp;HFFF0 gives &amp;HF060, which is SC_CLOSE.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Returning without calling MyBase.WndProc cancels the close.
        If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then    ' WM_SYSCOMMAND, SC_Close
            ' A False result from HandleQueryUnload swallows the close message.
            If (Not Utils.HandleQueryUnload(Me)) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub
#End Region

#Region "Private and Public Methods"
    ''' <summary>
    ''' Arguments are declared ByRef but only read. m_CurInfo is reset before LoadData so values
    ''' from a previous measure cannot survive, and bModifiedInit stays True while the controls are
    ''' filled, being cleared just before the form is shown.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, _
                             ByRef iSiteID As Short, ByRef iMeasID As Short)
        SpcNavBar1.NextEnabled = False
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstallType = DatabaseFuncs.LookupMeasureInstallType(iMeasID)
        ' Only RETROFIT_INCREASED_LOAD shows the proposed panel; for other types the panel is
        ' hidden, yet SaveData still writes the proposed values from its hidden controls.
        If (iInstallType = GlobalVars.InstallType.RETROFIT_INCREASED_LOAD) Then
            pnlProposed.Visible = True
        Else
            pnlProposed.Visible = False
        End If

        ' The sheet count comes from the measured-savings method, so if SheetsPerMeasure returns 3
        ' the header reads "Sheet 2 of 3".
        Dim iNumSheets As Short = Utils.SheetsPerMeasure(MeasureType.MEASURE_REPLACE_WASTEWATER_AERATION, CalcMethod.METHOD_MEASURED_SAVINGS)
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.MEASURE_REPLACE_WASTEWATER_AERATION), "Sheet 2 of " & iNumSheets)

        m_CurInfo.Initialize()
        LoadData()

        bModifiedInit = False

        MyBase.Visible = True

        ' In step-by-step mode a result of 1 from ProcessStepByStep calls the Next handler
        ' directly.
        If (iEntryMode = GlobalVars.DataEntryMode.MODE_STEP) Then
            If (InputBoxFuncs.ProcessStepByStep(Me) = 1) Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Title labels are read from the working database; the study values come from
    ''' WasteWaterMeasure into m_CurInfo and then into the controls.
    ''' </summary>
    Private Sub LoadData()
        ' Update title information.
        lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", WorkingDatabase)
        lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", WorkingDatabase)

        m_WasteWaterMeasure = New WasteWaterMeasure
        m_WasteWaterMeasure.LoadFromDatabase(iCurMeasureID, m_CurInfo)

        ' Load study data.
        If (m_CurInfo.ADAerationType(iBaseID) > 0) Then
            Utils.SelMatchingItem(cmbExAerationType, _
                DatabaseFuncs.LookupStringField("AerationType", "WasteWaterAeratorDef", _
                "[ID]=" & m_CurInfo.ADAerationType(iBaseID), ""))
        Else
            cmbExAerationType.SelectedIndex = -1
        End If

        If (m_CurInfo.ADAerationType(iPropID) > 0) Then
            Utils.SelMatchingItem(cmbPrAerationType, _
                DatabaseFuncs.LookupStringField("AerationType", "WasteWaterAeratorDef", _
                "[ID]=" & m_CurInfo.ADAerationType(iPropID), ""))
        Else
            cmbPrAerationType.SelectedIndex = -1
        End If

        ' Numbers are shown with CStr, so a value of zero appears as "0" rather than an empty box.
        txtExInfluentBOD.Text = CStr(m_CurInfo.ADInfluentBOD(iBaseID))
        txtExEffluentBOD.Text = CStr(m_CurInfo.ADEffluentBOD(iBaseID))
        txtInfluentTKN.Text = CStr(m_CurInfo.ADInfluentTKN(iBaseID))
        txtCapacity.Text = CStr(m_CurInfo.ADCapacity(iBaseID))
        txtExFlowrate.Text = CStr(m_CurInfo.ADFlowrate(iBaseID))

        txtExInfluentBODP.Text = CStr(m_CurInfo.ADInfluentBOD(iPropID))
        txtExEffluentBODP.Text = CStr(m_CurInfo.ADEffluentBOD(iPropID))
        txtInfluentTKNP.Text = CStr(m_CurInfo.ADInfluentTKN(iPropID))
        txtCapacityP.Text = CStr(m_CurInfo.ADCapacity(iPropID))
        txtExFlowrateP.Text = CStr(m_CurInfo.ADFlowrate(iPropID))
    End Sub

    Private Sub SaveData()
        ' No selection (index -1) is stored as 0, which LoadData reads back as no selection; index
        ' 2 is stored as type 3.
        m_CurInfo.ADAerationType(iBaseID) = CShort(cmbExAerationType.SelectedIndex + 1)
        m_CurInfo.ADAerationType(iPropID) = CShort(cmbPrAerationType.SelectedIndex + 1)

        ' Text boxes are converted with SafeCDbl rather than CDbl, so free-typed text does not go
        ' straight through an unguarded conversion.
        m_CurInfo.ADInfluentBOD(iBaseID) = Utils.SafeCDbl(txtExInfluentBOD.Text)
        m_CurInfo.ADEffluentBOD(iBaseID) = Utils.SafeCDbl(txtExEffluentBOD.Text)
        m_CurInfo.ADInfluentTKN(iBaseID) = Utils.SafeCDbl(txtInfluentTKN.Text)
        m_CurInfo.ADCapacity(iBaseID) = Utils.SafeCDbl(txtCapacity.Text)
        m_CurInfo.ADFlowrate(iBaseID) = Utils.SafeCDbl(txtExFlowrate.Text)

        m_CurInfo.ADInfluentBOD(iPropID) = Utils.SafeCDbl(txtExInfluentBODP.Text)
        m_CurInfo.ADEffluentBOD(iPropID) = Utils.SafeCDbl(txtExEffluentBODP.Text)
        m_CurInfo.ADInfluentTKN(iPropID) = Utils.SafeCDbl(txtInfluentTKNP.Text)
        m_CurInfo.ADCapacity(iPropID) = Utils.SafeCDbl(txtCapacityP.Text)
        m_CurInfo.ADFlowrate(iPropID) = Utils.SafeCDbl(txtExFlowrateP.Text)

        ' Values are written before the missing-field check, so data is kept whether or not the
        ' form is complete.
        m_WasteWaterMeasure.SaveToDatabase(iCurMeasureID, m_CurInfo)

        ' The missing-data flag is stored under this form's Name and the measure ID, set when
        ' GetMissingFields returns any text and cleared otherwise.
        If (Utils.GetMissingFields(Me) <> "") Then
            DatabaseFuncs.SetMissingData(Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            DatabaseFuncs.SetMissingData(Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Every value control has a change handler of this kind that only sets bModified.
    ''' </summary>
    Private Sub cmbExAerationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExAerationType.SelectedIndexChanged
        bModified = True
    End Sub

    Private Sub txtExInfluentBOD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExInfluentBOD.TextChanged
        bModified = True
    End Sub

    Private Sub txtExEffluentBOD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExEffluentBOD.TextChanged
        bModified = True
    End Sub

    Private Sub txtExFlowrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExFlowrate.TextChanged
        bModified = True
    End Sub

    Private Sub cmbPrAerationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrAerationType.SelectedIndexChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' The extra parentheses pass a copy of the text, so TBDoubleOnly can read it but cannot change
    ''' the box. It can set iKeyAscii to 0, and that rejects the key by marking the event handled.
    ''' </summary>
    Private Sub txtExInfluentBOD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExInfluentBOD.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtExInfluentBOD.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the influent box; the key is dropped whenever TBDoubleOnly returns 0 in
    ''' iKeyAscii.
    ''' </summary>
    Private Sub txtExEffluentBOD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExEffluentBOD.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtExEffluentBOD.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtExFlowrate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExFlowrate.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtExFlowrate.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The influent TKN box is a baseline value and is shown whatever the install type.
    ''' </summary>
    Private Sub txtInfluentTKN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInfluentTKN.TextChanged
        bModified = True
    End Sub

    Private Sub txtInfluentTKN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInfluentTKN.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtInfluentTKN.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCapacity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCapacity.TextChanged
        bModified = True
    End Sub

    Private Sub txtCapacity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapacity.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtCapacity.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Text and key handlers for the proposed-panel boxes follow the same pattern, so they still
    ''' fire while the panel is hidden and the boxes are changed in code.
    ''' </summary>
    Private Sub txtExInfluentBODP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExInfluentBODP.TextChanged
        bModified = True
    End Sub

    Private Sub txtExInfluentBODP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExInfluentBODP.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtExInfluentBODP.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtExEffluentBODP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExEffluentBODP.TextChanged
        bModified = True
    End Sub

    Private Sub txtExEffluentBODP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExEffluentBODP.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtExEffluentBODP.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtExFlowrateP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExFlowrateP.TextChanged
        bModified = True
    End Sub

    Private Sub txtExFlowrateP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExFlowrateP.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtExFlowrateP.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtInfluentTKNP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInfluentTKNP.TextChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' Filters the proposed TKN box the same way as its baseline counterpart.
    ''' </summary>
    Private Sub txtInfluentTKNP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInfluentTKNP.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtInfluentTKNP.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCapacityP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCapacityP.TextChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' Last of the numeric filters; any new numeric box needs its own pair of handlers like these,
    ''' since nothing here filters input generically.
    ''' </summary>
    Private Sub txtCapacityP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapacityP.KeyPress
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))

        Utils.TBDoubleOnly((txtCapacityP.Text), iKeyAscii)
        If (iKeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
End Class
