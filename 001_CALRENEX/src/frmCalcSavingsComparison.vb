' Shows a side-by-side comparison of a measure's existing and proposed equipment under the
' calc-savings method, and lets the user convert the measure to that method. DoFormDisplay stores
' the four IDs, sets the header and measure letter by measure type and reads the incentive rate,
' then calls LoadData. LoadData converts the measure into CurInfo, adds up to 20 grid rows through
' DisplayRow, accumulates totals into SavingsRes and shows them with DisplayTotals. SaveData turns
' SavingsRes and fIncentRate into the stored results, and the convert, back, home, finish and save
' handlers call it first.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCalcSavingsComparison
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Lazily created shared instance returned by DefInstance; a disposed form is replaced on next
	''' access.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmCalcSavingsComparison
	''' <summary>
	''' True only while DefInstance is running the constructor.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' Filled by Measured2CalcSavings in LoadData; MeasType is set beforehand in DoFormDisplay, and
	''' LoadData and DisplayRow branch on it.
	''' </summary>
	Private CurInfo As CalcSavingsFuncs.CalcSavingsMeasure
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' Dollars per kWh saved: multiplied by baseline minus proposed kWh for each row, the totals
	''' and the saved results.
	''' </summary>
	Dim fIncentRate As Double
	Dim SavingsRes As CalcResults.CALC_RESULTS
	''' <summary>
	''' Prefix for equipment codes: "A" for HVAC, "V" for VSD. Lighting leaves it unset, which is
	''' harmless because DisplayRow only prefixes codes for non-lighting measures.
	''' </summary>
	Dim sMeasLetter As String

	Public Shared Property DefInstance() As frmCalcSavingsComparison
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCalcSavingsComparison()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCalcSavingsComparison)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub cmdConvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConvert.Click
		Dim iAns As MsgBoxResult
		' Asks first because the change is stated to be irreversible; a No answer leaves
		' everything untouched.
		iAns = MsgBox("Are you sure you want to convert this measure to use " & CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & "? You cannot undo this change.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
		If iAns = MsgBoxResult.Yes Then
			' Order: store the converted measure data, store the results, switch the measure's
			' calc method, then mirror the new method in frmMeasureData1's combo so that form
			' agrees with the database.
			SaveCSMeasure(iCurMeasureID, CurInfo)
			SaveData()
            SetMeasureCalcMethod(iCurMeasureID, CalcMethod.METHOD_CALC_SAVINGS)
			Call SelMatchingItem(frmMeasureData1.DefInstance.cmbCalcMethod, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS))
			' After converting, both the convert button and back navigation are disabled.
			cmdConvert.Enabled = False
			SpcNavBar1.BackEnabled = False
		End If
	End Sub

    ''' <summary>
    ''' Back button: results are saved before the form is popped off the navigation stack.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        Call SavePosition(Me)
        Call GotoPrevPage(Me)    'pop off the form from the stack
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me)

    End Sub

    ''' <summary>
    ''' Home button: same save-then-leave sequence as Back, but jumps to the main page.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Call SavePosition(Me)
        Call GotoMainPage(Me)
    End Sub


    ''' <summary>
    ''' Finish moves on only when CheckRequired passes; this form is pushed onto the stack and
    ''' hidden, and frmPeak opens for the same project, sponsor, site and measure.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If CheckRequired(Me) Then

            SaveData()
            Call SavePosition(Me)
            frmPeak.DefInstance.Show()
            Call PushForm(Me)
            Me.Visible = False
            ' bShowMnV is set before DoFormDisplay so frmPeak uses it during its own display.
            frmPeak.DefInstance.bShowMnV = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)


        End If
    End Sub


    ''' <summary>
    ''' Save stores the results and then copies the working database.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        Call CopyFromWorkingDB(Nothing)
    End Sub


    ''' <summary>
    ''' Returns False and closes the form when LoadData fails (invalid, error or cancelled
    ''' conversion). The ByRef IDs are only read.
    ''' </summary>
    Public Function DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short) As Boolean

        Dim bOK As Boolean
        bOK = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        SpcNavBar1.NextEnabled = False  'kill button till project complete (can't figure it out - just read the settings from the SPCNavBar object at run-time instead)

        ' Measure type is fixed here, before LoadData, because the header, sMeasLetter and the
        ' grid's quantity caption all depend on it.
        CurInfo.MeasType = LookupMeasureType(iCurMeasureID)
        Select Case CurInfo.MeasType
            Case MeasureType.TYPE_LIGHTING
                Call SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " Comparison - Lighting Retrofit", "")
            Case MeasureType.TYPE_HVAC
                Call SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - " & HVAC2ACR(iProjectYear) & " Replacement", "")
                sMeasLetter = "A"
            Case MeasureType.TYPE_VSD
                Call SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - HVAC VSDs", "")
                sMeasLetter = "V"
        End Select
        ' Read before LoadData because DisplayRow already uses the rate for each row's payment.
        fIncentRate = getMeasureIncentiveRate(iCurMeasureID)

        If LoadData() Then
            Me.Visible = True
            Me.Refresh()
            ' In step-by-step entry mode the step processor continues once the form is visible.
            If iEntryMode = DataEntryMode.MODE_STEP Then Call ProcessStepByStep(Me)
        Else
            bOK = False
            Me.Close()
        End If

        DoFormDisplay = bOK
    End Function


    Private Sub frmCalcSavingsComparison_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me)
        ' Conversion is offered only while the submit level is below FINAL; this is rechecked on
        ' every activation.
        cmdConvert.Enabled = (iSubmitLevel < SubmitLevel.FINAL)
    End Sub


    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me)
    End Sub


    Private Sub frmCalcSavingsComparison_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim sHdr As String

        Call SetFormColors(Me)

        cmdConvert.Text = "Convert to " & CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS)

        'Initialize the form grid
        sHdr = "Line   " '0
        sHdr = sHdr & "|Operation   " '1
        sHdr = sHdr & "|Equipment " '2
        sHdr = sHdr & "|Quantity " '3
        sHdr = sHdr & "|Energy Usage " '4
        sHdr = sHdr & "|Equipment " '5
        sHdr = sHdr & "|Quantity " '6
        sHdr = sHdr & "|Energy Usage " '7
        sHdr = sHdr & "|Annual Savings" '8
        sHdr = sHdr & "|Payment ($) " '9
        ' FormatString defines the ten columns; rows 0 and 1 are then overwritten with group and
        ' column captions.
        gridSummary.FormatString = sHdr
        ' Merging row 0 lets equal neighbouring captions, such as the three "Existing Equipment"
        ' cells, show as one spanning heading.
        gridSummary.set_MergeRow(0, True)
        ' Row 1 gets double height so the two-line captions built with vbCrLf fit.
        gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)

        gridSummary.set_TextMatrix(0, 0, "")
        gridSummary.set_TextMatrix(0, 1, "")
        gridSummary.set_TextMatrix(0, 2, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 3, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 4, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 5, "Proposed Equipment")
        gridSummary.set_TextMatrix(0, 6, "Proposed Equipment")
        gridSummary.set_TextMatrix(0, 7, "Proposed Equipment")
        gridSummary.set_TextMatrix(0, 8, "Savings")
        gridSummary.set_TextMatrix(0, 9, "Savings")

        gridSummary.set_TextMatrix(1, 0, "Line Item")
        gridSummary.set_TextMatrix(1, 1, "Hours of" & vbCrLf & "Operation")
        gridSummary.set_TextMatrix(1, 2, "Equipment" & vbCrLf & "Code")
        gridSummary.set_TextMatrix(1, 3, "Quantity")
        gridSummary.set_TextMatrix(1, 4, "Energy Usage" & vbCrLf & "(kWh)")
        gridSummary.set_TextMatrix(1, 5, "Equipment" & vbCrLf & "Code")
        gridSummary.set_TextMatrix(1, 6, "Quantity")
        gridSummary.set_TextMatrix(1, 7, "Energy Usage" & vbCrLf & "(kWh)")
        gridSummary.set_TextMatrix(1, 8, "Annual Savings" & vbCrLf & "(kWh)")
        gridSummary.set_TextMatrix(1, 9, "Incentive" & vbCrLf & "Payment ($)")

        Call PositionForm(Me)

        Call SetToolTips(Me)

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' WM_SYSCOMMAND with SC_CLOSE catches the close box and Alt+F4.
        ' When HandleQueryUnload returns False the message is dropped and the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Returns False when the conversion is invalid, fails or is cancelled; cancel closes silently,
    ''' the other two show a message. Array index 1 is existing equipment, 2 is proposed, and index
    ''' 0 is unused.
    ''' </summary>
    Private Function LoadData() As Boolean

        Dim LoadKW(2) As Double
        Dim LoadH(2) As Double
        Dim LoadKWH(2) As Double
        Dim i As Short
        Dim j As Short
        Dim iRet As M2CSReturn
        Dim bDataOK As Boolean
        bDataOK = True

        LoadKW(1) = 0
        LoadKWH(1) = 0
        LoadH(1) = 0
        LoadKW(2) = 0
        LoadKWH(2) = 0
        LoadH(2) = 0

        'First find out if this measure can be converted, and convert it:
        iRet = Measured2CalcSavings(iCurMeasureID, CurInfo)

        If iRet = M2CSReturn.M2CS_INVALID Then
            MsgBox("The equipment you selected in unavailable for " & CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS))
            bDataOK = False
        ElseIf iRet = M2CSReturn.M2CS_ERROR Then
            MsgBox("There was an error trying to convert this measure to " & CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS))
            bDataOK = False
        ElseIf iRet = M2CSReturn.M2CS_CANCEL Then
            bDataOK = False

        Else  'all OK and ready to look at the results
            ' Column 3 and 6 captions follow the measure type: counts for lighting, tons for HVAC,
            ' horsepower for VSDs.
            Select Case CurInfo.MeasType
                Case MeasureType.TYPE_LIGHTING
                    Call gridSummary.set_TextMatrix(1, 3, "Quantity")
                    Call gridSummary.set_TextMatrix(1, 6, "Quantity")
                Case MeasureType.TYPE_HVAC
                    Call gridSummary.set_TextMatrix(1, 3, "Total Tons")
                    Call gridSummary.set_TextMatrix(1, 6, "Total Tons")
                Case MeasureType.TYPE_VSD
                    Call gridSummary.set_TextMatrix(1, 3, "Total HP")
                    Call gridSummary.set_TextMatrix(1, 6, "Total HP")
                Case Else
            End Select
            ' All 20 line-item slots are summed, empty or not. kW is quantity × demand and kWh is
            ' that times hours; e.g. 10 units at 0.1 kW for 3000 h give 1 kW and 3000 kWh. Hours
            ' come from the line item for both sides, so LoadH(1) and LoadH(2) end up equal.
            For j = 1 To 20
                For i = 1 To 2
                    LoadKW(i) = LoadKW(i) + (CurInfo.LineItems(j).Quantity(i) * CurInfo.LineItems(j).Demand(i))
                    LoadH(i) = LoadH(i) + CurInfo.LineItems(j).Hours
                    LoadKWH(i) = LoadKWH(i) + (CurInfo.LineItems(j).Quantity(i) * CurInfo.LineItems(j).Demand(i) * CurInfo.LineItems(j).Hours)
                Next i
                Call DisplayRow(j)
            Next j

            ' Full-load hours and therms are zeroed; only modulated hours, kW and kWh carry values
            ' from this form.
            SavingsRes.dBaselineHourFL = 0
            SavingsRes.dBaselineHourMod = LoadH(1)
            SavingsRes.dBaselineKW = LoadKW(1)
            SavingsRes.dBaselineKWH = LoadKWH(1)
            SavingsRes.dBaselineTherms = 0
            SavingsRes.dProposedHourFL = 0
            SavingsRes.dProposedHourMod = LoadH(2)
            SavingsRes.dProposedKW = LoadKW(2)
            SavingsRes.dProposedKWH = LoadKWH(2)
            SavingsRes.dProposedTherms = 0

            ' Totals go into the last grid row, which DisplayRow keeps at the bottom by inserting
            ' above it.
            Call DisplayTotals()
        End If

        LoadData = bDataOK
    End Function

    Private Sub SaveData()

        ' Incentive is kWh saved times the rate; e.g. 3000 baseline and 1800 proposed kWh at 0.05
        ' give 1200 × 0.05 = 60.
        SaveMeasureResults(iCurMeasureID, SavingsRes, (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate)
    End Sub

    ''' <summary>
    ''' Ignores slot numbers outside 1..20 and empty slots; otherwise inserts one grid row above the
    ''' totals row and fills all ten columns.
    ''' </summary>
    Private Sub DisplayRow(ByRef iRow As Short)

        Dim QTYBase As Double
        Dim QTYProp As Double
        Dim Hours1 As Double
        Dim Hours2 As Double
        Dim EBase As Double
        Dim EProp As Double
        Dim EffBase As Double
        Dim BaseCode As String
        Dim PropCode As String
        Dim BldgLetter As String
        Dim rs As ADODB.Recordset
        Dim MINEFFBase As Double
        Dim TempParts() As String
        Dim iTmpType As Short
        Dim BaseEffType As Short  'what unit the Eff is in

        If iRow < 1 Or iRow > 20 Then
            Exit Sub
        End If

        ' Reads the measure's HVAC detail efficiency as COP into EffBase. With no HVACMeasure row,
        ' or a zero detail ID, EffBase stays 0. This runs for lighting too, where the value goes
        ' unused.
        rs = WorkingDatabase.Execute("SELECT * FROM HVACMeasure WHERE ID=" & CStr(iCurMeasureID))
        If Not rs.EOF Then
            iTmpType = rs.Fields("HVACDetail").Value
        Else
            iTmpType = 0
        End If
        rs.Close()
        If iTmpType > 0 Then
            rs = WorkingDatabase.Execute("SELECT * FROM HVACDetail WHERE ID=" & CStr(iTmpType))
            If Not rs.EOF Then
                BaseEffType = rs.Fields("EffType").Value
                EffBase = Convert2COP(rs.Fields("Efficiency").Value, CType(rs.Fields("EffType").Value, EfficiencyUnits))
            End If
            rs.Close()
        End If


        ' An existing-equipment code ID of 0 marks an unused slot, so no grid row is added.
        If CurInfo.LineItems(iRow).EquipCodeID(1) = 0 Then
            'doesn't exist
            Exit Sub
        End If

        ' Inserting at index Rows-1 puts the new row just above the totals row; afterwards that
        ' new row is Rows-2, which the writes below target.
        gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)

        ' The "QTY" values are really kW (quantity × demand); e.g. 4 units × 5 kW × 1000 h give
        ' EBase = 20000 kWh.
        QTYBase = CurInfo.LineItems(iRow).Quantity(1) * CurInfo.LineItems(iRow).Demand(1)
        Hours1 = CurInfo.LineItems(iRow).Hours
        EBase = QTYBase * Hours1
        BaseCode = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(1), CurInfo.MeasType)

        QTYProp = CurInfo.LineItems(iRow).Quantity(2) * CurInfo.LineItems(iRow).Demand(2)
        Hours2 = CurInfo.LineItems(iRow).Hours
        EProp = QTYProp * Hours2
        PropCode = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(2), CurInfo.MeasType)

        If CurInfo.MeasType <> MeasureType.TYPE_LIGHTING Then
            ' The text after "=" in the equipment description starts with the minimum efficiency
            ' in SEER. Its first six characters are trimmed, parsed and converted to COP so they
            ' can be compared with EffBase. With no matching row, MINEFFBase stays 0.
            rs = WorkingDatabase.Execute("SELECT * FROM HVACDescriptionCS WHERE ID=" & CStr(CurInfo.LineItems(iRow).EquipCodeID(1)))
            If Not rs.EOF Then
                'get the seer from the equip code
                TempParts = Split(rs.Fields("Description").Value, "=")
                'tempparts(1) should be something like "9.0 SEER"
                MINEFFBase = Convert2COP(SafeCDbl(Trim(Strings.Left(TempParts(1), 6))), EfficiencyUnits.SEER)
            End If
            rs.Close()

            ' If the existing unit is no better than the minimum, the codes stay as stored.
            ' Otherwise both code IDs move up by one; e.g. EffBase 3.5 against a minimum of 3.0
            ' COP uses ID+1. With both values at 0 the first branch applies.
            If EffBase <= MINEFFBase Then
                BaseCode = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(1), CurInfo.MeasType)
                PropCode = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(2), CurInfo.MeasType)
            Else
                'existing efficiency is above the minimum: use the next tier codes for both
                BaseCode = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(1) + 1, CurInfo.MeasType)
                PropCode = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(2) + 1, CurInfo.MeasType)
            End If

            ' Final code = measure letter + building-type letter + looked-up code.
            BldgLetter = CalcSavingsFuncs.LookupBldgLetter(CurInfo.BldgType)
            BaseCode = sMeasLetter & BldgLetter & BaseCode
            PropCode = sMeasLetter & BldgLetter & PropCode
        End If


        ' Quantity columns show the raw counts, not quantity × demand; energy and savings are
        ' rounded to whole kWh and the payment is shown as currency.
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 1, SafeCStr(VB6.Format(Hours1, "#,##0.0")))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 2, SafeCStr(BaseCode))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 3, SafeCStr(CurInfo.LineItems(iRow).Quantity(1)))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 4, VB6.Format(EBase, "#,##0"))

        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 5, SafeCStr(PropCode))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 6, SafeCStr(CurInfo.LineItems(iRow).Quantity(2)))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 7, VB6.Format(EProp, "#,##0"))

        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 8, VB6.Format(EBase - EProp, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 9, VB6.Format((EBase - EProp) * fIncentRate, "$#,##0.00"))

    End Sub

    ''' <summary>
    ''' Fills the bottom row from SavingsRes: code and quantity cells are blank, and the hours cell
    ''' shows the summed hours of all line items.
    ''' </summary>
    Private Sub DisplayTotals()

        'kWH
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 0, "Total")
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 1, VB6.Format(SavingsRes.dBaselineHourMod, "#,##0.0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 2, "")
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 3, "")
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 4, VB6.Format(SavingsRes.dBaselineKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 5, "")
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 6, "")
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 7, VB6.Format(SavingsRes.dProposedKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 8, VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 9, VB6.Format((SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate, "$#,##0.00"))

    End Sub
End Class
