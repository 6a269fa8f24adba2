' Edits one general measure record on the first sheet of the general calculation method.
' DoFormDisplay must run first: it stores the project, sponsor, site and measure IDs, sets the
' header and calls LoadData, which reads the record into CurInfo and fills the controls. From then
' on, each change handler copies its control's value back into CurInfo and sets bModified.
' SaveData writes CurInfo back and records whether required fields are missing. The navigation
' handlers move to frmGeneral2, the main page or the previous form, and shared DefInstance hands
' out one reusable form.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmGeneral1
    Inherits System.Windows.Forms.Form
    '=========================================================
    'REDESIGNED METHOD.  USER ENTERS ONE LOAD AND ONE HOUR VALUE
    '   (i.e. 1 measure record per end-use type)

    '=========================================================

    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short
    ''' <summary>
    ''' Working copy of the record for iCurMeasureID; the change handlers update it field by field
    ''' and only SaveData persists it.
    ''' </summary>
    Dim CurInfo As GenMeasureFuncs.GeneralMeasure

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' A form built inside DefInstance registers itself here, and so does the first instance of
        ' the start-up form; other instances leave the default untouched.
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

    ' Make a static singleton out of this form
    Private Shared m_vb6FormDefInstance As frmGeneral1
    ''' <summary>
    ''' True only while DefInstance's getter constructs the form, so that New records that instance
    ''' as the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmGeneral1
        Get
            ' A closed form is disposed, so the next access builds a fresh one rather than
            ' returning the dead instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmGeneral1
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmGeneral1)
            m_vb6FormDefInstance = value
        End Set
    End Property

    Private Sub cmbLoadType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLoadType.SelectedIndexChanged
        bModified = True
        ' The list index is stored directly as the load type, so the combo's item order must match
        ' LoadTypeEnum.
        CurInfo.LoadType = cmbLoadType.SelectedIndex
        If CurInfo.LoadType = GenMeasureFuncs.LoadTypeEnum.CONSTANT Then
            txtBaseLoad.Enabled = True

        Else
            ' Only constant loads take a base load; otherwise the box is reset to "0.0", which
            ' fires txtBaseLoad_TextChanged when the text differs and so also resets
            ' CurInfo.BaseLoadValue.
            txtBaseLoad.Text = "0.0"
            txtBaseLoad.Enabled = False

        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' ExitMeasure can veto leaving, and then nothing is saved or moved.
        If Not ExitMeasure(Me) Then
            Exit Sub
        End If
        Call SavePosition(Me, False)
        Call GotoPrevPage(Me)
        ' At the preliminary and application levels the measure data form is redisplayed for this
        ' same measure; the other levels only go back.
        Select Case iSubmitLevel
            Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
                'Do Nothing
            Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
                Call frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_APP
                Call frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
                'Do Nothing
        End Select

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoMainPage(Me)

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Required fields gate moving forward, but Home and Save write without this check.
        If Not CheckRequired(Me) Then
            Exit Sub
        End If
        Call SaveData()
        Call SavePosition(Me, False)
        frmGeneral2.DefInstance.Show()
        ' The form is pushed before hiding so GotoPrevPage on the next sheet can return here.
        Call PushForm(Me)
        Me.Visible = False

        Call frmGeneral2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked


    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        ' Reloading after the copy makes the controls show what was actually stored.
        Call CopyFromWorkingDB(Nothing)

        Call LoadData()
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        SpcNavBar1.FinishEnabled = False
        ' LoadData below sets every control, and each change handler would otherwise react as if
        ' the user had typed.
        bModifiedInit = True 'Turn off CheckMinSave() and CheckMaxSave() event procedures

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        Dim iMeasureTypeID As GlobalVars.MeasureType
        Dim rsTemp As ADODB.Recordset
        Dim iNumSheets As Short

        iMeasureTypeID = LookupMeasureType(iCurMeasureID)
        iNumSheets = SheetsPerMeasure(iMeasureTypeID, GlobalVars.CalcMethod.METHOD_GENERAL)

        ' The header reads "Sheet 1 of N" with N from SheetsPerMeasure, e.g. "Sheet 1 of 3"; when
        ' no MeasureType row matches, the type name is left out.
        rsTemp = WorkingDatabase.Execute("SELECT Name FROM MeasureType WHERE ID = " & LookupMeasureType(iMeasID))
        If rsTemp.EOF Then
            Call SetFormHeader(Me, CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL), "Sheet 1 of " & iNumSheets)
        Else
            Call SetFormHeader(Me, CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL) & " - " & rsTemp.Fields("Name").Value, "Sheet 1 of " & iNumSheets)
        End If
        rsTemp.Close()

        Call LoadData()

        'Turn modified back on for form
        bModifiedInit = False

        Me.Visible = True
        Me.Refresh()

        If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            ' In step mode a result of 1 advances at once, through the same required-field check
            ' as the Next button.
            If ProcessStepByStep(Me) = 1 Then
                Call cmdNextPage_Click(Me, New System.EventArgs())

            End If
        End If

    End Sub

    ''' <summary>
    ''' Activated restores the saved position and Deactivate stores it, so the form reopens where it
    ''' was left.
    ''' </summary>
    Private Sub frmGeneral1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub

    Private Sub frmGeneral1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        Call PositionForm(Me, False)
        Call SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        ' Windows uses the low four bits of the system command internally, so they are masked off
        ' before comparing with SC_CLOSE; returning without calling the base class cancels the
        ' close.
        If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub LoadData()

        Call LoadGenMeasure(iCurMeasureID, CurInfo)

        txtProcessDescription.Text = CurInfo.ProcessDescription
        cmbLoadType.SelectedIndex = CurInfo.LoadType
        txtMeasureType.Text = EndUseTypeIDToStr(CurInfo.EndUseId)
        txtBaseLoadDescription.Text = CurInfo.BaseLoadDescription
        ' The one-decimal format, e.g. 12.34 shown as "12.3", fires txtBaseLoad_TextChanged, which
        ' stores the parsed text and so the rounded value back into CurInfo.
        txtBaseLoad.Text = VB6.Format(CurInfo.BaseLoadValue, "0.0")
        txtBaseHourDescription.Text = CurInfo.BaseHourDescription
        txtBaseHour.Text = VB6.Format(CurInfo.BaseHourValue, "0.0")

    End Sub

    Private Sub SaveData()

        SaveGenMeasure(iCurMeasureID, CurInfo, 1)

        ' The missing-data flag is recomputed on every save, so filling the last required field
        ' clears it.
        If GetMissingFields(Me) <> "" Then
            Call SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            Call SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)

        End If


    End Sub

    Private Sub txtBaseHour_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseHour.TextChanged
        bModified = True
        ' Empty text leaves the previous BaseHourValue in CurInfo, and text that fails
        ' SafeMaxDateTime is not stored, with focus sent back to the box.
        If txtBaseHour.Text <> "" Then
            If SafeMaxDateTime(Utils.DateTimeType.DTINT, txtBaseHour.Text) Then
                CurInfo.BaseHourValue = SafeCDbl(txtBaseHour.Text)
            Else
                Call txtBaseHour.Focus()

            End If
        End If
    End Sub
    Private Sub txtBaseHour_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBaseHour.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        ' The parentheses pass a copy of Text, so TBDoubleOnly cannot write the property back; it
        ' rejects a key by setting KeyAscii to 0, and Handled then drops the keystroke.
        Call TBDoubleOnly((txtBaseHour.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True

        End If
    End Sub

    Private Sub txtBaseHourDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseHourDescription.TextChanged
        bModified = True
        CurInfo.BaseHourDescription = txtBaseHourDescription.Text

    End Sub

    Private Sub txtBaseLoad_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseLoad.TextChanged
        bModified = True
        ' Unlike the hour, the load is stored without a range check, as whatever SafeCDbl makes of
        ' the text.
        CurInfo.BaseLoadValue = SafeCDbl((txtBaseLoad.Text))
    End Sub
    Private Sub txtBaseLoad_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBaseLoad.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call TBDoubleOnly((txtBaseLoad.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtBaseLoadDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseLoadDescription.TextChanged
        bModified = True
        ' The description boxes are mirrored into CurInfo as typed, with no validation.
        CurInfo.BaseLoadDescription = txtBaseLoadDescription.Text
    End Sub

    Private Sub txtProcessDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtProcessDescription.TextChanged
        bModified = True
        CurInfo.ProcessDescription = txtProcessDescription.Text
    End Sub
End Class
