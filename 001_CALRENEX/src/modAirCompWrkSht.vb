''' <summary>
''' Supports an air compressor worksheet: it fills the control-type combo box, holds compressor and
''' motor inputs in AirCompInfo and computed figures in AirCompRes, computes baseline and proposed
''' annual energy, and loads and saves records in AirCompressorMeasure and HoursPerMonth through
''' GlobalVars.WorkingDatabase. LoadAirCompData fills AirCompInfo, including its 1-based
''' twelve-month hours array; calBaseEnergy and calProEnergy read it into AirCompRes;
''' UpdateAirCompressorMeasure writes it back. The hours row is linked by OpHoursID, and a zero link
''' falls back to the measure's own ID in both loading and saving.
''' </summary>
Module modAirCompWrkSht
    Public Sub ReloadcboModel(ByRef Ctl As System.Windows.Forms.ComboBox, ByRef CompType As Short, ByRef ctlLI As Short)
        Ctl.Items.Clear()
        Select Case CompType
            ' Types 0 and 1 get four control choices and restore the caller's index, which must
            ' lie in 0 to 3 or the SelectedIndex assignment throws; every other type offers only
            ' Load/Unload.
            Case 0, 1
                Ctl.Items.Add("Inlet modulation without unloading")
                Ctl.Items.Add("Inlet Modulation with unloading")
                Ctl.Items.Add("Variable displacement with unloading")
                Ctl.Items.Add("Load/Unload")
                Ctl.SelectedIndex = ctlLI
            Case Else
                Ctl.Items.Add("Load/Unload")
                Ctl.SelectedIndex = 0
        End Select

    End Sub

    Public Structure AirCompInfo
        Dim iNumUnits As Short
        Dim strDescription As String
        Dim strCompManuf As String
        Dim strCompModel As String
        Dim iCompType As Short
        Dim iCompControl As Short
        Dim fCompStorage As Single
        Dim fCompPressure As Single
        Dim fCompAirflow As Single
        Dim fCompBHP As Single
        Dim strMotorManuf As String
        Dim strMotorModel As String
        Dim fMotorHP As Single
        Dim fMotorRPM As Single
        Dim fMotorServFactor As Single
        Dim iMotorEncl As Short
        Dim fMotorNomEffcy As Single
        Dim fOpPressure As Single
        ''' <summary>
        ''' The upper bound is 12, so the array has 13 elements; index 0 is never read or written,
        ''' and months use 1 to 12.
        ''' </summary>
        <VBFixedArray(12)> Dim fOpHrs() As Single

        Public Sub Initialize()
            ' Arrays in a structure start as Nothing, so Initialize must run before any month is
            ' stored or summed.
            ReDim fOpHrs(12)
        End Sub
    End Structure

    Public Structure AirCompRes
        Dim fFLBHP100 As Single
        Dim fFLCorrBHP As Single
        Dim fPLBHP100 As Single
        Dim fPLFlow As Single
        Dim fKW As Single
        Dim fAnnKWh As Single
    End Structure

    ''' <summary>
    ''' Sums indices 1 to 12 only; for example, 250 hours in every month gives 3000.
    ''' </summary>
    Public Function TotalHoursPerYear(ByRef fHrsPerMonth() As Single) As Single
        Dim fTotal As Single
        Dim iMonth As Short
        fTotal = 0.0
        For iMonth = 1 To 12
            fTotal = fTotal + fHrsPerMonth(iMonth)
        Next iMonth
        TotalHoursPerYear = fTotal
    End Function

    Public Function PartLoadCorrection(ByRef iControl As Short) As Single
        ' Controls 1 and 2 give 0.923, controls 3 and 4 give 0.814; any other value leaves the
        ' Single default 0, which zeroes part-load BHP and kW downstream.
        Select Case iControl
            Case 1
                PartLoadCorrection = 0.923
            Case 2
                PartLoadCorrection = 0.923
            Case 3
                PartLoadCorrection = 0.814
            Case 4
                PartLoadCorrection = 0.814
        End Select
    End Function

    Public Sub calBaseEnergy(ByRef CurData As AirCompInfo, ByRef Res As AirCompRes)
        Dim fOpHours As Single
        Dim Y1 As Single
        Dim c2 As Object
        Dim c3 As Object
        Dim fAnnKWh As Single
        Dim SysEff As Single
        Dim fPartLoadFlow As Single
        Dim Exp2 As Object
        ' Exp1 = 0.395 / 1.395, about 0.2832, the exponent of the compression-ratio term.
        Dim K As Object = 1.395
        Dim Exp1 As Object = (K - 1) / K
        ' Adding Patm converts the gauge pressures to absolute before forming ratios.
        Dim Patm As Single = 14.5

        ' SysEff is used as a percentage, divided by 100 in the kW step.
        SysEff = GetEpactEff(CurData.fMotorHP, CurData.iMotorEncl, CurData.fMotorRPM, -1, 0)

        '# of operating hours per year
        fOpHours = TotalHoursPerYear(CurData.fOpHrs)

        '0.75 part load flow
        fPartLoadFlow = CurData.fCompAirflow * 0.75

        '2. part load BHP/100cfm
        If CurData.fOpPressure > 0 Then

            ' Y1 is the compression term at operating pressure divided by the same term at 100
            ' psig, so an operating pressure of 100 gives Y1 = 1.
            Y1 = (((CurData.fOpPressure + Patm) / Patm) ^ (Exp1) - 1) / (((100 + Patm) / Patm) ^ (Exp1) - 1)
            ' The baseline always assumes 24 BHP per 100 cfm at 100 psig, scaled by Y1; at 100
            ' psig Exp2 = 24.
            Exp2 = Y1 * 24

            ' The baseline always applies control 1's factor regardless of iCompControl: 24 *
            ' 0.923 = 22.152.
            c2 = Exp2 * PartLoadCorrection(1)

            '3. part load kW
            '0.746 * (part load BHP/100 * 0.75flow) / (sys eff * 0.01)
            c3 = (0.746 * (c2 * fPartLoadFlow / 100)) / (SysEff / 100)

            'Annual kWh
            fAnnKWh = c3 * fOpHours
        End If

        ' When fOpPressure is not positive, Exp2, c2 and c3 remain Nothing and store as 0, as does
        ' fAnnKWh.
        Res.fFLBHP100 = 24
        Res.fFLCorrBHP = Exp2
        Res.fPLBHP100 = c2
        Res.fPLFlow = fPartLoadFlow
        Res.fKW = c3
        Res.fAnnKWh = fAnnKWh

    End Sub


    Public Sub calProEnergy(ByRef CurData As AirCompInfo, ByRef Res As AirCompRes)
        Dim fOpHours As Single
        Dim fCorrBHP As Single
        Dim fFLBHP100 As Single
        Dim fFLCorrBHP As Object
        Dim fPLBHP100 As Object
        Dim fKW As Object
        Dim fPLFlow As Single
        Dim fAnnKWh As Single
        Dim K As Object = 1.395
        Dim Exp1 As Object = (K - 1) / K
        Dim Patm As Single = 14.5

        '# of operating hours per year
        fOpHours = TotalHoursPerYear(CurData.fOpHrs)

        '1. FL_CFM
        fPLFlow = CurData.fCompAirflow

        '2. FL_BHP_100_cfm
        If (CurData.fCompAirflow > 0) Then
            ' Rated BHP per 100 cfm; for example, 100 BHP at 400 cfm gives 25, and zero airflow
            ' gives 0 instead of dividing by zero.
            fFLBHP100 = (CurData.fCompBHP * 100 / CurData.fCompAirflow)
        Else
            fFLBHP100 = 0.0
        End If

        ' The ratio rescales the rated-pressure figure to operating pressure; equal pressures give
        ' a ratio of 1, so 25 stays 25, and a zero rated pressure is excluded because it would
        ' make the denominator 0.
        If CurData.fOpPressure > 0 AndAlso CurData.fCompPressure <> 0 Then
            '3. FL_Corr_BHP
            fCorrBHP = fFLBHP100 * (((CurData.fOpPressure + Patm) / Patm) ^ (Exp1) - 1) / (((CurData.fCompPressure + Patm) / Patm) ^ (Exp1) - 1)
            fFLCorrBHP = fCorrBHP

            '4. PL_BHP_100_cfm
            fPLBHP100 = fFLCorrBHP * PartLoadCorrection(CurData.iCompControl)

            '5. kW
            If CurData.fMotorNomEffcy > 0 Then
                ' The proposed case uses full airflow and nameplate efficiency; with control 3 (25
                ' * 0.814 = 20.35), 400 cfm and 95 percent: 0.746 * 81.4 / 0.95, about 63.9 kW.
                fKW = 0.746 * (fPLBHP100 * fPLFlow / 100) / (CurData.fMotorNomEffcy / 100)
            Else
                fKW = 0
            End If

            '6. Ann_kWh
            fAnnKWh = fKW * fOpHours
        End If

        Res.fFLBHP100 = fFLBHP100
        ' If the pressure check failed these Object values are still Nothing, and CSng turns them
        ' into 0.
        Res.fFLCorrBHP = CSng(fFLCorrBHP)
        Res.fPLBHP100 = CSng(fPLBHP100)
        Res.fPLFlow = fPLFlow
        Res.fKW = CSng(fKW)
        Res.fAnnKWh = fAnnKWh

    End Sub

    Public Sub LoadAirCompData(ByRef iCurID As Short, ByRef CurData As AirCompInfo)
        Dim rsTemp As ADODB.Recordset
        Dim iCurOp As Short
        Dim iCount As Short

        ' Allocates fOpHrs before the month fields below are stored.
        CurData.Initialize()

        rsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM AirCompressorMeasure WHERE ID =" & iCurID)
        If Not rsTemp.EOF Then
            CurData.fCompAirflow = rsTemp.Fields("CompAirFlow").Value
            CurData.fCompBHP = rsTemp.Fields("CompBHP").Value
            CurData.fCompPressure = rsTemp.Fields("CompPressure").Value
            CurData.fCompStorage = rsTemp.Fields("CompStorage").Value
            CurData.fMotorHP = rsTemp.Fields("MotorHP").Value
            CurData.fMotorNomEffcy = rsTemp.Fields("MotorNomEff").Value
            CurData.fMotorRPM = rsTemp.Fields("MotorRPM").Value
            CurData.fMotorServFactor = rsTemp.Fields("MotorServFactor").Value
            CurData.fOpPressure = rsTemp.Fields("OpPressure").Value
            CurData.iCompControl = rsTemp.Fields("CompControl").Value
            CurData.iCompType = rsTemp.Fields("CompType").Value
            CurData.iMotorEncl = rsTemp.Fields("MotorEncl").Value
            CurData.iNumUnits = rsTemp.Fields("NumUnits").Value
            CurData.strCompManuf = Trim(rsTemp.Fields("CompManuf").Value)
            CurData.strCompModel = Trim(rsTemp.Fields("CompModel").Value)
            CurData.strDescription = Trim(rsTemp.Fields("Description").Value)
            CurData.strMotorManuf = Trim(rsTemp.Fields("MotorManuf").Value)
            CurData.strMotorModel = Trim(rsTemp.Fields("MotorModel").Value)
            iCurOp = rsTemp.Fields("OpHoursID").Value
        End If
        rsTemp.Close()

        ' A missing measure row or a zero OpHoursID both fall back to reading hours stored under
        ' the measure's own ID.
        If (iCurOp = 0) Then
            iCurOp = iCurID
        End If

        rsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HoursPerMonth WHERE ID =" & iCurOp)
        If Not rsTemp.EOF Then
            CurData.fOpHrs(1) = rsTemp.Fields("January").Value
            CurData.fOpHrs(2) = rsTemp.Fields("February").Value
            CurData.fOpHrs(3) = rsTemp.Fields("March").Value
            CurData.fOpHrs(4) = rsTemp.Fields("April").Value
            CurData.fOpHrs(5) = rsTemp.Fields("May").Value
            CurData.fOpHrs(6) = rsTemp.Fields("June").Value
            CurData.fOpHrs(7) = rsTemp.Fields("July").Value
            CurData.fOpHrs(8) = rsTemp.Fields("August").Value
            CurData.fOpHrs(9) = rsTemp.Fields("September").Value
            CurData.fOpHrs(10) = rsTemp.Fields("October").Value
            CurData.fOpHrs(11) = rsTemp.Fields("November").Value
            CurData.fOpHrs(12) = rsTemp.Fields("December").Value
        Else
            ' Without an hours row every month becomes 0, so annual kWh computes as 0.
            For iCount = 1 To 12
                CurData.fOpHrs(iCount) = 0
            Next iCount
        End If
        rsTemp.Close()
    End Sub

    Public Sub UpdateAirCompressorMeasure(ByRef iID As Short, ByRef CurData As AirCompInfo, Optional ByRef iScreenNum As Short = 0)
        Dim rsTemp As ADODB.Recordset
        Dim iOpID As Short

        rsTemp = New ADODB.Recordset


        rsTemp.Open("SELECT * FROM AirCompressorMeasure WHERE ID =" & iID, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsTemp.EOF Then
            iOpID = rsTemp.Fields("OpHoursID").Value


            If (iOpID = 0) Then
                iOpID = iID
            End If


            With rsTemp
                .Fields("NumUnits").Value = CurData.iNumUnits
                ' A space is appended to each text field; LoadAirCompData trims it off, so text
                ' round-trips unchanged.
                .Fields("Description").Value = CurData.strDescription & " "
                .Fields("CompManuf").Value = CurData.strCompManuf & " "
                .Fields("CompType").Value = CurData.iCompType
                .Fields("CompModel").Value = CurData.strCompModel & " "
                .Fields("CompControl").Value = CurData.iCompControl
                .Fields("CompStorage").Value = CurData.fCompStorage
                .Fields("CompPressure").Value = CurData.fCompPressure
                .Fields("OpPressure").Value = CurData.fOpPressure
                .Fields("CompAirFlow").Value = CurData.fCompAirflow
                .Fields("CompBHP").Value = CurData.fCompBHP

                ' Screen 1 leaves the motor fields and OpHoursID untouched; the default screen 0
                ' writes them.
                If iScreenNum = 1 Then
                    'this is from AirCompressorSimple
                Else
                    .Fields("MotorManuf").Value = CurData.strMotorManuf & " "
                    .Fields("MotorModel").Value = CurData.strMotorModel & " "
                    .Fields("MotorHP").Value = CurData.fMotorHP
                    .Fields("MotorRPM").Value = CurData.fMotorRPM
                    .Fields("MotorServFactor").Value = CurData.fMotorServFactor
                    .Fields("MotorEncl").Value = CurData.iMotorEncl
                    .Fields("MotorNomEff").Value = CurData.fMotorNomEffcy
                    .Fields("OpHoursID").Value = iOpID
                End If


                .Update()
            End With
        End If
        rsTemp.Close()

        ' Only screens numbered above 1 save monthly hours, using the linked or fallback ID found
        ' above.
        If iScreenNum > 1 Then
            UpdateHoursPerMonth(iOpID, CurData)
        End If

    End Sub

    Public Sub UpdateHoursPerMonth(ByRef iID As Short, ByRef CurData As AirCompInfo)
        Dim rsTemp As ADODB.Recordset
        rsTemp = New ADODB.Recordset
        rsTemp.Open("SELECT * FROM HoursPerMonth WHERE ID =" & iID, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rsTemp.EOF Then
            ' After AddNew the new record is current and EOF is False, so the next block fills it
            ' and one Update inserts the row with its ID.
            rsTemp.AddNew()
            rsTemp.Fields("ID").Value = iID
        End If
        If Not rsTemp.EOF Then
            With rsTemp
                .Fields("January").Value = CurData.fOpHrs(1)
                .Fields("February").Value = CurData.fOpHrs(2)
                .Fields("March").Value = CurData.fOpHrs(3)
                .Fields("April").Value = CurData.fOpHrs(4)
                .Fields("May").Value = CurData.fOpHrs(5)
                .Fields("June").Value = CurData.fOpHrs(6)
                .Fields("July").Value = CurData.fOpHrs(7)
                .Fields("August").Value = CurData.fOpHrs(8)
                .Fields("September").Value = CurData.fOpHrs(9)
                .Fields("October").Value = CurData.fOpHrs(10)
                .Fields("November").Value = CurData.fOpHrs(11)
                .Fields("December").Value = CurData.fOpHrs(12)
                .Update()
            End With
        End If
        rsTemp.Close()
    End Sub
End Module
