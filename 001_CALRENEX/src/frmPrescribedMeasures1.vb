Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Imports System.Collections.Generic
Partial Public Class frmPrescribedMeasures1

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPrescribedMeasures1
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmPrescribedMeasures1
		Get
			' The default instance is created on first use and again after the form is disposed;
			' the flag tells the constructor to register this new object as the default instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPrescribedMeasures1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPrescribedMeasures1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

#Region "Form Variables"
	Dim iCurProjID As Short
    Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
    Dim iCurMeasureTypeID As Short
	Dim CurInfo As PrescribedMeasuresFuncs.PrescribedMeasure
    Dim iCurItem As Short
	Dim bGridClicked As Boolean
	Private MeasureList As ArrayList
	Private SelIdx2Id As Hashtable
	Private Id2SelIdx As Hashtable
	Private Bldg2KW As New Hashtable
	Private Bldg2KWH As New Hashtable
	Private Bldg2THERM As New Hashtable
#End Region

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Ask before closing the window from the system menu
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE AndAlso Not Utils.HandleQueryUnload(Me) Then
            Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub frmPrescribedMeasures1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iRow As Short
        Dim sLine As String

        Utils2.SetFormColors(Me)

        sLine = "Line   "
        sLine = sLine & "|Measure   "
        sLine = sLine & "|$/Unit   "
        sLine = sLine & "|Quantity   "
        sLine = sLine & "|Incentive   "
        sLine = sLine & "|TotalCost   "
        sLine = sLine & "|CostAdjustment "
        sLine = sLine & "|AdjustedIncentive"
        ' The eight pipe-separated entries define grid columns 0 to 7, with the padded text
        ' setting their starting widths. The header text is then replaced by the shorter labels
        ' below.
        gridSummary.FormatString = sLine
        gridSummary.set_TextMatrix(0, 0, "Line")
        gridSummary.set_TextMatrix(0, 1, "Measure")
        gridSummary.set_TextMatrix(0, 2, "$/Unit")
        gridSummary.set_TextMatrix(0, 3, "Quantity")
        gridSummary.set_TextMatrix(0, 4, "Incentive")
        gridSummary.set_TextMatrix(0, 5, "Total Cost")
        gridSummary.set_TextMatrix(0, 6, "Cost Adj.")
        gridSummary.set_TextMatrix(0, 7, "Adj. Incentive")

        'Clear out the list boxes
        If cmbLineItem.Items.Count > 0 Then
            cmbLineItem.Items.Clear()
        End If

        'Add items 1-20 to the line number combo box
        'and to the summary grid
        For iRow = 1 To 20
            ' Grid row N and combo index N-1 both stand for line item N. Other handlers rely on
            ' this by converting with +1 and -1.
            gridSummary.set_TextMatrix(iRow, 0, CStr(iRow))
            cmbLineItem.Items.Add(CStr(iRow))
        Next iRow

        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)
    End Sub

#Region "Form Display Functions"
    Public Sub DoFormDisplay(ByVal iProjID As Short, ByVal iSponID As Short, ByVal iSiteID As Short, ByVal iMeasID As Short)
        SpcNavBar1.FinishEnabled = False
        ' Stays True while the controls are filled and is cleared once LoadData has finished.
        GlobalVars.bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' Total cost is neither entered nor used for a cost adjustment in APP_CALC, so its label
        ' and box are hidden.
        Label5.Visible = (GlobalVars.iAppState <> GlobalVars.ApplicationState.APP_CALC)
        txtTotalCost.Visible = (GlobalVars.iAppState <> GlobalVars.ApplicationState.APP_CALC)

        ' Building type can only be picked for BELRAVEL, but the list is still loaded and still feeds
        ' savings for the other utilities.
        If (GlobalVars.iDefaultUtility = GlobalVars.Utility.BELRAVEL) Then
            cmbBuildingType.Enabled = True
        Else
            cmbBuildingType.Enabled = False
        End If

        'No items are selected
        iCurItem = 0

        'Set the form header with the appropriate information
        Utils.SetFormHeader(Me, "Itemized (Express Efficiency) Measure - " & DatabaseFuncs.LookupMeasureTypeStr(iMeasID), "Sheet 1 of 2")

        'Load the form data into the appropriate controls
        LoadData()

        GlobalVars.bModifiedInit = False

        'Show these back up since we've returned
        Me.Visible = True
        Me.Refresh()

        If (GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP) Then
            ' A result of 1 moves straight on to page 2, the same as pressing Next.
            If (InputBoxFuncs.ProcessStepByStep(Me) = 1) Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub LoadData()


        'Get the site name
        Dim rs As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
        If Not rs.EOF Then
            lblSiteName.Text = rs.Fields("Name").Value
        End If
        rs.Close()

        rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
        If Not rs.EOF Then
            lblMeasureName.Text = rs.Fields("Name").Value
            ' If no Measure row is found, iCurMeasureTypeID keeps its previous value, which then
            ' filters both the measure list and the grid rows.
            iCurMeasureTypeID = rs.Fields("MeasureTypeID").Value
        End If
        rs.Close()

        'First get the list of all available PM_MEAS_TYPE_IDs that match
        'First gather all the measures that match the chosen measure
        Dim Utilitystring As String
        'Only load the measures associated with chosen utility

        Select Case GlobalVars.iDefaultUtility
            Case GlobalVars.Utility.PGE
                Utilitystring = " AND AllowPGE=TRUE"
            Case GlobalVars.Utility.BELRAVEL
                Utilitystring = " AND AllowBELRAVEL=TRUE"
            Case GlobalVars.Utility.SDGE
                Utilitystring = " AND AllowSDGE=TRUE"
            Case Else
                ' An unknown utility adds no Allow filter, so measures for every utility are
                ' listed.
                Utilitystring = ""
        End Select

        ' Below SUBMIT_PRELIM, or in APP_CALC, IROnly measures are left out. This relies on the
        ' SubmittalLevel values being ordered.
        If (GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC) Or (GlobalVars.iSubmitLevel < GlobalVars.SubmittalLevel.SUBMIT_PRELIM) Then
            Utilitystring = Utilitystring & " AND IROnly=FALSE"
        End If

        'since we are getting everything, don't order it  only sort by MeasureID
        rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM PrescribedMeasureInformation WHERE MeasureTypeID=" & iCurMeasureTypeID & Utilitystring & " ORDER BY MeasureID ASC")

        'Now put those MEASURE_TYPE_IDs into the array
        'Clear the old contents of the combo box
        MeasureList = New ArrayList()
        Dim currentMeasure As PrescribedMeasuresFuncs.PrescribedMeasureInfo
        While Not rs.EOF
            currentMeasure = New PrescribedMeasuresFuncs.PrescribedMeasureInfo()
            currentMeasure.ID = rs.Fields("ID").Value
            currentMeasure.MeasureTypeID = rs.Fields("MeasureTypeID").Value
            ' The text before the first colon is the MeasureID. ReloadBuildingTypes splits it off
            ' to query building types, so this format must stay.
            currentMeasure.Name = rs.Fields("MeasureID").Value & ": " & rs.Fields("MeasureName").Value
            currentMeasure.Description = rs.Fields("MeasureDescription").Value
            currentMeasure.UnitDesc = rs.Fields("Unit").Value
            currentMeasure.UnitsDesc = rs.Fields("Units").Value
            currentMeasure.UnitPrice = rs.Fields("Incentive").Value
            currentMeasure.EnergySavings = rs.Fields("kWhSavings").Value
            currentMeasure.DemandReduction = rs.Fields("PeakDemandReduction").Value
            currentMeasure.ThermSavings = rs.Fields("ThermsSavings").Value
            MeasureList.Add(currentMeasure)
            rs.MoveNext()
        End While

        rs.Close()


        ' Combo index i (from 1) maps to MeasureList(i-1). Index 0 is the placeholder.
        ' Hashtable.Add throws if two rows share an ID.
        SelIdx2Id = New Hashtable()
        Id2SelIdx = New Hashtable()
        cmbMeasure.Items.Clear()
        cmbMeasure.Items.Add("<Select a Measure>")
        Dim crmeas As Short
        For crmeas = 0 To MeasureList.Count - 1
            SelIdx2Id.Add(crmeas + 1, MeasureList(crmeas).ID)
            Id2SelIdx.Add(MeasureList(crmeas).ID, crmeas + 1)

            cmbMeasure.Items.Add(MeasureList(crmeas).Name)
        Next
        ' Changing the selection here runs cmbMeasure_SelectedIndexChanged, which writes into
        ' CurInfo when iCurItem > 0. That happens after a save reloads the form, and CurInfo is
        ' only loaded further down, after these changes.
        cmbMeasure.SelectedIndex = 0


        'calculate the maximum width of an item in the combobox
        Dim g As System.Drawing.Graphics
        g = cmbMeasure.CreateGraphics()
        Dim newWidth As Long
        newWidth = cmbMeasure.Size.Width
        Dim i As Short

        For i = 0 To cmbMeasure.Items.Count - 1
            newWidth = Math.Max(newWidth, g.MeasureString(cmbMeasure.Items(i), cmbMeasure.Font).Width)
        Next
        ' Widens the drop-down to the widest entry plus 25 pixels, so long names are not cut off.
        cmbMeasure.DropDownWidth = newWidth + 25
        g.Dispose()

        'clear the description
        wbDescription.DocumentText = ""

        'set the grid column widths
        gridSummary.set_ColWidth(1, 4450)
        gridSummary.set_ColWidth(2, 750)
        gridSummary.set_ColWidth(3, 750)
        gridSummary.set_ColWidth(4, 1000)
        gridSummary.set_ColWidth(5, 1000)

        'Now hide the cost cap fields if necessary
        'They can also be entirely suppressed (set width=0)
        If IncentiveFuncs.CostCapAppliesTo(GlobalVars.iDefaultProgramType, False) <> IncentiveFuncs.CostCapType.MEASURE Then
            ' A width of 0 hides the cost-cap columns. DisplayRow writes "N/A" into them under the
            ' same condition.
            gridSummary.set_ColWidth(6, 0)
            gridSummary.set_ColWidth(7, 0)
        Else
            gridSummary.set_ColWidth(6, 1000)
            gridSummary.set_ColWidth(7, 1200)
        End If

        ' Load the measure into the CurInfo structure
        PrescribedMeasuresFuncs.LoadPMMeasure(iCurMeasureID, CurInfo)

        'Display all of the lines in the grid
        For i = 1 To 20
            DisplayRow(i)
        Next

        cmbLineItem.SelectedIndex = 0
        gridSummary.Col = 2
        BeginInvoke(New System.EventHandler(AddressOf cmbLineItem_SelectedIndexChanged))

    End Sub

    ''' <summary>
    ''' Rows outside 1 to 20 are ignored. A row is shown only when its line holds a measure of the
    ''' current measure type. Any other row is blanked, even if it holds data of another type.
    ''' </summary>
    Private Sub DisplayRow(ByRef iRow As Short)
        ' Displays all of the row iRow in the grid
        ' based on the information from PMItems(iRow)
        Dim iCol As Short
        Dim costAdjustment As Double

        costAdjustment = 0

        If (iRow >= 1 And iRow <= 20) Then
            If CurInfo.LineItems(iRow).MeasureTypeID = iCurMeasureTypeID And CurInfo.LineItems(iRow).MeasureIndex > 0 Then
                ' It was a measure of this type, so display them
                gridSummary.set_TextMatrix(iRow, 1, CurInfo.LineItems(iRow).MeasureName)
                gridSummary.set_TextMatrix(iRow, 2, Format(CurInfo.LineItems(iRow).UnitPrice, "Currency"))
                gridSummary.set_TextMatrix(iRow, 3, CStr(CurInfo.LineItems(iRow).Quantity))
                gridSummary.set_TextMatrix(iRow, 4, Format(CurInfo.LineItems(iRow).Incentive, "Currency"))

                gridSummary.set_TextMatrix(iRow, 5, Format(CurInfo.LineItems(iRow).TotalCost, "Currency"))
                'Calculate the cost adjustment if necessary
                costAdjustment = 0
                If (GlobalVars.iAppState <> GlobalVars.ApplicationState.APP_CALC) Then
                    Dim costCap As Double
                    ' The cap is TotalCost times the value returned for the prescribed method. For
                    ' example, with a factor of 0.5, a total cost of $1,000 and an incentive of
                    ' $700, the cap is $500, the adjustment $200 and the adjusted incentive $500.
                    costCap = CurInfo.LineItems(iRow).TotalCost * IncentiveFuncs.getUtilityCostsCap(GlobalVars.CalcMethod.METHOD_PRESCRIBED, GlobalVars.iDefaultProgramType)
                    If (CurInfo.LineItems(iRow).Incentive > costCap) Then
                        costAdjustment = CurInfo.LineItems(iRow).Incentive - costCap
                    Else
                        costAdjustment = 0
                    End If

                    'Now hide the cost cap fields if necessary
                    If IncentiveFuncs.CostCapAppliesTo(GlobalVars.iDefaultProgramType, False) <> IncentiveFuncs.CostCapType.MEASURE Then
                        gridSummary.set_TextMatrix(iRow, 6, "N/A")
                        gridSummary.set_TextMatrix(iRow, 7, "N/A")
                    Else
                        gridSummary.set_TextMatrix(iRow, 6, Format(costAdjustment, "Currency"))
                        gridSummary.set_TextMatrix(iRow, 7, Format(CurInfo.LineItems(iRow).Incentive - costAdjustment, "Currency"))
                    End If
                Else
                    ' In APP_CALC there is no total cost, so the adjustment stays 0 and the
                    ' adjusted incentive equals the incentive.
                    gridSummary.set_TextMatrix(iRow, 5, "N/A")
                    gridSummary.set_TextMatrix(iRow, 6, "N/A")
                    gridSummary.set_TextMatrix(iRow, 7, Format(CurInfo.LineItems(iRow).Incentive - costAdjustment, "Currency"))
                End If
            Else
                ' Blank out this row, since it's not yet activated.
                For iCol = 1 To 7
                    gridSummary.set_TextMatrix(iRow, iCol, "")
                Next iCol
            End If
        End If
    End Sub

    ''' <summary>
    ''' measureIdx is a cmbMeasure index, not a measure ID. Index 0 gives an empty info. Any other
    ''' index relies on MeasureList being in combo order.
    ''' </summary>
    Private Function GetMeasureInfo(ByVal measureIdx As Short) As PrescribedMeasuresFuncs.PrescribedMeasureInfo
        If (measureIdx = 0) Then
            Return New PrescribedMeasuresFuncs.PrescribedMeasureInfo()
        Else
            Return MeasureList(measureIdx - 1)
        End If
    End Function

#End Region

#Region "Form Cleanup and Saving"
    Private Sub SaveData()
        ' Saves all controls on the form into the appropriate database fields
        Dim iRow As Short

        ' The grid is redrawn after the save and missing data is flagged last, so both reflect
        ' what was written.
        PrescribedMeasuresFuncs.SavePMMeasure(iCurMeasureID, CurInfo)

        For iRow = 1 To 20
            DisplayRow(iRow)
        Next iRow

        DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
    End Sub

    ''' <summary>
    ''' Checks every line with a measure, whatever its type. It stops at the first one whose total
    ''' cost is zero or negative.
    ''' </summary>
    Private Function CheckTotalCost() As Boolean
        ' Return True iff it is OK to continue
        Dim i As Short
        For i = 1 To 20
            If CurInfo.LineItems(i).MeasureIndex > 0 And CurInfo.LineItems(i).TotalCost <= 0 Then
                MsgBox("Please be sure to input the ‘Total Cost’ of each line item.  This information is" & ControlChars.CrLf & "used to calculate the eligible incentive for each line item.  Failure to provide this" & ControlChars.CrLf & "information could result in a loss of incentive.", MsgBoxStyle.Exclamation, "CALRENEX")
                CheckTotalCost = False
                Exit Function
            End If
        Next i
        Return True
    End Function
#End Region

#Region "Form Control Event Handlers"
    Private Sub cmbLineItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
        ' While this is True the control assignments below fill the form from CurInfo, and it is
        ' cleared at the end.
        GlobalVars.bModifiedInit = True
        'Get the line number from the combo box
        iCurItem = cmbLineItem.SelectedIndex + 1

        SpcNavBar1.BackEnabled = (iCurItem <> 1)
        SpcNavBar1.NextEnabled = (iCurItem <> 20)
        'Activate the current line item
        If iCurItem > 0 Then

            ' Selecting a line that holds another measure type's data clears that line in CurInfo.
            ' MeasureIndex holds a measure ID, and if the ID is not in Id2SelIdx the lookup gives
            ' Nothing, which becomes 0 and selects the placeholder.
            Dim curItemMeasureTypeId = CurInfo.LineItems(iCurItem).MeasureTypeID
            If curItemMeasureTypeId <> iCurMeasureTypeID Then
                PrescribedMeasuresFuncs.ClearPrescribedMeasure(CurInfo, iCurItem)

            End If

            ' Set the drop down measure to be the correct one
            cmbMeasure.SelectedIndex = Id2SelIdx.Item(CurInfo.LineItems(iCurItem).MeasureIndex)

            'Display the current line item
            txtQuantity.Text = CStr(CurInfo.LineItems(iCurItem).Quantity)
            ' When the text actually changes, these assignments run the TextChanged handlers,
            ' which write back into CurInfo and recompute the incentive.
            txtTotalCost.Text = Format(CurInfo.LineItems(iCurItem).TotalCost, "Currency")

        End If

        'Select the currently active line in the grid
        gridSummary.Row = cmbLineItem.SelectedIndex + 1
        ' Ensure that the current row is visible
        If Not gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 1) Then
            ' Scrolls so that the selected line is visible.
            gridSummary.TopRow = cmbLineItem.SelectedIndex + 1
        End If
        GlobalVars.bModifiedInit = False
    End Sub

    Private Sub cmbMeasure_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMeasure.SelectedIndexChanged

        GlobalVars.bModified = True

        Dim measInfo As PrescribedMeasuresFuncs.PrescribedMeasureInfo

        'Do nothing if no line item is selected
        If iCurItem > 0 Then

            ' The placeholder at index 0 clears every field of the line, including quantity and
            ' total cost.
            If cmbMeasure.SelectedIndex > 0 Then
                ' Figure out which measure it is and put its pricing information in
                CurInfo.LineItems(iCurItem).MeasureIndex = SelIdx2Id.Item(cmbMeasure.SelectedIndex)
                measInfo = GetMeasureInfo(cmbMeasure.SelectedIndex)
                CurInfo.LineItems(iCurItem).MeasureTypeID = measInfo.MeasureTypeID
                CurInfo.LineItems(iCurItem).MeasureName = measInfo.Name
                CurInfo.LineItems(iCurItem).UnitDesc = measInfo.UnitDesc
                CurInfo.LineItems(iCurItem).UnitsDesc = measInfo.UnitsDesc
                CurInfo.LineItems(iCurItem).UnitPrice = measInfo.UnitPrice
                CurInfo.LineItems(iCurItem).EnergySavings = measInfo.EnergySavings
                CurInfo.LineItems(iCurItem).DemandReduction = measInfo.DemandReduction
                CurInfo.LineItems(iCurItem).ThermSavings = measInfo.ThermSavings
                ' The incentive is only recomputed when there is a quantity, for example $25.00
                ' per unit times 4 gives $100.00. With quantity 0 the old incentive is left
                ' unchanged.
                If CurInfo.LineItems(iCurItem).Quantity > 0 Then
                    CurInfo.LineItems(iCurItem).Incentive = CurInfo.LineItems(iCurItem).UnitPrice * CurInfo.LineItems(iCurItem).Quantity
                End If

            Else
                'Clear the measure from the line
                CurInfo.LineItems(iCurItem).MeasureTypeID = -1
                CurInfo.LineItems(iCurItem).MeasureIndex = 0
                CurInfo.LineItems(iCurItem).MeasureName = ""
                CurInfo.LineItems(iCurItem).UnitPrice = 0
                CurInfo.LineItems(iCurItem).UnitDesc = ""
                CurInfo.LineItems(iCurItem).UnitsDesc = ""
                CurInfo.LineItems(iCurItem).EnergySavings = 0
                CurInfo.LineItems(iCurItem).DemandReduction = 0
                CurInfo.LineItems(iCurItem).ThermSavings = 0
                CurInfo.LineItems(iCurItem).Quantity = 0
                CurInfo.LineItems(iCurItem).Incentive = 0
                CurInfo.LineItems(iCurItem).TotalCost = 0
            End If

            'reload/refresh the bulding types for each new measure selection
            ReloadBuildingTypes(CurInfo.LineItems(iCurItem).MeasureName, CurInfo.LineItems(iCurItem).BuildingType)


            'Display the pricing information
            txtUnitPrice.Text = Format(CurInfo.LineItems(iCurItem).UnitPrice, "Currency")
            ' The unit labels follow the selected measure. With the placeholder they show "per "
            ' and "Enter " with nothing after them.
            lblUnitDescription.Text = "per " & CurInfo.LineItems(iCurItem).UnitDesc
            lblQuantity.Text = "Enter " & CurInfo.LineItems(iCurItem).UnitsDesc
            txtQuantity.Text = CStr(CurInfo.LineItems(iCurItem).Quantity)
            txtTotalCost.Text = Format(CurInfo.LineItems(iCurItem).TotalCost, "Currency")
            ' measInfo is only assigned when a real measure is selected.
            If (measInfo.Description IsNot Nothing) Then
                wbDescription.DocumentText = measInfo.Description
            Else
                wbDescription.DocumentText = " "
            End If

            'Hack hack.  Redisplay the row.  Since a weird bug
            ' where only one letter will be displayed by the grid....
            DisplayRow(iCurItem)
        End If

    End Sub

    Private Sub txtQuantity_KeyPress(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Utils.TBIntegerOnly((txtQuantity.Text), KeyAscii)
        ' A KeyAscii of 0 from TBIntegerOnly means the key is rejected.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtQuantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuantity.TextChanged
        ' The incentive is computed from the displayed unit price text rather than from
        ' CurInfo.UnitPrice. txtUnitPrice must therefore be filled before the quantity text
        ' changes. Without a selected measure nothing is stored.
        GlobalVars.bModified = True

        'If the user has changed the quantity on the current line
        ' and the user has selected a measure then
        ' change the quatity and the resultant prices
        If iCurItem > 0 And cmbMeasure.SelectedIndex > 0 Then

            'Set the quantity in the global structure
            CurInfo.LineItems(iCurItem).Quantity = Utils.SafeCInt(txtQuantity.Text)


            'update the incentive accordingly
            CurInfo.LineItems(iCurItem).Incentive = Utils.SafeCDbl(txtQuantity.Text) * Utils.SafeCDbl(txtUnitPrice.Text)

            'Update the appropriate line in the grid
            DisplayRow(iCurItem)
        End If
    End Sub

    Private Sub txtTotalCost_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalCost.Enter
        Utils.SetSelected(txtTotalCost)
    End Sub

    Private Sub txtTotalCost_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalCost.Leave
        ' Reformatting the text fires TextChanged, so the total cost is parsed again from the
        ' formatted string.
        txtTotalCost.Text = VB6.Format(txtTotalCost.Text, "$#,###.00")
    End Sub

    Private Sub txtTotalCost_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalCost.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((txtTotalCost.Text), KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtTotalCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalCost.TextChanged

        ' Without a selected measure the entered cost is not stored in CurInfo.
        GlobalVars.bModified = True

        'If the user has changed the total cost on the current line
        ' and the user has selected a measure then
        ' store the new total cost
        If iCurItem > 0 And cmbMeasure.SelectedIndex > 0 Then

            'Update the total cost in the global structure
            CurInfo.LineItems(iCurItem).TotalCost = Utils.SafeCDbl(txtTotalCost.Text)

            'Update the appropriate line in the grid
            DisplayRow(iCurItem)
        End If
    End Sub
    Private Sub gridSummary_EnterCell(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridSummary.EnterCell
        ' we just clicked on a highlighted element and its just like tabbing from outside
        Dim iCol As Short
        ' Setting Col and cmbLineItem.SelectedIndex moves the grid and raises EnterCell and
        ' LeaveCell again. The flag turns those nested calls into no-ops, and Redraw stays off
        ' until the highlight is finished.
        If (Not bGridClicked) Then
            bGridClicked = True
            gridSummary.Redraw = False

            'highlight the entire line item
            For iCol = 1 To 7
                gridSummary.Col = iCol
                gridSummary.CellForeColor = gridSummary.ForeColorSel
                gridSummary.CellBackColor = gridSummary.BackColorSel
            Next iCol
            gridSummary.Col = 1

            'do this last
            cmbLineItem.SelectedIndex = gridSummary.Row - 1

            gridSummary.Redraw = True
            bGridClicked = False
        End If
    End Sub

    Private Sub gridSummary_LeaveCell(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridSummary.LeaveCell
        ' we just clicked on a regular element and its just like losing focus
        Dim iCol As Short
        ' Same guard as EnterCell, because setting Col here also raises cell events.
        If (Not bGridClicked) Then
            bGridClicked = True
            gridSummary.Redraw = False

            'unhighlight the entire line item
            For iCol = 1 To 7
                gridSummary.Col = iCol
                gridSummary.CellForeColor = gridSummary.ForeColor
                gridSummary.CellBackColor = gridSummary.BackColor
            Next iCol
            gridSummary.Redraw = True
            bGridClicked = False
        End If
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		' Home saves without running CheckTotalCost or CheckRequired.
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Validate information and advance to PrescribedMeasures page 2
        'If we are not calculating incentives and if the total cost is zero then prompt the user to input a value
        If GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC OrElse CheckTotalCost() Then
            ' The cost check is skipped in APP_CALC, where total cost is hidden. Data is saved
            ' before page 2 is shown and loads it.
            If (Utils.CheckRequired(Me)) Then
                SaveData()
                Utils.SavePosition(Me, False)
                frmPrescribedMeasures2.DefInstance.Show()
                FormStack.PushForm(Me)
                Me.Visible = False
                'This follows HVAC sequence
                frmPrescribedMeasures2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Back does not save. After the previous page is restored, only PRELIM and APP redisplay
		' frmMeasureData1.
		If (FormStack.ExitMeasure(Me)) Then
			Utils.SavePosition(Me, False)
			' GotoPreviousPage returns to the previous page in the sequence
			' regardless of application state.
			'This follows HVAC backwards sequence
			FormStack.GotoPrevPage(Me)
			Select Case GlobalVars.iSubmitLevel
                Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
                    Exit Select
				Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
                    frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
                Case GlobalVars.SubmittalLevel.SUBMIT_APP
                    frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
                    Exit Select
            End Select
		End If
	End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		DatabaseFuncs.CopyFromWorkingDB(Nothing) 'No copy to prescribed measures is necessary
		LoadData()
    End Sub

    Private Sub ReloadBuildingTypes(ByVal MeasureName As String, ByVal PrevBldgType As String)

        Dim colonIdx As Integer = MeasureName.IndexOf(":")
        ' A name without a colon, or one that starts with a colon, is used whole.
        If colonIdx > 0 Then
            MeasureName = MeasureName.Substring(0, colonIdx)
        End If

        Dim currentSelection As Integer = 0
        Bldg2KW.Clear()
        Bldg2KWH.Clear()
        Bldg2THERM.Clear()

        cmbBuildingType.Items.Clear()
        Dim sqlStr As String
       
        Dim Utilitystring As String
        Select Case GlobalVars.iDefaultUtility
            Case GlobalVars.Utility.PGE
                Utilitystring = " AND AllowPGE=TRUE"
            Case GlobalVars.Utility.BELRAVEL
                Utilitystring = " AND AllowBELRAVEL=TRUE"
            Case GlobalVars.Utility.SDGE
                Utilitystring = " AND AllowSDGE=TRUE"
            Case Else
                Utilitystring = ""
        End Select

        ' The measure ID text is passed as a parameter. Its declared size is kept at 1 or more so
        ' that an empty name still works.
        sqlStr = "SELECT * FROM PrescribedMeasureBuildings WHERE MeasureID=?"
        sqlStr = sqlStr & Utilitystring & " ORDER BY BuildingType"

        Dim rs As ADODB.Recordset = Nothing

        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = GlobalVars.WorkingDatabase
        cmd.CommandText = sqlStr
        cmd.Parameters.Append(cmd.CreateParameter("MeasureID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, MeasureName.Length), MeasureName))
        rs = cmd.Execute()
        Dim tstr As String
        While Not rs.EOF
            'store everything into a hashmap keyb/w names     
            tstr = rs.Fields("BuildingType").Value
            cmbBuildingType.Items.Add(tstr)

            ' A building type that appears twice is added twice to the combo, but only the last
            ' row's savings are kept.
            Bldg2KW.Item(tstr) = rs.Fields("PeakDemandReduction").Value
            Bldg2KWH.Item(tstr) = rs.Fields("kWhSavings").Value
            Bldg2THERM.Item(tstr) = rs.Fields("ThermsSavings").Value
           
            rs.MoveNext()
        End While
        rs.Close()
        ' IndexOf gives -1 when the previous type is not listed, which falls back to the first
        ' entry.
        currentSelection = Math.Max(0, cmbBuildingType.Items.IndexOf(PrevBldgType))
        If cmbBuildingType.Items.Count > 0 Then
            ' This only raises the change event when the index changes. The direct call below
            ' updates CurInfo in every case, including an empty list.
            cmbBuildingType.SelectedIndex = currentSelection
        End If


        'Do this so all saves occur in the CurInfo while triggering the EH.
        cmbBuildingType_SelectedIndexChanged(Me, New System.EventArgs())

    End Sub
    Private Sub cmbBuildingType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBuildingType.SelectedIndexChanged

        GlobalVars.bModified = True
        If iCurItem > 0 Then
            ' This is -1 when there are no building rows. In that case the savings that
            ' cmbMeasure_SelectedIndexChanged copied from the measure list are reset to zero.
            If cmbBuildingType.SelectedIndex >= 0 Then
                CurInfo.LineItems(iCurItem).BuildingType = cmbBuildingType.Text

                ' Savings for the chosen building type replace the measure-level values copied
                ' when the measure was selected.
                CurInfo.LineItems(iCurItem).DemandReduction = Bldg2KW.Item(cmbBuildingType.Text)
                CurInfo.LineItems(iCurItem).EnergySavings = Bldg2KWH.Item(cmbBuildingType.Text)
                CurInfo.LineItems(iCurItem).ThermSavings = Bldg2THERM.Item(cmbBuildingType.Text)
             
            Else
                CurInfo.LineItems(iCurItem).BuildingType = ""
                CurInfo.LineItems(iCurItem).DemandReduction = 0
                CurInfo.LineItems(iCurItem).EnergySavings = 0
                CurInfo.LineItems(iCurItem).ThermSavings = 0
            End If
        End If

    End Sub
#End Region
End Class
