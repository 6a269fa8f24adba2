Imports System.Math

Class GoalSeek
    ''' <summary>
    ''' Polynomial coefficients shared by every evaluator: flowGoalCalc reads indexes 0 to 4 and 9,
    ''' vsdGoalCalc 0 to 4, FanFlowGoalCalc 0 to 4, EstFanFlowGoalCalc 1 to 8 and FanVSDGoalCalc 1
    ''' to 4, so the array must be long enough for the mode in use.
    ''' </summary>
    Private coefficients() As Double
    Private headStatic As Double
    Private headBEP As Double
    Private flowBEP As Double
    Private headSys As Double
    Private flowBin As Double
    Private pressure As Double
    Private isFanMeasure As Boolean = False
    Private xValue As Double
    Private effBEP As Double
    Private isEstFlow As Boolean = False
    Private flowOP As Double
    Private pressBEP As Double
    Private isFanVSD As Boolean = False
    ''' <summary>
    ''' Stores the operating and best-efficiency flow and pressure for the fan VSD mode; once the
    ''' flag is set, funGoalSeek evaluates FanVSDGoalCalc ahead of every other mode.
    ''' </summary>
    Sub SetFanVSDConstants(ByVal nCoefficients() As Double, ByVal nQop As Double, ByVal nQbep As Double, ByVal nPop As Double, ByVal nPbep As Double)
        coefficients = nCoefficients
        flowOP = nQop
        flowBEP = nQbep
        pressure = nPop
        pressBEP = nPbep
        isFanVSD = True

        For i As Integer = LBound(coefficients) To UBound(coefficients)

        Next
    End Sub
    ''' <summary>
    ''' Loads the constants read by EstFanFlowGoalCalc; pressure and flowBEP share fields with the
    ''' other fan modes, so a later setter call replaces them.
    ''' </summary>
    Sub SetEstFanFlowConstants(ByVal nCoefficients() As Double, ByVal nPressure As Double, ByVal nFlowBEP As Double, ByVal nEffBEP As Double, ByVal nXValue As Double)
        coefficients = nCoefficients
        pressure = nPressure
        flowBEP = nFlowBEP
        effBEP = nEffBEP
        xValue = nXValue
        isEstFlow = True


        For i As Integer = LBound(coefficients) To UBound(coefficients)

        Next

    End Sub
    ''' <summary>
    ''' Constants for FanFlowGoalCalc; its flag ranks below the fan VSD and estimated-flow flags in
    ''' funGoalSeek.
    ''' </summary>
    Sub SetFanFlowOnOffConstants(ByVal nCoefficients() As Double, ByVal nPressure As Double, ByVal nFlowBEP As Double)

        coefficients = nCoefficients
        pressure = nPressure
        flowBEP = nFlowBEP
        isFanMeasure = True

    End Sub
    ''' <summary>
    ''' Pump-curve constants for flowGoalCalc and vsdGoalCalc; no flag is set, so these evaluators
    ''' run only while no fan flag is set. nHeadSys and nFlowBin matter only to vsdGoalCalc, which
    ''' divides by flowBin squared, so a VSD search needs a nonzero nFlowBin.
    ''' </summary>
    Sub SetConstants(ByVal nCoefficients() As Double, ByVal nHeadStatic As Double, ByVal nHeadBEP As Double, ByVal nFlowBEP As Double, Optional ByVal nHeadSys As Double = 0, Optional ByVal nFlowBin As Double = 0)
        coefficients = nCoefficients
        headStatic = nHeadStatic
        headBEP = nHeadBEP
        flowBEP = nFlowBEP
        headSys = nHeadSys
        flowBin = nFlowBin
    End Sub

    ''' <summary>
    ''' Secant-method root finder that seeks the x at which the selected evaluator equals
    ''' dTargetValue, starting from oChangeCell.Value. Slot 0 of the returned array is "OK" or
    ''' "ERROR", slot 1 holds a message, and slot 2 holds the x found as text on success only.
    ''' </summary>
    Function funGoalSeek(ByVal oChangeCell As Object, ByVal oResultCell As Object, _
        ByVal dTargetValue As Object, Optional ByVal bIsVSD As Object = False, _
        Optional ByVal dFirstGuess As Object = 0, _
        Optional ByVal dAccuracy As Object = 0.000001, _
        Optional ByVal fPositive As Object = False) As String()

        Dim dPrevX As Double
        Dim dPrevY As Double
        Dim dX As Double
        Dim dY As Double
        Dim dCurX As Double
        Dim dStartTime As Double
        Dim dStopTime As Double
        Dim retStr(3) As String
        Dim resString As String
        Dim strStartTime As Date
        Dim strStopTime As Date

        On Error Resume Next

        ' The start time is kept as an OLE Automation date in days, so elapsed seconds are the day
        ' difference times 86400.
        strStartTime = Now
        dStartTime = strStartTime.ToOADate()

        dPrevX = oChangeCell.Value

        'CCT Modificaiton ****
        If isFanVSD Then
            dPrevY = FanVSDGoalCalc(dPrevX)
        ElseIf isEstFlow Then
            dPrevY = EstFanFlowGoalCalc(oChangeCell, dPrevX, oResultCell)
        ElseIf isFanMeasure Then
            dPrevY = FanFlowGoalCalc(oChangeCell, dPrevX, oResultCell)
        ElseIf bIsVSD = True Then
            dPrevY = vsdGoalCalc(oChangeCell, dPrevX, oResultCell)
        Else
            dPrevY = flowGoalCalc(oChangeCell, dPrevX, oResultCell)
        End If

        ' When the starting value is already within tolerance, the method returns at once with no
        ' duration in the message.
        If Abs(dPrevY - dTargetValue) < dAccuracy Then
            retStr(0) = "OK"
            retStr(1) = "Finished successfully"
            retStr(2) = CStr(dPrevX)
            funGoalSeek = retStr
            Exit Function
        End If

        ' Picks the second secant point: an explicit guess wins; otherwise a 2% step from the
        ' start is taken (10 becomes 10.2), or 0.5 when the start is 0, since 2% of 0 would repeat
        ' the same point.
        If dFirstGuess = 0 Then
            If dPrevX = 0 Then
                dCurX = 0.5
            Else
                dCurX = dPrevX * 1.02
            End If
        Else
            dCurX = dFirstGuess
        End If
        Dim i As Integer = 1
        ' The loop ends only through one of the three checks below, each of which fills the return
        ' array.
        Do While 1
            'Call the goal_seeking calculation to account for VSD condition
            If isFanVSD Then
                dY = FanVSDGoalCalc(dCurX)
            ElseIf isEstFlow Then
                dY = EstFanFlowGoalCalc(oChangeCell, dCurX, oResultCell)
            ElseIf isFanMeasure Then
                dY = FanFlowGoalCalc(oChangeCell, dCurX, oResultCell)
            ElseIf bIsVSD = True Then
                dY = vsdGoalCalc(oChangeCell, dCurX, oResultCell)
            Else
                dY = flowGoalCalc(oChangeCell, dCurX, oResultCell)
            End If
            ' Counts evaluations so the divergence test below applies only from the fifth pass,
            ' when i reaches 6.
            i = i + 1

            If Abs(dY - dTargetValue) < dAccuracy Then
                strStopTime = Now
                dStopTime = strStopTime.ToOADate()
                ' Duration is cut to whole seconds, and the result is floored to a multiple of
                ' dAccuracy, so 1.2345678 with 1e-6 shows about 1.234567.
                resString = "Finished successfully" & vbCrLf & _
                "Duration = " & Int((dStopTime - dStartTime) * 24 * 60 * 60) & " " & "seconds" & vbCrLf & _
                "Result = " & Int(dCurX / dAccuracy) * dAccuracy

                retStr(0) = "OK"
                retStr(1) = resString
                retStr(2) = CStr(dCurX)
                funGoalSeek = retStr
                Exit Do
            End If
            ' Two successive y values within dAccuracy would also make the secant denominator
            ' below near zero, so the search stops here as an error before dividing.
            If Abs(dY - dPrevY) < dAccuracy Then
                strStopTime = Now
                dStopTime = strStopTime.ToOADate()
                resString = "The target value is not changing." & vbLf & _
                "Duration = " & Int((dStopTime - dStartTime) * 24 * 60 * 60) & " seconds" & vbLf & _
                "Result = " & Int(dCurX / dAccuracy) * dAccuracy

                retStr(0) = "ERROR"
                retStr(1) = resString
                funGoalSeek = retStr
                Exit Do
            End If

            ' Reports divergence when the new y stays on the same side of the target as the
            ' previous y but lies further from it.
            If Sign(dY - dTargetValue) = Sign(dPrevY - dTargetValue) And Abs(dY - dTargetValue) > Abs(dPrevY - dTargetValue) And i > 5 Then
                strStopTime = Now
                dStopTime = strStopTime.ToOADate()
                resString = "Discontinuity encountered" & vbLf & _
                "Duration = " & Int((dStopTime - dStartTime) * 24 * 60 * 60) & " seconds" & vbLf & _
                "Result = " & Int(dCurX / dAccuracy) * dAccuracy & vbLf & _
                "Target = " & Int(dPrevY / dAccuracy) * dAccuracy
                retStr(0) = "ERROR"
                retStr(1) = resString
                funGoalSeek = retStr
                Exit Do
            End If

            ' Secant step to the x where the line through (dPrevX, dPrevY) and (dCurX, dY) reaches
            ' the target. With target 0 and points (0, -2) and (0.5, 1), x = (0 + 0 - 0.5*(-2)) /
            ' 3 = 1/3.
            dX = (dTargetValue * (dCurX - dPrevX) + dPrevX * dY - dCurX * dPrevY) / (dY - dPrevY)
            ' With fPositive set, a negative estimate is replaced by half the current x, which
            ' keeps the search positive while the current x is positive.
            If dX < 0 And fPositive = True Then
                dX = dCurX / 2
            End If
            dPrevX = dCurX
            dPrevY = dY
            dCurX = dX
        Loop
    End Function
    'CCT Modification*************************
    'Equations based on equations used in the ESC CurInv demo
    'Development of optimal control strategies for large VSD fans
    'PME-URI-NSF Center for Energy-Efficient Control of IHVAC Systems
    Public Function flowGoalCalc(ByVal oChng As Object, ByVal vVal As Object, ByVal oRes As Object) As Double
        ' Computes headBEP times the sum of coefficients(k)*(vVal/flowBEP)^k for k from 0 to 4,
        ' less coefficients(9)*vVal^2 and headStatic.
        flowGoalCalc = (((((headBEP * coefficients(4)) / (flowBEP ^ 4)) * vVal ^ 4) + ((headBEP * coefficients(3)) / (flowBEP ^ 3)) * vVal ^ 3) + (((((headBEP * coefficients(2)) / (flowBEP ^ 2)) - coefficients(9)) * vVal ^ 2)) + (((headBEP * coefficients(1)) / flowBEP * vVal))) + (headBEP * coefficients(0)) - headStatic
    End Function

    Public Function vsdGoalCalc(ByVal oChng As Object, ByVal vVal As Object, ByVal oRes As Object) As Double
        Dim temp1 As Double
        Dim temp2 As Double
        Dim temp3 As Double
        Dim temp4 As Double
        Dim temp5 As Double

        ' Uses the same quartic as flowGoalCalc, but temp3 subtracts headSys*(vVal/flowBin)^2 and
        ' there is no static term.
        temp1 = headBEP / (flowBEP ^ 4) * coefficients(4) * vVal ^ 4
        temp2 = headBEP / (flowBEP ^ 3) * coefficients(3) * vVal ^ 3
        temp3 = (headBEP / (flowBEP ^ 2) * coefficients(2) - (headSys / (flowBin ^ 2))) * vVal ^ 2
        temp4 = (headBEP / flowBEP * coefficients(1)) * vVal
        temp5 = headBEP * coefficients(0)

        vsdGoalCalc = temp1 + temp2 + temp3 + temp4 + temp5
    End Function
    Public Function FanFlowGoalCalc(ByVal oChng As Object, ByVal vVal As Object, ByVal oRes As Object) As Double
        Dim temp1 As Double
        Dim temp2 As Double
        Dim temp3 As Double


        ' Computes pressure*(c1 + c2*r + c3*r^2 + c4*r^3) with r = vVal/flowBEP, with
        ' coefficients(0)*vVal^2 subtracted inside the squared term.
        temp1 = ((pressure * coefficients(4) / (flowBEP ^ 3)) * vVal ^ 3.0#)
        temp2 = ((pressure * coefficients(3) / (flowBEP ^ 2) - (coefficients(0))) * vVal ^ 2.0#)
        temp3 = ((pressure * coefficients(2) / (flowBEP ^ 1)) * vVal ^ 1.0#)

        FanFlowGoalCalc = temp1 + temp2 + temp3 + (pressure * coefficients(1))
    End Function
    Public Function EstFanFlowGoalCalc(ByVal oChng As Object, ByVal vVal As Object, ByVal oRes As Object) As Double
        Dim temp1 As Double
        Dim temp2 As Double
        Dim temp3 As Double
        Dim temp4 As Double
        Dim temp5 As Double

        ' Computes pressure*vVal times the sum of coefficients(k)*r^(k-1) for k from 1 to 4, less
        ' xValue*effBEP times the sum of coefficients(k+5)*r^k for k from 0 to 3, with r =
        ' vVal/flowBEP.
        temp1 = ((pressure * coefficients(4) / (flowBEP ^ 3)) * vVal ^ 4.0#)
        temp2 = ((pressure * coefficients(3) / (flowBEP ^ 2) - (xValue * effBEP * coefficients(8) / (flowBEP ^ 3))) * vVal ^ 3.0#)
        temp3 = ((pressure * coefficients(2) / (flowBEP ^ 1) - (xValue * effBEP * coefficients(7) / (flowBEP ^ 2))) * vVal ^ 2.0#)
        temp4 = ((pressure * coefficients(1) - (xValue * effBEP * coefficients(6) / (flowBEP ^ 1))) * vVal ^ 1.0#)
        temp5 = xValue * effBEP * coefficients(5)

        EstFanFlowGoalCalc = temp1 + temp2 + temp3 + temp4 - temp5
    End Function

    ''' <summary>
    ''' Computes c1 + c2*r + c3*r^2 + c4*r^3 with r = vVal/flowBEP, minus
    ''' (pressure/pressBEP)*(vVal/flowOP)^2; unlike the other evaluators, it takes a Double
    ''' directly.
    ''' </summary>
    Public Function FanVSDGoalCalc(ByVal vVal As Double) As Double
        Dim temp1 As Double
        Dim temp2 As Double
        Dim temp3 As Double
        Dim temp4 As Double

        temp1 = (coefficients(4) / (flowBEP ^ 3) * vVal ^ 3.0#)
        temp2 = ((coefficients(3) / (flowBEP ^ 2) - (pressure / (pressBEP * flowOP ^ 2))) * vVal ^ 2.0#)
        temp3 = coefficients(2) / (flowBEP) * vVal
        temp4 = coefficients(1)

        FanVSDGoalCalc = temp1 + temp2 + temp3 + temp4
    End Function
End Class
