' Gives the second data-entry sheet of a wastewater retrofit measure, which edits the existing
' (base) and proposed values of one measure record. DoFormDisplay stores the project, sponsor,
' site and measure IDs and calls LoadData. LoadData builds a WasteWaterMeasure, reads its info
' record into m_CurInfo and copies slot 1 and slot 2 of its arrays into the text boxes. Each
' navigation button calls SaveData before leaving, which writes the boxes back into m_CurInfo,
' saves it and updates the missing-data flag. The per-box handlers only set the shared bModified
' flag or filter keystrokes to numeric input.
Option Strict Off
Option Explicit On

Friend Class frmWasteWater2d
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Single default instance shared by every caller of DefInstance; it is rebuilt whenever it is
    ''' Nothing or has been disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmWasteWater2d
    ''' <summary>
    ''' True only while the DefInstance getter is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Reading this property always returns a live form, creating one on first use or after
    ''' disposal; the setter replaces the shared instance without checks.
    ''' </summary>
    Public Shared Property DefInstance() As frmWasteWater2d
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmWasteWater2d()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmWasteWater2d)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#Region "Form Code"

    ''' <summary>
    ''' Set by DoFormDisplay and used as database keys by LoadData, SaveData and the Finish handler,
    ''' so DoFormDisplay must run before any of them.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    ''' <summary>
    ''' Replaced on every LoadData; SaveData calls SaveToDatabase on it, so SaveData depends on
    ''' LoadData having run first.
    ''' </summary>
    Private m_WasteWaterMeasure As WasteWaterMeasure
    ''' <summary>
    ''' LoadData reads this record after LoadFromDatabase, and SaveData writes the boxes into it
    ''' before passing it to SaveToDatabase.
    ''' </summary>
    Private m_CurInfo As WasteWaterMeasure.WasteWaterInfo

    ''' <summary>
    ''' Array slot for the existing-equipment values; the boxes prefixed Ex, plus annual hours and
    ''' capacity, use it.
    ''' </summary>
    Private Const iBaseID As Short = 1
    ''' <summary>
    ''' Array slot for the proposed values; only the boxes prefixed Pr use it.
    ''' </summary>
    Private Const iPropID As Short = 2

    Public m_PrevForm As System.Windows.Forms.Form

    ''' <summary>
    ''' Back saves without the required-field check that Finish makes, so incomplete entries are
    ''' still stored and flagged as missing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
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

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

    End Sub

    ''' <summary>
    ''' Finish stops here if required fields are empty; otherwise it saves, returns to the previous
    ''' page and redisplays the first sheet with the same four IDs.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If Not CheckRequired(Me) Then Exit Sub 'Check for required keywords

        SaveData()

        SavePosition(Me, False)

        GotoPrevPage(Me)

        frmWasteWater1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' Save writes to the working database, copies it out, then reloads; unlike DoFormDisplay this
    ''' reload does not set bModifiedInit, so the TextChanged handlers run as usual while the boxes
    ''' refill.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    ''' <summary>
    ''' Restores the stored window position each time the form is activated.
    ''' </summary>
    Private Sub frmNewBoiler2c_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    ''' <summary>
    ''' Records the position whenever focus leaves, so the next Activated restores it.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
    Private Sub frmNewBoiler2c_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)

        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Intercepts the close command from the system menu or title bar so HandleQueryUnload can
    ''' decide whether the form may close.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' The low four bits of WParam are masked off because Windows uses them internally; 0xF061
        ' and 0xF060 both match SC_CLOSE.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If HandleQueryUnload(Me) Then
                MyBase.WndProc(m)
            Else
                ' Swallowing the message keeps the form open when HandleQueryUnload returns False.
                Return
            End If

        Else
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Entry point for showing this sheet; the ByRef arguments are only read. Next is disabled
    ''' because this is the final sheet.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        SpcNavBar1.NextEnabled = False

        ' bModifiedInit stays True while LoadData fills the boxes, marking the text changes as
        ' initialisation rather than user edits.
        bModifiedInit = True

        'Remember the current IDs
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        'Determine the sheet number of this data entry form
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_WASTEWATER_RETRO), _
                      "Sheet 2 of " & CStr(SheetsPerMeasure(MeasureType.TYPE_WASTEWATER_RETRO, CalcMethod.METHOD_MEASURED_SAVINGS)))

        LoadData()
        bModifiedInit = False

        Visible = True

        'If step by step was checked process this form and continue
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = MsgBoxResult.Ok Then cmdNextPage_Click(Me, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Looks up the site and measure names with filters such as "ID=5" built from the current IDs,
    ''' then refills every box from a freshly loaded record.
    ''' </summary>
    Private Sub LoadData()
        lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", WorkingDatabase)
        lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", WorkingDatabase)

        'Load the existing data entry structure
        ' Create a new waste water measure
        m_WasteWaterMeasure = New WasteWaterMeasure
        m_WasteWaterMeasure.LoadFromDatabase(iCurMeasureID, m_CurInfo)

        'Set form text boxes equal to the database values
        txtExFlowrate.Text = CStr(m_CurInfo.PEFlowrate(iBaseID))
        txtExSystemHeadFT.Text = CStr(m_CurInfo.PESystemHeadFT(iBaseID))
        txtExFluidGravity.Text = CStr(m_CurInfo.PEFluidGravity(iBaseID))
        txtExBlowerEffcy.Text = CStr(m_CurInfo.PEPumpEffcy(iBaseID))
        txtExMotorEffcy.Text = CStr(m_CurInfo.PEMotorEffcy(iBaseID))
        txtAnnualHours.Text = CStr(m_CurInfo.PEAnnualHours(iBaseID))
        txtCapacity.Text = CStr(m_CurInfo.PECapacity(iBaseID))

        ' Proposed values have no annual hours or capacity box; only the base slot of those arrays
        ' is shown or saved.
        txtPrSystemHeadFT.Text = CStr(m_CurInfo.PESystemHeadFT(iPropID))
        txtPrFluidGravity.Text = CStr(m_CurInfo.PEFluidGravity(iPropID))
        txtPrBlowerEffcy.Text = CStr(m_CurInfo.PEPumpEffcy(iPropID))
        txtPrMotorEffcy.Text = CStr(m_CurInfo.PEMotorEffcy(iPropID))
        txtPrFlowrate.Text = CStr(m_CurInfo.PEFlowrate(iPropID))

        ' Trim drops the leading and trailing spaces of the stored description.
        txtDescription.Text = Trim(m_CurInfo.PEDescription)
    End Sub

    ''' <summary>
    ''' Copies every box into m_CurInfo, saves the record, then records whether any required box is
    ''' still blank.
    ''' </summary>
    Private Sub SaveData()
        ' SafeCDbl uses the current culture and gives 0 for empty or non-numeric text, so a blank
        ' box is saved as zero.
        m_CurInfo.PEFlowrate(iBaseID) = Utils.SafeCDbl(txtExFlowrate.Text)
        m_CurInfo.PESystemHeadFT(iBaseID) = Utils.SafeCDbl(txtExSystemHeadFT.Text)
        m_CurInfo.PEFluidGravity(iBaseID) = Utils.SafeCDbl(txtExFluidGravity.Text)
        m_CurInfo.PEPumpEffcy(iBaseID) = Utils.SafeCDbl(txtExBlowerEffcy.Text)
        m_CurInfo.PEMotorEffcy(iBaseID) = Utils.SafeCDbl(txtExMotorEffcy.Text)
        m_CurInfo.PEAnnualHours(iBaseID) = Utils.SafeCDbl(txtAnnualHours.Text)
        m_CurInfo.PECapacity(iBaseID) = Utils.SafeCDbl(txtCapacity.Text)

        m_CurInfo.PESystemHeadFT(iPropID) = Utils.SafeCDbl(txtPrSystemHeadFT.Text)
        m_CurInfo.PEFluidGravity(iPropID) = Utils.SafeCDbl(txtPrFluidGravity.Text)
        m_CurInfo.PEPumpEffcy(iPropID) = Utils.SafeCDbl(txtPrBlowerEffcy.Text)
        m_CurInfo.PEMotorEffcy(iPropID) = Utils.SafeCDbl(txtPrMotorEffcy.Text)
        m_CurInfo.PEFlowrate(iPropID) = Utils.SafeCDbl(txtPrFlowrate.Text)

        m_CurInfo.PEDescription = txtDescription.Text
        ' Verify that there are no blank fields

        m_WasteWaterMeasure.SaveToDatabase(iCurMeasureID, m_CurInfo)

        ' A non-empty result from GetMissingFields means at least one required box is blank, and
        ' the measure is flagged as having missing data; an empty result clears the flag.
        If Utils.GetMissingFields(Me) <> "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If

    End Sub

    ''' <summary>
    ''' The handler names do not always match their controls; this one handles txtExSystemHeadFT.
    ''' Every TextChanged handler here only sets the shared bModified flag.
    ''' </summary>
    Private Sub txtExMotorHP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExSystemHeadFT.TextChanged
        bModified = True
    End Sub

    Private Sub txtExFluidGravity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExFluidGravity.TextChanged
        bModified = True
    End Sub

    Private Sub txtExBlowerEffcy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExBlowerEffcy.TextChanged
        bModified = True
    End Sub

    Private Sub txtExMotorEffcy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExMotorEffcy.TextChanged
        bModified = True
    End Sub

    Private Sub txtExFlowrate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExFlowrate.TextChanged
        bModified = True
    End Sub

    Private Sub txtPrFlowrate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrFlowrate.TextChanged
        bModified = True
    End Sub

    'UPGRADE_WARNING: Event txtPrMotorHP.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrMotorHP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrSystemHeadFT.TextChanged
        bModified = True
    End Sub

    'UPGRADE_WARNING: Event txtPrFluidGravity.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrFluidGravity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrFluidGravity.TextChanged
        bModified = True
    End Sub

    'UPGRADE_WARNING: Event txtPrBlowerEffcy.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrBlowerEffcy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrBlowerEffcy.TextChanged
        bModified = True
    End Sub

    'UPGRADE_WARNING: Event txtPrMotorEffcy.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrMotorEffcy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrMotorEffcy.TextChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' Every KeyPress handler follows one pattern: TBDoubleOnly inspects the key against the
    ''' current text and sets KeyAscii to 0 to reject it, and e.Handled then discards the keystroke.
    ''' </summary>
    Private Sub txtExMotorHP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExSystemHeadFT.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' The parentheses pass a copy of the text, so TBDoubleOnly cannot change the box contents
        ' and can only change KeyAscii.
        TBDoubleOnly((txtExSystemHeadFT.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub


    ''' <summary>
    ''' Same numeric filter as above, applied to the base fluid gravity box.
    ''' </summary>
    Private Sub txtExFluidGravity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExFluidGravity.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)


        TBDoubleOnly((txtExFluidGravity.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub txtExBlowerEffcy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExBlowerEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        TBDoubleOnly((txtExBlowerEffcy.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub txtExMotorEffcy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExMotorEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        TBDoubleOnly((txtExMotorEffcy.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Same numeric filter, applied to the base flow-rate box.
    ''' </summary>
    Private Sub txtExFlowrate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExFlowrate.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)


        TBDoubleOnly((txtExFlowrate.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Despite its name, this filters the proposed system head box.
    ''' </summary>
    Private Sub txtPrMotorHP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrSystemHeadFT.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        TBDoubleOnly((txtPrSystemHeadFT.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub txtPrFluidGravity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrFluidGravity.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)


        TBDoubleOnly((txtPrFluidGravity.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub txtPrBlowerEffcy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrBlowerEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        TBDoubleOnly((txtPrBlowerEffcy.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub txtPrMotorEffcy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrMotorEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        TBDoubleOnly((txtPrMotorEffcy.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Same numeric filter, applied to the proposed flow-rate box.
    ''' </summary>
    Private Sub txtPrFlowrate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrFlowrate.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        TBDoubleOnly((txtPrFlowrate.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True
    End Sub


    ''' <summary>
    ''' The description has a change flag but no KeyPress filter, so it accepts any text.
    ''' </summary>
    Private Sub txtDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        bModified = True
    End Sub


    Private Sub txtAnnualHours_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnnualHours.TextChanged
        bModified = True
    End Sub

    Private Sub txtCapacity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapacity.TextChanged
        bModified = True
    End Sub


    ''' <summary>
    ''' Annual hours is filtered to numeric input here and range-checked again on Validating.
    ''' </summary>
    Private Sub txtAnnualHours_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualHours.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)


        TBDoubleOnly((txtAnnualHours.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub txtCapacity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapacity.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        TBDoubleOnly((txtCapacity.Text), KeyAscii)

        If KeyAscii = 0 Then e.Handled = True
    End Sub


    ''' <summary>
    ''' If SafeMaxDateTime rejects the text as an hours value, focus returns to the box; e.Cancel is
    ''' left unchanged, so refocusing is the only effect.
    ''' </summary>
    Private Sub txtAnnualHours_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAnnualHours.Validating
        If Not SafeMaxDateTime(DateTimeType.HOURS_INPUT, txtAnnualHours.Text) Then
            txtAnnualHours.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Capacity gets no check when it loses focus; only the KeyPress filter limits its input.
    ''' </summary>
    Private Sub txtCapacity_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCapacity.Validating

    End Sub


#End Region
End Class
