' A Windows Forms input sheet for one tank line item of a measure: it shows the item's tank,
' insulation, site and exposure details and writes the edits back to the database. DoFormDisplay
' fills the city list, sets the header and calls LoadData, which reads the item from the database
' into the controls. Every navigation button except Help runs SaveData first, which copies the
' controls back into the item, derives U-factors and monthly temperatures, and saves the item. The
' shared state is the cached item with its measure ID and line index, plus a city-changed flag
' that the city combo sets and LoadData clears.
Option Strict Off
Option Explicit On

Imports ADODB

Public Class Tankins2
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Single default instance, built again on first use or after the form has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As Tankins2
	Private Shared m_InitializingDefInstance As Boolean

	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	''' <summary>
	''' Item object kept between LoadData and SaveData; it is created on the first load and then
	''' reused and refilled for each reload.
	''' </summary>
	Dim iCurTankinsItem As TankinsMeasureFuncs.TankinsItem
	Dim iCurTankinsItemIdx As Short
	''' <summary>
	''' Set by every city selection change, including the ones LoadData makes, and cleared by
	''' LoadData only when a stored city exists; SaveData reads it to decide whether to refetch
	''' monthly temperatures.
	''' </summary>
	Dim bCityChanged As Boolean

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As Tankins2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Tankins2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Tankins2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef iLineItem As Short, ByRef sTitle As String, ByRef sSheet As String)
		
		SpcNavBar1.NextEnabled = False
		
        ' Held True while the controls are filled and cleared before the form is made visible.
        bModifiedInit = True

		iCurProjID = iProjID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
        iCurTankinsItemIdx = iLineItem
        Dim iNumSheets As Short
        Dim sTitleName As String

        ' Cities are loaded in ID order because LoadData and SaveData treat list position plus one
        ' as the city ID; for example, ID 3 is shown at index 2.
        Utils.LoadComboBoxItems(Me.cmbCity, "Name", "WeatherZone", "ORDER BY ID")

		' The sheet count depends on the measure type and feeds only the "Sheet 2 of N" header
		' text.
		iNumSheets = Utils.SheetsPerMeasure(DatabaseFuncs.LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
		sTitleName = DatabaseFuncs.LookupMeasureTypeStr(iCurMeasureID)
		SetFormHeader(Me, sTitleName & " - Details", "Sheet 2 of " & iNumSheets)
		LoadData()
        bModifiedInit = False
		Me.Visible = True
		Me.Refresh()
		
	End Sub
	
	Public Sub UpdateFormDisplay()
		' Reads the item from the database again, so values saved by another sheet for this line
		' item show up here.
		LoadData()
	End Sub
	
	Private Sub LoadData()
		If iCurTankinsItem Is Nothing Then
            iCurTankinsItem = New TankinsMeasureFuncs.TankinsItem
		End If
		' Loading overwrites every field of the cached item, so any unsaved edits held in it are
		' lost.
		iCurTankinsItem.LoadFromDatabase(iCurMeasureID, iCurTankinsItemIdx)
		With iCurTankinsItem
			Me.txtCoolingEff.Text = CStr(.CoolingEfficiency)
            Me.txtNumOfTanks.Text = CStr(.NumOfTanks)
            ' FindStringExact returns -1 when the stored material is not in the list, which clears
            ' the selection and later makes CheckFatal stop.
            Me.cmbTankMaterial.SelectedIndex = Me.cmbTankMaterial.FindStringExact(.TankMaterial)
            Me.txtWallConductivity.Text = CStr(.WallConductivity)
            Me.txtJacketConductivity.Text = CStr(.JacketConductivity)
            Me.txtRoofConductivity.Text = CStr(.RoofConductivity)
            Me.txtWallThickness.Text = CStr(.WallThickness)
            Me.txtJacketThickness.Text = CStr(.JacketThickness)
            Me.txtRoofThickness.Text = CStr(.RoofThickness)
            Me.txtWallHeight.Text = CStr(.TankWallHeight)
            Me.txtCoolingJacketHeight.Text = CStr(.TankJcktHeight)
            Me.txtRoofDiameter.Text = CStr(.TankRoofDiameter)
			' Stored combo indexes are 1-based and 0 means none chosen, in which case the combo
			' keeps its current selection; for example, CityID 4 selects index 3. Location is set
			' before solar and wind exposure, so the stored exposures replace the defaults that
			' the location change handler picks.
			If .CityID > 0 Then
				Me.cmbCity.SelectedIndex = .CityID - 1
				bCityChanged = False
			End If
			If .TankLocationIndex > 0 Then
                Me.cmbTankLocation.SelectedIndex = .TankLocationIndex - 1
			End If
			If .TankColorIndex > 0 Then
                Me.cmbTankColor.SelectedIndex = .TankColorIndex - 1
			End If
			If .SolarExposureIndex > 0 Then
                Me.cmbSolarExposure.SelectedIndex = .SolarExposureIndex - 1
			End If
			If .WindExposureIndex > 0 Then
                Me.cmbWindExposure.SelectedIndex = .WindExposureIndex - 1
			End If
			If .CondensorTypeIndex > 0 Then
                Me.cmbCondensorType.SelectedIndex = .CondensorTypeIndex - 1
			End If
			If .PressureHeadTypeIndex > 0 Then
                Me.cmbPressureHeadType.SelectedIndex = .PressureHeadTypeIndex - 1
			End If
			Me.txtExistInsulation.Text = .ExistInsulation
			Me.txtExistRValue.Text = CStr(.ExistRValue)
            Me.txtExistWallThickness.Text = CStr(.ExistWallThickness)
            Me.txtExistRoofThickness.Text = CStr(.ExistRoofThickness)
			Me.txtPropInsulation.Text = .PropInsulation
			Me.txtPropRValue.Text = CStr(.PropRValue)
            Me.txtPropWallThickness.Text = CStr(.PropWallThickness)
            Me.txtPropRoofThickness.Text = CStr(.PropRoofThickness)
        End With
    End Sub

    ''' <summary>
    ''' Copies every control into the cached item and persists it under the same measure ID and line
    ''' index that LoadData used.
    ''' </summary>
    Private Sub SaveData()
        iCurTankinsItem.CoolingEfficiency = SafeCDbl(Me.txtCoolingEff.Text)
        iCurTankinsItem.NumOfTanks = SafeCInt(Me.txtNumOfTanks.Text)
        iCurTankinsItem.TankMaterial = Trim(Me.cmbTankMaterial.Text)
        ' hardcoded values for material conduct BTUxin/ft2 h F
        Select Case Me.cmbTankMaterial.SelectedIndex
            Case 0 ' Aluminum
                iCurTankinsItem.WallConductivity = 1536
                iCurTankinsItem.JacketConductivity = 1536
                iCurTankinsItem.RoofConductivity = 1536
            Case 1 ' copper
                iCurTankinsItem.WallConductivity = 2724
                iCurTankinsItem.JacketConductivity = 2724
                iCurTankinsItem.RoofConductivity = 2724
            Case 2 ' stainless steal
                iCurTankinsItem.WallConductivity = 228
                iCurTankinsItem.JacketConductivity = 228
                iCurTankinsItem.RoofConductivity = 228
        End Select
        iCurTankinsItem.WallThickness = SafeCDbl(Me.txtWallThickness.Text)
        iCurTankinsItem.JacketThickness = SafeCDbl(Me.txtJacketThickness.Text)
        iCurTankinsItem.RoofThickness = SafeCDbl(Me.txtRoofThickness.Text)
        ' calc to not ask for U-factor
        If iCurTankinsItem.WallThickness <> 0 Then iCurTankinsItem.WallUFactor = iCurTankinsItem.WallConductivity / iCurTankinsItem.WallThickness
        If iCurTankinsItem.JacketThickness <> 0 Then iCurTankinsItem.JacketUFactor = iCurTankinsItem.JacketConductivity / iCurTankinsItem.JacketThickness
        If iCurTankinsItem.RoofThickness <> 0 Then iCurTankinsItem.RoofUFactor = iCurTankinsItem.RoofConductivity / iCurTankinsItem.RoofThickness
        ' heights
        iCurTankinsItem.TankWallHeight = SafeCDbl(Me.txtWallHeight.Text)
        iCurTankinsItem.TankJcktHeight = SafeCDbl(Me.txtCoolingJacketHeight.Text)
        iCurTankinsItem.TankRoofDiameter = SafeCDbl(Me.txtRoofDiameter.Text)
        ' An unselected combo has index -1, which stores 0, the same "none" value that LoadData
        ' skips.
        iCurTankinsItem.CityID = CInt(Me.cmbCity.SelectedIndex + 1)
        iCurTankinsItem.TankLocationIndex = CInt(Me.cmbTankLocation.SelectedIndex + 1)
        iCurTankinsItem.TankColorIndex = CInt(Me.cmbTankColor.SelectedIndex + 1)
        iCurTankinsItem.SolarExposureIndex = CInt(Me.cmbSolarExposure.SelectedIndex + 1)
        iCurTankinsItem.WindExposureIndex = CInt(Me.cmbWindExposure.SelectedIndex + 1)
        iCurTankinsItem.CondensorTypeIndex = CInt(Me.cmbCondensorType.SelectedIndex + 1)
        iCurTankinsItem.PressureHeadTypeIndex = CInt(Me.cmbPressureHeadType.SelectedIndex + 1)
        iCurTankinsItem.ExistInsulation = Trim(Me.txtExistInsulation.Text)
        iCurTankinsItem.ExistRValue = SafeCDbl(Me.txtExistRValue.Text)
        iCurTankinsItem.ExistWallThickness = SafeCDbl(Me.txtExistWallThickness.Text)
        iCurTankinsItem.ExistRoofThickness = SafeCDbl(Me.txtExistRoofThickness.Text)
        iCurTankinsItem.PropInsulation = Trim(Me.txtPropInsulation.Text)
        iCurTankinsItem.PropRValue = SafeCDbl(Me.txtPropRValue.Text)
        iCurTankinsItem.PropWallThickness = SafeCDbl(Me.txtPropWallThickness.Text)
        iCurTankinsItem.PropRoofThickness = SafeCDbl(Me.txtPropRoofThickness.Text)

        ' if the city has changed, need to set average daily temps for new city
        If bCityChanged Then
            Dim iWeatherZone As Short
            iWeatherZone = DatabaseFuncs.LookupWeatherIDZone(CShort(iCurTankinsItem.CityID))
            Dim idx As Short
            For idx = 0 To 11
                iCurTankinsItem.AvgDailyMeanTemp(idx) = DatabaseFuncs.LookupClimateZoneTemp(iWeatherZone, Utils.DMonthName(idx))
            Next
        End If

        iCurTankinsItem.SaveToDatabase(iCurMeasureID, iCurTankinsItemIdx)
    End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		
		'  ignore an Alt + F4 = Close
		If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then
			If Not Utils.HandleQueryUnload(Me) Then
				Return
			End If
		End If

		MyBase.WndProc(m)
		
	End Sub
	
	''' <summary>
	''' The operating-temperature sheet needs a tank location and a city. The item is saved before
	''' Tankins3 opens so that it reads the current values for the same line index, and this form is
	''' pushed on the form stack so it can be returned to.
	''' </summary>
	Private Sub cmdOperTempDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOperTempDetails.Click
		
		If Me.cmbTankLocation.SelectedIndex = -1 Then
            MsgBox("You Must Select the TankLocation before entering the operating temperatures.", MsgBoxStyle.Exclamation)
            Me.cmbTankLocation.Focus()

        ElseIf Me.cmbCity.SelectedIndex = -1 Then
            MsgBox("You Must Select the City before entering the operating temperatures.", MsgBoxStyle.Exclamation)
            Me.cmbCity.Focus()
        Else
            SaveData()

            Tankins3.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            Tankins3.DefInstance.DoFormDisplay(iCurProjID, iCurSiteID, iCurMeasureID, iCurTankinsItemIdx, "", "")
        End If
    End Sub


    ' -- The following routines are stock for most input forms --

    Private Sub cmdHome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles SpcNavBar1.HomeClicked
        ' Home saves without any validation.
        SaveData()

        SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles SpcNavBar1.FinishClicked
        ' Order matters: the required and fatal checks guard the save, and the warnings are read
        ' from the item after SaveData has updated it. If the user declines a warning, the data is
        ' already saved but the form stays open.
        If (Not CheckRequired(Me)) Then
            Exit Sub
        End If
        If (Not CheckFatal()) Then
            Exit Sub
        End If
        SaveData()
        If (Not CheckFields()) Then
            Exit Sub
        End If
        SavePosition(Me, False)
        ' The first sheet is refreshed before returning so that it shows the values just saved.
        Tankins1.DefInstance.UpdateFormDisplay()
        FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles SpcNavBar1.SaveClicked
        ' Saving needs only the fatal checks to pass; the working database is then copied by
        ' CopyFromWorkingDB.
        If Not CheckFatal() Then
            Return
        End If
        SaveData()
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles SpcNavBar1.BackClicked
        ' Back saves without validation, like Home, and refreshes the first sheet before
        ' returning.
        SaveData()

        SavePosition(Me, False)
        Tankins1.DefInstance.UpdateFormDisplay()
        FormStack.GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Returns False at the first failing check and focuses that control. The efficiency limit is
    ''' inclusive, so 1.5 passes and 1.6 fails; text that SafeCDbl cannot read falls under that
    ''' limit, as far as this check goes.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        CheckFatal = False
        If Me.cmbTankMaterial.SelectedIndex = -1 Then
            MsgBox("You Must Select the Tank Material before continuing.", MsgBoxStyle.Exclamation)
            Me.cmbTankMaterial.Focus()
            Exit Function
        End If

        If (SafeCDbl(Me.txtCoolingEff.Text) > 1.5) Then
            MsgBox("The Standard Rated Cooling Efficiency must be less than or equal to 1.5 kW/Ton.", MsgBoxStyle.Exclamation)
            Me.txtCoolingEff.SelectAll()
            Me.txtCoolingEff.Focus()
            Exit Function
        End If

        If Me.cmbTankColor.SelectedIndex = -1 Then
            MsgBox("You Must Select the Tank Color before continuing.", MsgBoxStyle.Exclamation)
            Me.cmbTankColor.Focus()
            Exit Function
        End If
        If Me.cmbSolarExposure.SelectedIndex = -1 Then
            MsgBox("You Must Select Solar Exposure before continuing.", MsgBoxStyle.Exclamation)
            Me.cmbSolarExposure.Focus()
            Exit Function
        End If
        If Me.cmbWindExposure.SelectedIndex = -1 Then
            MsgBox("You Must Select Wind Exposure before continuing.", MsgBoxStyle.Exclamation)
            Me.cmbWindExposure.Focus()
            Exit Function
        End If
        If Me.cmbCondensorType.SelectedIndex = -1 Then
            MsgBox("You Must Select Condensor Type before continuing.", MsgBoxStyle.Exclamation)
            Me.cmbCondensorType.Focus()
            Exit Function
        End If
        If Me.cmbPressureHeadType.SelectedIndex = -1 Then
            MsgBox("You Must Select Pressure Head Type before continuing.", MsgBoxStyle.Exclamation)
            Me.cmbPressureHeadType.Focus()
            Exit Function
        End If
        CheckFatal = True
    End Function

    ''' <summary>
    ''' Returns True when the item reports no warnings; otherwise the user's Yes or No decides the
    ''' result.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim sMsg As String
        sMsg = iCurTankinsItem.GetWarningMessages
        If sMsg <> "" Then
            Dim msg As String
            Dim sAsk As String
            Dim Ans As MsgBoxResult
            msg = "The following warning(s) were found:"
            sAsk = vbNewLine & "Would you like to continue anyway?"
            ' The warning string begins with a separator character that is dropped here, and each
            ' comma then becomes an indented new line; for example, ",A,B" is shown as two lines,
            ' A and B.
            sMsg = Mid(sMsg, 2)
            sMsg = vbNewLine & vbTab & Replace(sMsg, ",", vbNewLine & vbTab)
            Ans = MsgBox(msg & sMsg & sAsk, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "CALRENEX")
            CheckFields = (Ans = MsgBoxResult.Yes)
        Else
            CheckFields = True
        End If
    End Function

    Private Sub Tankins2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Restores the saved window position each time the form is activated; the Deactivate
        ' handler below stores it.
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub Tankins2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors(Me)
    End Sub

    Private Sub cmbTankLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTankLocation.SelectedIndexChanged
        ' Location index 0 defaults both exposures to index 2, and any other location defaults
        ' them to index 0. This replaces whatever exposures the user had chosen, and it also runs
        ' when LoadData sets the location.
        If Me.cmbTankLocation.SelectedIndex = 0 Then
            ' wind and solar are set to Partial index 2
            cmbSolarExposure.SelectedIndex = 2
            cmbWindExposure.SelectedIndex = 2
        Else
            cmbSolarExposure.SelectedIndex = 0
            cmbWindExposure.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        ' Any change marks the city as changed, including programmatic ones. This is why LoadData
        ' resets the flag right after setting a stored city.
        bCityChanged = True
    End Sub

End Class
