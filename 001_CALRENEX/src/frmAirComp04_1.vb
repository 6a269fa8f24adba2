' Runs the first data-entry sheet for an air compressor measure, covering site location,
' pressures, volumes and compressor count. The measure is loaded from the working database into
' m_MeasureInfo, and its Site object becomes m_SiteInfo, which the text boxes bind to. Every load
' or save clears the control bindings first and rebinds them afterwards, so the controls always
' point at the current m_SiteInfo. Moving to the next page validates the input, saves, sets up
' frmAirComp04_2 and clears m_MeasureInfo, so the next activation of this form reloads from the
' database.
Imports ADODB
Imports VELTEZA_LayoutEngine.ScaleLayout
Imports TalmeZo.SpcNavBar
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.IO
Friend Class frmAirComp04_1
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmAirComp04_1
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new instance when none exists or the last one was disposed, and raises
	''' m_InitializingDefInstance while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmAirComp04_1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAirComp04_1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAirComp04_1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	'*******  MODULE LEVEL VARIABLES **************
	
	'current measure and ids
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	Private m_MeasureInfo As AirCompressorMeasure
	Private m_SiteInfo As AirCompressorSite
    Private iInstType As GlobalVars.InstallType
	
	''' <summary>
	''' Because this is False, LoadData always takes the database branch, and the file-loading code
	''' never runs.
	''' </summary>
	Private Const ksSaveToFile As Boolean = False
	
	''' <summary>
	''' Bindings are cleared before m_MeasureInfo is replaced, because adding a second binding for
	''' the same control property raises an exception and would leave controls tied to the old site
	''' object.
	''' </summary>
	Private Sub LoadData()
		If ksSaveToFile Then
			Dim serializer As SoapFormatter = New SoapFormatter
			UnbindControls()
			' AirComp2.xml takes priority over AirComp.xml, and a fresh empty measure is used when
			' neither file exists.
			If IO.File.Exists("AirComp2.xml") Then
				m_MeasureInfo = New AirCompressorMeasure
				m_MeasureInfo.LoadFromFile("AirComp2.xml")
			ElseIf IO.File.Exists("AirComp.xml") Then
				Dim mystream As Stream = IO.File.Open("AirComp.xml", FileMode.Open)
				serializer = New SoapFormatter
				serializer.Binder = New AirCompressorMeasure.TypeBinder
				
				Try
					m_MeasureInfo = CType(serializer.Deserialize(mystream), AirCompressorMeasure)
				Catch e As Exception
					m_MeasureInfo = New AirCompressorMeasure
				End Try
				mystream.Close()
			Else
				m_MeasureInfo = New AirCompressorMeasure
			End If
		Else
			UnbindControls()
			m_MeasureInfo = New AirCompressorMeasure
			m_MeasureInfo.LoadFromDB(iCurMeasureID, GlobalVars.WorkingDatabase)
		End If
		' The site is taken from the measure, so site edits are saved as part of the measure by
		' SaveToDB.
		m_SiteInfo = m_MeasureInfo.Site
		
		RebindControls()
	End Sub
	
	
	
	''' <summary>
	''' The save is wrapped in an unbind and rebind so the controls are attached again to the same
	''' m_SiteInfo afterwards.
	''' </summary>
	Private Sub SaveData()
		UnbindControls()
		m_MeasureInfo.SaveToDB(iCurMeasureID, GlobalVars.WorkingDatabase)
		RebindControls()
	End Sub
	
	
	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me)
		
		' Data loads only when nothing is held yet, which happens at first display or after
		' cmdNextPage has cleared m_MeasureInfo.
		If m_MeasureInfo Is Nothing Then LoadData()
	End Sub
	
	
	Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Utils.SavePosition(Me)
	End Sub
	
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any failure during setup is skipped silently, so a missing weather list still lets the
        ' form open.
        On Error Resume Next
        Utils2.SetFormColors(Me)

        'Load list of weather locations
        Utils.LoadWeatherList(Me.cmbCity)

        Utils.PositionForm(Me)
        FormStack.SetToolTips(Me)
    End Sub
	
	
	''' <summary>
	''' This is the entry point for showing the sheet with the given ids. GlobalVars.bModifiedInit
	''' is raised only while the data loads. In step mode, a result of 1 from ProcessStepByStep
	''' calls the Finish handler.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Me.SpcNavBar1.FinishEnabled = False
		
		GlobalVars.bModifiedInit = True
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID

        iInstType = DatabaseFuncs.LookupMeasureInstallType(iCurMeasureID)
        If iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            Me.lblNumCompressors.Text = "Number of Compressors"
        Else
            Me.lblNumCompressors.Text = "Number of Existing Compressors"
        End If
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_AIR_COMP), "Sheet 1")
		
		LoadData()
		
		GlobalVars.bModifiedInit = False
		
		Me.Visible = True
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
			If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
				cmdOK_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of a WM_SYSCOMMAND wParam are used internally by Windows, so they are
		' masked off before comparing with SC_CLOSE. Returning early cancels the close.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload(Me) Then Return  'Add to each Form's WndProc
		End If
		MyBase.WndProc(m)
	End Sub
	
	
	''' <summary>
	''' City is copied as plain text rather than bound, while elevation and temperature are bound
	''' with display formats.
	''' </summary>
	Private Sub RebindControls()
		If Not m_SiteInfo Is Nothing Then
			cmbCity.Text = m_SiteInfo.City
            txtSiteElevation.DataBindings.Add(New FormattedBinding("Text", m_SiteInfo, "SiteElevation", "#,##0"))
            txtAverageAmbientTemp.DataBindings.Add(New FormattedBinding("Text", m_SiteInfo, "AverageAmbientTemp", "0.0"))
            txtNominalOpPressure.DataBindings.Add("Text", m_SiteInfo, "NominalOpPressure")
			txtNominalSupplyPressure.DataBindings.Add("Text", m_SiteInfo, "NominalSupplyPressure")
			txtSystemVolume.DataBindings.Add("Text", m_SiteInfo, "SystemVolume")
			txtReceiverVolume.DataBindings.Add("Text", m_SiteInfo, "ReceiverVolume")

			' The combo index is the count minus one, so 3 compressors selects index 2. The
			' handler is then called directly, because setting an unchanged index raises no event
			' and the enable state would otherwise go unset.
			cmbNumCompressors.SelectedIndex = m_SiteInfo.NumCompressors - 1
			cmbNumCompressors_SelectedIndexChanged(Me, New System.EventArgs())
			
			cmbMultiCompressorControl.SelectedIndex = m_SiteInfo.MultiCompressorControl
		End If
	End Sub
	
	
	Private Sub UnbindControls()
		Dim ctrl As Control
		' Clears bindings on each control in the form's own Controls collection.
		For Each ctrl In Me.Controls
			ctrl.DataBindings.Clear()
		Next
	End Sub
	
	Private Sub cmbNumCompressors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumCompressors.SelectedIndexChanged
		' The guard covers events raised before any data has been loaded.
		If Not m_SiteInfo Is Nothing Then
			' With one compressor, multi-compressor control is disabled, and both the first
			' existing and the first proposed compressor are forced to TRIM_VARIABLE.
			m_SiteInfo.NumCompressors = cmbNumCompressors.SelectedIndex + 1
			If m_SiteInfo.NumCompressors = 1 Then
				cmbMultiCompressorControl.Enabled = False
				m_MeasureInfo(0).OperatingMode = AirCompressor.OperatingModes.TRIM_VARIABLE
				m_MeasureInfo.ProposedCompressors(0).OperatingMode = AirCompressor.OperatingModes.TRIM_VARIABLE
			Else
				cmbMultiCompressorControl.Enabled = True
			End If
		End If
	End Sub
	
	Private Sub cmbMultiCompressorControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMultiCompressorControl.SelectedIndexChanged
		If Not m_SiteInfo Is Nothing Then
			m_SiteInfo.MultiCompressorControl = cmbMultiCompressorControl.SelectedIndex
		End If
	End Sub
	
	''' <summary>
	''' Picking a city overwrites elevation and ambient temperature with the WeatherZone row for
	''' that name, falling back to 0 and 60. Single quotes are doubled so a name containing an
	''' apostrophe still forms a valid SQL string.
	''' </summary>
	Private Sub cmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
		If Not m_SiteInfo Is Nothing Then
			m_SiteInfo.City = cmbCity.Text
			m_SiteInfo.SiteElevation = DatabaseFuncs.LookupFloatField("Elevation", "WeatherZone", "Name='" & Replace(cmbCity.Text, "'", "''") & "'", 0.0#, GlobalVars.WorkingDatabase)
			m_SiteInfo.AverageAmbientTemp = DatabaseFuncs.LookupFloatField("AmbientTemp", "WeatherZone", "Name='" & Replace(cmbCity.Text, "'", "''") & "'", 60, GlobalVars.WorkingDatabase)
		End If
	End Sub
	
	
	
	''' <summary>
	''' Only the first failing rule is reported. For example, supply 100 with operating 110 fails,
	''' while equal values pass.
	''' </summary>
	Private Function CheckRanges() As Boolean
		If m_SiteInfo.NominalSupplyPressure < m_SiteInfo.NominalOpPressure Then
			MsgBox("Supply pressure must be greater than or equal to the operating pressure.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "CALRENEX")
			CheckRanges = False
		ElseIf m_SiteInfo.ReceiverVolume > m_SiteInfo.SystemVolume Then 
			MsgBox("Receiver volume must be less than or equal to the total system volume.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "CALRENEX")
			CheckRanges = False
		Else
			CheckRanges = True
		End If
	End Function
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
	End Sub
	
	''' <summary>
	''' The order of steps matters: validation comes before saving, and frmAirComp04_2's IsExisting
	''' and CompressorNum are set before its DoFormDisplay runs with the same ids.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		bModified = True
		
		If Not CheckRequired(Me) Then Exit Sub
		
		If Not CheckRanges Then Exit Sub
		
		'store screen values to variable
		SaveData()
		
		'save the form location
		SavePosition(Me)
		
        'unbind variables 
        UnbindControls()


        If iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            frmAirComp04_2.DefInstance.IsExisting = False
        Else
            frmAirComp04_2.DefInstance.IsExisting = True
        End If
        frmAirComp04_2.DefInstance.CompressorNum = 1

        'go the next form and push it on the stack
        frmAirComp04_2.DefInstance.Show()
		PushForm(Me)
		
		Me.Visible = False

		'set measure info obj to nothing
		'the NEW measure info will be loaded
		'by the next form
        m_MeasureInfo = Nothing
        frmAirComp04_2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub
	
	''' <summary>
	''' Cancelling here returns to the previous page. For preliminary and application submittals,
	''' frmMeasureData1 is redisplayed for this measure id, while the 1-year and install levels do
	''' nothing further.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		'ask the user if they really want to exit the measure
		If Not ExitMeasure(Me) Then Exit Sub
		
		'save the form location
		SavePosition(Me)
		
		'get the last form displayed from the stack and load
		'the form here
		GotoPrevPage(Me)
		
		'Set last form's current measure ID
		'MUST ALWAYS DO THIS - because there could
		'be more than one instance of the form running
		Select Case GlobalVars.iSubmitLevel
			Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
			Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case GlobalVars.SubmittalLevel.SUBMIT_APP
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
		End Select
	End Sub
	
	''' <summary>
	''' The measure is written to the working database, copied out by CopyFromWorkingDB, then
	''' reloaded so the form shows what was stored.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		CopyFromWorkingDB()
		LoadData()
	End Sub
	
	''' <summary>
	''' Unlike Next, this saves without running CheckRequired or CheckRanges.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		
		'save the form location
		SavePosition(Me)
		
		'go back to the main menu
		GotoMainPage(Me)
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me)
	End Sub
	
End Class
