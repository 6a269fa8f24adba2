''' <summary>
''' Edits the first sheet of a pumping-system measure and passes the user on to the second sheet.
''' DoFormDisplay stores the project, sponsor, site and measure IDs, fills the city list and calls
''' LoadData, which reads a PumpSystemMeasure from WorkingDatabase and binds its Site's text fields
''' to the text boxes. The three combo boxes are not data-bound; their SelectedIndexChanged handlers
''' copy the selection into m_SiteInfo, and RebindControls calls them once by hand. Bindings must be
''' cleared before each load or save and added again afterwards. Next runs CheckFatal, then
''' CheckFields, saves, and hands the same IDs to PumpSystem2; Home and Save also save.
''' </summary>
Friend Class PumpSystem1
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As PumpSystem1
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As PumpSystem1
        Get
            ' A disposed instance is replaced, so a form that has been closed is rebuilt on the
            ' next access instead of being reused.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PumpSystem1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As PumpSystem1)
            m_vb6FormDefInstance = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The IDs received by DoFormDisplay, kept so they can be passed on to PumpSystem2 and to the
    ''' measure-data form.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short

    Private m_MeasureInfo As PumpSystemMeasure
    Private m_SiteInfo As PumpSystemSite
    Private iInstType As GlobalVars.InstallType

    ''' <summary>
    ''' Turns the stored pump-system-type enum value into the text shown in cmbPumpSystemType.
    ''' </summary>
    Private fmtr As New PumpSystemFormatter
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, _
            ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' Finish stays off on this sheet; its click handler does nothing.
        Me.SpcNavBar1.FinishEnabled = False

        ' Initialize To-Do Button.
        bModifiedInit = True

        ' Get the initialization parameters and verify the database connection.
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        ' Reads the install type for this measure from the database.
        iInstType = LookupMeasureInstallType(iCurMeasureID)

        ' Fill the weather zone list.
        Utils.LoadComboBoxItems(cmbCity, "Name", "WeatherZone", "ORDER BY ID")

        SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_PUMPING_SYSTEM), "Sheet 1")
        lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
        lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)

        LoadData()

        ' Reset the to-do flag
        bModifiedInit = False
        Me.Visible = True

        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' In step-by-step mode a return value of 1 advances straight away through the normal
            ' Next path, including both validation passes.
            If ProcessStepByStep(Me) = 1 Then cmdNextPage_Click(Me, New System.EventArgs())
        End If
    End Sub

    Private Sub LoadData()
        ' Clearing first is required because adding a second binding for the same Text property of
        ' a control throws.
        UnbindControls()
        m_MeasureInfo = New PumpSystemMeasure()
        m_MeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        ' The controls bind to this site object, so edits made on the form land in the measure
        ' loaded here.
        m_SiteInfo = m_MeasureInfo.Site
        RebindControls()
    End Sub


    Private Sub SaveData()
        ' The bindings are dropped for the save and added again afterwards, which also re-syncs
        ' the combo boxes from the saved values.
        UnbindControls()
        m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
        RebindControls()
    End Sub
    Private Sub PumpSystem1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
        ' m_MeasureInfo is Nothing after Next has passed control to PumpSystem2, so returning to
        ' this form reloads fresh data.
        If m_MeasureInfo Is Nothing Then LoadData()
    End Sub

    Private Sub PumpSystem1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub PumpSystem1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors while coloring, positioning or adding tooltips are ignored so the form still
        ' loads.
        On Error Resume Next
        ' Set form colors.
        SetFormColors(Me)
        ' Position form.
        PositionForm(Me, False)

        ' Set the tooltips.
        SetToolTips(Me)
    End Sub


    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' System close command: let the query-unload handler cancel it.
        If m.Msg = 274 AndAlso (m.WParam.ToInt32() And 65520) = 61536 AndAlso Not HandleQueryUnload(Me) Then
            ' Returning without calling the base handler discards the close message, so the form
            ' stays open.
            Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub


    Private Sub RebindControls()
        ' Does nothing before a measure has loaded; the combo handlers make the same check.
        If Not m_SiteInfo Is Nothing Then
            txtPumpSystemName.DataBindings.Add("Text", m_SiteInfo, "Name")
            txtFluidType.DataBindings.Add("Text", m_SiteInfo, "FluidType")
            txtFluidTemp.DataBindings.Add(New FormattedBinding("Text", m_SiteInfo, "FluidTemp", "0.0"))
            txtFluidSpecificGravity.DataBindings.Add("Text", m_SiteInfo, "FluidSpecificGravity")
            txtFlow.DataBindings.Add("Text", m_SiteInfo, "Flow")
            txtSupplyPressure.DataBindings.Add("Text", m_SiteInfo, "SupplyPressure")
            txtTotalDevHead.DataBindings.Add("Text", m_SiteInfo, "TotalDevelopedHead")
            txtStaticHead.DataBindings.Add("Text", m_SiteInfo, "StaticHead")
            ' Setting the text and then calling the handler directly makes sure the visibility
            ' rules and m_SiteInfo are updated even when the selection did not change and no event
            ' fires.
            cmbPumpSystemType.Text = fmtr.Format("Enum", m_SiteInfo.PumpSystemType, Nothing)
            cmbPumpSystemType_SelectedIndexChanged(Me, New EventArgs())
            ' NumPumps is counted from 1 and the list index from 0, so 3 pumps selects index 2,
            ' and 0 gives -1, meaning no selection, which CheckFatal rejects.
            cmbNumPumps.SelectedIndex = m_SiteInfo.NumPumps - 1
            cmbNumPumps_SelectedIndexChanged(Me, New EventArgs())
            ' City is stored as its list position plus one, matching cmbNumPumps; index 0 is the
            ' first WeatherZone row by ID.
            cmbCity.SelectedIndex = m_SiteInfo.City - 1
            cmbCity_SelectedIndexChanged(Me, New EventArgs())
        End If
    End Sub

    Private Sub UnbindControls()
        ' Only the form's top-level controls are visited.
        For Each c As Control In Controls
            c.DataBindings.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Collects warnings that the user may override; returns True when there are none or when the
    ''' user answers Yes.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim bFormOK As Boolean
        ' Check Fields
        Dim c As System.Windows.Forms.Control
        Dim AllControls() As Object
        Dim AllLabels() As String
        Dim i As Integer
        Dim bChecked As Boolean
        Dim sMsg, sWarning, sQuery As String
        Dim iResult As MsgBoxResult


        'Define a list of all these controls
        AllControls = New Object() {txtPumpSystemName, txtFluidType, cmbPumpSystemType, cmbCity, _
            cmbNumPumps, txtFluidTemp, txtFluidSpecificGravity, txtFlow, txtTotalDevHead, txtStaticHead}
        ' Define a list of field names
        AllLabels = New String() {"Pump System Name", "Fluid Type", "Pump System Type", "Pump System City", _
            "Number of Pumps", "Fluid Temperature", "Fluid Specific Gravity", "Flow (gpm)", "Total Developed Head (ft.)", "Static Head (ft.)"}

        ' Check Fields
        sWarning = "" ' Concantenate a list of warning messages into one warning string.

        For i = LBound(AllControls) To UBound(AllControls)
            c = AllControls(i)
            ' Is the parent group visible and the control enabled?
            bChecked = c.Parent.Visible And c.Enabled And c.Visible
            ' Is it empty?
            If bChecked And IsControlEmpty(c) Then
                ' Each entry starts with a comma, for example ",Flow (gpm); Blank Field,Fluid
                ' Temperature; Range from 32°F to 200°F." This works because no label or message
                ' text contains a comma.
                sWarning = sWarning & "," & AllLabels(i) & "; Blank Field"
            End If
        Next i
        ' Fluid Temperature
        If 32 > m_SiteInfo.FluidTemp OrElse m_SiteInfo.FluidTemp > 200 Then
            sWarning = sWarning & ",Fluid Temperature; Range from 32°F to 200°F."
        End If


        ' Fluid Specific Gravity
        If 0.5 > m_SiteInfo.FluidSpecificGravity OrElse m_SiteInfo.FluidSpecificGravity > 1.5 Then
            sWarning = sWarning & ",Fluid Specific Gravity; Range from 0.5 to 1.5."
        End If


        If sWarning <> "" Then


            sMsg = "The following warning(s) were found:"
            sQuery = vbCrLf & "Would you like to continue anyway?"
            ' Remove the extra comma
            sWarning = Mid(sWarning, 2)
            ' Convert commas into carriage returns
            sWarning = vbCrLf & vbTab & Replace(sWarning, ",", vbCrLf & vbTab)
            iResult = MsgBox(sMsg & sWarning & sQuery, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "CALRENEX")
            bFormOK = iResult = MsgBoxResult.Yes
        Else
            bFormOK = True
        End If
        Return bFormOK


    End Function

    ''' <summary>
    ''' Checks errors that cannot be overridden. It stops at the first failure, shows it, focuses
    ''' the field and returns False, so the order of the checks decides which error is reported.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim sMsg As String
        If cmbPumpSystemType.SelectedIndex = -1 Then
            sMsg = "You must select a Pump System Type before continuing."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            cmbPumpSystemType.Focus()
            Return False
        End If

        If cmbNumPumps.SelectedIndex = -1 Then
            sMsg = "You must select Number of Pumps before continuing."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            cmbNumPumps.Focus()
            Return False
        End If

        If cmbCity.SelectedIndex = -1 Then
            sMsg = "You must select a city before continuing."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            cmbCity.Focus()
            Return False
        End If

        ' Flow
        If m_SiteInfo.Flow <= 0 Then
            sMsg = "Flow must be greater than zero."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            txtFlow.Focus()
            Return False
        End If

        ' Total Developed Head
        If txtTotalDevHead.Visible AndAlso m_SiteInfo.TotalDevelopedHead <= 0 Then
            sMsg = "Total Developed Head must be greater than zero."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            txtTotalDevHead.Focus()
            Return False
        End If

        ' Supply Pressure
        If txtSupplyPressure.Visible Then
            Dim iMaxSupplyPressure As Integer = 500
            ' Index 0 allows up to 2000 psig and other types allow 500; for example, 1500 passes
            ' for index 0 but would fail with the 500 limit.
            If cmbPumpSystemType.SelectedIndex = 0 Then iMaxSupplyPressure = 2000
            If m_SiteInfo.SupplyPressure <= 0 OrElse m_SiteInfo.SupplyPressure > iMaxSupplyPressure Then
                sMsg = "Supply Pressure must be greater than 0 and less than or equal to " & iMaxSupplyPressure & " psig."
                MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
                txtSupplyPressure.Focus()
                Return False
            End If
        End If

        ' Static Head
        If txtStaticHead.Visible AndAlso m_SiteInfo.StaticHead < 0 Then
            sMsg = "Static Head must be equal or greater than zero."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            txtStaticHead.Focus()
            Return False
        End If

        ' Total Developed Head > Static Head
        If txtTotalDevHead.Visible AndAlso m_SiteInfo.TotalDevelopedHead <= m_SiteInfo.StaticHead Then
            sMsg = "Total Developed Head must be greater than Static Head."
            MsgBox(sMsg, MsgBoxStyle.Critical, "CALRENEX")
            txtStaticHead.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub cmbNumPumps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumPumps.SelectedIndexChanged

        If Not m_SiteInfo Is Nothing Then
            ' The index is shifted to a 1-based count; no selection (-1) stores 0.
            m_SiteInfo.NumPumps = CInt(cmbNumPumps.SelectedIndex + 1)
        End If
    End Sub


    Private Sub cmbPumpSystemType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPumpSystemType.SelectedIndexChanged
        ' Positive Displacement?
        lblSupplyPressure.Visible = cmbPumpSystemType.SelectedIndex = 0
        txtSupplyPressure.Visible = cmbPumpSystemType.SelectedIndex = 0

        ' Centrifical?
        lblTotalDevelopedHead.Visible = cmbPumpSystemType.SelectedIndex = 1
        txtTotalDevHead.Visible = cmbPumpSystemType.SelectedIndex = 1
        lblStaticHead.Visible = cmbPumpSystemType.SelectedIndex = 1
        txtStaticHead.Visible = cmbPumpSystemType.SelectedIndex = 1

        If Not m_SiteInfo Is Nothing Then
            ' The combo text is parsed back into the type of the existing PumpSystemType value and
            ' stored as an integer.
            m_SiteInfo.PumpSystemType = CInt(PumpSystemFormatter.Parse(m_SiteInfo.PumpSystemType.GetType(), cmbPumpSystemType.Text))
        End If
    End Sub
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Home saves without running CheckFatal or CheckFields.
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Saves to the working database, copies from it, then reloads so the controls show the
        ' stored values.
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' When ExitMeasure returns False the user stays on this form.
        If Not ExitMeasure(Me) Then Exit Sub
        SavePosition(Me, False)
        GotoPrevPage(Me)
        ' Only the preliminary and application levels reopen the measure-data form; the 1-year and
        ' install levels do nothing more here.
        Select Case GlobalVars.iSubmitLevel
            Case SubmittalLevel.SUBMIT_1YEAR
            Case SubmittalLevel.SUBMIT_PRELIM
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL
        End Select
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Marked as modified even when the checks below stop the move.
        bModified = True

        If Not CheckFatal() Then Exit Sub
        If Not CheckFields() Then Exit Sub
        ' Values typed into the boxes are already in m_SiteInfo through the bindings; they are
        ' written to the database only after both checks pass.
        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        ' PumpSystem2 starts at its first pump, and both values are set before its DoFormDisplay
        ' runs.
        PumpSystem2.DefInstance.IsExisting = True
        PumpSystem2.DefInstance.PumpNum = 1
        PushForm(Me)
        ' Dropping the measure makes the Activated handler reload it when the user comes back to
        ' this sheet.
        m_MeasureInfo = Nothing
        PumpSystem2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Me.Visible = False

    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
        'not used, but required by event system.
    End Sub


    Private Sub cmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        ' Also set by the direct call from RebindControls during loading.
        bModified = True

        If Not m_SiteInfo Is Nothing Then
            m_SiteInfo.City = CInt(cmbCity.SelectedIndex + 1)
        End If
    End Sub

End Class
