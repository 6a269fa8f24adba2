' Drives the first sheet of the calculated-savings entry for one measure, where each of up to 20
' line items pairs existing and proposed equipment with quantities, hours and per-unit demand.
' DoFormDisplay must run first: it records the project, sponsor, site and measure IDs, picks
' lighting, HVAC or VSD behaviour from the measure type, and calls LoadData to fill CurInfo from
' the database. The combo and textbox handlers write user choices into
' CurInfo.LineItems(iCurItem), ask CalcSavingsFuncs to recompute hours and demand, then redraw
' that row of the summary grid through DisplayRow. The line-item combo and the grid stay in step
' through a fixed offset. The Save, Next and Home buttons write CurInfo back through SaveData.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmCalcSavings1
	Inherits System.Windows.Forms.Form
	
    '------------------------------------------------------------------------------------------
    '   The user enters data on this form to calculate the demand reduction of the
    '   proposed measure.  The user specifies what the existing and proposed equipment
    '   type is, and the quantity being modified.  The program calculates the change
    '   in demand due to the change in quantity of equipment.
    '------------------------------------------------------------------------------------------

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmCalcSavings1
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily creates a single shared form, and makes a new one when none exists yet or the
    ''' previous one has been disposed. The initializing flag stays raised only while the
    ''' constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As frmCalcSavings1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCalcSavings1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCalcSavings1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    '-----Local variables-----
    Dim iCurProjID As Short
    ''' <summary>
    ''' Database IDs received by DoFormDisplay, which are passed on unchanged to the next sheet.
    ''' </summary>
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short
    ''' <summary>
    ''' Holds the whole measure being edited. In each line item, index 1 of EquipCodeID, Quantity
    ''' and Demand is the existing equipment and index 2 the proposed.
    ''' </summary>
    Dim CurInfo As CalcSavingsFuncs.CalcSavingsMeasure
    ''' <summary>
    ''' One-based line item being edited, 1 to 20, which is the combo's SelectedIndex + 1. It is 0
    ''' before any item is selected.
    ''' </summary>
    Dim iCurItem As Short
    ''' <summary>
    ''' Reentrancy guard for the grid cell handlers, because changing Col or the selected line item
    ''' from inside them raises the cell events again.
    ''' </summary>
    Dim bGridClicked As Boolean
    ''' <summary>
    ''' Last selections recorded by the equipment SelectedIndexChanged handlers; the Leave handlers
    ''' put the combos back to these values.
    ''' </summary>
    Dim cmbEquipTypeExIndex As Short
    Dim cmbEquipTypePrIndex As Short
    ''' <summary>
    ''' Prefix put before the building letter and equipment code in the grid: "A" for HVAC, "V" for
    ''' VSD, empty for lighting.
    ''' </summary>
    Dim sMeasLetter As String
	
    Private Sub cmbEquipTypeEx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEquipTypeEx.Leave
        ' Only runs when an item beyond the first is selected; it restores the index recorded by
        ' the last SelectedIndexChanged.
        If cmbEquipTypeEx.SelectedIndex > 0 Then
            cmbEquipTypeEx.SelectedIndex = cmbEquipTypeExIndex
        End If
    End Sub

    Private Sub cmbEquipTypePr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEquipTypePr.Leave
        If cmbEquipTypePr.SelectedIndex > 0 Then
            cmbEquipTypePr.SelectedIndex = cmbEquipTypePrIndex
        End If
    End Sub

    Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged

        ' Stays raised while the controls are filled from CurInfo and is cleared at the end.
        ' Filling the quantity boxes still fires their TextChanged handlers, which write the same
        ' values back.
        bModifiedInit = True

        ' SelectedIndex 0 gives item 1. With no selection (-1) this gives 0, and the load below is
        ' skipped.
        iCurItem = cmbLineItem.SelectedIndex + 1

        ' Back and Next move between pages, so they stay available for every line item.
        SpcNavBar1.BackEnabled = True
        SpcNavBar1.NextEnabled = True

        '-----Load the info for the current line item-----
        If iCurItem > 0 Then
            lblHours.Text = VB6.Format(CurInfo.LineItems(iCurItem).Hours, "0.00")
            '-----If lighting, load the equipment type-----
            If CurInfo.MeasType = MeasureType.TYPE_LIGHTING Then
                ' Equipment codes are one-based and the combo is zero-based, so code 3 selects
                ' index 2. A code of 0 gives -1, which clears the selection.
                cmbEquipTypeEx.SelectedIndex = CurInfo.LineItems(iCurItem).EquipCodeID(1) - 1
            End If
            '-----If HVAC, load the equipment ID-----
            If CurInfo.MeasType = MeasureType.TYPE_HVAC Then
                Dim ExEquipIndex As String
                ' For HVAC the proposed combo holds descriptions rather than code order, so the
                ' stored ID is turned back into its description and matched by text.
                ExEquipIndex = LookupStringField("Description", "HVACDescriptionCS", "ID=" & CurInfo.LineItems(iCurItem).EquipCodeID(2), "", WorkingDatabase)
                Utils.SelMatchingItem(cmbEquipTypePr, ExEquipIndex)
            Else
                cmbEquipTypePr.SelectedIndex = CurInfo.LineItems(iCurItem).EquipCodeID(2) - 1
            End If
            '-----Display quantities and demands-----
            txtQuantityEx.Text = CurInfo.LineItems(iCurItem).Quantity(1)
            txtQuantityPr.Text = CurInfo.LineItems(iCurItem).Quantity(2)
            lblDemandEx.Text = VB6.Format(CurInfo.LineItems(iCurItem).Demand(1), "0.00 kW")
            lblDemandPr.Text = VB6.Format(CurInfo.LineItems(iCurItem).Demand(2), "0.00 kW")
        End If

        '-----Set focus to the currently selected line item in the grid-----
        gridSummary.Row = cmbLineItem.SelectedIndex + 2
        If gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 2) = False Then gridSummary.TopRow = cmbLineItem.SelectedIndex + 2

        bModifiedInit = False
    End Sub

    Private Sub cmbBldgType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBldgType.SelectedIndexChanged
        bModified = True

        '-----Load the proposed values-----
        CurInfo.BldgType = LookupIntegerField("ID", "BuildingTypeCS", "Name='" & Replace(cmbBldgType.Text, "'", "''") & "'", -1, Nothing)

        ' Hours depend on the building type, so they are recomputed for the current item before
        ' being shown.
        CalcSavingsFuncs.LoadCSHours(CurInfo, iCurItem)
        lblHours.Text = VB6.Format(CStr(CurInfo.LineItems(iCurItem).Hours), "0.00")

        '-----If HVAC, load the equipment types-----
        If (CurInfo.MeasType = MeasureType.TYPE_HVAC) Or (CurInfo.MeasType = MeasureType.TYPE_VSD) Then
            ' The equipment lists are filtered by the one-based building position. They are
            ' reloaded only when a building type is actually selected.
            If cmbBldgType.SelectedIndex >= 0 Then
                If CurInfo.MeasType = MeasureType.TYPE_HVAC Then
                    LoadTypesCS("HVACDescriptionCS", cmbEquipTypeEx, cmbBldgType.SelectedIndex + 1)
                    LoadTypesCS("HVACDescriptionCS", cmbEquipTypePr, cmbBldgType.SelectedIndex + 1)
                ElseIf CurInfo.MeasType = MeasureType.TYPE_VSD Then
                    LoadTypesCS("VSDDescriptionCS", cmbEquipTypeEx, cmbBldgType.SelectedIndex + 1)
                    LoadTypesCS("VSDDescriptionCS", cmbEquipTypePr, cmbBldgType.SelectedIndex + 1)
                End If
            End If

            ' Demand is recomputed after the lists change, because it depends on building type as
            ' well as equipment.
            CalcSavingsFuncs.LoadCSDemand(CurInfo, iCurItem)
            lblDemandEx.Text = VB6.Format((CurInfo.LineItems(iCurItem).Demand(1)), "0.00 kW")
            lblDemandPr.Text = VB6.Format((CurInfo.LineItems(iCurItem).Demand(2)), "0.00 kW")
        End If

        '-----Update the grid-----
        DisplayRow(iCurItem)
    End Sub

    Private Sub cmbCity_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        bModified = True
        ' City is stored one-based; LoadData reverses this with City - 1.
        CurInfo.City = cmbCity.SelectedIndex + 1

        '-----Reload the hours and demands-----
        If (CurInfo.MeasType = MeasureType.TYPE_HVAC) Or (CurInfo.MeasType = MeasureType.TYPE_VSD) Then
            CalcSavingsFuncs.LoadCSHours(CurInfo, iCurItem)
            CalcSavingsFuncs.LoadCSDemand(CurInfo, iCurItem)

            lblHours.Text = VB6.Format(CStr(CurInfo.LineItems(iCurItem).Hours), "0.00")
            lblDemandEx.Text = VB6.Format((CurInfo.LineItems(iCurItem).Demand(1)), "0.00 kW")
            lblDemandPr.Text = VB6.Format((CurInfo.LineItems(iCurItem).Demand(2)), "0.00 kW")
        End If

        '-----Update the grid-----
        DisplayRow(iCurItem)
    End Sub

    Private Sub cmbEquipTypeEx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEquipTypeEx.SelectedIndexChanged
        bModified = True

        '-----Calculate the demands based on these two equipment types-----
        '-----If HVAC, just set the ID-----
        '-----ID should be the same for both existing and proposed-----
        If CurInfo.MeasType = MeasureType.TYPE_HVAC Then
            ' For HVAC the existing ID is taken from the proposed combo's text, matching the note
            ' that both sides share one ID.
            CurInfo.LineItems(iCurItem).EquipCodeID(1) = DatabaseFuncs.LookupEquipID(Trim(cmbEquipTypePr.Text))
        Else
            ' Lighting and VSD codes are simply the one-based position in the list.
            CurInfo.LineItems(iCurItem).EquipCodeID(1) = cmbEquipTypeEx.SelectedIndex + 1
        End If
        CalcSavingsFuncs.LoadCSDemand(CurInfo, iCurItem)
        lblDemandEx.Text = VB6.Format((CurInfo.LineItems(iCurItem).Demand(1)), "0.00 kW")

        '-----Update the grid-----
        DisplayRow(iCurItem)

        ' Recorded last, so the Leave handler restores this choice.
        cmbEquipTypeExIndex = cmbEquipTypeEx.SelectedIndex
    End Sub

    Private Sub cmbEquipTypePr_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEquipTypePr.SelectedIndexChanged
        bModified = True

        '-----Calculate the demands based on these two equipment types-----
        '-----If HVAC, just set the ID-----
        If CurInfo.MeasType = MeasureType.TYPE_HVAC Then
            CurInfo.LineItems(iCurItem).EquipCodeID(2) = DatabaseFuncs.LookupEquipID(Trim(cmbEquipTypePr.Text))
        Else
            CurInfo.LineItems(iCurItem).EquipCodeID(2) = cmbEquipTypePr.SelectedIndex + 1
        End If
        CalcSavingsFuncs.LoadCSDemand(CurInfo, iCurItem)
        lblDemandPr.Text = VB6.Format((CurInfo.LineItems(iCurItem).Demand(2)), "0.00 kW")

        '-----Update the grid-----
        '-----Make the existing equipment the same as the proposed equipment-----
        If (CurInfo.MeasType = MeasureType.TYPE_HVAC) Or (CurInfo.MeasType = MeasureType.TYPE_VSD) Then
            ' For HVAC and VSD the existing combo is disabled and mirrors the proposed one.
            ' Setting it raises cmbEquipTypeEx_SelectedIndexChanged, which recomputes the existing
            ' demand.
            cmbEquipTypeEx.SelectedIndex = cmbEquipTypePr.SelectedIndex
            CalcSavingsFuncs.LoadCSHours(CurInfo, iCurItem)

            lblHours.Text = VB6.Format(CStr(CurInfo.LineItems(iCurItem).Hours), "0.00")
        End If
        DisplayRow(iCurItem)

        ' Recorded last, so the Leave handler restores this choice.
        cmbEquipTypePrIndex = cmbEquipTypePr.SelectedIndex
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
    End Sub

    Private Sub txtQuantityEx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuantityEx.TextChanged
        bModified = True

        '-----Set the new value for this row-----
        CurInfo.LineItems(iCurItem).Quantity(1) = SafeCInt((txtQuantityEx.Text))

        '-----Redisplay this line item-----
        DisplayRow(iCurItem)
    End Sub
	
	Private Sub txtQuantityEx_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantityEx.KeyPress
		' TBIntegerOnly receives the key code. If it leaves KeyAscii at 0, the key is marked
		' handled and never reaches the textbox.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((txtQuantityEx.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    Private Sub txtQuantityPr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuantityPr.TextChanged
        bModified = True

        '-----Set the new value for this row-----
        CurInfo.LineItems(iCurItem).Quantity(2) = SafeCInt((txtQuantityPr.Text))

        '-----Redisplay this line item-----
        DisplayRow(iCurItem)
    End Sub
	
	Private Sub txtQuantityPr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantityPr.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((txtQuantityPr.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        '-----Go to the previous page, check if the measure was saved-----
        If FormStack.ExitMeasure(Me) = False Then Exit Sub

        '-----store position-----
        SavePosition(Me, False)

        '-----go to the previous page-----
        FormStack.GotoPrevPage(Me)

        ' After the previous page is shown, only the preliminary and application levels redisplay
        ' the measure information. The other levels do nothing more here.
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_1YEAR
                '-----Return to the project list-----
            Case SubmittalLevel.SUBMIT_PRELIM
                '-----Return to the measure info-----
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                '-----Return to the measure info-----
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL
                '-----Return to the site info-----
        End Select
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()

        '-----store position-----
        SavePosition(Me, False)

        '-----go to the main page-----
        FormStack.GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Validation comes first, so nothing is saved or moved when required data is missing.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        '-----Is there any required data missing?-----
        If CheckRequired(Me) = False Then Exit Sub

        '-----Save the data and go to the next page-----
        SaveData()

        '-----store the position-----
        SavePosition(Me, False)

        '-----go to the next page-----
        frmCalcSavings2.DefInstance.Show()
        ' The form is pushed onto the stack before it is hidden, so Back on the next sheet can
        ' return here. The next sheet receives the same four IDs.
        FormStack.PushForm(Me)
        Me.Visible = False
        frmCalcSavings2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Saves to the working database, copies it out, then reloads. The reload moves the
        ' selection back to line item 1.
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Public Sub DoFormDisplay(ByVal iProjID As Short, ByVal iSponID As Short, ByVal iSiteID As Short, ByVal iMeasID As Short)
        SpcNavBar1.FinishEnabled = False
        ' Stays raised through setup and LoadData, and is cleared just before the form is shown.
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        '-----Determine measure type-----
        CurInfo.MeasType = DatabaseFuncs.LookupMeasureType(iCurMeasureID)

        '-----Initialize the building type list-----
        Utils.LoadBuildingTypeListCS(cmbBldgType, CurInfo.MeasType)

        Select Case CurInfo.MeasType
            Case MeasureType.TYPE_LIGHTING
                Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - Lighting Retrofit", "Sheet 1 of 3")

                '----Set the gridheadings------
                gridSummary.set_TextMatrix(1, 3, "Demand (kW)" & vbNewLine & "per fixture")
                gridSummary.set_TextMatrix(1, 6, "Demand (kW)" & vbNewLine & "per fixture")

                '-----Mark the lighting fixture list-----
                Utils.LoadLightingTypesCS(cmbEquipTypeEx)
                Utils.LoadLightingTypesCS(cmbEquipTypePr)

                lblQuantityEx.Text = "Existing Quantity"
                lblQuantityPr.Text = "Proposed Quantity"

                ' Lighting hours and demand do not depend on the city, so the city combo is
                ' disabled.
                cmbCity.Enabled = False
                cmbEquipTypeEx.Enabled = True
                ' Lighting codes carry no measure letter.
                sMeasLetter = ""

                'The measure type is HVAC
            Case MeasureType.TYPE_HVAC
                Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - " & HVAC2ACR(iProjectYear) & " Replacement", "Sheet 1 of 3")

                '----Set the gridheadings------
                gridSummary.set_TextMatrix(1, 3, "Demand (kW)" & vbNewLine & "per ton")
                gridSummary.set_TextMatrix(1, 6, "Demand (kW)" & vbNewLine & "per ton")

                ' The building list has only just been loaded, so this uses whatever selection it
                ' holds now. cmbBldgType_SelectedIndexChanged reloads these lists when the user
                ' picks a building.
                LoadTypesCS("HVACDescriptionCS", cmbEquipTypeEx, cmbBldgType.SelectedIndex + 1)
                LoadTypesCS("HVACDescriptionCS", cmbEquipTypePr, cmbBldgType.SelectedIndex + 1)


                lblQuantityEx.Text = "Existing Total Tons"
                lblQuantityPr.Text = "Proposed Total Tons"

                ' Existing equipment is driven by the proposed combo for HVAC and VSD, so the user
                ' cannot edit it.
                cmbEquipTypeEx.Enabled = False
                sMeasLetter = "A"

            Case MeasureType.TYPE_VSD
                Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - HVAC VSDs", "Sheet 1 of 3")

                '----Set the gridheadings------
                gridSummary.set_TextMatrix(1, 3, "Demand (kW)" & vbNewLine & "per HP")
                gridSummary.set_TextMatrix(1, 6, "Demand (kW)" & vbNewLine & "per HP")

                LoadTypesCS("VSDDescriptionCS", cmbEquipTypeEx, cmbBldgType.SelectedIndex + 1)
                LoadTypesCS("VSDDescriptionCS", cmbEquipTypePr, cmbBldgType.SelectedIndex + 1)

                lblQuantityEx.Text = "Existing Total HP"
                lblQuantityPr.Text = "Proposed Total HP"

                cmbEquipTypeEx.Enabled = False
                sMeasLetter = "V"

        End Select

        ' Reset so the check below can tell whether LoadData's selection of item 1 fired the
        ' handler.
        iCurItem = 0

        LoadData()
        ' LoadData sets the line-item index to 0. If it was already 0, no change event fires and
        ' iCurItem stays 0, so the handler is called directly to load item 1.
        If iCurItem = 0 Then cmbLineItem_SelectedIndexChanged(cmbLineItem, New System.EventArgs())

        bModifiedInit = False
        Me.Visible = True
        Me.Refresh()

        '-----If running in step-by-step mode, go to the next screen-----
        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' In step-by-step mode a result of 1 moves straight on to the next sheet without user
            ' input.
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub frmCalcSavings1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmCalcSavings1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors(Me)

        Dim i As Short
        Dim sHead As String

        sHead = "Line   "
        sHead = sHead & "|" & "Equipment   "
        sHead = sHead & "|" & "Quantity   "
        sHead = sHead & "|" & "Demand (kW)   "
        sHead = sHead & "|" & "Equipment   "
        sHead = sHead & "|" & "Quantity   "
        sHead = sHead & "|" & "Demand (kW)   "

        ' The pipe-separated string defines the seven grid columns: the line number, then code,
        ' quantity and demand for existing and then for proposed equipment.
        gridSummary.FormatString = sHead

        '-----Set up the merge-----
        gridSummary.set_MergeRow(0, True)
        gridSummary.set_TextMatrix(0, 0, "")
        gridSummary.set_TextMatrix(0, 1, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 2, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 3, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 4, "Proposed Equipment")
        gridSummary.set_TextMatrix(0, 5, "Proposed Equipment")
        gridSummary.set_TextMatrix(0, 6, "Proposed Equipment")

        '----Set the gridheadings------
        gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)
        gridSummary.set_TextMatrix(1, 0, "Line" & vbNewLine & "Item")
        gridSummary.set_TextMatrix(1, 1, "Equipment" & vbNewLine & "Code")
        gridSummary.set_TextMatrix(1, 2, "Quantity")
        gridSummary.set_TextMatrix(1, 3, "Demand (kW)" & vbNewLine & "per unit")
        gridSummary.set_TextMatrix(1, 4, "Equipment" & vbNewLine & "Code")
        gridSummary.set_TextMatrix(1, 5, "Quantity")
        gridSummary.set_TextMatrix(1, 6, "Demand (kW)" & vbNewLine & "per unit")

        '-----Add the line items to the select and grid lists-----
        cmbLineItem.Items.Clear()
        ' Grid row i + 1 and combo item i - 1 both stand for line item i. This fixed offset is
        ' what the grid and combo handlers rely on.
        For i = 1 To 20
            gridSummary.set_TextMatrix(i + 1, 0, i)
            cmbLineItem.Items.Add(CStr(i))
        Next i

        '-----Load the weather list-----
        Utils.LoadWeatherList(cmbCity)

        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' For WM_SYSCOMMAND, the low four bits of wParam are masked off before the command is
        ' compared with SC_CLOSE. If HandleQueryUnload refuses, the message is dropped and the
        ' form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And 65520) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    Private Sub LoadData()
        Dim rsData As ADODB.Recordset
        Dim i As Short
        Dim Buffer As String

        '-----Get the site name-----
        rsData = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
        ' Site and measure names appear only when a matching record exists; otherwise the labels
        ' keep their old text.
        If rsData.EOF = False Then
            lblSiteName.Text = rsData.Fields("Name").Value
        End If
        rsData.Close()

        '-----Get the measure name-----
        rsData = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
        If rsData.EOF = False Then
            lblMeasureName.Text = rsData.Fields("Name").Value
        End If
        rsData.Close()


        gridSummary.set_ColWidth(1, 1500)
        gridSummary.set_ColWidth(2, 1150)
        gridSummary.set_ColWidth(3, 1500)
        gridSummary.set_ColWidth(4, 1500)
        gridSummary.set_ColWidth(5, 1150)
        gridSummary.set_ColWidth(6, 1500)
        '-----Load the measure information form the database-----
        CalcSavingsFuncs.LoadCSMeasure(iCurMeasureID, CurInfo)

        '-----Update the form-----
        Buffer = DatabaseFuncs.LookupStringField("Name", "BuildingTypeCS", "ID=" & CurInfo.BldgType, "", Nothing)
        Utils.SelMatchingItem(cmbBldgType, Buffer)
        cmbCity.SelectedIndex = CurInfo.City - 1


        '-----Display the line items-----
        For i = 1 To 20
            DisplayRow(i)
        Next i

        '-----Set the active row-----
        cmbLineItem.SelectedIndex = 0
        gridSummary.Col = 3
    End Sub

    Private Sub SaveData()
        GetUserInputs()

        '-----Save the measure information to the database-----
        CalcSavingsFuncs.SaveCSMeasure(iCurMeasureID, CurInfo)

        '-----Display the lineitems-----
        Dim i As Short
        For i = 1 To 20
            DisplayRow(i)
        Next i

        '-----See if any information is missing-----
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
    End Sub

    Private Sub GetUserInputs()
    End Sub

    Private Sub DisplayRow(ByRef iRow As Short)
        ' Rows outside 1 to 20 are ignored. This covers iCurItem = 0 before any line item is
        ' selected.
        If (iRow < 1) Or (iRow > 20) Then Exit Sub

        Dim txtTemp As String
        Dim BldgLetter As String


        '-----If lighting, simply display the equip code
        '     If HVAC or VSD, display the measure letter, bldg letter, and equip code
        '-----Get the bldg abbreviation-----
        If CurInfo.MeasType <> MeasureType.TYPE_LIGHTING Then
            ' For HVAC and VSD the code shown is the measure letter, then the building letter,
            ' then the equipment code; for example, VSD gives "V", then the building letter, then
            ' the code. Lighting shows only the code.
            BldgLetter = LookupBldgLetter(CurInfo.BldgType)
        Else
            BldgLetter = ""
        End If

        ' A row counts as empty when it has no existing equipment code. Proposed values are then
        ' blanked too, even if they are set.
        If CurInfo.LineItems(iRow).EquipCodeID(1) <> 0 Then
            '-----Display the existing equipment-----
            txtTemp = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(1), CurInfo.MeasType)
            gridSummary.set_TextMatrix(iRow + 1, 1, sMeasLetter & BldgLetter & txtTemp)
            gridSummary.set_TextMatrix(iRow + 1, 2, CStr(CurInfo.LineItems(iRow).Quantity(1)))
            gridSummary.set_TextMatrix(iRow + 1, 3, VB6.Format((CurInfo.LineItems(iRow).Demand(1)), "0.00"))

            '-----Display the proposed equipment-----
            txtTemp = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(2), CurInfo.MeasType)
            gridSummary.set_TextMatrix(iRow + 1, 4, sMeasLetter & BldgLetter & txtTemp)
            gridSummary.set_TextMatrix(iRow + 1, 5, CurInfo.LineItems(iRow).Quantity(2))
            gridSummary.set_TextMatrix(iRow + 1, 6, VB6.Format((CurInfo.LineItems(iRow).Demand(2)), "0.00"))
        Else
            Dim j As Short
            '-----No data, so just blank the line-----
            For j = 1 To 6
                gridSummary.set_TextMatrix(iRow + 1, j, "")
            Next j
        End If
    End Sub

    Private Sub gridSummary_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.EnterCell
        If bGridClicked = True Then Exit Sub
        bGridClicked = True
        Dim i As Short

        '-----highlight the text-----
        gridSummary.Redraw = False
        For i = 1 To 6
            gridSummary.Col = i
            gridSummary.CellForeColor = gridSummary.ForeColorSel
            gridSummary.CellBackColor = gridSummary.BackColorSel
        Next i

        gridSummary.Col = 1
        ' Reverses the offset: grid row 2 selects combo index 0, which loads line item 1. The
        ' guard stops the grid row change made by that handler from running this code again.
        cmbLineItem.SelectedIndex = gridSummary.Row - 2

        gridSummary.Redraw = True
        bGridClicked = False
    End Sub

    Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell
        If bGridClicked = True Then Exit Sub
        bGridClicked = True

        Dim i As Short

        '-----unhighlight the text-----
        gridSummary.Redraw = False
        For i = 1 To 6
            gridSummary.Col = i
            gridSummary.CellForeColor = gridSummary.ForeColor
            gridSummary.CellBackColor = gridSummary.BackColor
        Next i
        gridSummary.Redraw = True
        bGridClicked = False
    End Sub
End Class
