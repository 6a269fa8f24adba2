' Collects up to 20 crop line items for a drip irrigation measure, each with crop type, crop name,
' area, planting and harvest dates, soil type, and an irrigation method for four season phases
' both before (Ex) and after (Pr). All values live in CurInfo, which LoadData fills through
' m_DripIrrigationMeasure and SaveData writes back. Each control's change handler writes one field
' of line item iCurItem and copies the control's text into the matching gridSummary cell, so the
' grid mirrors CurInfo. DoFormDisplay must be called first: it sets the IDs, loads the data,
' builds the 20 grid rows and selects line item 1. Every navigation button saves before leaving,
' and Next hands the same measure object on to frmDripIrrigation3.
Option Strict Off
Option Explicit On
Imports Engage_API_DataControls
Friend Class frmDripIrrigation2
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Project, sponsor, site and measure IDs are copied from the DoFormDisplay arguments.
	''' LoadData, SaveData and the Next button read them.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' Holds the 1-based line item being edited, taken from cmbLineItem's text. Every change
	''' handler writes into CurInfo.LineItems(iCurItem) and into grid row iCurItem, because grid row
	''' 0 is the header row.
	''' </summary>
	Private iCurItem As Integer
	''' <summary>
	''' Guards against re-entry. EnterCell and LeaveCell change gridSummary.Col and
	''' cmbLineItem.SelectedIndex, and those changes can raise the grid events again.
	''' </summary>
	Private bGridClicked As Boolean
	''' <summary>
	''' Must already be assigned through DripIrrigationMeas when the measure ID is above 0. When the
	''' ID is 0, LoadData creates it instead.
	''' </summary>
	Private m_DripIrrigationMeasure As DripIrrigationMeasure
	Private m_DripIrrigationData As DripIrrigationData
    Public m_PrevForm As System.Windows.Forms.Form
	''' <summary>
	''' Set by LoadData. For NEW_INSTALL the four Existing combos are disabled and filled with
	''' default selections in code rather than by the user.
	''' </summary>
	Private iInstallType As GlobalVars.InstallType
	Private e_CropType As DripIrrigationMeasure.CropTypes
	''' <summary>
	''' Reset by Initialize in Form_Load, then filled by LoadCropDetailInfo and written back by
	''' SaveCropDetailInfo. Its LineItems are addressed with indices 1 to 20.
	''' </summary>
	Dim CurInfo As DripIrrigationMeasure.CropMeasure

    ''' <summary>
    ''' Shows the site and measure names, reads the install type, loads the crop detail for a saved
    ''' measure, and then redraws grid rows 1 to 20 from CurInfo.
    ''' </summary>
    Private Sub LoadData()
        Dim i As Short

        lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", GlobalVars.WorkingDatabase)
        lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", GlobalVars.WorkingDatabase)

        ' Get install type
        iInstallType = DatabaseFuncs.LookupMeasureInstallType(iCurMeasureID)

        ' With a new install, the user cannot edit the before-values. Instead,
        ' cmbLineItem_SelectedIndexChanged and ShowMethodPhases fill them with defaults.
        If iInstallType = GlobalVars.InstallType.NEW_INSTALL Then
            cmbExInitialAB.Enabled = False
            cmbExRapidBC.Enabled = False
            cmbExMidSeasonCD.Enabled = False
            cmbExLateSeasonDE.Enabled = False
        Else
            cmbExInitialAB.Enabled = True
            cmbExRapidBC.Enabled = True
            cmbExMidSeasonCD.Enabled = True
            cmbExLateSeasonDE.Enabled = True
        End If

        ' On this branch no object is created, so m_DripIrrigationMeasure must have been set
        ' before the call. When the ID is 0, a fresh measure is created and CurInfo keeps its
        ' current contents.
        If iCurMeasureID > 0 Then
            m_DripIrrigationMeasure.LoadCropDetailInfo(iCurMeasureID, CurInfo)
        Else
            m_DripIrrigationMeasure = New DripIrrigationMeasure
        End If
        m_DripIrrigationData = m_DripIrrigationMeasure.Site
        ' DisplayRow takes its row ByRef as a Short, which is why the loop counter is declared
        ' Short.
        For i = 1 To 20
            DisplayRow(i)
        Next
    End Sub

    ''' <summary>
    ''' Records whether required fields are missing for this form and measure, then always saves
    ''' CurInfo whether or not fields are missing.
    ''' </summary>
    Private Sub SaveData()
        Dim sMissing As String

        sMissing = GetMissingFields(Me)
        If sMissing <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If

        m_DripIrrigationMeasure.SaveCropDetailInfo(iCurMeasureID, CurInfo)
    End Sub

	''' <summary>
	''' The Back button saves first, then stores the window position and returns to the previous
	''' form, so no edit is lost by going back.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		SavePosition(Me, False)
		GotoPrevPage(Me)
	End Sub


	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub


	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		SavePosition(Me, False)
		GotoMainPage(Me)
	End Sub


	''' <summary>
	''' Saves CurInfo, copies the working database back, and reloads so that the grid shows what was
	''' actually stored.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
        ' Put changes back into the working database
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub


	''' <summary>
	''' CurInfo is reset before SetInitialData fills the combos and grid headers.
	''' </summary>
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		SetFormColors(Me)
		PositionForm(Me, False)
        SetToolTips(Me)

		CurInfo.Initialize()

		SetInitialData()
	End Sub

    ''' <summary>
    ''' Catches the title-bar close and Alt+F4 system command. The &amp;HFFF0 mask removes the low
    ''' four bits of WParam before the value is compared with SC_CLOSE.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' WM_SYSCOMMAND with SC_CLOSE
        If ((m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE)) Then
            ' Returning without passing the message to MyBase.WndProc swallows it, so the form
            ' stays open when HandleQueryUnload refuses.
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

	''' <summary>
	''' Fills every combo from its lookup table in ID order (crop names alphabetically) and lays out
	''' the header row of the summary grid.
	''' </summary>
	Private Sub SetInitialData()
		LoadComboBoxItems(cmbCropType, "[Name]", "DripCropType", "ORDER BY ID")
		LoadComboBoxItems(cmbCropName, "[Crop Name]", "DripCropEfficiency", "ORDER BY [Crop Name]")
		LoadComboBoxItems(cmbSoilType, "[SoilType]", "DripSoilType", "ORDER BY ID")
		LoadComboBoxItems(cmbExInitialAB, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")
		LoadComboBoxItems(cmbExRapidBC, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")
		LoadComboBoxItems(cmbExMidSeasonCD, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")
		LoadComboBoxItems(cmbExLateSeasonDE, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")
		LoadComboBoxItems(cmbPrInitialAB, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")
		LoadComboBoxItems(cmbPrRapidBC, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")
		LoadComboBoxItems(cmbPrMidSeasonCD, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")
		LoadComboBoxItems(cmbPrLateSeasonDE, "[Irrigation Method]", "DripIrrigationMethod", "ORDER BY ID")

		' Row 0 is given double height so the two-line headers of columns 7 to 14 fit.
		gridSummary.set_RowHeight(0, gridSummary.get_RowHeight(0) * 2)

		gridSummary.set_TextMatrix(0, 0, "Line Item")
		gridSummary.set_TextMatrix(0, 1, "Type")
		gridSummary.set_TextMatrix(0, 2, "Name")
		gridSummary.set_TextMatrix(0, 3, "Area")
		gridSummary.set_TextMatrix(0, 4, "Planting")
		gridSummary.set_TextMatrix(0, 5, "Harvest")
		gridSummary.set_TextMatrix(0, 6, "Soil Type")
		' Columns 7 to 10 are the before phases and columns 11 to 14 the after phases. The change
		' handlers and DisplayRow write to these same column numbers.
		gridSummary.set_TextMatrix(0, 7, "Before" & vbNewLine & "(A-B)")
		gridSummary.set_TextMatrix(0, 8, "Before" & vbNewLine & "(B-C)")
		gridSummary.set_TextMatrix(0, 9, "Before" & vbNewLine & "(C-D)")
		gridSummary.set_TextMatrix(0, 10, "Before" & vbNewLine & "(D-E)")
		gridSummary.set_TextMatrix(0, 11, "After" & vbNewLine & "(A-B)")
		gridSummary.set_TextMatrix(0, 12, "After" & vbNewLine & "(B-C)")
		gridSummary.set_TextMatrix(0, 13, "After" & vbNewLine & "(C-D)")
		gridSummary.set_TextMatrix(0, 14, "After" & vbNewLine & "(D-E)")

		gridSummary.set_ColWidth(0, 700)

		gridSummary.set_ColWidth(1, 1100)
		gridSummary.set_ColWidth(2, 1250)
		gridSummary.set_ColWidth(3, 700)
		gridSummary.set_ColWidth(4, 850)
		gridSummary.set_ColWidth(5, 850)
		gridSummary.set_ColWidth(6, 1100)

		gridSummary.set_ColWidth(7, 800)
		gridSummary.set_ColWidth(8, 800)
		gridSummary.set_ColWidth(9, 800)
		gridSummary.set_ColWidth(10, 800)
		gridSummary.set_ColWidth(11, 800)
		gridSummary.set_ColWidth(12, 800)
		gridSummary.set_ColWidth(13, 800)
		gridSummary.set_ColWidth(14, 800)

	End Sub

	''' <summary>
	''' Clears the data bindings of the form's direct child controls. Controls nested inside
	''' containers are not reached by this loop.
	''' </summary>
	Private Sub UnbindControls()
		Dim ctl As System.Windows.Forms.Control

		For	Each ctl In Controls
			ctl.DataBindings.Clear()
		Next 
	End Sub
	
	''' <summary>
	''' Loads the selected line item into the editing controls. Setting each control raises its own
	''' change handler, which writes the value back into the same CurInfo.LineItems(iCurItem) and
	''' grid row, because iCurItem is set before any control changes.
	''' </summary>
	Private Sub cmbLineItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
		bModifiedInit = True
		
		' The list holds the strings "1" to "20", so the text converts directly to the line item
		' number.
		iCurItem = CInt(cmbLineItem.Text)
		
		' An out-of-range number skips loading, and only the grid row positioning at the end runs.
		If iCurItem > 0 And iCurItem <= 20 Then
			' A CropType of 0 or less clears every control instead of loading values.
			If CurInfo.LineItems(iCurItem).CropType > 0 Then
				With CurInfo.LineItems(iCurItem)
					If CurInfo.LineItems(iCurItem).CropType > 0 Then
						' The crop type is selected first. Its handler reloads cmbCropName
						' filtered to that type and runs ShowMethodPhases, so the crop name below
						' is matched against the filtered list.
						Call SelMatchingItem(cmbCropType, DatabaseFuncs.LookupStringField("Name", "DripCropType", "[Crop Type]=" & CurInfo.LineItems(iCurItem).CropType, "", Nothing))
					Else
						cmbCropType.SelectedIndex = -1
					End If

					If CurInfo.LineItems(iCurItem).CropName > 0 Then
						Call SelMatchingItem(cmbCropName, DatabaseFuncs.LookupStringField("[Crop Name]", "DripCropEfficiency", "ID=" & CurInfo.LineItems(iCurItem).CropName, "", Nothing))
					Else
						cmbCropName.SelectedIndex = -1
					End If

					txtArea.Text = CStr(CurInfo.LineItems(iCurItem).CropArea)
					' The stored dates go through CStr and DateTime.Parse, so parsing follows the
					' current culture's date format. Setting Value raises ValueChanged, which
					' stores the date again without its time of day.
					datPlantingDate.Value = DateTime.Parse(CStr(CurInfo.LineItems(iCurItem).PlantingDate))
					datHarvestDate.Value = DateTime.Parse(CStr(CurInfo.LineItems(iCurItem).HarvestDate))

					If CurInfo.LineItems(iCurItem).SoilType > 0 Then
						Call SelMatchingItem(cmbSoilType, DatabaseFuncs.LookupStringField("[SoilType]", "DripSoilType", "ID=" & CurInfo.LineItems(iCurItem).SoilType, "", Nothing))
					Else
						cmbSoilType.SelectedIndex = -1
					End If

					' For a new install the before-combos get defaults instead of stored values.
					' Index 1, the second list entry, is stored as 2 because every method is saved
					' as SelectedIndex + 1.
					If iInstallType = GlobalVars.InstallType.NEW_INSTALL Then       ' If new install, then set previous equal to existing
						If CurInfo.LineItems(iCurItem).CropType = DripIrrigationMeasure.CropTypes.CT_FIELD Then        ' If field or row crop  set exist_A_B with previous
							cmbExInitialAB.SelectedIndex = 1           ' Select cmb box
                            CurInfo.LineItems(iCurItem).ExABMethod = CShort(cmbExInitialAB.SelectedIndex + 1)  ' Assign tbl value
							gridSummary.set_TextMatrix(iCurItem, 7, cmbExInitialAB.Text)
						ElseIf CurInfo.LineItems(iCurItem).CropType = DripIrrigationMeasure.CropTypes.CT_TREE Then    ' If Tree or Vine don't set exist_A_B 
							cmbExInitialAB.SelectedIndex = -1
							' Clearing the selection raises the combo handler, which writes -1 + 1
							' = 0. This line then overwrites that with -1.
							CurInfo.LineItems(iCurItem).ExABMethod = CShort(-1)
                            gridSummary.set_TextMatrix(iCurItem, 7, "N/A")
                        End If

                        ' These assignments raise the combo handlers, which already store
                        ' SelectedIndex + 1. The explicit stores and grid writes below set the
                        ' same values again.
                        cmbExRapidBC.SelectedIndex = 1				 ' If new install set other Existing boxes to sprinklers
                        cmbExMidSeasonCD.SelectedIndex = 1	' Select cmb box
                        cmbExLateSeasonDE.SelectedIndex = 1	' Select cmb box
                        CurInfo.LineItems(iCurItem).ExBCMethod = CShort(cmbExRapidBC.SelectedIndex + 1)		' Assign tbl value
                        CurInfo.LineItems(iCurItem).ExCDMethod = CShort(cmbExMidSeasonCD.SelectedIndex + 1)		' Assign tbl value
                        CurInfo.LineItems(iCurItem).ExDEMethod = CShort(cmbExLateSeasonDE.SelectedIndex + 1)		' Assign tbl value

                        gridSummary.set_TextMatrix(iCurItem, 8, cmbExRapidBC.Text)
                        gridSummary.set_TextMatrix(iCurItem, 9, cmbExMidSeasonCD.Text)
                        gridSummary.set_TextMatrix(iCurItem, 10, cmbExLateSeasonDE.Text)

                    Else                                                            ' not new install, set boxes to values and tbl to value of cmb box

                        ' For an existing install, each stored method ID above 0 is turned back
                        ' into its name and matched in the combo. A value of 0 or less clears the
                        ' combo.
                        If CurInfo.LineItems(iCurItem).ExABMethod > 0 Then
                            Call SelMatchingItem(cmbExInitialAB, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).ExABMethod, "", Nothing))
                        Else
                            cmbExInitialAB.SelectedIndex = -1
                        End If
                        If CurInfo.LineItems(iCurItem).ExBCMethod > 0 Then
                            Call SelMatchingItem(cmbExRapidBC, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).ExBCMethod, "", Nothing))
                        Else
                            cmbExRapidBC.SelectedIndex = -1
                        End If
                        If CurInfo.LineItems(iCurItem).ExCDMethod > 0 Then
                            Call SelMatchingItem(cmbExMidSeasonCD, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).ExCDMethod, "", Nothing))
                        Else
                            cmbExMidSeasonCD.SelectedIndex = -1
                        End If
                        If CurInfo.LineItems(iCurItem).ExDEMethod > 0 Then
                            Call SelMatchingItem(cmbExLateSeasonDE, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).ExDEMethod, "", Nothing))
                        Else
                            cmbExLateSeasonDE.SelectedIndex = -1
                        End If
                    End If
                    ' The after-methods are always restored from stored values, whatever the
                    ' install type.
                    If CurInfo.LineItems(iCurItem).PrABMethod > 0 Then
                        Call SelMatchingItem(cmbPrInitialAB, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).PrABMethod, "", Nothing))
                    Else
                        cmbPrInitialAB.SelectedIndex = -1
                    End If
                    If CurInfo.LineItems(iCurItem).PrBCMethod > 0 Then
                        Call SelMatchingItem(cmbPrRapidBC, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).PrBCMethod, "", Nothing))
                    Else
                        cmbPrRapidBC.SelectedIndex = -1
                    End If
                    If CurInfo.LineItems(iCurItem).PrCDMethod > 0 Then
                        Call SelMatchingItem(cmbPrMidSeasonCD, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).PrCDMethod, "", Nothing))
                    Else
                        cmbPrMidSeasonCD.SelectedIndex = -1
                    End If
                    If CurInfo.LineItems(iCurItem).PrDEMethod > 0 Then
                        Call SelMatchingItem(cmbPrLateSeasonDE, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & CurInfo.LineItems(iCurItem).PrDEMethod, "", Nothing))
                    Else
                        cmbPrLateSeasonDE.SelectedIndex = -1
                    End If
                End With
            Else

				' An empty line item clears every control. The resulting change events store 0 (-1
				' + 1) in the combo-backed fields and blank the grid cells. Empty area text leaves
				' CropArea unchanged.
				cmbCropType.SelectedIndex = -1
				cmbCropName.SelectedIndex = -1
				txtArea.Text = ""
				datPlantingDate.Text = ""
				datHarvestDate.Text = ""
				cmbSoilType.SelectedIndex = -1
				cmbExInitialAB.SelectedIndex = -1
				cmbExRapidBC.SelectedIndex = -1
				cmbExMidSeasonCD.SelectedIndex = -1
				cmbExLateSeasonDE.SelectedIndex = -1
				cmbPrInitialAB.SelectedIndex = -1
				cmbPrRapidBC.SelectedIndex = -1
				cmbPrMidSeasonCD.SelectedIndex = -1
				cmbPrLateSeasonDE.SelectedIndex = -1
			End If
		End If

		' Grid rows are offset by one from the list because row 0 is the header. For example, list
		' index 4 is grid row 5, and TopRow scrolls that row into view when it is hidden.
		gridSummary.Row = cmbLineItem.SelectedIndex + 1
		If Not gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 1) Then
			gridSummary.TopRow = cmbLineItem.SelectedIndex + 1
		End If

		bModifiedInit = False
	End Sub


	''' <summary>
	''' Rebuilds one grid row from CurInfo and ignores rows outside 1 to 20. Column 0, the line
	''' number, is never touched here.
	''' </summary>
	Private Sub DisplayRow(ByRef iRow As Short)
		Dim i As Object

		If iRow < 1 Or iRow > 20 Then Exit Sub

			' A line item with CropType 0 or less counts as empty, and columns 1 to 14 are
			' blanked.
			If CurInfo.LineItems(iRow).CropType > 0 Then
				With CurInfo.LineItems(iRow)
					' The crop type is looked up by its [Crop Type] column. Crop name, soil type
					' and methods are looked up by ID.
					gridSummary.set_TextMatrix(iRow, 1, DatabaseFuncs.LookupStringField("Name", "DripCropType", "[Crop Type]=" & .CropType, "", Nothing))
					gridSummary.set_TextMatrix(iRow, 2, DatabaseFuncs.LookupStringField("[Crop Name]", "DripCropEfficiency", "ID=" & .CropName, "", Nothing))
					gridSummary.set_TextMatrix(iRow, 3, .CropArea.ToString)
                    gridSummary.set_TextMatrix(iRow, 4, .PlantingDate.ToString)
                    gridSummary.set_TextMatrix(iRow, 5, .HarvestDate.ToString)
                    gridSummary.set_TextMatrix(iRow, 6, DatabaseFuncs.LookupStringField("[SoilType]", "DripSoilType", "ID=" & .SoilType, "", Nothing))

					' Only field crops use the A-B phase. For any other type, both the before and
					' after A-B cells show N/A, as ShowMethodPhases does.
					If .CropType = DripIrrigationMeasure.CropTypes.CT_FIELD Then
						gridSummary.set_TextMatrix(iRow, 7, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .ExABMethod, "", Nothing))
						gridSummary.set_TextMatrix(iRow, 11, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .PrABMethod, "", Nothing))
					Else
						gridSummary.set_TextMatrix(iRow, 7, "N/A")
						gridSummary.set_TextMatrix(iRow, 11, "N/A")

                    End If
                    gridSummary.set_TextMatrix(iRow, 8, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .ExBCMethod, "", Nothing))
                    gridSummary.set_TextMatrix(iRow, 9, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .ExCDMethod, "", Nothing))
                    gridSummary.set_TextMatrix(iRow, 10, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .ExDEMethod, "", Nothing))
                    gridSummary.set_TextMatrix(iRow, 12, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .PrBCMethod, "", Nothing))
                    gridSummary.set_TextMatrix(iRow, 13, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .PrCDMethod, "", Nothing))
                    gridSummary.set_TextMatrix(iRow, 14, DatabaseFuncs.LookupStringField("[Irrigation Method]", "DripIrrigationMethod", "ID=" & .PrDEMethod, "", Nothing))

				End With
			Else
				For i = 1 To 14
					gridSummary.set_TextMatrix(iRow, i, "")
				Next 
			End If


    End Sub

	''' <summary>
	''' Stores the crop type as SelectedIndex + 1: the first entry gives 1, and no selection gives
	''' 0, which skips the reload below. The crop name list is then narrowed to that type and the
	''' A-B phase controls are switched to match.
	''' </summary>
	Private Sub cmbCropType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCropType.SelectedIndexChanged
        CurInfo.LineItems(iCurItem).CropType = cmbCropType.SelectedIndex + 1
		gridSummary.set_TextMatrix(iCurItem, 1, cmbCropType.Text)
		If CurInfo.LineItems(iCurItem).CropType > 0 Then
			cmbCropName.Items.Clear()
			LoadComboBoxItems(cmbCropName, "[Crop Name]", "DripCropEfficiency", "WHERE [Crop Type]=" & CurInfo.LineItems(iCurItem).CropType & " ORDER BY [Crop Name]")
			' After the reload, the crop name cell shows whatever cmbCropName now displays, which
			' may be empty until a name is picked.
			gridSummary.set_TextMatrix(iCurItem, 2, cmbCropName.Text)
			ShowMethodPhases(CurInfo.LineItems(iCurItem).CropType)
		End If
	End Sub


	''' <summary>
	''' The crop name is stored as its table ID, found by name. Single quotes are doubled so that a
	''' name such as O'Brien keeps the SQL literal intact, and an unmatched name stores the default
	''' 0.
	''' </summary>
	Private Sub cmbCropName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCropName.SelectedIndexChanged
        With CurInfo.LineItems(iCurItem)
            CurInfo.LineItems(iCurItem).CropName = DatabaseFuncs.LookupIntegerField("ID", "DripCropEfficiency", "[Crop Name]='" & Replace(cmbCropName.Text, "'", "''") & "'", 0, Nothing)
            gridSummary.set_TextMatrix(iCurItem, 2, cmbCropName.Text)	' move display into gridSummary
        End With
    End Sub


	''' <summary>
	''' SafeCDbl converts the typed area. The grid cell always follows the text, even when the text
	''' is empty and CropArea keeps its old value.
	''' </summary>
	Private Sub txtArea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArea.TextChanged
        If txtArea.Text <> "" Then
            'update data for crop area 
            CurInfo.LineItems(iCurItem).CropArea = SafeCDbl(txtArea.Text)
        End If
        gridSummary.set_TextMatrix(iCurItem, 3, txtArea.Text)
    End Sub


    Private Sub datPlantingDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datPlantingDate.ValueChanged

        ' Taking only the Date part drops the time of day. The grid cell below still shows the full
        ' Value.
        CurInfo.LineItems(iCurItem).PlantingDate = datPlantingDate.Value.Date
        gridSummary.set_TextMatrix(iCurItem, 4, CStr(datPlantingDate.Value))

    End Sub

    ''' <summary>
    ''' As with the planting date, only the date part is stored while the grid shows the full value.
    ''' </summary>
    Private Sub datHarvestDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datHarvestDate.ValueChanged

        CurInfo.LineItems(iCurItem).HarvestDate = datHarvestDate.Value.Date
        gridSummary.set_TextMatrix(iCurItem, 5, CStr(datHarvestDate.Value))

    End Sub


    ''' <summary>
    ''' The soil type is stored as SelectedIndex + 1, so clearing the selection stores 0.
    ''' </summary>
    Private Sub cmbSoilType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSoilType.SelectedIndexChanged

        CurInfo.LineItems(iCurItem).SoilType = cmbSoilType.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 6, cmbSoilType.Text)

    End Sub


    ''' <summary>
    ''' The four before-phase handlers write Ex*Method as SelectedIndex + 1 into grid columns 7 to
    ''' 10. For example, the third list entry is stored as 3.
    ''' </summary>
    Private Sub cmbExInitialAB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExInitialAB.SelectedIndexChanged

        CurInfo.LineItems(iCurItem).ExABMethod = cmbExInitialAB.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 7, cmbExInitialAB.Text)

    End Sub


    Private Sub cmbExRapidBC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExRapidBC.SelectedIndexChanged

        CurInfo.LineItems(iCurItem).ExBCMethod = cmbExRapidBC.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 8, cmbExRapidBC.Text)

    End Sub


    Private Sub cmbExMidSeasonCD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExMidSeasonCD.SelectedIndexChanged

        CurInfo.LineItems(iCurItem).ExCDMethod = cmbExMidSeasonCD.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 9, cmbExMidSeasonCD.Text)

    End Sub


    Private Sub cmbExLateSeasonDE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExLateSeasonDE.SelectedIndexChanged

        CurInfo.LineItems(iCurItem).ExDEMethod = cmbExLateSeasonDE.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 10, cmbExLateSeasonDE.Text)

    End Sub


    ''' <summary>
    ''' The after-phase handlers follow the same +1 rule and write grid columns 11 to 14.
    ''' </summary>
    Private Sub cmbPrInitialAB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrInitialAB.SelectedIndexChanged

        CurInfo.LineItems(iCurItem).PrABMethod = cmbPrInitialAB.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 11, cmbPrInitialAB.Text)

    End Sub


    Private Sub cmbPrRapidBC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrRapidBC.SelectedIndexChanged
        CurInfo.LineItems(iCurItem).PrBCMethod = cmbPrRapidBC.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 12, cmbPrRapidBC.Text)

    End Sub


    Private Sub cmbPrMidSeasonCD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrMidSeasonCD.SelectedIndexChanged
        CurInfo.LineItems(iCurItem).PrCDMethod = cmbPrMidSeasonCD.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 13, cmbPrMidSeasonCD.Text)

    End Sub


    Private Sub cmbPrLateSeasonDE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrLateSeasonDE.SelectedIndexChanged

        CurInfo.LineItems(iCurItem).PrDEMethod = cmbPrLateSeasonDE.SelectedIndex + 1
        gridSummary.set_TextMatrix(iCurItem, 14, cmbPrLateSeasonDE.Text)

    End Sub


    ''' <summary>
    ''' Highlights columns 1 to 14 of the entered row with the selection colors while redraw is off.
    ''' Selecting the matching list entry then loads that line item into the controls. Col is
    ''' returned to 1 after the loop.
    ''' </summary>
    Private Sub gridSummary_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.EnterCell
		If bGridClicked = False Then
			bGridClicked = True
			gridSummary.Redraw = False
			For i As Short = 1 To 14
				gridSummary.Col = i
				gridSummary.CellForeColor = gridSummary.ForeColorSel
				gridSummary.CellBackColor = gridSummary.BackColorSel
			Next 
			gridSummary.Col = 1
			cmbLineItem.SelectedIndex = gridSummary.Row - 1
			gridSummary.Redraw = True
			bGridClicked = False
		End If
	End Sub

    ''' <summary>
    ''' Restores the normal colors on the row being left, guarded the same way as EnterCell.
    ''' </summary>
    Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell
		If bGridClicked = False Then
			bGridClicked = True
			gridSummary.Redraw = False
			For i As Short = 1 To 14
				gridSummary.Col = i
				gridSummary.CellForeColor = gridSummary.ForeColor
				gridSummary.CellBackColor = gridSummary.BackColor
			Next 
			gridSummary.Redraw = True
			bGridClicked = False
		End If
	End Sub


	''' <summary>
	''' Delete clears the line item at the current grid row after confirmation. Grid row n is line
	''' item n because row 0 is the header.
	''' </summary>
	Private Sub gridSummary_KeyUpEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyUpEvent) Handles gridSummary.KeyUpEvent
        Select Case e.keyCode

			Case System.Windows.Forms.Keys.Delete
				If MsgBoxResult.Yes = MsgBox("Are you sure you want to delete?" & vbNewLine & vbNewLine & "This operation cannot be undone.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Delete Item") Then
                    ' Errors raised anywhere from here to the end of the handler jump to
                    ' ErrHandler, which reports the error and reloads.
                    On Error GoTo ErrHandler
                    With CurInfo.LineItems(gridSummary.Row)
                        .CropType = 0
                        .CropName = 0
                        .CropArea = 0
                        ' The placeholder date marks a cleared entry. CropType 0 alone is enough
                        ' for DisplayRow and the line item loader to treat the row as empty.
                        .PlantingDate = "1/1/1001"
                        .HarvestDate = "1/1/1001"
                        .SoilType = 0
                        .ExABMethod = 0
                        .ExBCMethod = 0
                        .ExCDMethod = 0
                        .ExDEMethod = 0
                        .PrABMethod = 0
                        .PrBCMethod = 0
                        .PrCDMethod = 0
                        .PrDEMethod = 0
                        ' Saving and then reloading stores the cleared item and redraws every grid
                        ' row from CurInfo.
                        SaveData()
                        LoadData()
                        ' Selects the line item above the deleted one. For row 1 line item 1 is
                        ' selected again and reloaded.
                        If gridSummary.Row > 1 Then
                            cmbLineItem.SelectedIndex = gridSummary.Row - 2
                        ElseIf cmbLineItem.SelectedIndex = 0 Then
                            ' Assigning an index that is already selected raises no
                            ' SelectedIndexChanged event, so the handler is called directly to
                            ' refresh the controls.
                            cmbLineItem_SelectedIndexChanged(cmbLineItem, EventArgs.Empty)
                        Else
                            cmbLineItem.SelectedIndex = 0
                        End If
                    End With
                End If
		End Select
		' Ends the normal path so that it does not fall through into ErrHandler.
		Exit Sub
		
ErrHandler: 
		MsgBox("Error deleting record - " & Err.Description & vbNewLine & vbNewLine & "Please try again.", MsgBoxStyle.OkOnly, "CALRENEX")
        LoadData()
    End Sub

	''' <summary>
	''' Leaves only when CheckRequired passes. It then saves, hands the same measure object to sheet
	''' 3 before calling that form's DoFormDisplay, pushes this form onto the back stack and hides
	''' it.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		If Not CheckRequired(Me) Then
			Exit Sub
		End If
        SaveData()
        SavePosition(Me, False)
        ' Instantiate next form here
        frmDripIrrigation3.DefInstance.DripIrrigationMeas = m_DripIrrigationMeasure
        frmDripIrrigation3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        frmDripIrrigation3.DefInstance.Show()
        PushForm(Me)
		Me.Visible = False
	End Sub

	''' <summary>
	''' Enables the A-B phase only for field crops. For any other crop type, both A-B combos are
	''' cleared, disabled, shown in the control color, and marked N/A in the grid.
	''' </summary>
	Private Sub ShowMethodPhases(ByVal iCroptype As Integer)
        If iCroptype = DripIrrigationMeasure.CropTypes.CT_FIELD Then
			lblAB.Enabled = True
			If iInstallType <> GlobalVars.InstallType.NEW_INSTALL Then
				cmbExInitialAB.Enabled = True
				gridSummary.set_TextMatrix(iCurItem, 7, "")
			Else                        ' set to existing sprinklers
				' A new install defaults the before A-B combo to index 1, which is stored as 2.
				cmbExInitialAB.SelectedIndex = 1
                CurInfo.LineItems(iCurItem).ExABMethod = cmbExInitialAB.SelectedIndex + 1
                gridSummary.set_TextMatrix(iCurItem, 7, cmbExInitialAB.Text)
            End If
            cmbExInitialAB.BackColor = System.Drawing.SystemColors.Window

			cmbPrInitialAB.Enabled = True
			cmbPrInitialAB.BackColor = System.Drawing.SystemColors.Window
			gridSummary.set_TextMatrix(iCurItem, 11, "")
		Else
			lblAB.Enabled = False
			If iInstallType <> GlobalVars.InstallType.NEW_INSTALL Then
				cmbExInitialAB.Enabled = False
			End If
			' Clearing the selections raises the handlers, which store 0 and write the combos'
			' empty text to the grid. The N/A writes below run afterwards, so they are what
			' remains shown.
			cmbExInitialAB.SelectedIndex = -1
			cmbExInitialAB.BackColor = System.Drawing.SystemColors.Control
			cmbPrInitialAB.SelectedIndex = -1
			cmbPrInitialAB.Enabled = False
			cmbPrInitialAB.BackColor = System.Drawing.SystemColors.Control
			gridSummary.set_TextMatrix(iCurItem, 7, "N/A")
			gridSummary.set_TextMatrix(iCurItem, 11, "N/A")
		End If
	End Sub

	''' <summary>
	''' TBIntegerOnly receives the key code and sets it to 0 when the key is rejected. Setting
	''' Handled then keeps that character out of the text box.
	''' </summary>
	Private Sub txtArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArea.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Dim sText As String = txtArea.Text
        TBIntegerOnly(sText, KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

	''' <summary>
	''' Fills a combo with two fixed crop type entries, at indices 0 and 1.
	''' </summary>
	Private Sub LoadCropTypeItems(ByRef ctrl As System.Windows.Forms.ComboBox)
		ctrl.Items.Clear()
		ctrl.Items.Add("Field and row")
		ctrl.Items.Add("Tree and vine")
	End Sub
#Region "Default Instance"
    Private Shared m_vb6FormDefInstance As frmDripIrrigation2
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns one shared form, creating it when none exists or when the previous one was closed
    ''' and disposed. The setter replaces the shared instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmDripIrrigation2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmDripIrrigation2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmDripIrrigation2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Lets the previous form pass in the measure object before DoFormDisplay, since LoadData needs
    ''' it whenever the measure ID is above 0.
    ''' </summary>
    Public Property DripIrrigationMeas() As DripIrrigationMeasure
        Get
            DripIrrigationMeas = m_DripIrrigationMeasure
        End Get
        Set(ByVal Value As DripIrrigationMeasure)
            m_DripIrrigationMeasure = Value
        End Set
    End Property
	
	''' <summary>
	''' Entry point for showing the sheet. The ByRef arguments are only read, and the IDs are stored
	''' before LoadData because LoadData uses them in its lookups.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim i As Short
		
        SpcNavBar1.FinishEnabled = False
		bModifiedInit = True
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		SetFormHeader(Me, "Tape Drip Irrigation", "Sheet 2 of 3")
		
		Call LoadData()
		
		cmbLineItem.Items.Clear()
		' The grid is cut back to the header row and 20 rows are added. Each new row gets its line
		' number in column 0, a matching list entry, and its data, since gridSummary.Rows - 1
		' equals i at that point.
		gridSummary.Rows = 1
		For i = 1 To 20
			gridSummary.Rows = gridSummary.Rows + 1
			gridSummary.set_TextMatrix(i, 0, CStr(i))
			cmbLineItem.Items.Add(CStr(i))
			Call DisplayRow(gridSummary.Rows - 1)
		Next 
		
		' Selecting index 0 raises cmbLineItem_SelectedIndexChanged, which loads line item 1 into
		' the controls.
		cmbLineItem.SelectedIndex = 0
		gridSummary.Col = 3
		
		bModifiedInit = False

        Me.Visible = True
        ' In step-by-step mode the form is made visible first. An Ok from ProcessStepByStep then
        ' moves straight on to sheet 3, through the same checks as the Next button.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
                Call cmdNextPage_Click(Me, New EventArgs())
            End If
        End If

    End Sub
End Class
