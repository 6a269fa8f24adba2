''' <summary>
''' Shows and edits the first of two sheets of a CO mitigation measure for parking structures,
''' binding six text boxes to the site data object of a COSensorMeasure loaded by measure ID.
''' DoFormDisplay records the project, sponsor, site and measure IDs, loads the data, and shows the
''' form, and the Load event loads it again on first display. LoadData and SaveData both drop every
''' binding before the measure object is used and then re-add them. Moving forward saves the sheet,
''' hands the same measure object to frmCOSensor2, and pushes this form onto FormStack, while Back
''' and Home use FormStack to leave. A shared default instance lets other forms reach this one
''' through DefInstance.
''' </summary>
Friend Class frmCOSensor1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Default instance returned by DefInstance; it is created lazily and replaced once disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmCOSensor1
    ''' <summary>
    ''' True only while DefInstance runs New, so the constructor knows to register itself as the
    ''' default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' The four IDs are copied in DoFormDisplay, read by LoadData and SaveData, and passed
	''' unchanged to the second sheet.
	''' </summary>
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short

    '*** MeasureForms data objects
    Dim m_COSensorMeasure As COSensorMeasure
    ''' <summary>
    ''' The object the text boxes are bound to, taken from m_COSensorMeasure.Site, so edits go
    ''' straight into the measure that SaveData writes.
    ''' </summary>
    Dim m_COSensorData As COSensorData

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception while checking the entry point is ignored, so construction always
                ' goes on to InitializeComponent.
                Try
                    '*** for the start-up form, the first instance created is the default instance
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmCOSensor1
        Get
            ' A disposed form cannot be shown again, so a closed default instance is replaced with
            ' a new one rather than returned.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCOSensor1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCOSensor1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        '*** set up the navigation bar
        SpcNavBar1.FinishEnabled = False
        ' bModifiedInit is True only while LoadData runs, which is when binding fills the text
        ' boxes and fires their TextChanged handlers.
        bModifiedInit = True

        '*** initialize the current project, sponsor, site, and measure
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        '*** put up the form header
        Call SetFormHeader(Me, "CO Mitigation for Parking Structures", "Sheet 1 of 2")

        '*** load the existing data for the form
        LoadData()
        bModifiedInit = False

        '*** show the form
        Me.Visible = True

        '*** For Step-By-Step mode, bring up one input box.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' When ProcessStepByStep returns 1, the sheet is left at once through the same path as
            ' the Next button, including its required-field check.
            If ProcessStepByStep(Me) = 1 Then cmdNextPage_Click(Me, New System.EventArgs())
        End If
    End Sub
    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub

    Private Sub frmCOSensor1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)

        ' LoadData also runs in DoFormDisplay before the form is first made visible;
        ' UnbindControls keeps this second load from adding duplicate bindings.
        LoadData()
        Call PositionForm(Me, False)

        Call SetToolTips(Me)
    End Sub

    Private Sub LoadData()
        '*** set up the site/measure IDs
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CInt(iCurSiteID), "", WorkingDatabase)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CInt(iCurMeasureID), "", WorkingDatabase)

        ' Bindings are removed before the measure object may be replaced, so no text box stays
        ' tied to an old object.
        UnbindControls()

        '*** MeasureForms initialization
        If iCurMeasureID > 0 Then
            ' A positive ID reuses the existing measure object and reloads it; an ID of 0 or less
            ' yields a new blank measure with nothing read from the database.
            If m_COSensorMeasure Is Nothing Then m_COSensorMeasure = New COSensorMeasure()
            Call m_COSensorMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
        Else
            m_COSensorMeasure = New COSensorMeasure()
        End If
        '*** don't have any UI fields not paired with data items
        m_COSensorData = m_COSensorMeasure.Site

        RebindControls()
    End Sub

    Private Sub SaveData()

        '*** Set missing/modified data array values
        If GetMissingFields(Me) <> "" Then
            ' The last argument is True when GetMissingFields returns any text and False when it
            ' returns an empty string.
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If

        '*** MeasureForms Save
        UnbindControls()
        ' The save runs with no bindings in place, and RebindControls afterwards ties the boxes to
        ' the same m_COSensorData object again.
        Call m_COSensorMeasure.SaveToDatabase(iCurMeasureID, WorkingDatabase)
        RebindControls()
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        '***exit the measure if necessary
        If Not ExitMeasure(Me) Then Exit Sub

        Call SavePosition(Me, False)
        Call FormStack.GotoPrevPage(Me)

        '*** go as far back as the main measure screen
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_1YEAR
                '***  do nothing
            Case SubmittalLevel.SUBMIT_PRELIM
                ' At the preliminary and application levels the measure screen is reopened for
                ' this measure ID after the previous page is restored.
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL
        End Select
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call SavePosition(Me, False)
        Call FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        ' After saving, the working database is copied and the form reloads so its fields show the
        ' stored values.
        Call CopyFromWorkingDB(Nothing)
        Call LoadData()
    End Sub

    Private Sub RebindControls()

        '*** MeasureForms version
        If Not (m_COSensorData Is Nothing) Then
            ' Each binding ties a box's Text to a property of the same name on m_COSensorData;
            ' with no data object the boxes stay unbound.
            txtManufacturer.DataBindings.Add("Text", m_COSensorData, "Manufacturer")
            txtModel.DataBindings.Add("Text", m_COSensorData, "Model")
            txtUnits.DataBindings.Add("Text", m_COSensorData, "Units")
            txtMotorHP.DataBindings.Add("Text", m_COSensorData, "MotorHP")
            txtMotorEfficiency.DataBindings.Add("Text", m_COSensorData, "MotorEfficiency")
            txtAnnualOpHours.DataBindings.Add("Text", m_COSensorData, "AnnualOpHours")
        End If
    End Sub
    Private Sub UnbindControls()
        Dim ctl As Control
        ' WinForms raises an error when a second binding targets the same property, so these
        ' bindings must be cleared before RebindControls runs again.
        For Each ctl In Me.Controls
            ctl.DataBindings.Clear()
        Next
    End Sub

    Private Sub txtUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnits.TextChanged

        bModified = True
    End Sub
    Private Sub txtMotorHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMotorHP.TextChanged
        bModified = True
    End Sub
    Private Sub txtMotorEfficiency_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMotorEfficiency.TextChanged
        bModified = True
    End Sub
    Private Sub txtAnnualOpHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnnualOpHours.TextChanged
        bModified = True
    End Sub
    Private Sub txtUnits_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnits.KeyPress
        ' The key is turned into its character code because the filter helpers take and return a
        ' KeyAscii value.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' The extra parentheses pass a copy of the text, so the helper can only change KeyAscii; a
        ' returned 0 makes the box swallow the key.
        Call TBIntegerOnly((txtUnits.Text), KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtAnnualOpHours_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualOpHours.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Call TBIntegerOnly((txtAnnualOpHours.Text), KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtMotorEfficiency_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMotorEfficiency.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' The two motor fields use TBDoubleOnly and the count fields use TBIntegerOnly, so only
        ' these two admit decimal values.
        Call TBDoubleOnly((txtMotorEfficiency.Text), KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtMotorHP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMotorHP.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Call TBDoubleOnly((txtMotorHP.Text), KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        '*** ensure all the required fields have a value
        If Not CheckRequired(Me) Then Exit Sub

        ' Required fields are checked first, so an incomplete sheet is neither saved nor left.
        Call SaveData()
        Call SavePosition(Me, False)

        '*** load the next form in the series
        frmCOSensor2.DefInstance.COSensorMeas = m_COSensorMeasure
        frmCOSensor2.DefInstance.Show()
        Call FormStack.PushForm(Me)
        ' The stack push and m_PrevForm are set before DoFormDisplay, so the second sheet can find
        ' its way back to this form.
        frmCOSensor2.DefInstance.m_PrevForm = Me
        Me.Visible = False
        Call frmCOSensor2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' The low four bits of a system command's WParam are masked off before comparing with
        ' SC_CLOSE; if HandleQueryUnload returns False, the message is never passed on and the
        ' window stays open.
        If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If

        MyBase.WndProc(m)
    End Sub
End Class
