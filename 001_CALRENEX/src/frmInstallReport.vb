' A Windows Forms page that shows a project's incentive calculation and writes its amounts to the
' InstallReport table. Each activation calls LoadData, which rebuilds the grid from the working
' database and fills the adjustment and total labels. It shows one row per measure for a standard
' project, or one row per site item for a peak-lighting project, and then adds a totals row. The
' navigation handlers call SaveData first, which stores the label values under iProjID, and then
' leave the page. RearrangeFields positions and captions the labels at load, and LoadData fills
' those same labels using the same project-year and application-type branches.
Option Strict Off
Option Explicit On
Friend Class frmInstallReport
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the shared default instance that DefInstance hands out; m_InitializingDefInstance
	''' tells the constructor the instance is being built through DefInstance.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmInstallReport
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Key for every query and for the saved row; LoadData stops after clearing the display when it
	''' is zero or negative.
	''' </summary>
	Public iProjID As Short

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' A new form registers itself as the default instance only when DefInstance is building it
		' or when its class declares the entry point. The empty Catch swallows the exception
		' raised when the assembly has no entry point.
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
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmInstallReport
		Get
			' A disposed instance is replaced, so reopening the page after it was closed yields a
			' fresh form rather than a dead one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmInstallReport()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmInstallReport)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
    Public Sub LoadData()
        Dim oRec As ADODB.Recordset
        Dim iMeasTypeID As Short
        Dim iNumMeas As Integer
        Dim dKW As Double
        Dim sMsg As String
        Dim iKWh, iSKWh, iTherms As Integer
        Dim dTotIncentive As Double
        Dim bDEER As Boolean
        Dim bStandard As Short 'flag to indicate standard incentive structure
        Dim bMetDeadline As Boolean

        ' Clears the grid to just the header row, so repeated activations never leave rows from an
        ' earlier load.
        grdCalc.Clear()
        grdCalc.Rows = 1
        bStandard = True
        ' Peak-lighting projects get site-based columns with no Rate column. bMetDeadline then
        ' chooses both the query and the adjustment functions used further down.
        If bIsValidPeakLighting(iProjID) Then
            bStandard = False
            bMetDeadline = BELRAVELPeakLightingApp.MetDeadline(iProjID)
            grdCalc.FormatString = ">#|<Site Name|<Type|<Savings|<Incentive|<Measure Cost"
            grdCalc.set_ColWidth(0, 600)
            grdCalc.set_ColWidth(1, 1500)
            grdCalc.set_ColWidth(2, 1800)
            grdCalc.set_ColWidth(3, 2200)
            grdCalc.set_ColWidth(4, 1500)
            grdCalc.set_ColWidth(5, 1300)
        Else
            grdCalc.FormatString = ">Measure #|<Type|<Savings|<Rate|<Incentive|<Measure Cost"
            grdCalc.set_ColWidth(0, 900)
            grdCalc.set_ColWidth(1, 1500)
            grdCalc.set_ColWidth(2, 2500)
            grdCalc.set_ColWidth(3, 1200)
            grdCalc.set_ColWidth(4, 1500)
            grdCalc.set_ColWidth(5, 1300)
        End If
        'Set to $0 so that incase no measure exist total will always $0
        lblIncentive.Text = "$0.00"
        lblIncentiveAdj.Text = "$0.00"
        lblBonus.Text = "$0.00"
        lblFirstTime.Text = "$0.00"
        lblTotal.Text = "$0.00"

        If iProjID <= 0 Then Exit Sub
        iNumMeas = 0
        Dim sql As String
        If Not bStandard Then
            If bMetDeadline Then
                ' When the deadline was met, each measure's stored incentive is used as it stands.
                sql = "SELECT s.ID AS SiteID, s.Name AS SiteName, m.ID AS ID, mt.Name AS MeasureType, m.SavedKW AS SavedKW, m.SavedKWh AS SavedKWh, m.Incentive AS Incentive, m.Cost AS Cost " & "FROM Measure m, Site s, MeasureType mt, ProjectMeasure pm " & "WHERE m.SiteID=s.ID AND mt.ID=m.MeasureTypeID AND m.ID=pm.MeasureID AND pm.ProjectID=" & CStr(CInt(iProjID))
            Else
                ' When the deadline was missed, the query groups by measure and sums
                ' PostDeadlineIncentive over the matching PeakLightingDetail rows; FIRST supplies
                ' the other columns.
                sql = " SELECT FIRST(s.ID) AS SiteID, FIRST(s.Name) AS SiteName, First(m.ID) AS ID, FIRST(mt.Name) AS MeasureType, First(m.SavedKW) AS SavedKW, First(m.SavedKWh) AS SavedKWh, SUM(pld.PostDeadlineIncentive) AS Incentive, First(m.Cost) AS Cost" & " FROM Measure m, ProjectMeasure pm, PeakLightingDetail pld, Site s, MeasureType mt" & " WHERE pm.ProjectID=" & CStr(CInt(iProjID)) & " AND pm.MeasureID=m.ID AND mt.ID=m.MeasureTypeID AND pld.ID=m.ID AND m.SiteID=s.ID" & " GROUP BY m.ID"
            End If
            ' Appends control items per site, using the site ID in the ID column and a kWh value
            ' only for 'Other Controls'. Both halves must keep the same eight aliases in the same
            ' order, and the ORDER BY sorts the combined result.
            sql = sql & " UNION SELECT plq.SiteID AS SiteID, plq.SiteName AS SiteName, plq.SiteID AS ID, plq.MeasureType AS MeasureType, plq.KW AS SavedKW, IIF(plq.MeasureType='Other Controls',plq.KWh,0) AS SavedKWh, plq.Incentive AS Incentive, plq.Cost AS Cost FROM PeakLightingControlQuery plq WHERE plq.ProjID=" & CStr(CInt(iProjID)) & " ORDER BY SiteID"
        Else
            ' m.* brings in the SavedTherm, SavedKWh, SavedKW, Incentive and Cost columns that the
            ' loop reads by name.
            sql = "SELECT s.Name AS SiteName, m.*, mt.Name AS MeasType FROM Measure m, Site s, MeasureType mt, ProjectMeasure pm WHERE m.SiteID=s.ID AND mt.ID=m.MeasureTypeID AND m.ID=pm.MeasureID AND pm.ProjectID=" + CStr(CInt(iProjID)) + " ORDER BY m.ID"
        End If
        oRec = GlobalVars.WorkingDatabase.Execute(sql)
        
        Dim dTotal As Double
        Dim dSiteKW As Double
        ' The Finally closes the recordset even when a field conversion throws partway through the
        ' rows.
        Try
        Do While Not oRec.EOF
            iNumMeas = iNumMeas + 1
            ' Row 0 is the header, so record n lands in row n and the grid grows by one row per
            ' record.
            grdCalc.Rows = iNumMeas + 1
            grdCalc.set_TextMatrix(iNumMeas, 0, CStr(iNumMeas))
            ' The ID column is the key passed to getDEEREligible, GetType_Renamed and
            ' getMeasureIncentiveRate.
            iMeasTypeID = CShort(oRec.Fields("ID").Value)
            bDEER = getDEEREligible(iMeasTypeID)
            If Not bStandard Then
                grdCalc.set_TextMatrix(iNumMeas, 1, CStr(oRec.Fields("SiteName").Value))
                grdCalc.set_TextMatrix(iNumMeas, 2, CStr(oRec.Fields("MeasureType").Value))
            Else
                grdCalc.set_TextMatrix(iNumMeas, 1, CStr(oRec.Fields("MeasType").Value))
            End If
            Dim iEnergyUse As Short = GetType_Renamed(iMeasTypeID)
            ' A type of 1 is reported in therms and counted only in iTherms. Every other type adds
            ' to the kWh and kW totals.
            If iEnergyUse = 1 Then
                iKWh = CInt(oRec.Fields("SavedTherm").Value)
                iTherms = iTherms + iKWh 'accumulate savings by fuel type
                sMsg = Format(iKWh, "###,###,##0") & " Therm"
            Else
                iKWh = CInt(oRec.Fields("SavedKWh").Value)
                iSKWh = iSKWh + iKWh
                dKW = CDbl(oRec.Fields("SavedKW").Value)
                dSiteKW = dSiteKW + dKW
                If Not bStandard Then
                    If bMetDeadline Then
                        sMsg = Format(dKW, "###,###,##0.0") & " KW, " & Format(iKWh, "###,###,##0") & " KWh"
                    Else
                        sMsg = Format(iKWh, "###,###,##0") & " KWh"
                    End If
                Else
                    sMsg = Format(iKWh, "###,###,##0") & " KWh"
                End If
            End If
            If Not bStandard Then
                grdCalc.set_TextMatrix(iNumMeas, 3, sMsg)
            Else
                grdCalc.set_TextMatrix(iNumMeas, 2, sMsg)
            End If
            If bStandard Then
                ' Only standard projects show a per-unit rate, with /Therm or /KWh chosen by the
                ' same energy-use type.
                sMsg = Format(IncentiveFuncs.getMeasureIncentiveRate(iMeasTypeID), "$###,###,##0.00")
                sMsg = sMsg & IIf(iEnergyUse = 1, "/Therm", "/KWh")
                grdCalc.set_TextMatrix(iNumMeas, 3, sMsg)
            End If
            ' From here dKW holds the incentive and then the cost. dTotIncentive sums the incentives
            ' and dTotal the measure costs.
            dKW = CDbl(oRec.Fields("Incentive").Value)
            dTotIncentive = dTotIncentive + dKW
            sMsg = Format(dKW, "$###,###,##0.00")
            grdCalc.set_TextMatrix(iNumMeas, 4, sMsg)
            dKW = CDbl(oRec.Fields("Cost").Value)
            dTotal = dTotal + dKW
            sMsg = Format(dKW, "$###,###,##0.00")
            grdCalc.set_TextMatrix(iNumMeas, 5, sMsg)
            ' Lets the window repaint and respond while long result sets are being filled in.
            System.Windows.Forms.Application.DoEvents()
            oRec.MoveNext()
        Loop
        Finally
            oRec.Close()
        End Try
        ' The totals row goes right after the data rows. With no records it becomes row 1.
        ' Example: incentives of 100 and 250.50 give $350.50 in column 4.
        grdCalc.Rows = grdCalc.Rows + 1
        iNumMeas = iNumMeas + 1
        grdCalc.set_TextMatrix(iNumMeas, 0, "Totals")

        If Not bStandard Then
            If bMetDeadline Then
                sMsg = Format(dSiteKW, "###,###,##0.0") & " KW, " & Format(iSKWh, "###,###,##0") & " KWh"
                grdCalc.set_TextMatrix(iNumMeas, 3, sMsg)
            Else
                sMsg = Format(iSKWh, "###,###,##0") & " KWh"
                grdCalc.set_TextMatrix(iNumMeas, 3, sMsg)
            End If
        Else
            sMsg = Format(iTherms, "###,###,##0") & " Therms, " & Format(iSKWh, "###,###,##0") & " KWh"
            grdCalc.set_TextMatrix(iNumMeas, 2, sMsg)
        End If
        sMsg = Format(dTotIncentive, "$###,###,##0.00")
        grdCalc.set_TextMatrix(iNumMeas, 4, sMsg)
        sMsg = Format(dTotal, "$###,###,##0.00")
        grdCalc.set_TextMatrix(iNumMeas, 5, sMsg)

        lblIncentive.Text = Format(dTotIncentive, "$###,###,##0.00")
        ' For 2001 projects the adjustment is the full pre-bonus amount minus the summed
        ' incentive; for example, 1,200 - 1,000 gives $200.00. The total is then rebuilt by
        ' parsing the four formatted labels back into numbers.
        If GlobalVars.iProjectYear = 2001 Then
            lblIncentiveAdj.Text = Format(getFullPreBonus(iProjID, True) - dTotIncentive, "$###,###,##0.00")
            lblBonus.Text = Format(getPeakBonus(iProjID, True), "$###,###,##0.00")
            lblFirstTime.Text = Format(getFTCustomerBonus(iProjID, True), "$###,###,##0.00")
            dTotal = dTotIncentive + CDbl(lblIncentiveAdj.Text) + CDbl(lblBonus.Text) + CDbl(lblFirstTime.Text)
            lblTotal.Text = Format(dTotal, "$###,###,##0.00")
        Else
            If Not bStandard Then
                If bMetDeadline Then
                    'Refer to calculation engine for below adjustments
                    lblIncentiveAdj.Text = Format(BELRAVELPeakLightingApp.getPreComprehensiveAdjustment(iProjID), "$###,###,##0.00")
                    lblFirstTime.Text = Format(BELRAVELPeakLightingApp.getPreCostAdjustment(iProjID), "$###,###,##0.00")
                    lblTotal.Text = Format(BELRAVELPeakLightingApp.getPreIncentiveAdjusted(iProjID), "$###,###,##0.00")
                Else
                    lblIncentiveAdj.Text = Format(BELRAVELPeakLightingApp.getPostComprehensiveAdjustment(iProjID), "$###,###,##0.00")
                    lblFirstTime.Text = Format(BELRAVELPeakLightingApp.getPostCostAdjustment(iProjID), "$###,###,##0.00")
                    lblTotal.Text = Format(BELRAVELPeakLightingApp.getPostIncentiveAdjusted(iProjID), "$###,###,##0.00")
                End If
            Else
                lblBonus.Text = Format(getDEERTotals(iProjID), "$###,###,##0.00")
                lblFirstTime.Text = Format(getCapitalCostAdjustment(iProjID, True), "$###,###,##0.00")
                lblTotal.Text = Format(getAdjustedTotal(iProjID, True, False), "$###,###,##0.00")

                ' For JALNORIA_DR the bonus label shows the dispatchable-demand incentive, and the
                ' total is recomputed with the third getAdjustedTotal argument set to True.
                If GlobalVars.iApplicationType = GlobalVars.ApplicationType.JALNORIA_DR Then
                    lblBonus.Text = Format(getDispatchableDemandIncentive(iProjID), "$###,###,##0.00")
                    lblTotal.Text = Format(getAdjustedTotal(iProjID, True, True), "$###,###,##0.00")
                End If
            End If
        End If


        ' Runs on every successful load, so the project counts as modified even when no value
        ' changed.
        bModified = True
    End Sub
    Public Sub SaveData()
        Dim rec As New ADODB.Recordset
        ' Opens the project's InstallReport row with a pessimistic lock so it can be edited in
        ' place; the ID doubles as the row key.
        rec.Open("SELECT * FROM InstallReport WHERE ID = " & CStr(CInt(iProjID)), GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) ' Open for update
        ' Creates the row on first save, so the project always has a record afterwards.
        If rec.EOF = True Then
            rec.AddNew()
            rec.Fields("ID").Value = iProjID
        End If
        ' A blank or $0.00 incentive leaves the amount fields untouched, but Update still runs, so
        ' a new row may hold only its ID.
        If Not (lblIncentive.Text = "") And Not (lblIncentive.Text = "$0.00") Then
            rec.Fields("Incentive").Value = CDbl(lblIncentive.Text)
            rec.Fields("FirstTime").Value = CDbl(lblFirstTime.Text)
            rec.Fields("Bonus").Value = CDbl(lblBonus.Text)
            ' Total is Incentive plus FirstTime plus Bonus as displayed; the adjustment label is
            ' not stored.
            rec.Fields("Total").Value = CDbl(lblIncentive.Text) + CDbl(lblFirstTime.Text) + CDbl(lblBonus.Text)
        End If
        rec.Update()
        rec.Close()

    End Sub
    Public Sub DoFormDisplay()
        Me.Refresh()
        ' In step-by-step entry mode, a vbOK from ProcessStepByStep advances exactly as if Finish
        ' had been clicked.
        If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = vbOK Then cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Back saves just as Finish does. Saving happens before navigation so the current label values
    ''' are what get stored, and frmInstallScope is then told which page returned.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
        frmInstallScope.DefInstance.ReturnFromForm("frmInstallReport")
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked

        HandleHelpButton(Me, "")

    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
        frmInstallScope.DefInstance.ReturnFromForm("frmInstallReport")
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Saves the page's row first so that CopyFromWorkingDB includes it.
        CopyFromWorkingDB(Nothing)
    End Sub
    Private Sub frmInstallReport_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Reloading on every activation keeps the figures current after the user returns from
        ' pages that change measures.
        LoadData()
        PositionForm(Me, False)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
    Private Sub frmInstallReport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Next is disabled; this page leaves only through Back, Finish or Home.
        SpcNavBar1.NextEnabled = False
        SetFormColors(Me)
        SetFormHeader(Me, "Incentive Calculation", "")
        SetToolTips(Me)
        RearrangeFields()
        PositionForm(Me, False)
    End Sub
    Private Sub RearrangeFields()
        ' The label moves are bracketed by BeginInit and EndInit on ScaleLayout1 so it processes
        ' the new positions together.
        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()

        If GlobalVars.iProjectYear = 2001 Then
            lblIncentiveAdjCap.Text = "Energy Savings Incentive Adjustment"
            lblBonusCap.Text = "DEER Peak Incentive"
            lblFirstTimeCap.Text = "Small Customer Incentive"

        Else
            ' Outside the DR program the page shows three rows: incentive, DEER peak bonus and
            ' capital cost adjustment, with the energy-savings adjustment hidden.
            If GlobalVars.iApplicationType <> GlobalVars.ApplicationType.JALNORIA_DR Then
                lblIncentive.Top = lblRow1.Top
                lblIncentiveCap.Top = lblRow1.Top
                lblBonus.Top = lblRow2.Top
                lblBonusCap.Top = lblRow2.Top
                lblFirstTimeCap.Top = lblRow3.Top
                lblFirstTime.Top = lblRow3.Top

                lblBonusCap.Text = "DEER Peak Incentive"
                lblBonus.Visible = True
                lblBonusCap.Visible = True

                'remove Energy Savings Incentive Adjustment Text & Box 
                lblIncentiveAdj.Visible = False
                lblIncentiveAdjCap.Visible = False

                lblFirstTimeCap.Text = "Capital Cost Rule Adjustment"
            Else
                'changes for DR program
                lblIncentive.Top = lblRow1.Top
                lblIncentiveCap.Top = lblRow1.Top

                lblIncentiveAdj.Top = lblRow3.Top
                lblIncentiveAdjCap.Top = lblRow3.Top
                lblBonus.Visible = True
                lblBonusCap.Visible = True

                lblBonus.Top = lblRow2.Top
                lblBonusCap.Top = lblRow2.Top

                'text changes
                lblBonusCap.Text = "Demand Reduction Incentive"
                ' The doubled ampersand shows as a single literal ampersand instead of marking a
                ' mnemonic key.
                lblFirstTimeCap.Text = "Capital Cost Rule Adjustment (Energy && DR)"
            End If

        End If

        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The wParam is masked with 65520 before it is compared with SC_CLOSE. If
        ' HandleQueryUnload returns False, the message is never passed on and the window stays
        ' open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And 65520) = SC_CLOSE Then
            '//then we know that the SC_CLOSE sys command was sent
            If HandleQueryUnload(Me) Then
                'allow customer to completly exit application
                MyBase.WndProc(m)
            End If
        Else
            MyBase.WndProc(m)
        End If
    End Sub
End Class
