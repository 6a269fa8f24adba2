' Edits the second sheet of one steam trap line item. DoFormDisplay records the measure and
' line-item ids and sets the header, and LoadData copies a SteamTrapMeasureFuncs.SteamTrapItem
' from the database into the controls. SaveData copies the controls back into that same CurItem
' and writes it with SaveToDatabase, so LoadData must have run first. The screen shows pressure as
' gauge and efficiency as a percentage, while the item stores absolute pressure (plus 14.7) and a
' fraction. Enthalpies are either typed in or computed through flash67, depending on the steam
' property combo. Editing pressure or either temperature clears computed enthalpies, so they must
' be recalculated before the nav bar handlers validate, save and return to SteamTrap1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Public Class SteamTrap2
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Single shared instance handed out by DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As SteamTrap2
    ''' <summary>
    ''' True only while DefInstance is running the constructor.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Other forms reach this one through here. A form that is Nothing or disposed is replaced by a
    ''' new one, so field values do not survive closing the window.
    ''' </summary>
    Public Shared Property DefInstance() As SteamTrap2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SteamTrap2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SteamTrap2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Set by DoFormDisplay from its arguments. Of these, only the measure id is used again, for
    ''' the lookups and the database calls.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private bGridClicked As Boolean

    ''' <summary>
    ''' Created on the first load and reused afterwards. SaveData and cmdCalculateButton_Click
    ''' assume it exists, so DoFormDisplay must run before either of them.
    ''' </summary>
    Private CurItem As SteamTrapMeasureFuncs.SteamTrapItem
    ''' <summary>
    ''' Line-item index that is passed with the measure id to both LoadFromDatabase and
    ''' SaveToDatabase.
    ''' </summary>
    Private iCurItemIdx As Short

    ''' <summary>
    ''' The ByRef arguments are only read. The header's sheet count comes from the measured-savings
    ''' method, so if SheetsPerMeasure returns 2 the header reads "Sheet 2 of 2".
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef iLineItem As Short)
       
        SpcNavBar1.NextEnabled = False 'this form never is allowed to display with the next button enabled

        ' bModifiedInit is held True while LoadData fills the controls and is cleared only after
        ' it returns.
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        iCurItemIdx = iLineItem

        Dim eMeasureType As MeasureType
        Dim iNumSheets As Short
        Dim sTitle As String

        eMeasureType = LookupMeasureType(iCurMeasureID)
        iNumSheets = SheetsPerMeasure(eMeasureType, CalcMethod.METHOD_MEASURED_SAVINGS)
        sTitle = LookupMeasureTypeStr(iCurMeasureID)
        SetFormHeader(Me, sTitle & " - Details", "Sheet 2 of " & iNumSheets)

        LoadData()
        bModifiedInit = False

        Me.Visible = True
        Me.Refresh()
    End Sub

    Private Sub LoadData()
        'Loads data from database to form controls

        If CurItem Is Nothing Then
            CurItem = New SteamTrapMeasureFuncs.SteamTrapItem
        End If

        ' Reloads the item from the database, overwriting anything in CurItem that has not been
        ' saved. UpdateFormDisplay relies on this.
        CurItem.LoadFromDatabase(iCurMeasureID, iCurItemIdx)

        With CurItem
            'OK - Put the data on the screen
            steamTrapTypeComboBox.SelectedItem = .SteamTrapType
            locationTextBox.Text = .Location
            ' EMPTY_INT and EMPTY_DBL mark unset values, and these are shown as an empty box.
            numOfTrapsTextBox.Text = IIf(.NumOfTraps = EMPTY_INT, "", .NumOfTraps)
            retrofitCostTextBox.Text = IIf(.TotalRetrofitCost = EMPTY_DBL, "", .TotalRetrofitCost)
            ' Stored absolute pressure is shown as gauge, so a stored 114.7 appears as 100.
            steamPressureTextBox.Text = IIf(.SteamPressure = EMPTY_DBL, "", (.SteamPressure - 14.7))
            steamTempTextBox.Text = IIf(.SteamTemperature = EMPTY_DBL, "", .SteamTemperature)
            makeupWaterTempTextBox.Text = IIf(.MakeupWaterTemperature = EMPTY_DBL, "", .MakeupWaterTemperature)
            ' A stored fraction is shown as a percentage, so 0.8 appears as 80.
            boilerEfficiencyTextBox.Text = IIf(.BoilerEfficiency = EMPTY_DBL, "", .BoilerEfficiency * 100)
            annualOperHoursTextBox.Text = IIf(.SteamSysAnnOps = EMPTY_INT, "", .SteamSysAnnOps)
            ' Index 0 means enthalpies are calculated and index 1 means they are typed in. Setting
            ' the index can fire SelectedIndexChanged, which toggles which controls are enabled.
            steamPropertyComboBox.SelectedIndex = .SteamPropertyEntryMethod
            ' The enthalpy boxes are filled after pressure and temperatures because those
            ' assignments can fire TextChanged handlers. While the combo is at index 0, those
            ' handlers blank both enthalpy boxes.
            steamEnthalpyTextBox.Text = IIf(.SteamEnthalpy = EMPTY_DBL, "", .SteamEnthalpy)
            waterEnthalpyTextBox.Text = IIf(.MakeupWaterEnthalpy = EMPTY_DBL, "", .MakeupWaterEnthalpy)
            manufacturerTextBox.Text = .Manufacturer
            modelTextBox.Text = .Model
            lineSizeTextBox.Text = IIf(.LineSize = EMPTY_DBL, "", .LineSize)
            orificeSizeTextBox.Text = IIf(.OrificeSize = EMPTY_DBL, "", .OrificeSize)
            leakageRateTextBox.Text = IIf(.LeakageRate = EMPTY_DBL, "", .LeakageRate)
            condensateComboBox.SelectedIndex = .CondensateRecovered
            surveySourceTextBox.Text = .SurveySource
            surveyDateTextBox.Text = .SurveyDate

        End With
    End Sub

    ''' <summary>
    ''' Does no validation of its own. The Home button calls it without CheckUserInputs.
    ''' </summary>
    Private Sub SaveData()
        'Save current screen data to database
        With CurItem
            .SteamTrapType = steamTrapTypeComboBox.SelectedItem
            .Location = VB.Trim(locationTextBox.Text)
            ' A blank numeric box leaves the previous value in CurItem. Steam temperature is the
            ' only field reset to its empty marker.
            If VB.Trim(numOfTrapsTextBox.Text) <> "" Then .NumOfTraps = Utils.SafeCInt(numOfTrapsTextBox.Text)
            If VB.Trim(retrofitCostTextBox.Text) <> "" Then .TotalRetrofitCost = Utils.SafeCDbl(retrofitCostTextBox.Text)
            ' Gauge to absolute, so a typed 100 is stored as 114.7.
            If VB.Trim(steamPressureTextBox.Text) <> "" Then .SteamPressure = Utils.SafeCDbl(steamPressureTextBox.Text) + 14.7
            If VB.Trim(steamTempTextBox.Text) <> "" Then
                .SteamTemperature = Utils.SafeCDbl(steamTempTextBox.Text)
            Else
                ' A blank temperature is stored as EMPTY_DBL. LoadData then shows it blank, and
                ' the calculation treats it as the no-temperature case.
                .SteamTemperature = EMPTY_DBL
            End If
            If VB.Trim(makeupWaterTempTextBox.Text) <> "" Then .MakeupWaterTemperature = Utils.SafeCDbl(makeupWaterTempTextBox.Text)
            ' Percent to fraction, so a typed 80 is stored as 0.8.
            If VB.Trim(boilerEfficiencyTextBox.Text) <> "" Then .BoilerEfficiency = Utils.SafeCDbl(boilerEfficiencyTextBox.Text) / 100
            If VB.Trim(annualOperHoursTextBox.Text) <> "" Then .SteamSysAnnOps = Utils.SafeCInt(annualOperHoursTextBox.Text)
            .SteamPropertyEntryMethod = steamPropertyComboBox.SelectedIndex
            If VB.Trim(steamEnthalpyTextBox.Text) <> "" Then .SteamEnthalpy = Utils.SafeCDbl(steamEnthalpyTextBox.Text)
            If VB.Trim(waterEnthalpyTextBox.Text) <> "" Then .MakeupWaterEnthalpy = Utils.SafeCDbl(waterEnthalpyTextBox.Text)
            .Manufacturer = VB.Trim(manufacturerTextBox.Text)
            .Model = VB.Trim(modelTextBox.Text)
            If VB.Trim(lineSizeTextBox.Text) <> "" Then .LineSize = Utils.SafeCDbl(lineSizeTextBox.Text)
            If VB.Trim(orificeSizeTextBox.Text) <> "" Then .OrificeSize = Utils.SafeCDbl(orificeSizeTextBox.Text)
            If VB.Trim(leakageRateTextBox.Text) <> "" Then .LeakageRate = Utils.SafeCDbl(leakageRateTextBox.Text)
            .CondensateRecovered = condensateComboBox.SelectedIndex
            .SurveySource = VB.Trim(surveySourceTextBox.Text)
            .SurveyDate = VB.Trim(surveyDateTextBox.Text)

        End With

        CurItem.SaveToDatabase(iCurMeasureID, iCurItemIdx)
        bModified = True
    End Sub

    ''' <summary>
    ''' Lets another form refresh this one from the database, discarding unsaved screen edits.
    ''' </summary>
    Public Sub UpdateFormDisplay()
        LoadData()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Runs two passes. Missing required fields block with no choice, while missing optional fields
    ''' only ask for confirmation. Steam temperature is in neither list, because blank is a valid
    ''' choice for it. The Object variables start as Nothing, and late-bound comparison treats
    ''' Nothing as an empty string, so a list that was never appended to counts as nothing missing.
    ''' </summary>
    Private Function CheckUserInputs() As Boolean
        Dim sMissingRequired, result, sMissingOptional As Object


        If steamTrapTypeComboBox.SelectedIndex = -1 Then sMissingRequired = "   Steam Trap Type" & vbCrLf
        If numOfTrapsTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   # of Traps" & vbCrLf
        If retrofitCostTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Total Measure Cost" & vbCrLf
        If steamPressureTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Steam Press. (PSIG)" & vbCrLf
        If makeupWaterTempTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Makeup Water Temp. (DegF)" & vbCrLf
        If boilerEfficiencyTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Boiler Efficiency (%)" & vbCrLf
        If annualOperHoursTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Steam Sys. Ann. Ops. (HRS)" & vbCrLf
        If steamEnthalpyTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Steam Enthalpy (btu/lb)" & vbCrLf
        If waterEnthalpyTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Makeup Water Enthalpy (btu/lb)" & vbCrLf
        If lineSizeTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Line Size (inches)" & vbCrLf
        If orificeSizeTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Orifice Size (inches)" & vbCrLf
        If leakageRateTextBox.Text = "" Then sMissingRequired = sMissingRequired & "   Leakage Rate (lbs/hr)" & vbCrLf


        ' The optional check is reached only after every required field has text.
        If sMissingRequired <> "" Then
            MsgBox("You must enter a value for the following required fields to continue:" & vbCrLf & sMissingRequired, MsgBoxStyle.Exclamation)
            CheckUserInputs = False
            Exit Function
        End If

        
        If locationTextBox.Text = "" Then sMissingOptional = sMissingOptional & "   Location" & vbCrLf
        If steamPropertyComboBox.SelectedIndex = -1 Then sMissingOptional = sMissingOptional & "   Steam Property Entry Method" & vbCrLf
        If manufacturerTextBox.Text = "" Then sMissingOptional = sMissingOptional & "   Manufacturer" & vbCrLf
        If modelTextBox.Text = "" Then sMissingOptional = sMissingOptional & "   Model" & vbCrLf
        If condensateComboBox.SelectedIndex = -1 Then sMissingOptional = sMissingOptional & "   Condensate Recovered" & vbCrLf
        If surveySourceTextBox.Text = "" Then sMissingOptional = sMissingOptional & "   Survey Source" & vbCrLf
        If surveyDateTextBox.Text = "" Then sMissingOptional = sMissingOptional & "   Survey Date" & vbCrLf


        If sMissingOptional <> "" Then
            ' Answering Yes falls through and returns True.
            result = MsgBox("The following fields are empty:" & vbCrLf & sMissingOptional & vbCrLf & "Continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Continue?")
            If result = MsgBoxResult.No Then
                CheckUserInputs = False
                Exit Function
            End If
        End If

        CheckUserInputs = True
    End Function

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked

        HandleHelpButton(Me, "")

    End Sub

    ''' <summary>
    ''' Home saves whatever is on screen, even if required fields are blank.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Validation failing leaves the form open with nothing written. After SaveData,
        ' CopyFromWorkingDB runs, and the form stays open.
        If CheckUserInputs = False Then Exit Sub
        SaveData()
        CopyFromWorkingDB(Nothing)

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        ' Back does not call SaveData, so unsaved edits are dropped. Sheet 1 is refreshed from the
        ' database before the form is left.
        SavePosition(Me, False)
        SteamTrap1.DefInstance.UpdateFormDisplay()
        GotoPrevPage(Me)

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' CheckRequired runs first, then CheckUserInputs. Either one failing keeps the user on
        ' this sheet.
        If CheckRequired(Me) = False Then Exit Sub 'check that all required fields have data

        If CheckUserInputs = False Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        ' Refreshes sheet 1 after saving so it shows the values just written.
        SteamTrap1.DefInstance.UpdateFormDisplay()
        GotoPrevPage(Me)

    End Sub

    Private Sub SteamTrap2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Restores the saved window position each time the form is activated. The Deactivate
        ' handler stores it.
        PositionForm(Me, False)
    End Sub

    Private Sub SteamTrap2_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub SteamTrap2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Set screen colors
        SetFormColors(Me)
        SetFormColors(GroupBox1)
        SetFormColors(GroupBox2)

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Windows uses the low four bits of a system command's wParam, so they are masked off
        ' before comparing with SC_CLOSE. Returning without calling MyBase.WndProc swallows the
        ' close when HandleQueryUnload refuses it.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If HandleQueryUnload(Me) = False Then Exit Sub
        End If


        MyBase.WndProc(m)
    End Sub

    Private Sub steamPropertyComboBox_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles steamPropertyComboBox.SelectedIndexChanged
        ' Index 1 enables typing both enthalpies, and index 0 enables Calculate. With no selection
        ' (-1), all three controls are disabled.
        steamEnthalpyTextBox.Enabled = (steamPropertyComboBox.SelectedIndex = 1)
        waterEnthalpyTextBox.Enabled = (steamPropertyComboBox.SelectedIndex = 1)
        cmdCalculateButton.Enabled = (steamPropertyComboBox.SelectedIndex = 0)
    End Sub

    ''' <summary>
    ''' Needs CurItem, because flash67 is called on it. Each flash67 result is read as an array,
    ''' where element 4 is enthalpy and elements 8 and 9 are positive when the superheated and
    ''' below-saturation warnings apply.
    ''' </summary>
    Private Sub cmdCalculateButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalculateButton.Click
        'Calculate steam and water enthalpy using data on screen
        Dim S As Double
        Dim Result As Double
        Dim dMR As Integer
        Dim bWarn As Boolean
        Dim bIsSuperHeated As Boolean
        Dim properties() As Double


        ' Both inputs are needed. Clearing the enthalpies here keeps stale results from surviving
        ' a failed calculation.
        If steamPressureTextBox.Text = "" Or makeupWaterTempTextBox.Text = "" Then
            MsgBox("You must enter a value for Steam Press. (PSIG) and Makeup Water Temp. (DegF).", MsgBoxStyle.Critical)
            steamEnthalpyTextBox.Text = ""
            waterEnthalpyTextBox.Text = ""
            Exit Sub
        End If

        'calculate steam enthalpy
        S = Utils.SafeCDbl(steamPressureTextBox.Text) + 14.7

        bIsSuperHeated = False
        bWarn = False

        Result = 0
        ' Pressure is made absolute first, so 100 PSIG gives 114.7. A given temperature is passed
        ' with third argument 0. A blank one sends 0 with 100, which the warning text describes as
        ' using the saturation temperature.
        If steamTempTextBox.Text <> "" Then
            Result = Utils.SafeCDbl(steamTempTextBox.Text)
            properties = CurItem.flash67(Result, S, 0, 0, 0)
        Else
            properties = CurItem.flash67(Result, S, 100, 0, 0)
        End If

        ' Steam enthalpy is shown with one decimal, for example 1,189.7.
        steamEnthalpyTextBox.Text = Format(properties(4), "#,##0.0")

        bIsSuperHeated = (properties(8) > 0)
        bWarn = (properties(9) > 0)

        'calculate water enthalpy
        Result = 0
        If makeupWaterTempTextBox.Text <> "" Then
            Result = Utils.SafeCDbl(makeupWaterTempTextBox.Text)
        End If

        ' Makeup water is always evaluated at 14.7 and through the same third-argument-100 path,
        ' and it is shown with two decimals.
        properties = CurItem.flash67(Result, 14.7, 100, 0, 0)
        waterEnthalpyTextBox.Text = Format(properties(4), "#,##0.00")

        ' The superheated warning is checked first, and the below-saturation warning is shown only
        ' when that one does not apply. Answering No clears the temperature and recomputes steam
        ' enthalpy as if it had been left blank.
        If bIsSuperHeated Then
            dMR = MsgBox("Warning - the temperature entered is above the saturation temperature. Is this correct?" & vbCrLf & "(Note that leaving the temperature field blank will cause the software to use the saturation temperature to estimate steam properties.)", MsgBoxStyle.YesNo Or MsgBoxStyle.Information)
            If dMR = MsgBoxResult.No Then
                'blank out user input
                steamTempTextBox.Text = ""
                'recalculation steam enthalpy
                properties = CurItem.flash67(0, S, 100, 0, 0)
                steamEnthalpyTextBox.Text = Format(properties(4), "#,##0.0")
            End If

        ElseIf bWarn Then
            dMR = MsgBox("Warning - the temperature entered is below the saturation temperature. Is this correct?" & vbCrLf & "(Note that leaving the temperature field blank will cause the software to use the saturation temperature to estimate steam properties.)", MsgBoxStyle.YesNo Or MsgBoxStyle.Information)
            If dMR = MsgBoxResult.No Then
                'blank out user input
                steamTempTextBox.Text = ""
                'recalculation steam enthalpy
                properties = CurItem.flash67(0, S, 100, 0, 0)
                steamEnthalpyTextBox.Text = Format(properties(4), "#,##0.0")
            End If

        End If
    End Sub

    Private Sub makeupWaterTempTextBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles makeupWaterTempTextBox.TextChanged
        ' Applies only in calculate mode, so computed enthalpies never outlive the inputs they
        ' came from. CheckUserInputs then requires a new calculation. In typed-entry mode, the
        ' enthalpies the user entered are kept.
        If steamPropertyComboBox.SelectedIndex = 0 Then
            steamEnthalpyTextBox.Text = ""
            waterEnthalpyTextBox.Text = ""
        End If
    End Sub

    Private Sub steamPressureTextBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles steamPressureTextBox.TextChanged
        If steamPropertyComboBox.SelectedIndex = 0 Then
            steamEnthalpyTextBox.Text = ""
            waterEnthalpyTextBox.Text = ""
        End If
    End Sub

    Private Sub steamTempTextBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles steamTempTextBox.TextChanged
        If steamPropertyComboBox.SelectedIndex = 0 Then
            steamEnthalpyTextBox.Text = ""
            waterEnthalpyTextBox.Text = ""
        End If
    End Sub
End Class
