' Sheet 2 of a general-method measure: it shows and edits the proposed load and proposed hours
' values and their descriptions for one measure. DoFormDisplay takes the project, sponsor, site
' and measure IDs, sets the header from the measure type and calls LoadData to fill the controls
' from CurInfo. The TextChanged handlers then write each edit back into CurInfo. SaveData stores
' CurInfo and flags missing required fields; it runs before Back, Home and Next navigation and on
' Save. A shared DefInstance supplies one reusable form, which is recreated once disposed.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmGeneral2
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Instance returned by DefInstance; it is replaced whenever it is Nothing or disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmGeneral2
	''' <summary>
	''' True only while DefInstance is constructing a form, so the constructor registers that form
	''' as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	'Form variables
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' Measure data that LoadData fills, the TextChanged handlers update and SaveData writes back.
	''' </summary>
	Private CurInfo As GenMeasureFuncs.GeneralMeasure
	
	Public Sub New()
		MyBase.New()
		' A new form becomes the default only if none exists and either DefInstance is building it
		' or this type declares the entry point; any exception from the entry-point check is
		' ignored.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As frmGeneral2
		Get
			' Recreating a disposed instance lets a closed form be shown again through
			' DefInstance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmGeneral2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmGeneral2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		' Back saves without CheckRequired, so incomplete data can still be left behind; SaveData
		' records it as missing.
		SaveData()
		
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoPrevPage(Me)
		
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Call Utils.HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		SaveData()
		
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoMainPage(Me)
		
	End Sub
	
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		
		' Next is blocked until required fields are filled; nothing is saved or moved on failure.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		
		'Save inputs
		SaveData()
		
		Call Utils.SavePosition(Me, False)
		
		' Sheet 3 is shown before this form is pushed and hidden, and it receives the same IDs so
		' it works on the same measure.
		frmGeneral3.DefInstance.Show()
		Call FormStack.PushForm(Me)
		Me.Visible = False
		frmGeneral3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		'Same as tabbing off of the last control and OK button click and double-clicking control
		SaveData()
		' After saving and copying from the working database, the form reloads so its controls
		' match the stored measure.
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
		LoadData()
		
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		SpcNavBar1.FinishEnabled = False
		' bModifiedInit is True only for the span of the LoadData call below, marking the
		' TextChanged events it raises as coming from loading.
		bModifiedInit = True
		'Initialize the form based on the parameters passed
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		'Determine how many sheets there are for this measure
		Dim eMeasureType As MeasureType = LookupMeasureType(iCurMeasureID)
		' The total sheet count feeds the header; if SheetsPerMeasure returns 3, the header reads
		' "Sheet 2 of 3".
		Dim iTotalSheets As Short = SheetsPerMeasure(eMeasureType, CalcMethod.METHOD_GENERAL)
		
		'Get the measure name from the database
		Dim rsOrig As ADODB.Recordset
		
		' When no MeasureType row matches, the header falls back to the calculation-method name
		' alone.
		rsOrig = WorkingDatabase.Execute("SELECT Name FROM MeasureType WHERE ID = " & CStr(LookupMeasureType(iMeasID)))
		
		'If the measure is not a standard measure than set the form header to the default name
		If rsOrig.EOF Then
			Call Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_GENERAL), "Sheet 2 of " & CStr(iTotalSheets))
		Else
			Call Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_GENERAL) & " - " & rsOrig.Fields("Name").Value, "Sheet 2 of " & CStr(iTotalSheets))
		End If
		rsOrig.Close()
		
		'Load the main form
		Call LoadData()
		bModifiedInit = False
		
		Me.Visible = True
		Me.Refresh()
		
		' In step-by-step mode, OK on the prompt advances through the Next handler, which still
		' enforces required fields.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
		
	End Sub
	
	Private Sub frmGeneral2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub
	
	Private Sub frmGeneral2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
		
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of WParam are masked off before comparing with SC_CLOSE; if
		' HandleQueryUnload returns False, the close message is dropped and the form stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
		
	End Sub
	
	Private Sub LoadData()
		
		'Get the general measure information from the database and display
		Call GenMeasureFuncs.LoadGenMeasure(iCurMeasureID, CurInfo)
		
		' For load types other than CONSTANT the load box is cleared to "0.0" and disabled; when
		' this changes the text, txtPropLoad_TextChanged stores the parsed value in
		' CurInfo.PropLoadValue before the line below formats it.
		If CurInfo.LoadType = LoadTypeEnum.CONSTANT Then
			txtPropLoad.Enabled = True
		Else
			txtPropLoad.Text = "0.0"
			txtPropLoad.Enabled = False
		End If
		
		' Any unit other than KW is labelled therms/hour.
		If CurInfo.LoadUnits = LoadUnitEnum.KW Then
			lblPropLoadUnits.Text = "kW"
		Else
			lblPropLoadUnits.Text = "therms/hour"
		End If
		
		txtPropLoadDescription.Text = CurInfo.PropLoadDescription
		txtPropLoad.Text = VB6.Format(CurInfo.PropLoadValue, "0.0")
		
		txtPropHourDescription.Text = CurInfo.PropHourDescription
		txtPropHour.Text = VB6.Format(CurInfo.PropHourValue, "0.0")
		
	End Sub
	
	Private Sub SaveData()
		' The 2 identifies this sheet to SaveGenMeasure.
		Call GenMeasureFuncs.SaveGenMeasure(iCurMeasureID, CurInfo, 2)
		
		' The missing-data flag is keyed by this form's name and the measure ID, and is cleared
		' when no fields are missing.
		If GetMissingFields(Me) <> "" Then
			Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
		Else
			Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
		End If
		
	End Sub
	
	Private Sub txtPropHour_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropHour.TextChanged
		bModified = True
		' Empty text leaves the stored hours unchanged; text that SafeMaxDateTime rejects for
		' TYPE_HOUR zeroes the value and returns focus to the box.
		If txtPropHour.Text <> "" Then
			If Utils.SafeMaxDateTime(DateTimeType.TYPE_HOUR, txtPropHour.Text) Then
				CurInfo.PropHourValue = SafeCDbl(txtPropHour.Text)
			Else
				CurInfo.PropHourValue = 0
				txtPropHour.Focus()
			End If
		End If
	End Sub

    Private Sub txtPropHour_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPropHour.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' A KeyAscii of 0 after TBDoubleOnly marks the key as rejected, so Handled suppresses the
        ' character.
        Call TBDoubleOnly(txtPropHour.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtPropHourDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropHourDescription.TextChanged
        bModified = True
        CurInfo.PropHourDescription = SafeCStr(txtPropHourDescription.Text)
    End Sub

    Private Sub txtPropLoad_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropLoad.TextChanged
        bModified = True
        ' Unlike hours, the load value is not range-checked; every change, including empty text,
        ' goes through SafeCDbl.
        CurInfo.PropLoadValue = SafeCDbl(txtPropLoad.Text)
    End Sub

    Private Sub txtPropLoad_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPropLoad.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same numeric key filter as the hours box.
        Call TBDoubleOnly(txtPropLoad.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtPropLoadDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropLoadDescription.TextChanged
        bModified = True
        CurInfo.PropLoadDescription = SafeCStr(txtPropLoadDescription.Text)
    End Sub
End Class
