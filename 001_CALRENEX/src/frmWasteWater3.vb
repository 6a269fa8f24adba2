Option Strict Off
Option Explicit On

Friend Class frmWasteWater3
		Inherits System.Windows.Forms.Form
		
		Private iCurProjID As Short 'Local copies for Save and Cancel
		Private iCurSponID As Short
		Private iCurSiteID As Short
		Private iCurMeasureID As Short

		Private fIncentRate As Double 'Incentive Rate - to be used for incentive and benefit/cost calcs
		
        Private SavingsRes As CalcResults.CALC_RESULTS

        Private m_WasteWaterMeasure As WasteWaterMeasure
        Private m_curInfo As WasteWaterMeasure.WasteWaterInfo
		
        Private fElectricRate As Double 'Electric Rate in dollars
        Private bSimplePayback As Boolean 'Get determination if simaple payback is used

        Private mLife As Integer 'int to hold equipment life
        Private mSalValE As Double 'Double to hold salvage value
        Private mSalValP As Double 'Double to hold salvage value
        Private pCustomerType As Boolean 'customer type
        Private pUtilityRate As Double 'Utility discount rate
        Private pDiscRate As Double 'Discount rate

#Region "Upgrade Support "
		Private Shared m_vb6FormDefInstance As frmWasteWater3
		Private Shared m_InitializingDefInstance As Boolean
		Public Shared Property DefInstance() As frmWasteWater3
			Get
				' The form is rebuilt once disposed. The flag lets the constructor register the
				' new form as the default instance.
				If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
					m_InitializingDefInstance = True
					m_vb6FormDefInstance = New frmWasteWater3()
					m_InitializingDefInstance = False
				End If
				DefInstance = m_vb6FormDefInstance
			End Get
			Set
				m_vb6FormDefInstance = Value
			End Set
		End Property
#End Region 
		
        ''' <summary>
        ''' Back and Home save without the required-field check.
        ''' </summary>
        Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
            'Save any changed data before going to previous page
            SaveData()

            'Store our current position
            Utils.SavePosition(Me, False)

            'Return to previous page
            FormStack.GotoPrevPage(Me)
        End Sub
		
        Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
            Utils.HandleHelpButton(Me, "")
        End Sub
        Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
            'Save any changed data before going to previous page
            SaveData()

            'Store our current position
            Utils.SavePosition(Me, False)

            'Ask the FormStack to take care of us
            FormStack.GotoMainPage(Me)
        End Sub
		
        Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
            ' Next ends the measure exactly as Finish does, including the required-field check.
            cmdOK_Click(eventSender, eventArgs)
        End Sub
		
        Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
            'Check contents of the form, if anything is missing then tell the user and exit
            If Not Utils.CheckRequired(Me) Then
                Exit Sub
            End If

            'First save any changed data
            SaveData()

            'Store our current position
            Utils.SavePosition(Me, False)

            'Ask the FormStack to take care of us
            FormStack.EndMeasure(Me, iCurMeasureID)
        End Sub
		
        Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
            SaveData()
            ' After the copy, the data is reloaded so the labels match what is stored.
            CopyFromWorkingDB(Nothing)
            LoadData()
        End Sub
		
        Private Sub frmWasteWater3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
            Utils2.SetFormColors(Me)
            Utils.PositionForm(Me, False)
        End Sub

        Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
            Utils.SavePosition(Me, False)
        End Sub

        Private Sub frmWasteWater3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
            Utils.PositionForm(Me, False)

            'Let the FormStack set our tooltips it cares
            FormStack.SetToolTips(Me)
        End Sub

        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            Const WM_SYSCOMMAND As Integer = &H112
            Const SC_CLOSE As Integer = &HF060

            ' A close from the window's system menu or title bar runs through HandleQueryUnload.
            ' If that returns False, the message is dropped and the form stays open.
            If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE AndAlso Not Utils.HandleQueryUnload(Me) Then
                Exit Sub
            End If
            MyBase.WndProc(m)

        End Sub
        'Display form.
        Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)


            ' Only in calculation mode is Next turned off.
            If iAppState = ApplicationState.APP_CALC Then
                SpcNavBar1.NextEnabled = False
            End If


            'Set local copies of ID's for use by save and cancel
            iCurProjID = iProjID
            iCurSponID = iSponID
            iCurSiteID = iSiteID
            iCurMeasureID = iMeasID
            'save equip life, salvage value, discount rate and utility rate
            mLife = getMeasureLife(iCurMeasureID)
            mSalValE = getExSalVal(iCurMeasureID)
            mSalValP = getPrSalVal(iCurMeasureID)
            pUtilityRate = getElectricRate(iProjID)
            pDiscRate = getDiscountRate(iProjID)
            ' Only a customer type of 1 sets this flag.
            pCustomerType = IIf(getCustType(iProjID) = 1, True, False)
            'Set the form header
            Dim numSheets As Short = SheetsPerMeasure(MeasureType.WASTE_WATER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
            SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.WASTE_WATER), "Sheet 3 of " & numSheets)

            'Get incentive rate for this measure to put right by incentive amount
            fIncentRate = getMeasureIncentiveRate(iMeasID)
            ' The rate is read before the recalculation below because both the shown and the saved
            ' incentive multiply by it. Read later, they would use the rate left from before,
            ' which is zero on first display. The label shows up to three decimals.
            lblIncentiveDesc.Text = "Incentive  (@ " & Format(fIncentRate, "$###,###,##0.00#") & " kWh/yr)"

            'Do savings on first display to fill in FL calcs
            RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

            'Show the form now as we have to do a new measure or have made the screen look as expected
            Me.Visible = True
            Me.Refresh()

            LoadData()
            'Make PBP, NPV, and ROI invisible
            lblPBPlabel.Visible = False
            lblNPVLable.Visible = False
            lblIRRlabel.Visible = False
            lblPBP.Visible = False
            lblNPV.Visible = False
            lblIRR.Visible = False

            'Save after load so Cancel only affects any data entered/changed this time
            SaveData()

            'App becomes modified when user enters message into form
            GlobalVars.bModified = True

        End Sub

		'Called by other forms to recalculate savings
        Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
            iCurProjID = iProjID
            iCurMeasureID = iMeasID
            fIncentRate = getMeasureIncentiveRate(iMeasID)

            'Save results in array and file first
            LoadData()
            SaveData()

            GlobalVars.bModified = True

            ' Close does not send WM_SYSCOMMAND, so this path does not consult HandleQueryUnload.
            If bUnload Then Me.Close()

        End Sub
		
        Private Sub LoadData()
            'Calculate the results for display
            If iCurMeasureID >= 0 Then
                ' A fresh measure object is built on every load, so results are recomputed rather
                ' than reused. When the measure ID is negative, the labels and SavingsRes keep
                ' their earlier values.
                m_WasteWaterMeasure = New WasteWaterMeasure

                CalcSavings()
            End If
            'Get determination if simaple payback is used
            If iProjectYear >= 2005 Then
                ' Any positive IncludePaybackCalc value turns simple payback on. Projects before
                ' 2005 never use it.
                bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
                fElectricRate = getElectricRate(iCurProjID)
            Else
                bSimplePayback = False
            End If
        End Sub
		
        Private Sub SaveData()
            'Save Reults
            SaveMeasureResults(iCurMeasureID, SavingsRes, fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
        End Sub

        Private Function CalcSavings() ' Display savings
            'updates savings results array for current measure
            If Not m_WasteWaterMeasure Is Nothing Then
                m_WasteWaterMeasure.CalcSavings(iCurMeasureID)
                SavingsRes = m_WasteWaterMeasure.Results


                lblBaseKW.Text = Format$(SavingsRes.dBaselineKW, "#,###,##0.0")
                lblPropKW.Text = Format$(SavingsRes.dProposedKW, "#,###,##0.0")
                Dim fSaveKW As Double
                fSaveKW = 0
                ' Savings never show below zero. With baseline 120.0 kW and proposed 150.0 kW, the
                ' label reads 0.0 rather than -30.0.
                If SavingsRes.dBaselineKW > SavingsRes.dProposedKW Then
                    fSaveKW = SavingsRes.dBaselineKW - SavingsRes.dProposedKW
                End If
                lblSaveKW.Text = Format$(fSaveKW, "#,###,##0.0")
                lblBaseKWh.Text = Format$(SavingsRes.dBaselineKWH, "#,###,##0")
                lblPropKWh.Text = Format$(SavingsRes.dProposedKWH, "#,###,##0")
                Dim fSaveKWh As Double
                fSaveKWh = 0
                If SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH Then
                    fSaveKWh = SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH
                End If
                lblSaveKWh.Text = Format$(fSaveKWh, "#,###,##0")

                'Incentive calcuation
                lblIncentive.Text = Format$(fIncentRate * fSaveKWh, "$#,###,##0.00")
                'send out warning for waste water
                If m_WasteWaterMeasure.DemandExceeded = True Then
                    ' The warning's visibility follows the measure's DemandExceeded flag on every
                    ' recalculation.
                    lblWarningMsg.Visible = True
                Else
                    lblWarningMsg.Visible = False
                End If
            End If
        End Function

End Class
