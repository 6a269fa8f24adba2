''' <summary>
''' Drives the first data-entry sheet of a wet cleaning measure. It shows the site and measure names
''' and edits monthly kWh and kW values. DoFormDisplay stores the project, sponsor, site and measure
''' IDs, then LoadData fills the labels and loads a WetCleaningMeasure object whose properties are
''' data-bound to the controls. The Home, Next and Save handlers write changes through SaveData,
''' which saves the bound object and updates the missing-data flag. Bindings are cleared before the
''' object loads or saves and re-added afterward. Next opens frmWetCleaning2 with the same IDs.
''' </summary>
Friend Class frmWetCleaning1
    Inherits System.Windows.Forms.Form

    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    Private m_WetCleaningData As WetCleaningMeasure

    ''' <summary>
    ''' Entry point for the sheet. The stored IDs are used later by LoadData, SaveData and the next
    ''' form. In step-by-step mode, if ProcessStepByStep returns 1, the form advances at once
    ''' through the same required-field check and save as the Next button.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim sMeasType As String
        Dim iSheets As Short
        SpcNavBar1.FinishEnabled = False
        bModifiedInit = True        'So we can cancel changes.
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        LoadData()
        ' The count depends on the measure type and the measured-savings method, so the header
        ' reads "Sheet 1 of N".
        iSheets = SheetsPerMeasure(MeasureType.MEASURE_WET_CLEAN, CalcMethod.METHOD_MEASURED_SAVINGS)
        sMeasType = MeasureTypeIDToStr(MeasureType.MEASURE_WET_CLEAN)
        Call SetFormHeader(Me, sMeasType, "Sheet 1 of " & iSheets)

        ' Cleared only after loading, so changes made while filling the controls happen while the
        ' init flag is still set.
        bModifiedInit = False
        Me.Visible = True
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub LoadData()
        Dim tmpsql As String
        'Code for loading in data from the database.
        Dim RecSetMeas As ADODB.Recordset

        tmpsql = "SELECT Name FROM Site WHERE ID=" & iCurSiteID
        RecSetMeas = WorkingDatabase.Execute(tmpsql)
        If Not (RecSetMeas.EOF) Then
            lblSiteName.Text = RecSetMeas.Fields("Name").Value
        End If
        RecSetMeas.Close()

        tmpsql = "SELECT Name FROM Measure WHERE ID=" & iCurMeasureID
        RecSetMeas = WorkingDatabase.Execute(tmpsql)
        If Not (RecSetMeas.EOF) Then
            lblMeasureName.Text = RecSetMeas.Fields("Name").Value
        End If
        RecSetMeas.Close()

        ' The object is created once and reused on later loads, such as the reload after Save.
        If (m_WetCleaningData Is Nothing) Then
            m_WetCleaningData = New WetCleaningMeasure
        End If

        ' Bindings are dropped before loading and re-added afterward, so loaded values reach the
        ' controls through fresh bindings and no property is bound twice.
        Call UnbindControls()
        m_WetCleaningData.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
        Call RebindControls()
    End Sub

    Private Sub SaveData()
        If (Not (m_WetCleaningData Is Nothing)) Then
            Call UnbindControls()
            m_WetCleaningData.SaveToDatabase(iCurMeasureID, WorkingDatabase)
            Call RebindControls()
        End If

        ' An empty result means no required field is blank; any other result flags this measure as
        ' having missing data.
        If GetMissingFields(Me) <> "" Then
            Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' When ExitMeasure returns False, the user stays on this sheet with no position saved and
        ' no navigation.
        If (Not (ExitMeasure(Me))) Then Exit Sub
        Call SavePosition(Me, False)

        GotoPrevPage(Me)

        ' Only the preliminary and application levels open frmMeasureData1; at the other levels
        ' nothing follows GotoPrevPage.
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_1YEAR
                'THIS SHOULD NOT OCCUR
            Case SubmittalLevel.SUBMIT_PRELIM
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL
                'THIS SHOULD NOT OCCUR
        End Select
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Unlike Back, Next refuses to leave while required fields are empty, and it saves before
        ' moving on.
        If (Not (CheckRequired(Me))) Then Exit Sub
        Call SaveData()

        Call SavePosition(Me, False)
        ' The next form is shown and this one is pushed onto the form stack before it is hidden,
        ' so the next sheet can return here.
        frmWetCleaning2.DefInstance.Show()
        Call PushForm(Me)
        Me.Visible = False
        frmWetCleaning2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub


    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' LoadData then reloads the object and rebinds, so the controls show the stored values.
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub


    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        'Form Color
        SetFormColors(Me)
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call PositionForm(Me, False)
        Call SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' One system message, matched after masking its WParam, is routed through
        ' HandleQueryUnload. When that returns False, the message never reaches the base handler
        ' and its default action is suppressed.
        If (m.Msg = 274) AndAlso ((m.WParam.ToInt32() And 65520) = 61536) Then
            If Not (HandleQueryUnload(Me)) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Windows Forms throws when the same control property is bound twice, so this must follow
    ''' UnbindControls.
    ''' </summary>
    Private Sub RebindControls()
        If (Not (m_WetCleaningData Is Nothing)) Then
            txtMonthlyKWh.DataBindings.Add("Text", m_WetCleaningData, "MonthlyKWh")
            txtMonthlyKW.DataBindings.Add("Text", m_WetCleaningData, "MonthlyKW")
            lblYearBuilt.DataBindings.Add("Text", m_WetCleaningData, "YearBuilt")
        End If
    End Sub

    ''' <summary>
    ''' Clears bindings only on the form's direct child controls; controls nested in containers keep
    ''' theirs.
    ''' </summary>
    Private Sub UnbindControls()
        Dim c As Windows.Forms.Control
        For Each c In Me.Controls
            c.DataBindings.Clear()
        Next
    End Sub

    Private Sub txtMonthlyKW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonthlyKW.TextChanged
        bModified = True
    End Sub

    Private Sub txtMonthlyKW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMonthlyKW.KeyPress
        ' TBDoubleOnly gets the current text and the key code. When KeyAscii comes back as 0, the
        ' keystroke is marked handled and never reaches the box.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBDoubleOnly((txtMonthlyKW.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMonthlyKWh_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonthlyKWh.TextChanged
        bModified = True
    End Sub

    Private Sub txtMonthlyKWh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMonthlyKWh.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBDoubleOnly((txtMonthlyKWh.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMonthlyKWh_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMonthlyKWh.Validating
        With txtMonthlyKWh
            Dim iKWHs As Integer
            ' Values up to 4000 pass, so 4000 is accepted and 4001 shows the message. Setting
            ' e.Cancel keeps focus in the box until the value is lowered.
            iKWHs = SafeCInt(.Text)
            If iKWHs <= 4000 Then
                Exit Sub
            Else
                MsgBox("This estimating tool is applicable for professional cleaning facilities with an average monthly energy usage of less than or equal to 4,000 kWh.", MsgBoxStyle.Critical, "CALRENEX")
                e.Cancel = True
                txtMonthlyKWh.Focus()
                Exit Sub
            End If
        End With
    End Sub

End Class
