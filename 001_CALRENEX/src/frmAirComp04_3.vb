' Edits the drive motor and the separate air-cooler motor of one compressor, either existing or
' proposed, that belongs to an air compressor measure. DoFormDisplay stores the record ids, looks
' up the install type and calls LoadData, which reads the measure from WorkingDatabase and assigns
' it through AirCompMeasure. That setter, like the IsExisting and CompressorNum setters, picks the
' compressor, takes its two motor objects, refills the HP list and rebinds the controls. Text
' boxes are data-bound to the motors, while combo handlers write their values in directly and
' refresh the EPACT labels. The navigation handlers save the whole measure, notify the parent
' through ParentLoadDelegate and leave through FormStack.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class frmAirComp04_3
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Ids of the record being edited, copied from DoFormDisplay's arguments; only iCurMeasureID is
	''' used to load and save.
	''' </summary>
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	''' <summary>
	''' Stays Nothing until LoadData runs, so Form_Activated uses it to tell whether data has been
	''' loaded.
	''' </summary>
	Dim m_MeasureInfo As AirCompressorMeasure
	Dim m_CompressorInfo As AirCompressor
	''' <summary>
	''' Motor objects that the controls edit in place, so SaveData sees every change without copying
	''' it back.
	''' </summary>
	Dim m_CompressorMotor As AirCompressorMotor

	Dim m_AirCoolerMotor As AirCompressorMotor

	Dim m_IsExisting As Boolean
	''' <summary>
	''' Zero-based index, while the public CompressorNum property is one-based.
	''' </summary>
	Dim m_CompressorNum As Integer
	Public Delegate Sub LoadDataSub()
	''' <summary>
	''' Called after each save so the parent form can reload; the navigation handlers set it to
	''' Nothing before leaving the page.
	''' </summary>
	Public ParentLoadDelegate As LoadDataSub


	' installation type
	Dim iInstType As GlobalVars.InstallType

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmAirComp04_3
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form whenever none exists yet or the last one has been disposed, so callers
	''' always get a usable instance.
	''' </summary>
	Public Shared Property DefInstance() As frmAirComp04_3
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAirComp04_3()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAirComp04_3)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Private Sub cmbHP_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbHP.SelectedIndexChanged
		' HP is an input to the EPACT lookup, so the label is refreshed after each change.
		m_CompressorMotor.HP = Utils.SafeCDbl(cmbHP.Text)
		SetEpactEff()

	End Sub

	Private Sub cmbSpeed_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbSpeed.SelectedIndexChanged
		m_CompressorMotor.Speed = Utils.SafeCDbl(cmbSpeed.Text)
		SetEpactEff()
	End Sub
	Private Sub cmbServiceFactor_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbServiceFactor.SelectedIndexChanged
		' Service factor is not passed to GetEpactEff, so no refresh is needed here.
		m_CompressorMotor.ServiceFactor = Utils.SafeCDbl(cmbServiceFactor.Text)
	End Sub

	Private Sub cmbEnclosureType_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbEnclosureType.SelectedIndexChanged
		' Enclosure type is stored as the combo's index, and RebindControls sets the index from
		' it, so the item order must match the stored codes.
		m_CompressorMotor.EnclosureType = cmbEnclosureType.SelectedIndex
		SetEpactEff()
	End Sub
	Private Sub cmbAirHP_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbAirHP.SelectedIndexChanged
		m_AirCoolerMotor.HP = Utils.SafeCDbl(cmbAirHP.Text)
		SetAirEpactEff()

	End Sub

	Private Sub cmbAirSpeed_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbAirSpeed.SelectedIndexChanged
		m_AirCoolerMotor.Speed = Utils.SafeCDbl(cmbAirSpeed.Text)
		SetAirEpactEff()
	End Sub
	Private Sub cmbAirServiceFactor_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbAirServiceFactor.SelectedIndexChanged
		m_AirCoolerMotor.ServiceFactor = Utils.SafeCDbl(cmbAirServiceFactor.Text)
	End Sub

	Private Sub cmbAirEnclosureType_SelectedIndexChanged( _
	ByVal eventSender As System.Object, _
	ByVal eventArgs As System.EventArgs) _
	Handles cmbAirEnclosureType.SelectedIndexChanged
		m_AirCoolerMotor.EnclosureType = cmbAirEnclosureType.SelectedIndex
		SetAirEpactEff()
	End Sub

	''' <summary>
	''' bModifiedInit is held True while the controls are filled and reset to False once loading is
	''' done.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim SheetNum As Short
		SpcNavBar1.FinishEnabled = False
		GlobalVars.bModifiedInit = True

		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		iInstType = DatabaseFuncs.LookupMeasureInstallType(iCurMeasureID)

		' Re-assigning the property re-runs its setter, so the header label reflects the install
		' type looked up on the previous line.
		IsExisting = IsExisting
		' Existing compressor gives sheet 4; proposed on a new install gives 4; proposed on any
		' other install type gives 10.
		If m_IsExisting = True Or iInstType = GlobalVars.InstallType.NEW_INSTALL Then
			SheetNum = 4
		Else
			SheetNum = 10
		End If
		' set form title considering installation and replacement types
		'this is sheet 4 for existing/new install; sheet 10 for replacement
		Utils.SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_AIR_COMP), "Sheet " & SheetNum)

		' load draft data in forms controls
		LoadData()
		bModifiedInit = False
		Visible = True

		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = vbOK Then
				cmdOK_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	''' <summary>
	''' Bindings to the old motors are cleared first, and the property setter then selects the
	''' compressor and rebinds to the fresh objects.
	''' </summary>
	Private Sub LoadData()
		Dim newMeasure As New AirCompressorMeasure
		UnbindControls()

		' set it to an empty record; then try to load from database
		'   if it is not there then it is a new record
		newMeasure.LoadFromDB(iCurMeasureID, WorkingDatabase)

		AirCompMeasure = newMeasure

	End Sub
	''' <summary>
	''' Saves the whole measure; the bound controls and combo handlers have already updated its
	''' motor objects in place.
	''' </summary>
	Private Sub SaveData()
		'   Update the database with the information from the form
		m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)

		If ParentLoadDelegate IsNot Nothing Then
			ParentLoadDelegate()
		End If

	End Sub

	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me, False)

		' Loads the data if the form is activated before DoFormDisplay has run.
		If m_MeasureInfo Is Nothing Then
			LoadData()
		End If


	End Sub
	Private Sub Form_Deactivate( _
	ByVal sender As Object, _
	ByVal e As System.EventArgs) _
 Handles MyBase.Deactivate
		Utils.SavePosition(Me, False)
	End Sub

	Private Sub Form_Load( _
ByVal eventSender As System.Object, _
ByVal eventArgs As System.EventArgs) _
Handles MyBase.Load

		Utils2.SetFormColors(Me)

		Utils.PositionForm(Me, False)

		FormStack.SetToolTips(Me)

	End Sub


	''' <summary>
	''' Catches a close from the title bar or system menu; the low four bits of WParam are masked
	''' off before the command is compared.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		Const WM_SYSCOMMAND As Integer = &H112
		Const SC_CLOSE As Integer = &HF060

		' check for WM_SYSCOMMAND message with the SC_CLOSE system command.
		If ((m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE)) Then
			' Returning without calling the base WndProc swallows the message, so the form stays
			' open.
			If Utils.HandleQueryUnload(Me) = False Then
				' if handle query unload is false then just exit the procedure.
				Exit Sub
			End If

		End If

		MyBase.WndProc(m)
	End Sub


	''' <summary>
	''' An existing compressor comes from the measure's default indexer and a proposed one from
	''' ProposedCompressors. The motors and the HP list are refreshed only when a compressor is
	''' found.
	''' </summary>
	Private Property AirCompMeasure() As AirCompressorMeasure
		Get
            Return m_MeasureInfo
        End Get
		Set(ByVal aAirCompMeasure As AirCompressorMeasure)
            m_MeasureInfo = aAirCompMeasure
            If Not (m_MeasureInfo Is Nothing) Then
                UnbindControls()
                ' create the compressor Info for display
                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If

                ' creat the compressor motor object for existing and proposed data
                If Not m_CompressorInfo Is Nothing Then
                    m_CompressorMotor = m_CompressorInfo.DriveMotor
                    m_AirCoolerMotor = m_CompressorInfo.AirCoolerMotor
                    ReloadHP()
                End If
                RebindControls()

            End If
        End Set
	End Property

	''' <summary>
	''' The header says "Existing" only when the flag is set and the install type is not
	''' NEW_INSTALL, so the existing flag on a new install still shows "Proposed".
	''' </summary>
	Public Property IsExisting() As Boolean
		Get
                Return m_IsExisting
        End Get
		Set(ByVal aIsExisting As Boolean)
            m_IsExisting = aIsExisting
            If Not (m_MeasureInfo Is Nothing) Then
                UnbindControls()
                ' create the compressor Info for display
                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If

                ' creat the compressor motor object for existing and proposed data
                If Not m_CompressorInfo Is Nothing Then
                    m_CompressorMotor = m_CompressorInfo.DriveMotor
                    m_AirCoolerMotor = m_CompressorInfo.AirCoolerMotor
                    ReloadHP()
                End If
                RebindControls()

            End If
            If m_IsExisting And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
                lblInputHeader.Text = "Existing Compressor #" & CompressorNum & " Drive Motor"
            Else
                lblInputHeader.Text = "Proposed Compressor #" & CompressorNum & " Drive Motor"
            End If


        End Set
	End Property
	''' <summary>
	''' Setting 1 stores index 0, and the getter then returns 1 again.
	''' </summary>
	Public Property CompressorNum() As Integer
		Get
            Return m_CompressorNum + 1
        End Get
		Set(ByVal aCompressorNum As Integer)
            m_CompressorNum = aCompressorNum - 1
            If Not (m_MeasureInfo Is Nothing) Then
                UnbindControls()
                ' create the compressor Info for display
                If m_IsExisting Then
                    m_CompressorInfo = m_MeasureInfo(m_CompressorNum)
                Else
                    m_CompressorInfo = m_MeasureInfo.ProposedCompressors(m_CompressorNum)
                End If

                ' creat the compressor motor object for existing and proposed data
                If Not m_CompressorInfo Is Nothing Then
                    m_CompressorMotor = m_CompressorInfo.DriveMotor
                    m_AirCoolerMotor = m_CompressorInfo.AirCoolerMotor
                    ReloadHP()
                End If
                RebindControls()

            End If
            If m_IsExisting And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
                lblInputHeader.Text = "Existing Compressor #" & aCompressorNum & " Drive Motor"
            Else
                lblInputHeader.Text = "Proposed Compressor #" & aCompressorNum & " Drive Motor"
            End If

        End Set
	End Property
	''' <summary>
	''' After setting each combo, the code calls its handler directly so the motor value and the
	''' EPACT label are updated even when setting Text does not change the selected index.
	''' </summary>
	Private Sub RebindControls()
		Dim motorFmt As New AirCompressorFormatter

		If Not m_CompressorMotor Is Nothing Then
			txtManufacturer.DataBindings.Add("Text", m_CompressorMotor, "Manufacturer")
			txtModel.DataBindings.Add("Text", m_CompressorMotor, "Model")
			txtEfficiency.DataBindings.Add("Text", m_CompressorMotor, "Efficiency")

			cmbHP.Text = CStr(m_CompressorMotor.HP)
			cmbHP_SelectedIndexChanged(Me, New System.EventArgs())

			cmbSpeed.Text = CStr(m_CompressorMotor.Speed)
			cmbSpeed_SelectedIndexChanged(Me, New System.EventArgs())

			cmbServiceFactor.Text = CStr(m_CompressorMotor.ServiceFactor)
			cmbServiceFactor_SelectedIndexChanged(Me, New System.EventArgs())

			cmbEnclosureType.SelectedIndex = m_CompressorMotor.EnclosureType
			cmbEnclosureType_SelectedIndexChanged(Me, New System.EventArgs())

			SetEpactEff()
		End If

		' Air-cooler bindings are added whenever the motor exists, even while its panel is hidden.
		If Not m_AirCoolerMotor Is Nothing Then
			txtAirManufacturer.DataBindings.Add("Text", m_AirCoolerMotor, "Manufacturer")
			txtAirModel.DataBindings.Add("Text", m_AirCoolerMotor, "Model")
			txtAirEfficiency.DataBindings.Add("Text", m_AirCoolerMotor, "Efficiency")

			cmbAirHP.Text = CStr(m_AirCoolerMotor.HP)
			cmbAirHP_SelectedIndexChanged(Me, New System.EventArgs())

			cmbAirSpeed.Text = CStr(m_AirCoolerMotor.Speed)
			cmbAirSpeed_SelectedIndexChanged(Me, New System.EventArgs())

			cmbAirServiceFactor.Text = CStr(m_AirCoolerMotor.ServiceFactor)
			cmbAirServiceFactor_SelectedIndexChanged(Me, New System.EventArgs())

			cmbAirEnclosureType.SelectedIndex = m_AirCoolerMotor.EnclosureType
			cmbAirEnclosureType_SelectedIndexChanged(Me, New System.EventArgs())

			SetAirEpactEff()
		End If

		If Not m_CompressorInfo Is Nothing Then
			' The air-cooler panel is shown only for the AIR_SEPARATE after-cooling type.
			If m_CompressorInfo.AfterCoolingType = AirCompressor.AfterCoolingTypes.AIR_SEPARATE Then
				pnlAirCooler.Visible = True
			Else
				pnlAirCooler.Visible = False
			End If
		End If

	End Sub

	''' <summary>
	''' DataBindings.Add throws if a property is already bound, so this must run before
	''' RebindControls. The panel is cleared separately because Me.Controls lists only the form's
	''' direct children.
	''' </summary>
	Private Sub UnbindControls()
		Dim ctl As Control

		For Each ctl In Me.Controls
			ctl.DataBindings.Clear()
		Next
		For Each ctl In pnlAirCooler.Controls
			ctl.DataBindings.Clear()
		Next

	End Sub

	''' <summary>
	''' A negative result means no value is available and blanks the label; otherwise the value is
	''' shown with one decimal, e.g. 92.44 shows "92.4".
	''' </summary>
	Private Sub SetEpactEff()
        Dim eff As Double
        eff = modMotorDetails.GetEpactEff(m_CompressorMotor.HP, m_CompressorMotor.EnclosureType, m_CompressorMotor.Speed, -1, 0)

        If eff >= 0 Then
            Me.lblEPACT.Text = Format(eff, "0.0")
        Else
            Me.lblEPACT.Text = ""
        End If
    End Sub
    Private Sub SetAirEpactEff()
        Dim eff As Double
        eff = modMotorDetails.GetEpactEff(m_AirCoolerMotor.HP, m_AirCoolerMotor.EnclosureType, m_AirCoolerMotor.Speed, -1, 0)

        If eff >= 0 Then
            Me.lblAirEPACT.Text = Format(eff, "0.0")
        Else
            Me.lblAirEPACT.Text = ""
        End If
    End Sub
	''' <summary>
	''' Limits the HP list by compressor type, e.g. a reciprocating type with library rows of 10, 50
	''' and 100 HP lists only 50. A type not matched below keeps both limits at 0, so only rows with
	''' HP 0 pass.
	''' </summary>
	Private Sub ReloadHP()
		' reload the allowable HP values for the low pressure stage compressor - set the range based on experience
		Dim rsHP As Recordset
		Dim lowHP As Double
		Dim highHP As Double
		Select Case m_CompressorInfo.CompressorType
			Case AirCompressor.CompressorTypes.RECIPROCATING  ' reciprocating
				lowHP = 25
				highHP = 75
			Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_FREE  ' rotary screw - lub free
				lowHP = 25
				highHP = 500
			Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT  ' rotary screw - lub inject
				lowHP = 25
				highHP = 500
			Case AirCompressor.CompressorTypes.TWOSTAGE_RECIPROCATING  ' two stage reciprocating
				lowHP = 25
				highHP = 400
			Case AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_FREE  ' two stage rotary screw - lub free
				lowHP = 50
				highHP = 500
			Case AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT  ' two stage rotary screw - lub inject
				lowHP = 100
				highHP = 500
		End Select

		cmbHP.Items.Clear()

		' Distinct HP values come back in ascending order for the compressor's library type, so
		' the list stays sorted.
		rsHP = WorkingDatabase.Execute("SELECT DISTINCT HP FROM CompressorLib " & "WHERE IDCompType=" & m_CompressorInfo.CompressorTypeAM & " ORDER BY HP")
		Do Until rsHP.EOF
			If rsHP.Fields("HP").Value >= lowHP And rsHP.Fields("HP").Value <= highHP Then
				cmbHP.Items.Add((rsHP.Fields("HP").Value))
			End If
			rsHP.MoveNext()
		Loop
		rsHP.Close()
		' save the value
		cmbHP.Text = Utils.SafeCStr(m_CompressorInfo.DriveMotor.HP)
	End Sub

	''' <summary>
	''' Only the drive-motor efficiency is checked. Answering No returns False, which stops
	''' navigation before anything is saved.
	''' </summary>
	Private Function CheckRanges() As Boolean
		' check input values to see if they are within normal operating ranges;
		'   returns true if user wants to continue


		If m_CompressorMotor.Efficiency = 0 Then
			If MsgBox("Motor efficiency should be greater than 0 in order to calculate energy usage and savings.  Are you sure you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
				Return False
			End If
		End If


		Return True
	End Function


	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

	End Sub

	''' <summary>
	''' Checks the required fields and ranges first, saves, then clears bindings and the parent
	''' delegate before returning to the previous page.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

		If CheckRequired(Me) = False Then Exit Sub

		If CheckRanges() = False Then
			Exit Sub
		End If

		SaveData()

		Utils.SavePosition(Me, False)
		UnbindControls()
		ParentLoadDelegate = Nothing
		FormStack.GotoPrevPage(Me)

	End Sub
	''' <summary>
	''' Back saves without the required-field or range checks.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		Utils.SavePosition(Me, False)
		UnbindControls()
		ParentLoadDelegate = Nothing
		FormStack.GotoPrevPage(Me)
	End Sub

	''' <summary>
	''' After saving and copying the working database, the data is reloaded so the controls rebind
	''' to freshly read objects.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		' copy working database to the engage database
        Call CopyFromWorkingDB(Nothing)


		' reload as cancel does as well
		LoadData()

	End Sub


	''' <summary>
	''' Saves and goes to the main page without the required-field or range checks.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Utils.SavePosition(Me, False)
		ParentLoadDelegate = Nothing
		FormStack.GotoMainPage(Me)
	End Sub
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

End Class
