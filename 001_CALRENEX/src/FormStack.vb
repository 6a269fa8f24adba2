' Keeps a fixed-size stack of hidden forms so the program can step back one page, jump back to a
' named page, or unwind to the start screen, closing every form above the target. The same module
' tracks the measure being edited. BeginMeasure takes a snapshot of its calculation results and
' clears the stored copy. EndMeasure, GotoMainPage and ExitMeasure later close the measure, prompt
' the user to save, and may write results back from that snapshot. InitFormStack must run before
' any push, because the stack pointer otherwise starts at the Short default of 0 rather than
' STACK_ROOT. SetToolTips and getMeasureForm are page helpers that read the working database and
' map measure types to forms.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Windows.Forms
Module FormStack
	
	' 9/18/00, FormStack() is now a collection of forms.
	' 3/13/2001, added a stack bookmark function - GotoStackBookmark(ip as short)
	' this will close all forms above the bookmark (and the forms themselves)
    ' Push form always increments stack, Pop Form decrements it
    ' so to get to page being viewed use PeekForm()
    ' Stack pointer should be set to a bookmark so that a goto pageX will
    ' always return to the pageX to use GetStackBookmark(), GotoStackBookmark(bookmark)
    ' To exit a page and return to the root use GotoStackBookmark(STACK_ROOT)
	
	Public Const STACK_ROOT As Short = -1
	''' <summary>
	''' Slots 0 to 20 exist, but PushForm stops at index 19, so at most 20 forms are ever stacked;
	''' the pointer indexes the top form and equals STACK_ROOT (-1) when the stack is empty.
	''' </summary>
	Private FormStack_Renamed(20) As System.Windows.Forms.Form
	Private iStackPtr As Short
	
	''' <summary>
	''' Results loaded by BeginMeasure before it clears the stored ones; GotoMainPage and
	''' ExitMeasure pass this to CopyResults when leaving a measure without bModifiedRatchet set.
	''' </summary>
	Private ResultsSaved As New CALC_RESULTS2
	''' <summary>
	''' Together with iMeasureID, marks an open measure; the restore step runs only when this is
	''' True and the ID is not -1.
	''' </summary>
	Private bInMeasure As Boolean = False
	Private iMeasureID As Short = -1
	
	Public Sub DoApproachMsg(ByRef iApproach As Approach)
		' Only the measured approach gets a message; the preliminary level and any other level
		' leave through Case Else without showing anything.
		If (iApproach = Approach.APPROACH_MEASURED) Then
			Dim sMsg As String = "Attach "
			Select Case (iSubmitLevel)
				    Case SubmittalLevel.SUBMIT_APP
					sMsg = sMsg & "an appropriate M&V plan to the application as specified "
						
				    Case SubmittalLevel.SUBMIT_INSTALL
					sMsg = sMsg & "the pre/post installation measurements as specified in the M&V plan and as required "
						
				    Case SubmittalLevel.SUBMIT_1YEAR
					sMsg = sMsg & "a detailed operational analysis of the equipment as specified in the M&V plan and as required "
				    Case Else
					Exit Sub
			End Select
			
			' The manual year comes from iProjectYear, so a 2004 project cites the 2004 procedures
			' manual.
			sMsg = sMsg & "in Section 3. Measurement & Verification of the California's " & CStr(iProjectYear) & " Statewide Customized Offering Procedures Manual."
			MsgBox((sMsg), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "CALRENEX")
		End If
	End Sub

    ''' <summary>
    ''' Resets bModifiedRatchet and reads the measure's results twice: one copy is kept in
    ''' ResultsSaved, and the other is cleared and saved so that the database starts this session
    ''' with empty results.
    ''' </summary>
    Public Sub BeginMeasure(ByVal iCurMeasureID As Short)
        bModifiedRatchet = False
        bInMeasure = True
        iMeasureID = iCurMeasureID
        ResultsSaved.LoadMeasureResults(iMeasureID, WorkingDatabase)
        Dim Results As New CALC_RESULTS2
        Results.LoadMeasureResults(iMeasureID, WorkingDatabase)
        Results.ClearResults()
        Results.SaveMeasureResults(iMeasureID, WorkingDatabase)

    End Sub

    Function IsDEERMeasure(ByRef iMeasID As Short) As Boolean
        Dim iEndUse As EndUseType
        Dim iCalcMethod As CalcMethod

        iEndUse = LookupMeasureEndUse(iMeasID)
        iCalcMethod = LookupMeasureCalcMethod(iMeasID)
        Dim iProjID As Short = MeasureID2ProjectID(iMeasID)
        Dim iTransition As Integer = iDefaultProgramType

        ' Prescribed measures are never DEER measures, whatever their end use.
        If iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
            IsDEERMeasure = False
            Exit Function
        End If
        Select Case iEndUse
            ' The unknown, lighting, HVAC_I, HVAC_II and other end uses count as DEER; every
            ' remaining end use does not.
            Case EndUseType.UNKNOWN, EndUseType.LIGHTING, EndUseType.HVAC_I, EndUseType.HVAC_II, EndUseType.OTHER
                IsDEERMeasure = True
            Case Else
                IsDEERMeasure = False
        End Select
    End Function

    Sub ClearDEERResults(ByVal iMeasureID As Integer)

        ' Zeroes the measure's DEER savings, user-changed flag and incentive and blanks its
        ' justification, so a measure that is no longer DEER keeps no DEER values.
        Dim SQL As String = "UPDATE Measure SET DEERKWSavings=0, DEERUserChanged=0, DEERJustify='', DEERIncentive=0 WHERE ID=" & CStr(iMeasureID)
        WorkingDatabase.Execute(SQL)

    End Sub
    ''' <summary>
    ''' A DEER measure is routed through frmPeak first; the measure is really closed only on the
    ''' second call, made with frmPeak itself as CurPage.
    ''' </summary>
    Public Function EndMeasure(ByRef CurPage As System.Windows.Forms.Form, ByRef iCurMeasureID As Short)

        ' We are going to the DEER measure review and editing form


    	If IsDEERMeasure(iCurMeasureID) Then
    		' When the caller is already frmPeak, control falls through to the shared close-out
    		' below instead of opening the review page again.
    		If (CurPage Is frmPeak.DefInstance) Then
    			'Do nothing - allow user to close or edit this page as needed
    		Else
    			frmPeak.DefInstance.Show()
    			' CurPage is pushed before it is hidden, so GotoPrevPage or GotoNamedPage can
    			' bring it back once the DEER review is done. The function returns with bInMeasure
    			' still True.
    			PushForm(CurPage)
    			CurPage.Visible = False
    			frmPeak.DefInstance.DoFormDisplay(iCurMeasureID)
    			Exit Function
    		End If
    	Else
    		ClearDEERResults(iCurMeasureID)
    	End If
		
    	bInMeasure = False
    	iMeasureID = -1
    	' In calculator-only mode the report and continue prompts replace the submittal
    	' navigation.
    	If (iAppState = ApplicationState.APP_CALC) Then
    		EndAppCalc(CurPage)
    	Else
    		Dim iApproach As Approach = MeasureID2ApproachID(iCurMeasureID)
    		DoApproachMsg(iApproach)
			
    		' Each level returns to the measure list page that is already on the stack.
    		' GotoNamedPage does nothing if that page is not stacked, and DoFormDisplayID is still
    		' called.
    		Select Case (iSubmitLevel)
    			Case SubmittalLevel.SUBMIT_PRELIM
    				GotoNamedPage(CurPage, "frmMeasureData1")
    				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
					
    			Case SubmittalLevel.SUBMIT_APP
    				GotoNamedPage(CurPage, "frmMeasureData1")
    				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)

				
    			Case SubmittalLevel.SUBMIT_INSTALL
    				GotoNamedPage(CurPage, "frmInstallMeasure")
    				frmInstallMeasure.DefInstance.DoFormDisplayID(iCurMeasureID)
					
    			Case SubmittalLevel.SUBMIT_1YEAR
					GotoNamedPage(CurPage, "frmYear1Measure")
					
    		End Select
    	End If
						
	End Function
	
	' This function is used to end an energy-calculator only session for a measure.
	Public Function EndAppCalc(ByRef CurPage As System.Windows.Forms.Form)
		
		Dim ID As Short
		
		' MsgBox returns a MsgBoxResult, stored here in a Short and compared against
		' MsgBoxResult.Yes.
		ID = MsgBox("Would you like to view this Report?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "CALRENEX")
		If (ID = MsgBoxResult.Yes) Then
			
			Dim sSQL As String
            ' The report path is the documents directory plus the trimmed name of project 0 plus
            ' ".html".
            sSQL = sDocDir & Trim(LookupProjectName(0)) & ".html"
			ShowSubmittal(CurPage, sSQL, 0, ApplicationState.APP_CALC)
			
			' Pumps the message loop until the viewer hides, so the continue prompt below appears
			' only after the user leaves the report.
			Do While (frmSubmitViewer.DefInstance.Visible = True)
				System.Windows.Forms.Application.DoEvents()
			Loop 
		End If
		
		ID = MsgBox("Continue working on this measure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "CALRENEX")
		' Answering Yes leaves the current page open; any other answer unwinds to the main page
		' through GotoMainPage, which may ask about saving.
		If (ID = MsgBoxResult.Yes) Then
			Exit Function
		End If
		
		GotoMainPage(CurPage)
		
	End Function
	
	Public Function PeekForm() As System.Windows.Forms.Form
		' At the root the start screen is returned and the stack is not touched, so callers never
		' get Nothing from an empty stack.
		If (iStackPtr > STACK_ROOT) Then
			PeekForm = FormStack_Renamed(iStackPtr)
		Else
			PeekForm = (frmStartScreen.DefInstance)
		End If
	End Function
	
	Public Function PopForm() As System.Windows.Forms.Form
		If (iStackPtr > STACK_ROOT) Then
			PopForm = FormStack_Renamed(iStackPtr)
			' The slot is cleared as well as the pointer lowered, so the popped form is no longer
			' referenced from the array.
			FormStack_Renamed(iStackPtr) = Nothing
			iStackPtr = iStackPtr - 1
		Else
			PopForm = (frmStartScreen.DefInstance)
		End If
	End Function
	
	Public Function PushForm(ByRef f1 As System.Windows.Forms.Form) As Boolean
		' A full stack returns False and drops the form, and no caller here checks the result. For
		' example, with the pointer at 19 the form is not stored.
		If iStackPtr < 19 Then
			iStackPtr = iStackPtr + 1
			FormStack_Renamed(iStackPtr) = f1
			PushForm = True
		Else
			PushForm = False
		End If
	End Function

	Public Sub InitFormStack()
		iStackPtr = STACK_ROOT
	End Sub
	
	Private Function GetStackBookmark() As Short
		GetStackBookmark = iStackPtr
	End Function
	
	Private Sub GotoStackBookmark(ByRef i As Short)
		' Pops and closes forms until the pointer equals the bookmark; the form at index i and
		' everything below it stay. A bookmark of STACK_ROOT empties the stack.
		While iStackPtr > i
			PopForm().Close()
		End While
	End Sub
	
	Public Sub GotoPrevPage(ByRef CurPage As System.Windows.Forms.Form)
        Dim frm As Form

        ' An empty stack yields the start screen, so Back from the first page returns there.
        frm = PopForm()
		' Mono still counts a page active when it hid itself right after a prompt, so showing it raised no Activated (which reloads it).
		frm.WindowTarget.OnMessage(Message.Create(frm.Handle, 6, IntPtr.Zero, IntPtr.Zero)) ' WM_ACTIVATE, inactive
		frm.Show()
		' CurPage is hidden before it is closed, so it disappears as soon as the previous page is
		' shown.
		CurPage.Visible = False

		CurPage.Close()
	End Sub
	
	Public Sub GotoMainPage(ByRef CurPage As System.Windows.Forms.Form)
        Dim frm As Form
		Dim ID As MsgBoxResult
		Dim iStack As Short
		
		If (bModified) Then
			If (iAppState <> ApplicationState.APP_CALC) Then
				' MsgBoxStyle.OkCancel (1) plus AbortRetryIgnore (2) gives 3, the Yes/No/Cancel
				' button set, so the checks below compare against Yes and Cancel.
				ID = MsgBox("Would you like to save your changes to this project?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "CALRENEX")
			Else
				ID = MsgBox("Would you like to save your changes to this energy savings calculator measure?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "CALRENEX")
			End If
			
			' Cancel leaves the page and the measure state exactly as they were.
			If (ID = MsgBoxResult.Cancel) Then
				Exit Sub
			End If
			
			If (ID = MsgBoxResult.Yes) Then
				' Both the Yes and No branches run this step unless bModifiedRatchet is set: the
				' stored results are reloaded, CopyResults is applied with the BeginMeasure
				' snapshot, and the results are saved again.
				If (Not bModifiedRatchet) Then
					If (bInMeasure = True) And (iMeasureID > -1) Then
                        Dim ResultsCurrent As New CALC_RESULTS2
                        ResultsCurrent.LoadMeasureResults(iMeasureID, WorkingDatabase)
                        ResultsCurrent.CopyResults(ResultsSaved)
                        ResultsCurrent.SaveMeasureResults(iMeasureID, WorkingDatabase)
                    End If
                End If

				On Error Resume Next
                ' Calls the page's public SaveData method by reflection if it has one; On Error
                ' Resume Next lets pages without SaveData, or a failing save, continue to the
                ' copy-back.
                CurPage.GetType().InvokeMember("SaveData", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, CurPage, New Object() {})
                On Error GoTo 0
                ' Saved edits are copied out of the working database before ClearWorkingDB below
                ' discards it.
                CopyFromWorkingDB(Nothing)
            Else
				If (Not bModifiedRatchet) Then
					If (bInMeasure = True) And (iMeasureID > -1) Then
                        Dim ResultsCurrent As New CALC_RESULTS2
                        ResultsCurrent.LoadMeasureResults(iMeasureID, WorkingDatabase)
                        ResultsCurrent.CopyResults(ResultsSaved)
                        ResultsCurrent.SaveMeasureResults(iMeasureID, WorkingDatabase)
                    End If
                End If

				' On No only the modified flag is reset, and the working database is cleared
				' without being copied.
				bModified = False
			End If
		End If
		bInMeasure = False
		iMeasureID = -1
		' Every path that gets past the prompt ends the measure and clears the working database,
		' whether or not anything was modified.
		ClearWorkingDB()
		
		iStack = STACK_ROOT
		' Closes every stacked form; the following PopForm finds the stack empty and so returns
		' the start screen.
		GotoStackBookmark(iStack)
		frm = PopForm()
		
		frm.Show()
		frm.BringToFront()
		CurPage.Close()
	End Sub
	
	''' <summary>
	''' Runs the same save prompt and snapshot restore as GotoMainPage but leaves navigation to the
	''' caller. It returns False only on Cancel, and in that case the measure stays open.
	''' </summary>
	Public Function ExitMeasure(ByRef CurPage As System.Windows.Forms.Form) As Boolean
		Dim ID As MsgBoxResult
		
		If (bModified) Then
			If (iAppState <> ApplicationState.APP_CALC) Then
				ID = MsgBox("Would you like to save your changes to this project?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "CALRENEX")
			Else
				ID = MsgBox("Would you like to save your changes to this energy savings calculator measure?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "CALRENEX")
			End If
			
			If (ID = MsgBoxResult.Cancel) Then
				ExitMeasure = False
				Exit Function
			End If
			
			If (ID = MsgBoxResult.Yes) Then
				If (Not bModifiedRatchet) Then
					If (bInMeasure = True) And (iMeasureID > -1) Then
                        Dim ResultsCurrent As New CALC_RESULTS2
                        ResultsCurrent.LoadMeasureResults(iMeasureID, WorkingDatabase)
                        ResultsCurrent.CopyResults(ResultsSaved)
                        ResultsCurrent.SaveMeasureResults(iMeasureID, WorkingDatabase)
                    End If
                End If

				On Error Resume Next
                CurPage.GetType().InvokeMember("SaveData", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, CurPage, New Object() {})
                On Error GoTo 0
                CopyFromWorkingDB(Nothing)
			Else
				If (Not bModifiedRatchet) Then
					If (bInMeasure = True) And (iMeasureID > -1) Then
                        Dim ResultsCurrent As New CALC_RESULTS2
                        ResultsCurrent.LoadMeasureResults(iMeasureID, WorkingDatabase)
                        ResultsCurrent.CopyResults(ResultsSaved)
                        ResultsCurrent.SaveMeasureResults(iMeasureID, WorkingDatabase)
                    End If
                End If

				bModified = False
			End If
			' True tells the caller it may leave; the measure state is cleared below on every path
			' except Cancel.
			ExitMeasure = True
		Else
			ExitMeasure = True
		End If
		bInMeasure = False
		iMeasureID = -1
    End Function

	Public Sub GotoNamedPage(ByRef CurPage As System.Windows.Forms.Form, ByRef sName As String)
		Dim frm As Form
		Dim i As Short
		
		' The start screen is never stacked, so it is reached by emptying the stack instead of by
		' searching for its name.
		If (sName = "frmStartScreen") Then
			i = STACK_ROOT
			GotoStackBookmark(i)
			frm = PopForm()
			frm.Show()
			CurPage.Close()
		Else
			' Searches from the bottom, so the lowest form with a matching name wins. For example,
			' with A, B, C at slots 0 to 2, searching for "B" finds slot 1: C is closed, B is
			' popped (leaving the pointer at 0), B is shown and CurPage closed. With no match
			' nothing changes and CurPage stays open.
			For i = 0 To iStackPtr
                If (FormStack_Renamed(i).Name = sName) Then
                    GotoStackBookmark(i)
					frm = PopForm()
					frm.Show()
					CurPage.Close()
					Exit For
				End If
			Next 
		End If
	End Sub
	
	Public Sub SetToolTips(ByRef Frm As System.Windows.Forms.Form)
		Dim c As System.Windows.Forms.Control
		Dim sPrompt As String
		Dim sName As String
		Dim vp As String
		
		Dim ctlArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray
		Dim ipObj As Short
		
		' From here on any failure is skipped, such as a control name that does not exist or a
		' form with no Forms row, so a bad tooltip row cannot stop the page from loading.
		On Error Resume Next
		If (iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING) Then
			' In the BELRAVEL peak lighting application, every page except these setup pages
			' captions its OK button "Continue".
			If (Frm.Name <> "frmStartScreen") And (Frm.Name <> "frmBELRAVELProjectSelection") And (Frm.Name <> "frmSubmittalLevel") And (Frm.Name <> "frmApplicationScope") And (Frm.Name <> "frmInstallScope") Then
                c = GetControlByName(Frm, "cmdOK")
                c.Text = "Continue"
			End If
		End If
		
		Dim Rs As Recordset
        ' Single quotes in the form name are doubled so the name can sit inside the SQL string
        ' literal.
        Rs = WorkingDatabase.Execute("SELECT ID FROM Forms WHERE Name = '" & Replace(Frm.Name, "'", "''") & "'")
		
		Dim FormID As Integer = CInt(Rs.Fields("ID").Value)
		Rs.Close()
		
		
		Dim ToolTip1 As System.Windows.Forms.ToolTip
		
		ToolTip1 = GetToolTipByName(Frm, "ToolTip1")
		If ToolTip1 Is Nothing Then
			Exit Sub
		End If
		
		' Each StepByStep row pairs a control name on this form with its help text.
		Rs = WorkingDatabase.Execute("SELECT Name, Prompt FROM StepByStep WHERE FormID = " & CStr(FormID))


        Do Until Rs.EOF
            sPrompt = CStr(Rs.Fields("Prompt").Value)
            sName = CStr(Rs.Fields("Name").Value)
            If IsControlArray(Frm, sName) Then
                ctlArray = GetControlArrayByName(Frm, sName)
                ' A control array gets one tooltip per element, and ReplaceMultiIndex fills each
                ' element's index into the shared prompt.
                For ipObj = ctlArray.LBound() To ctlArray.UBound()
                    c = GetControlFromArray(ctlArray, ipObj)
                    vp = ReplaceMultiIndex(sPrompt, ipObj)
                    ' Stored prompts use "&&" for a literal ampersand and the two characters \n
                    ' for a line break; both are converted before display.
                    vp = Replace(vp, "&&", "&")
                    vp = Replace(vp, "\n", vbNewLine)

                    ToolTip1.SetToolTip(c, vp)
                Next
            Else
                sPrompt = Replace(sPrompt, "&&", "&")
                sPrompt = Replace(sPrompt, "\n", vbNewLine)

                c = GetControlByName(Frm, sName)
                ToolTip1.SetToolTip(c, sPrompt)

            End If
			Rs.MoveNext()
		Loop 
		Rs.Close()
	End Sub
	
	Public Function getMeasureForm(ByRef iMeasType As Short, ByRef iCalcMethod As Short) As System.Windows.Forms.Form
		' Maps a calculation method and measure type to the form instance that opens that measure.
		' Unmapped types give Nothing, and any other method returns Nothing because no branch
		' assigns a value.
		If (iCalcMethod = CalcMethod.METHOD_DEEM_CALC) Then
			Select Case iMeasType
				Case MeasureTypes.MEASURE_FIX_FAN_CLG_UNIT, MeasureTypes.MEASURE_FIX_ECON_CLG_UNIT, MeasureTypes.MEASURE_FIX_ONOFF_CLG_UNIT
					getMeasureForm = (frmCalcSavings1.DefInstance)
						
				Case MeasureTypes.MEASURE_UNCONTROLLED_AIR_COMPRESSOR
					getMeasureForm = (frmCSAirComp1.DefInstance)
				Case Else
					getMeasureForm = (Nothing)
			End Select
		ElseIf (iCalcMethod = CalcMethod.METHOD_HRLY_SIM_CALC) Then
			Select Case iMeasType
				Case MeasureTypes.MEASURE_LTG_RETROFIT
					getMeasureForm = frmLighting1.DefInstance
				Case MeasureTypes.MEASURE_FIX_FAN_CLG_UNIT
					getMeasureForm = frmHVACClgUnit1.DefInstance
				Case MeasureTypes.MEASURE_VSD_ON_CENT_CHW_PUMP
					getMeasureForm = frmHvacVSD1.DefInstance
				Case MeasureTypes.MEASURE_NEW_BOILER
					getMeasureForm = (frmNewBoiler1.DefInstance)
                Case MeasureTypes.MEASURE_NEW_PUMPING_VSD
                    getMeasureForm = frmCMPVSD1.DefInstance
                Case MeasureTypes.MEASURE_CEE_INJ_MOLD
                    getMeasureForm = (frmInjMolder1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_3P_FAN_MTR, MeasureTypes.MEASURE_CEE_GT1_MTR
					getMeasureForm = (frmCMMotors1.DefInstance)
				Case MeasureTypes.MEASURE_CEE_LV_COMP
					' Low-voltage compressor measures use the older form for projects before 2004
					' and frmAirComp04_1 from 2004 on.
					If (iProjectYear < 2004) Then
						getMeasureForm = (frmCMAirComp1.DefInstance)
					Else
						getMeasureForm = (frmAirComp04_1.DefInstance)
					End If
				Case MeasureTypes.MEASURE_FIX_ECON_CLG_UNIT, MeasureTypes.MEASURE_FIX_ONOFF_CLG_UNIT
					getMeasureForm = (frmHVACClgUnit1.DefInstance)
				Case MeasureTypes.MEASURE_CEE_DAIRY_PUMP_VSD
					getMeasureForm = frmCSDairyPumps1.DefInstance
				Case MeasureTypes.MEASURE_ELEC_CONTROL
					getMeasureForm = frmLightingControl1.DefInstance
				Case MeasureTypes.MEASURE_COOL_ROOF
					getMeasureForm = (frmCoolRoof1.DefInstance)
				Case MeasureTypes.MEASURE_VSD_ON_CONDENSER_PUMP, MeasureTypes.MEASURE_FIXED_DX_AC_ROOFTOP, MeasureTypes.MEASURE_CHILLER_RETROFIT, MeasureTypes.MEASURE_ECON_CLG_UNIT, MeasureTypes.MEASURE_ONOFF_CLG_UNIT ' measures using high coincident factor
					getMeasureForm = (frmHVACClgUnit1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_DEMAND_CONTROL_VENT
                    getMeasureForm = (frmDCV1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_COVER_SENSOR
                    getMeasureForm = (frmCOSensor1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_RET_CCT_RET
                    getMeasureForm = (frmWetCleaning1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_POOL_COVER
                    getMeasureForm = (frmPCD1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_DRIP_IRRIGATION
                    getMeasureForm = (frmDripIrrigation1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_PUMP_OFF_CONT
                    getMeasureForm = (frmPumpOffController1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_WASTEWATER
                    getMeasureForm = (frmWasteWater1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_THERMAL_OXIDIZERS
                    getMeasureForm = (frmThermalOxidizers1.DefInstance)
                Case MeasureTypes.MEASURE_PROCESS_CHILLED_WATER
                    getMeasureForm = (frmProcessChiller1.DefInstance)
                Case MeasureTypes.MEASURE_TANK_INSULATION
                    getMeasureForm = (Tankins1.DefInstance)
                Case MeasureTypes.MEASURE_VSD_ON_HVAC_FAN, MeasureTypes.MEASURE_VSD_ON_COMP_AIR_COMP
                    getMeasureForm = (frmHVACClgUnit1.DefInstance)
                Case MeasureTypes.MEASURE_REFRIG_DOOR
                    getMeasureForm = (RCDoors1.DefInstance)
                Case MeasureTypes.MEASURE_DAYLIGHT_WAREHOUSE
                    getMeasureForm = (frmPeakLighting1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_STEAMTRAPS
                    getMeasureForm = (SteamTrap1.DefInstance)
                Case MeasureTypes.MEASURE_LOW_SHGC_WINDOWS_REPLACEMENT
                    getMeasureForm = (LowSHGCWindows1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_PUMP_SYSTEM_UPGRADE
                    getMeasureForm = (PumpSystem1.DefInstance)
                Case MeasureTypes.MEASURE_CEE_FAN_SYSTEM_UPGRADE
                    getMeasureForm = (FanSystem1.DefInstance)
                ' Measure type 0 returns Nothing, the same result as Case Else.
                Case 0
                    getMeasureForm = (Nothing)
                ' All of these BELRAVEL refrigeration and HVAC retrofit types share one container
                ' form from My.Forms.
                Case MeasureTypes.MEASURE_BELRAVEL_FROZEN_FLOATING_HEAD_PRESSURE_RETROFIT, MeasureTypes.MEASURE_BELRAVEL_REFRIGERATED_FLOATING_HEAD_PRESSURE_RETROFIT, MeasureTypes.MEASURE_BELRAVEL_HIGH_EFFICIENCY_COMPRESSOR_FAN_MOTOR, MeasureTypes.MEASURE_BELRAVEL_WATER_COOLED_CONDENSOR_RETROFIT, MeasureTypes.MEASURE_BELRAVEL_VARIABLE_DISPLACEMENT_COMPRESSORS_CONTROLS_RETROFIT, MeasureTypes.MEASURE_BELRAVEL_VARIABLE_FREQUENCY_DRIVES_CONTROLS_RETROFIT, MeasureTypes.MEASURE_BELRAVEL_AIR_SIDE_ECONOMIZER_RETROFIT, MeasureTypes.MEASURE_BELRAVEL_ENTHALPY_ECONOMIZER_DIFFERENTIAL, MeasureTypes.MEASURE_BELRAVEL_AIR_CONDITIONER_MAINTENANCE_TUNE_UP
                    getMeasureForm = My.Forms.frmEngageMeasureContainer
                Case Else
                    getMeasureForm = (Nothing)
            End Select
        ElseIf (iCalcMethod = CalcMethod.METHOD_PRESCRIBED) Then
			' Every prescribed measure uses the same form, whatever its type.
			getMeasureForm = (frmPrescribedMeasures1.DefInstance)
        End If
	End Function
End Module
