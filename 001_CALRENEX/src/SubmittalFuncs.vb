' Sums measure costs and savings for a project from the Measure table joined to ProjectMeasure,
' and checks a project against incentive and savings limits before a submittal.
' bCheckSubmittalViolations runs its checks in a fixed order and shows a Yes/No warning for each
' limit exceeded. The first No jumps to Exit_Function and returns False. The result is True only
' when no warning was shown or every warning was answered Yes. The checks read the globals
' iProjectYear and iApplicationType and use the shared WorkingDatabase connection.
Imports ADODB
Imports CALRENEX.DatabaseFuncs
Imports CALRENEX.IncentiveFuncs
Imports CALRENEX.GlobalVars

Module SubmittalFuncs
    Private Const SMALL_CUST_BONUS As Double = 2000

    ''' <summary>
    ''' Returns the Cost of the measure with this ID only if ProjectMeasure links it to some
    ''' project; otherwise the function returns its default of 0. If several links exist, the first
    ''' row's cost is used.
    ''' </summary>
    Function getMeasureCost(ByRef iMeasID As Short) As Double
        'Note not convered by GoTo error trap

        Dim sSQL As String
        Dim RS As Recordset

        sSQL = "SELECT m.Cost FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.MeasureID = " & iMeasID

        RS = WorkingDatabase.Execute(sSQL)

        If Not RS.EOF Then getMeasureCost = SafeCDbl(RS.Fields(0))

        RS.Close()
    End Function
    ''' <summary>
    ''' Sums Cost over every measure linked to the project; when no row comes back, the default 0 is
    ''' returned.
    ''' </summary>
    Public Function getProjectCost(ByRef iProjID As Short) As Double
        'Note not convered by GoTo error trap

        Dim sSQL As String
        Dim RS As Recordset

        sSQL = "SELECT SUM(m.Cost) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID

        RS = WorkingDatabase.Execute(sSQL)

        If Not RS.EOF Then getProjectCost = SafeCDbl(RS.Fields(0))

        RS.Close()
    End Function
    ''' <summary>
    ''' Computes the same sum, restricted to measures whose CalcMethodID equals the given
    ''' calculation method.
    ''' </summary>
    Public Function getProjectCost(ByRef iProjID As Short, ByVal CalcMethod As CalcMethod) As Double
        'Note not convered by GoTo error trap

        Dim sSQL As String
        Dim RS As Recordset

        sSQL = "SELECT SUM(m.Cost) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID

        sSQL = sSQL & " AND m.CalcMethodID=" & CalcMethod


        RS = WorkingDatabase.Execute(sSQL)

        If Not RS.EOF Then getProjectCost = SafeCDbl(RS.Fields(0))

        RS.Close()
    End Function
    ''' <summary>
    ''' This function and the two after it repeat the project-sum pattern for SavedKW, SavedKWh and
    ''' SavedTherm.
    ''' </summary>
    Public Function getProjectSavedKW(ByRef iProjID As Short) As Double
        'Note not convered by GoTo error trap

        Dim sSQL As String
        Dim RS As Recordset

        sSQL = "SELECT SUM(m.SavedKW) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID

        RS = WorkingDatabase.Execute(sSQL)

        If Not RS.EOF Then getProjectSavedKW = SafeCDbl(RS.Fields(0))

        RS.Close()
    End Function
    Public Function getProjectSavedKWh(ByRef iProjID As Short) As Double
        'Note not convered by GoTo error trap

        Dim sSQL As String
        Dim RS As Recordset

        sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID

        RS = WorkingDatabase.Execute(sSQL)

        If Not RS.EOF Then getProjectSavedKWh = SafeCDbl(RS.Fields(0))

        RS.Close()
    End Function
    Public Function getProjectSavedTherm(ByRef iProjID As Short) As Double
        'Note not convered by GoTo error trap

        Dim sSQL As String
        Dim RS As Recordset

        sSQL = "SELECT SUM(m.SavedTherm) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID

        RS = WorkingDatabase.Execute(sSQL)

        If Not RS.EOF Then getProjectSavedTherm = SafeCDbl(RS.Fields(0))

        RS.Close()
    End Function
    Public Function bCheckSubmittalViolations(ByRef iProjID As Short, ByRef iSubmittalLevel As Short) As Boolean
        '*****************************************************************************
        '
        ' CHECKS WHATEVER CURRENT PROJECT SUBMITTAL VIOLATIONS THAT MAY EXIST.  WARN
        ' IF NECESSARY.
        '
        '*****************************************************************************

        Dim bProjOK As Boolean = True
        Dim dblInstallKWh As Double
        Dim dblApplicationKWh As Double
        Dim eApproachType As Approach
        Dim sSQL As String
        Dim sUtility As String

        'Check if Incentives exceed projects costs
        Dim dblEnergyBonus As Double
        Dim dblPeakBonus As Double
        Dim dblCustBonus As Double

        Dim RS As Recordset

        ' Both totals come from the incentive functions with False as the second argument. The
        ' with-bonus total is compared against the capital-cost cap below. The pre-bonus total
        ' serves as the energy incentive in the later checks.
        dblEnergyBonus = getFullPreBonus(iProjID, False)
        dblPeakBonus = getFullWithBonus(iProjID, False)


        ' Example: capital costs of 100000 in a year other than 2001 give a cap of 50000, so a
        ' with-bonus total of 60000 triggers the warning.
        If dblPeakBonus > getProjectCost(iProjID) * If(iProjectYear = 2001, 0.7, 0.5) Then
            ' The project year sets both the cap and the message wording: 70% of capital costs
            ' for 2001, 50% otherwise.
            If iProjectYear = 2001 Then
                If MsgBox("Total Energy Savings Incentive + Total Peak Demand Reduction Incentive + Small Customer Incentive cannot exceed 70% of the capital costs." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                    bProjOK = False
                    GoTo Exit_Function
                End If
            Else
                If MsgBox("Total Energy Savings Incentive + Total Peak Demand Reduction Incentive + Small Customer Incentive cannot exceed 50% of the capital costs." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                    bProjOK = False
                    GoTo Exit_Function
                End If
            End If
        End If

        ' The customer bonus may not exceed the pre-bonus energy incentive; equal values pass.
        dblCustBonus = getFTCustomerBonus(iProjID, False)

        If dblCustBonus > dblEnergyBonus Then
            If MsgBox("Small Project Incentive cannot exceed Total Energy Savings Incentive" & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                bProjOK = False
                GoTo Exit_Function
            End If
        End If

        ' The peak-incentive cap applies only to the two utility names tested here. For example,
        ' an energy incentive of 10000 allows at most 2000 of peak incentive.
        sUtility = Id2Name(ProjectID2UtilityID(iProjID), "Utility")
        If sUtility = "BELRAVEL" Or sUtility = "PG&E" Then
            If getPeakBonus(iProjID, False) > (dblEnergyBonus * 0.2) Then
                If MsgBox("Total Peak Demand Reduction Incentive cannot exceed 20% of the Total Energy Savings Incentive." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                    bProjOK = False
                    GoTo Exit_Function
                End If
            End If
        End If

        ' Quit if proejct does not save at least 5000 KWH or 500 therms
        If iProjectYear < 2004 Then
            ' Therms are weighted by 10 against kWh, so 3000 kWh plus 150 therms counts as 4500
            ' and triggers the warning. This check is skipped from project year 2004 onward.
            If getProjectSavedKWh(iProjID) + getProjectSavedTherm(iProjID) * 10 < 5000 Then
                If MsgBox("Project may not meet the minimum energy savings requirements." & vbCrLf & vbCrLf & _
            "Do you want to continue?", _
                MsgBoxStyle.Information + MsgBoxStyle.YesNo, _
                "CALRENEX") = MsgBoxResult.No Then
                    bProjOK = False
                    GoTo Exit_Function
                End If
            End If
        End If

        ' Energy Savings check is only for Energy Savings Projects.
        If iSubmittalLevel = SubmittalLevel.SUBMIT_INSTALL Then
            ' Compares the summed installed kWh from InstallMeasure with the kWh stated on the
            ' application in the Project row.
            eApproachType = ProjectID2ApproachType(iProjID)
            sSQL = "SELECT AppSavedKWh FROM Project WHERE ID =" & iProjID
            RS = WorkingDatabase.Execute(sSQL)

            dblApplicationKWh = SafeCDbl(RS.Fields("AppSavedKWh"))
            RS.Close()

            sSQL = "SELECT SUM(m.SavedKWh) as SumKWh FROM InstallMeasure m, ProjectMeasure pm"
            sSQL = sSQL & " WHERE(pm.ProjectID = " & iProjID & ") AND (m.ID=pm.MeasureID)"
            RS = WorkingDatabase.Execute(sSQL)
            If Not RS.EOF Then
                dblInstallKWh = SafeCDbl(RS.Fields("SumKWh"))
            End If
            RS.Close()

            ' The branches are exclusive and tested in order. Example with 10000 application kWh:
            ' 6500 installed falls below the 7000 floor and warns for any approach. 10500 warns
            ' only for the calculated approach, since the measured limit starts above 11000. 11500
            ' warns for either approach. The upper-limit warnings are skipped for the exempt
            ' application type.
            If dblInstallKWh < dblApplicationKWh * 0.7 Then
                If MsgBox("Energy Savings(KWh) for the installation submittal are substantially less than the Application submittal.  A new contract may have to be drafted." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                    bProjOK = False
                    GoTo Exit_Function
                End If
            ElseIf dblInstallKWh > dblApplicationKWh * 1.1 And eApproachType = Approach.APPROACH_MEASURED Then
                ' BELRAVEL_PEAK_LIGHTING applications are exempt from the upper limits but not from the
                ' 70% floor.
                If iApplicationType <> ApplicationType.BELRAVEL_PEAK_LIGHTING Then
                    If MsgBox("Energy Savings(KWh) for the installation submittal are higher than the Application submittal.  The program limits the savings to 110% of the Energy Usage(KWh) referred to in the Application submittal." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                        bProjOK = False
                        GoTo Exit_Function
                    End If
                End If
            ElseIf dblInstallKWh > dblApplicationKWh And eApproachType = Approach.APPROACH_CALCULATED Then
                If iApplicationType <> ApplicationType.BELRAVEL_PEAK_LIGHTING Then
                    If MsgBox("Energy Savings(KWh) for the installation submittal are higher than the Application submittal.  The program limits the savings to 100% of the Energy Usage(KWh) referred to in the Application submittal." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then
                        bProjOK = False
                        GoTo Exit_Function
                    End If
                End If
            End If
        End If

' Every No answer reaches here with bProjOK False; falling through means all checks passed or
' their warnings were accepted.
Exit_Function:

        bCheckSubmittalViolations = bProjOK
    End Function

End Module
