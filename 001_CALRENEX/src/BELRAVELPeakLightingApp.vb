' Computes peak-lighting savings and incentive totals for one project by running aggregate queries
' against WorkingDatabase, and shows the fixed prompts used around that program. Each total comes
' in a pre-deadline and a post-deadline form. Post-deadline figures sum a comprehensive and a
' non-comprehensive partition of PeakLightingDetail rows, and the PeakLightingControlQuery totals
' are added once, through the non-comprehensive side. The adjusted-incentive methods combine these
' as gross incentive minus a cost-cap adjustment minus a comprehensive adjustment. Every query
' opens a recordset, reads at most its first row, and closes it before the next query runs.
Imports Engage_API.SPC
Imports BELRAVEL.PopupMessage

Public Class BELRAVELPeakLightingApp

    ''' <summary>
    ''' Returns the user's Yes or No choice from a message box that carries a link, so the result
    ''' can gate whether editing continues.
    ''' </summary>
    Public Shared Function ShowAboutMessage() As MsgBoxResult
        Dim o As New HyperlinkMessageBox()
        ShowAboutMessage = o.ShowMessageWithLink("The Summer Lighting Incentive Program is fully subscribed and is no longer accepting new applications.  Please refer to the Summer Lighting Incentive Program website for further details." & vbNewLine & vbNewLine & "This function can only be used to edit an existing Summer Lighting Incentive Program application.  If you would like to create a standard SPC application please return to the main screen and select the ""Create or Edit Applications"" button. Would you like to continue?", "Summer Lighting Incentive Program website", "http://www.utility.example/RebatesandSavings/LargeBusiness/SPC/", MsgBoxStyle.YesNo, "CALRENEX", Nothing)
    End Function

    ''' <summary>
    ''' OK-only notice, so the returned result carries no choice beyond acknowledgement.
    ''' </summary>
    Public Shared Function ShowUnallowedMessage() As MsgBoxResult
        Dim o As New HyperlinkMessageBox()
        ShowUnallowedMessage = o.ShowMessageWithLink("Summer peak lighting measures can only be used with the ""Edit Summer Lighting Application"" button on the initial program screen.  For more information on the Summer Lighting Incentive Program, please visit www.utility.example.", "www.utility.example", "http://www.utility.example/RebatesandSavings/LargeBusiness/SPC/", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)
    End Function

    Public Shared Function ShowDeadlineMessage() As MsgBoxResult
        Dim o As New HyperlinkMessageBox
        ShowDeadlineMessage = o.ShowMessageWithLink("If planned installation date is later than August 31, 2005, the project is not eligible for the 2005 Summer Lighting Incentive Program. It may be eligible for the standard SPC program. Please enter a date prior to August 31, 2005 or return to the main page and create a standard SPC application.", "Summer Lighting Incentive Program", "http://www.utility.example/RebatesandSavings/LargeBusiness/SPC/", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)
    End Function

	''' <summary>
	''' Starts as True, so a project ID with no matching row counts as meeting the deadline. The
	''' actual install date takes precedence over the anticipated one. When both are null, a fixed
	''' fallback date earlier than the cutoff is used, which also yields True.
	''' </summary>
	Public Shared Function MetDeadline(iProjID As Int32) As Boolean
		MetDeadline = True
		Dim sql As String = "SELECT * FROM Project WHERE ID=" & iProjID
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then
				Dim dtDate As Date
				If IsDBNull(.Fields("ActualInstallDate").Value) Then
					If IsDBNull(.Fields("AnticipatedInstallDate").Value) Then
						dtDate = #1/1/2005#
					Else
						dtDate = CDate(.Fields("AnticipatedInstallDate").Value)
					End If
				Else
					dtDate = CDate(.Fields("ActualInstallDate").Value)
				End If

				' The cutoff is exclusive: a date on or after the literal fails, and any earlier
				' date passes.
				If dtDate >= #9/1/2005# Then MetDeadline = False
			End If
			.Close()
		End With
	End Function

	''' <summary>
	''' True as soon as the join returns any row, meaning at least one of the project's
	''' peak-lighting detail rows has HasOccupancySensor set to 1.
	''' </summary>
	Public Shared Function HasOccupancySensors(iProjID As Int32) As Boolean
		HasOccupancySensors = False
		Dim sql As String = "SELECT pld.* " & _
							"FROM PeakLightingDetail pld, ProjectMeasure pm " & _
							"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID AND pld.HasOccupancySensor=1"
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then HasOccupancySensors = True
			.Close()
		End With
	End Function

	''' <summary>
	''' Same pattern as HasOccupancySensors, but it tests HasOtherControl.
	''' </summary>
	Public Shared Function HasOtherControls(iProjID As Int32) As Boolean
		HasOtherControls = False
		Dim sql As String = "SELECT pld.* " & _
							"FROM PeakLightingDetail pld, ProjectMeasure pm " & _
							"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID AND pld.HasOtherControl=1"
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then HasOtherControls = True
			.Close()
		End With
	End Function

	''' <summary>
	''' Over the project's detail rows, sums existing fixture load minus proposed fixture load,
	''' times existing operating hours. It then adds ControlSavedKWh from rows flagged
	''' HasOtherControl. Example: 10 fixtures at 100 replaced by 10 at 40 with 1000 hours gives
	''' (1000 - 400) * 1000 = 600000, plus any control savings.
	''' </summary>
	Public Shared Function getPreSavingsKWH(ByRef iProjID As Short) As Double
		Dim sql As String = "SELECT Sum((pld.NumFixturesE*pld.WattsPerFixE-pld.NumFixturesP*pld.WattsPerFixP)*pld.OpHoursE) " & _
							"FROM ProjectMeasure pm, PeakLightingDetail pld " & _
							"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID"

		getPreSavingsKWH = 0
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPreSavingsKWH += SafeCDbl(.Fields(0))
			.Close()
		End With

		sql = "SELECT SUM(pld.ControlSavedKWh) " & _
			  "FROM ProjectMeasure pm, PeakLightingDetail pld " & _
			  "WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID AND pld.HasOtherControl=1"
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPreSavingsKWH += SafeCDbl(.Fields(0))
			.Close()
		End With
	End Function

	''' <summary>
	''' With bComprehensive True, only rows with PostDeadlineComprehensive=1 are summed. With False,
	''' the flag-0 rows are summed and the PeakLightingControlQuery kWh total is added. Adding both
	''' calls together therefore counts the control total once.
	''' </summary>
	Public Shared Function getPostSavingsKWH(ByRef iProjID As Short, ByVal bComprehensive As Boolean) As Double
		Dim sql As String = "SELECT Sum(pld.PostDeadlineSavedkWh) FROM ProjectMeasure pm, PeakLightingDetail pld " & _
							"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID" & _
							" AND pld.PostDeadlineComprehensive=" & IIf(bComprehensive, 1, 0)
		getPostSavingsKWH = 0
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPostSavingsKWH += SafeCDbl(.Fields(0))
			.Close()
		End With

		If Not bComprehensive Then
			sql = "SELECT Sum(plq.KWh) FROM PeakLightingControlQuery plq WHERE plq.ProjID=" & iProjID
			With WorkingDatabase.Execute(sql)
				If Not .EOF Then getPostSavingsKWH += SafeCDbl(.Fields(0))
				.Close()
			End With
		End If

	End Function

	''' <summary>
	''' Pre-deadline gross incentive is Measure.Incentive over all project measures plus the control
	''' query's incentive total. No comprehensive split applies here.
	''' </summary>
	Public Shared Function getPreIncentive(iProjID As Short) As Double
		Dim sql As String = "SELECT Sum(m.Incentive) FROM ProjectMeasure pm, Measure m " & _
							"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=m.ID"
		getPreIncentive = 0
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPreIncentive += SafeCDbl(.Fields(0))
			.Close()
		End With

		sql = "SELECT Sum(plq.Incentive) FROM PeakLightingControlQuery plq WHERE plq.ProjID=" & iProjID
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPreIncentive += SafeCDbl(.Fields(0))
			.Close()
		End With
		
	End Function

	Private Shared Function getPostIncentive(ByRef iProjID As Short, ByVal bComprehensive As Boolean) As Double
		Dim sql As String = _
		"SELECT Sum(pld.PostDeadlineIncentive) FROM ProjectMeasure pm, PeakLightingDetail pld " & _
		"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID" & _
		" AND pld.PostDeadlineComprehensive=" & IIf(bComprehensive, 1, 0)

		getPostIncentive = 0
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPostIncentive += SafeCDbl(.Fields(0))
			.Close()
		End With

		If Not bComprehensive Then
			sql = "SELECT Sum(plq.Incentive) FROM PeakLightingControlQuery plq WHERE plq.ProjID=" & iProjID
			With WorkingDatabase.Execute(sql)
				If Not .EOF Then getPostIncentive += SafeCDbl(.Fields(0))
				.Close()
			End With
		End If
	End Function

	''' <summary>
	''' The flag-1 and flag-0 partitions are disjoint, so their sum covers every detail row once.
	''' The control incentive comes from the False call only.
	''' </summary>
	Public Shared Function getPostIncentive(ByRef iProjID As Short) As Double
		getPostIncentive = getPostIncentive(iProjID, True) + getPostIncentive(iProjID, False)
	End Function

	''' <summary>
	''' Takes back the part of each row's pre-deadline incentive that exceeds its total cost, then
	''' adds the control query's Adjustment total. For example, incentive 1200 on cost 1000 gives
	''' 200, and incentive 800 gives 0.
	''' </summary>
	Public Shared Function getPreCostAdjustment(ByRef iProjID As Short) As Double
		Dim sql As String = "SELECT Sum(IIF(pld.PreDeadlineIncentive>pld.TotalCost, pld.PreDeadlineIncentive-pld.TotalCost,0)) FROM ProjectMeasure pm, PeakLightingDetail pld " & _
							"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID"
		getPreCostAdjustment = 0
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPreCostAdjustment += SafeCDbl(.Fields(0))
			.Close()
		End With

		sql = "SELECT Sum(plq.Adjustment) FROM PeakLightingControlQuery plq WHERE plq.ProjID=" & iProjID
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPreCostAdjustment += SafeCDbl(.Fields(0))
			.Close()
		End With
	End Function

	''' <summary>
	''' The post-deadline cap is half of total cost rather than full cost: incentive 600 on cost
	''' 1000 exceeds 500 by 100. It is partitioned by the comprehensive flag like the other post
	''' totals, with the control Adjustment added only in the non-comprehensive call.
	''' </summary>
	Private Shared Function getPostCostAdjustment(ByRef iProjID As Short, ByVal bComprehensive As Boolean) As Double
		Dim sql As String = "SELECT Sum(IIF(pld.PostDeadlineIncentive>(pld.TotalCost/2), pld.PostDeadlineIncentive-(pld.TotalCost/2),0)) FROM ProjectMeasure pm, PeakLightingDetail pld " & _
							"WHERE pm.ProjectID=" & iProjID & " AND pm.MeasureID=pld.ID" & _
							" AND pld.PostDeadlineComprehensive=" & IIf(bComprehensive, 1, 0)
		getPostCostAdjustment = 0
		With WorkingDatabase.Execute(sql)
			If Not .EOF Then getPostCostAdjustment += SafeCDbl(.Fields(0))
			.Close()
		End With

		If Not bComprehensive Then
			sql = "SELECT Sum(plq.Adjustment) FROM PeakLightingControlQuery plq WHERE plq.ProjID=" & iProjID
			With WorkingDatabase.Execute(sql)
				If Not .EOF Then getPostCostAdjustment += SafeCDbl(.Fields(0))
				.Close()
			End With
		End If
	End Function

	Public Shared Function getPostCostAdjustment(ByRef iProjID As Short) As Double
		getPostCostAdjustment = getPostCostAdjustment(iProjID, True) + getPostCostAdjustment(iProjID, False)
	End Function

	Public Shared Function getPreComprehensiveAdjustment(ByRef iProjID As Short) As Double
		Return 0
	End Function

	Public Shared Function getPostComprehensiveAdjustment(ByRef iProjID As Short) As Double
		' CInt rounds each total to a whole number before the comparison.
		Dim dCompSavingsKWH As Double = CInt(getPostSavingsKWH(iProjID, True))
		Dim dNonCompSavingsKWH As Double = CInt(getPostSavingsKWH(iProjID, False))

		' Comprehensive savings up to four times the non-comprehensive savings draw no adjustment.
		' Example: 10000 comprehensive against 2000 non-comprehensive leaves an excess of 10000 -
		' 8000 = 2000. With 1500 comprehensive incentive, the rate is 0.15, giving 300.
		If dCompSavingsKWH <= dNonCompSavingsKWH * 4 Then
			getPostComprehensiveAdjustment = 0
		Else
			Dim dPostIncentive As Double = getPostIncentive(iProjID, True)
			' The rate is comprehensive incentive per unit of comprehensive savings. Zero savings
			' gives a rate of 0 instead of dividing by zero.
			Dim dPostIncentiveRate As Double = IIf(dCompSavingsKWH > 0, dPostIncentive / dCompSavingsKWH, 0)
			getPostComprehensiveAdjustment = (dCompSavingsKWH - dNonCompSavingsKWH * 4) * dPostIncentiveRate
		End If

		' The comprehensive partition's cost adjustment is deducted and the result is floored at
		' zero: 300 - 100 gives 200, while 300 - 400 gives 0.
		getPostComprehensiveAdjustment = Math.Max(0, getPostComprehensiveAdjustment - getPostCostAdjustment(iProjID, True))
	End Function

	''' <summary>
	''' Net pre-deadline incentive. The comprehensive term from getPreComprehensiveAdjustment is 0,
	''' so the result is gross incentive minus cost adjustment.
	''' </summary>
	Public Shared Function getPreIncentiveAdjusted(iProjID As Int16) As Double
		Dim dAdjIncentive As Double = getPreIncentive(iProjID)
		dAdjIncentive -= getPreCostAdjustment(iProjID)
		dAdjIncentive -= getPreComprehensiveAdjustment(iProjID)
		getPreIncentiveAdjusted = dAdjIncentive
	End Function

	''' <summary>
	''' Net post-deadline incentive. Example: gross 5000, cost adjustment 400 and comprehensive
	''' adjustment 200 give 4400. Each helper reruns its own queries, so one call issues many
	''' database round trips.
	''' </summary>
	Public Shared Function getPostIncentiveAdjusted(iProjID As Int16) As Double
		Dim dAdjIncentive As Double = getPostIncentive(iProjID)
		dAdjIncentive -= getPostCostAdjustment(iProjID)
		dAdjIncentive -= getPostComprehensiveAdjustment(iProjID)
		getPostIncentiveAdjusted = dAdjIncentive
	End Function

End Class
