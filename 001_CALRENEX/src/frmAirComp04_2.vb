' Provides a Windows Forms page for editing the nameplate data of one air compressor in an air
' compressor measure, either an existing unit or its proposed replacement. DoFormDisplay stores
' the project, sponsor, site and measure IDs, looks up the install type and loads the measure from
' the working database. Setting AirCompMeasure, IsExisting or CompressorNum picks the compressor
' from Compressors or ProposedCompressors, clears every control binding and binds the controls
' again. The navigation handlers save the measure before moving between compressors, to the motor
' and control detail forms, to the operations page, or, after savings are calculated, to the
' results form. CompressorNum is one-based to callers, while m_CompressorNum is the zero-based
' list index.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Engage.Utils2
Imports System.Math
Friend Class frmAirComp04_2
	Inherits System.Windows.Forms.Form
	Private Const CalcSheet3_4B As String = "CalcSheet3_4B"

#Region "Upgrade Support "
	''' <summary>
	''' Shared default instance, created on first use and created again once the previous one has
	''' been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmAirComp04_2
	''' <summary>
	''' True only while the DefInstance getter is running the constructor.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmAirComp04_2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAirComp04_2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAirComp04_2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' These IDs are handed unchanged to every form this page opens.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
    Private m_MeasureInfo As AirCompressorMeasure
    ''' <summary>
    ''' The setter clears the old bindings before swapping compressors, so no control stays bound to
    ''' the previous object. Assigning Nothing only clears the field and leaves the current
    ''' compressor and its bindings in place.
    ''' </summary>
    Private Property AirCompMeasure() As AirCompressorMeasure
        Get
            Return m_MeasureInfo
        End Get
        Set(ByVal Value As AirCompressorMeasure)
            m_MeasureInfo = Value
            If Not m_MeasureInfo Is Nothing Then
                UnbindControls()
                m_SiteInfo = m_MeasureInfo.Site
                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo.Compressors(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If
                RebindControls()
            End If
        End Set
    End Property

    Private m_SiteInfo As AirCompressorSite
    Private m_CompressorInfo As AirCompressor
    Private m_IsExisting As Boolean
    Private m_CompressorNum As Integer
    ''' <summary>
    ''' Switching sides rebinds to the same index in the other list. The header here ignores the
    ''' install type, unlike the CompressorNum setter.
    ''' </summary>
    Public Property IsExisting() As Boolean
        Get
            Return m_IsExisting
        End Get
        Set(ByVal Value As Boolean)
            m_IsExisting = Value
            If Not m_MeasureInfo Is Nothing Then
                UnbindControls()
                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo.Compressors(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If
                RebindControls()
            End If
            If m_IsExisting Then
                lblInputHeader.Text = "Existing Compressor #" & CStr(CompressorNum) & " Nameplate Data"
            Else
                lblInputHeader.Text = "Proposed Compressor #" & CStr(CompressorNum) & " Nameplate Data"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Converts between the one-based number and the index. Setting 3 stores 2 and binds to list
    ''' entry 2, and reading gives 3 again.
    ''' </summary>
    Public Property CompressorNum() As Integer
        Get
            Return m_CompressorNum + 1
        End Get
        Set(ByVal Value As Integer)
            m_CompressorNum = Value - 1
            If Not m_MeasureInfo Is Nothing Then
                UnbindControls()
                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo.Compressors(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If
                RebindControls()
            End If
            ' For a new install the header always says Proposed, even when IsExisting is true.
            If m_IsExisting And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
                lblInputHeader.Text = "Existing Compressor #" & CStr(Value) & " Nameplate Data"
            Else
                lblInputHeader.Text = "Proposed Compressor #" & CStr(Value) & " Nameplate Data"
            End If
        End Set
    End Property

    Private fmtr As New AirCompressorFormatter

    ''' <summary>
    ''' The install type chooses the sheet number, the header wording, the range checks and which
    ''' compressors the Next and Back buttons step through.
    ''' </summary>
    Dim iInstType As GlobalVars.InstallType
    ''' <summary>
    ''' bModifiedInit is true only while the initial load runs. In step-by-step entry mode, a result
    ''' of 1 from ProcessStepByStep triggers the finish handler.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        SpcNavBar1.FinishEnabled = False
        bModifiedInit = True


        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstType = DatabaseFuncs.LookupMeasureInstallType(iCurMeasureID)


        Dim form_number As Short
        ' Existing compressors and new installs use Sheet 2. Proposed replacements for existing
        ' units use Sheet 8.
        If m_IsExisting Or iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            form_number = 2
        Else
            form_number = 8
        End If
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_AIR_COMP), "Sheet " & CStr(form_number))

        LoadData()

        bModifiedInit = False

        Me.Visible = True

        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                Call cmdOK_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the bindings before loading, and the AirCompMeasure setter binds the fresh object, so
    ''' controls never point at a half-loaded measure.
    ''' </summary>
    Private Sub LoadData()
        ' Go to a separate method for the actual loading of the measure object (used
        ' by the frmAirComp04_2b form, which gets re-launched whenver a compressor
        ' control dialog box is closed
        Dim NewMeasure As New AirCompressorMeasure
        UnbindControls()
        NewMeasure.LoadFromDB(iCurMeasureID, WorkingDatabase)
        AirCompMeasure = NewMeasure
    End Sub

    ''' <summary>
    ''' Needs a loaded measure; the handlers that call it run only while the form is showing one.
    ''' </summary>
    Private Sub SaveData()
        m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
    End Sub

	
	''' <summary>
	''' Reloads only when the measure was dropped, which the Next handler does before leaving.
	''' Returning to this page therefore picks up whatever later pages saved.
	''' </summary>
	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        PositionForm(Me, False)
        If m_MeasureInfo Is Nothing Then
            LoadData()
        End If
	End Sub
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
	
	''' <summary>
	''' The combo items are the formatter's text for each enum value. The selection handlers parse
	''' that text back, so item text must match what the formatter produces.
	''' </summary>
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        SetFormColors(Me)
        cmbCompressorType.Items.Clear()
        cmbCompressorType.Items.Add(fmtr.Format("Enum", AirCompressor.CompressorTypes.RECIPROCATING, Nothing))
        cmbCompressorType.Items.Add(fmtr.Format("Enum", AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT, Nothing))
        cmbCompressorType.Items.Add(fmtr.Format("Enum", AirCompressor.CompressorTypes.TWOSTAGE_RECIPROCATING, Nothing))
        cmbCompressorType.Items.Add(fmtr.Format("Enum", AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT, Nothing))
        cmbCompressorType.Items.Add(fmtr.Format("Enum", AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_FREE, Nothing))
        AdjustDropDownWidth(cmbCompressorType)

        cmbAfterCoolingType.Items.Clear()
        cmbAfterCoolingType.Items.Add(fmtr.Format("Enum", AirCompressor.AfterCoolingTypes.AIR_INTEGRAL, Nothing))
        cmbAfterCoolingType.Items.Add(fmtr.Format("Enum", AirCompressor.AfterCoolingTypes.AIR_SEPARATE, Nothing))
        cmbAfterCoolingType.Items.Add(fmtr.Format("Enum", AirCompressor.AfterCoolingTypes.WATER, Nothing))
        AdjustDropDownWidth(cmbAfterCoolingType)

        PositionForm(Me, False)
        SetToolTips(Me)

    End Sub
    ''' <summary>
    ''' Intercepts the window's close command. The low four bits of wParam are masked off, as
    ''' Windows requires for WM_SYSCOMMAND, and the close is dropped when HandleQueryUnload returns
    ''' False.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Int32 = &H112
        Const SC_CLOSE As Int32 = &HF060
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Text fields are bound directly to compressor properties. The two combos are not bound, so
    ''' each gets its text set and its handler called by hand. That writes the parsed value back and
    ''' refreshes the air cooler label.
    ''' </summary>
    Private Sub RebindControls()
        If Not m_CompressorInfo Is Nothing Then
            txtCompressorID.DataBindings.Add("Text", m_CompressorInfo, "CompressorID")
            txtManufacturer.DataBindings.Add("Text", m_CompressorInfo, "Manufacturer")
            txtModel.DataBindings.Add("Text", m_CompressorInfo, "Model")
            txtSerialNum.DataBindings.Add("Text", m_CompressorInfo, "SerialNum")
            cmbCompressorType.Text = fmtr.Format("Enum", m_CompressorInfo.CompressorType, Nothing)
            cmbCompressorType_SelectedIndexChanged(Me, New System.EventArgs)
            txtFullLoadKW.DataBindings.Add("Text", m_CompressorInfo, "FullLoadKW")
            txtFullLoadPressure.DataBindings.Add("Text", m_CompressorInfo, "FullLoadPressure")
            txtRatedCapacity.DataBindings.Add("Text", m_CompressorInfo, "RatedCapacity")
            cmbAfterCoolingType.Text = fmtr.Format("Enum", m_CompressorInfo.AfterCoolingType, Nothing)
            cmbAfterCoolingType_SelectedIndexChanged(Me, New System.EventArgs)
            ' These labels show enum properties as display text through the "Enum" format.
            lblOperatingMode.DataBindings.Add(New FormattedBinding("Text", m_CompressorInfo, "OperatingMode", "Enum"))
            lblControlMethod.DataBindings.Add(New FormattedBinding("Text", m_CompressorInfo, "ControlType", "Enum"))
            lblDriveMotorHP.DataBindings.Add("Text", m_CompressorInfo.DriveMotor, "HP")
        End If
    End Sub

    ''' <summary>
    ''' Walks only the form's direct child controls.
    ''' </summary>
    Private Sub UnbindControls()
        For Each ctl As Windows.Forms.Control In Me.Controls
            ClearBindings(ctl)
        Next
    End Sub


    Private Sub cmbCompressorType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompressorType.SelectedIndexChanged
        If Not m_CompressorInfo Is Nothing Then
            ' Parses using the type of the current value, so the text must name a member of that
            ' enum.
            m_CompressorInfo.CompressorType = CType(AirCompressorFormatter.Parse(m_CompressorInfo.CompressorType.GetType(), cmbCompressorType.Text), AirCompressor.CompressorTypes)
        End If
    End Sub

    Private Sub cmbAfterCoolingType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAfterCoolingType.SelectedIndexChanged
        If Not m_CompressorInfo Is Nothing Then
            m_CompressorInfo.AfterCoolingType = CType(AirCompressorFormatter.Parse(m_CompressorInfo.AfterCoolingType.GetType(), cmbAfterCoolingType.Text), AirCompressor.AfterCoolingTypes)
            ' The air cooler motor HP applies only to a separate air-cooled aftercooler. Every
            ' other type shows N/A and disables the label.
            If m_CompressorInfo.AfterCoolingType = AirCompressor.AfterCoolingTypes.AIR_SEPARATE Then
                lblAirCoolerMotorHP.Text = CStr(m_CompressorInfo.AirCoolerMotor.HP)
                lblAirCoolerMotorHP.Enabled = True
            Else
                lblAirCoolerMotorHP.Text = "N/A"
                lblAirCoolerMotorHP.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves first because the detail form loads the measure from the database itself. LoadData is
    ''' passed as a delegate so that form can reload this page's measure.
    ''' </summary>
    Private Sub cmdMotorDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotorDetails.Click
        SaveData()
        SavePosition(Me, False)
        ' The detail form receives the same side and the one-based compressor number.
        frmAirComp04_3.DefInstance.IsExisting = m_IsExisting
        frmAirComp04_3.DefInstance.CompressorNum = m_CompressorNum + 1
        frmAirComp04_3.DefInstance.ParentLoadDelegate = AddressOf LoadData
        frmAirComp04_3.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False
        frmAirComp04_3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Sub cmdControlDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControlDetails.Click
        SaveData()
        SavePosition(Me, False)
        frmAirComp04_2b.DefInstance.IsExisting = m_IsExisting
        frmAirComp04_2b.DefInstance.CompressorNum = m_CompressorNum + 1
        frmAirComp04_2b.DefInstance.ParentLoadDelegate = AddressOf LoadData
        frmAirComp04_2b.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False
        frmAirComp04_2b.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' For a proposed unit in a replacement install, water cooling must match the existing unit at
    ''' the same index. For example, existing AIR_INTEGRAL to proposed AIR_SEPARATE passes, while
    ''' existing WATER to proposed AIR_INTEGRAL is rejected.
    ''' </summary>
    Private Function CheckRanges() As Boolean
        If Not m_IsExisting And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
            If m_CompressorInfo.AfterCoolingType = AirCompressor.AfterCoolingTypes.WATER Then
                If m_MeasureInfo.Compressors(m_CompressorNum).AfterCoolingType <> AirCompressor.AfterCoolingTypes.WATER Then
                    MsgBox("The Custom Calculation Tool software cannot be used to estimate savings when replacing an air-cooled compressor with a water-cooled compressor.", MsgBoxStyle.Critical)
                    Return False
                End If
            Else
                If m_MeasureInfo.Compressors(m_CompressorNum).AfterCoolingType = AirCompressor.AfterCoolingTypes.WATER Then
                    MsgBox("The Custom Calculation Tool software cannot be used to estimate savings when replacing a water-cooled compressor with an air-cooled compressor.", MsgBoxStyle.Critical)
                    Return False
                End If
            End If
        End If
        ' Any control type other than LOAD_UNLOAD is allowed only on the two lubricant-injected
        ' rotary screw types.
        If (m_CompressorInfo.ControlType <> AirCompressor.ControlTypes.LOAD_UNLOAD) And (m_CompressorInfo.CompressorType <> AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT) And (m_CompressorInfo.CompressorType <> AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT) Then
            MsgBox(fmtr.Format("Enum", m_CompressorInfo.ControlType, Nothing) & " is not a valid control type for this compressor type.  Please edit the control details and select a different control type.", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub
    ''' <summary>
    ''' Validation runs before saving, so a failed check leaves the database untouched.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If Not CheckRequired(Me) Then Exit Sub
        If Not CheckRanges() Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        Dim i As Integer
        ' Existing units and new installs step through every compressor in order. The operations
        ' check runs after the last one.
        If m_IsExisting Or iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            If CompressorNum < m_SiteInfo.NumCompressors Then
                CompressorNum = CompressorNum + 1
            Else
                ' The first argument is true unless this is a new install.
                If Not m_MeasureInfo.CompressorOpsOK(iInstType <> GlobalVars.InstallType.NEW_INSTALL, True) Then Exit Sub
                frmAirComp04_4.DefInstance.Show()
                PushForm(Me)
                Me.Visible = False
                ' Dropping the measure makes the Activated handler reload it when this page is
                ' shown again.
                m_MeasureInfo = Nothing
                frmAirComp04_4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
            End If
        Else
            ' Searches forward for the next compressor marked for replacement. With index 0, three
            ' compressors and a replacement only at 2, the loop stops at i = 2 and CompressorNum
            ' becomes 3. If none is found, i finishes at NumCompressors and the else branch runs.
            For i = m_CompressorNum + 1 To m_SiteInfo.NumCompressors - 1
                If m_MeasureInfo.ReplacementInfo(i).HasReplacement Then Exit For
            Next
            If i < m_SiteInfo.NumCompressors Then
                CompressorNum = i + 1
            Else
                If Not m_MeasureInfo.CompressorOpsOK(False, True) Then Exit Sub
                ' Savings are calculated only after the last replaced compressor has been edited.
                m_MeasureInfo.CalcSavings(iInstType)
                Dim app_config As New AppConfig
                ' The SaveProfiles setting defaults to False. When true, the day type profiles are
                ' written to DayTypes.csv.
                If CBool(app_config.GetValue("SaveProfiles", GetType(Boolean), False)) = True Then
                    m_MeasureInfo.SaveDayTypes("DayTypes.csv")
                End If

                ' Warnings from the calculation let the user stay on this page instead of opening
                ' the results.
                If m_MeasureInfo.ReportMessages <> "" Then
                    Dim msg As String = "The following warnings were encountered while calculating measure results:" & ControlChars.NewLine & ControlChars.NewLine
                    msg &= m_MeasureInfo.ReportMessages & ControlChars.NewLine & ControlChars.NewLine
                    msg &= "Would you like to continue?"
                    If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                End If
                frmAirComp04_res.DefInstance.Show()
                PushForm(Me)
                Me.Visible = False
                m_MeasureInfo = Nothing
                frmAirComp04_res.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Saves without validation, so partial edits survive going back.
        SaveData()
        SavePosition(Me, False)
        Dim i As Integer
        ' Mirrors the Next handler. The first compressor leads back to the previous page.
        If m_IsExisting Or iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            If CompressorNum > 1 Then
                CompressorNum = CompressorNum - 1
            Else
                UnbindControls()
                GotoPrevPage(Me)
            End If
        Else
            ' Searches backward for a replaced compressor. From index 2, with a replacement only
            ' at 0, i stops at 0 and CompressorNum becomes 1. With none, i ends at -1.
            For i = m_CompressorNum - 1 To 0 Step -1
                If m_MeasureInfo.ReplacementInfo(i).HasReplacement Then Exit For
            Next
            If i >= 0 Then
                CompressorNum = i + 1
            Else
                UnbindControls()
                GotoPrevPage(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves to the working database, copies it out, then reloads so the controls rebind to freshly
    ''' loaded data.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    ''' <summary>
    ''' Saves before going home, so edits since the last save are not lost.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Opens help for this page's calculation sheet.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, CalcSheet3_4B)
    End Sub
End Class
