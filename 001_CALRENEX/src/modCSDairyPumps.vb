Option Strict Off
Option Explicit On
Imports ADODB
''' <summary>
''' Calculated savings of a dairy vacuum-pump measure (table DairyPumpMeasure, one row per
''' measure, columns named as the fields of tDairyPumpInfo). Combo codes are stored 1-based.
''' </summary>
Module modCSDairyPumps
    Public Structure tDairyPumpInfo
        Dim Location As String
        Dim Description As String
        Dim OpHourPerDayE As Short
        Dim OpHourPerDayP As Short
        Dim PrimPumpSizeE As Short
        Dim PrimPumpSizeP As Short
        Dim AddPumpSizeE As Short
        Dim AddPumpNumE As Short
        Dim PrimASDInstalledP As Short
        Dim PrimTypeMotorE As Short
        Dim PrimTypeMotorP As Short
        Dim AddTypeServiceP As Short
        Dim VacuumTypeE As Short
        Dim VacuumTypeP As Short
        Dim MilkingDemandReduction As Double
        Dim WashDemandReduction As Double
    End Structure

    ''' <summary>
    ''' TURBINE must stay 1: the vacuum-type lists are filled from TURBINE to 4 and stored as
    ''' position + 1.
    ''' </summary>
    Public Enum DairyPumpType
        TURBINE = 1
        ROTARY_VANE = 2
        LIQUID_RING = 3
        BLOWER = 4
    End Enum

    Const KW_PER_BHP As Double = 0.7457
    ''' <summary>Part of the operating hours spent washing; the rest is milking.</summary>
    Const WASH_FRACTION As Double = 0.25
    ''' <summary>Power of a speed-controlled pump during milking, as a fraction of full speed
    ''' power: the drive follows the vacuum demand instead of bleeding in excess air. Washing
    ''' needs the full air flow, so the drive saves nothing then.</summary>
    Const VSD_MILKING_FRACTION As Double = 0.5

    Private ReadOnly PumpSizesHP() As Double = {1, 1.5, 2, 3, 5, 7.5, 10, 15, 20, 25, 30, 40, 50, 60}

    Public Function getPumpSizeHP(ByVal iCode As Short) As Double
        If iCode >= 1 And iCode <= 14 Then getPumpSizeHP = PumpSizesHP(iCode - 1)
    End Function

    Public Function getPropPumpType2Str(ByVal iCode As Short) As String
        Select Case iCode
            Case 1 : getPropPumpType2Str = "Standard Efficiency"
            Case 2 : getPropPumpType2Str = "Premium Efficiency"
            Case Else : getPropPumpType2Str = ""
        End Select
    End Function

    Public Function getAddPumpServiceType2Str(ByVal iCode As Short) As String
        Select Case iCode
            Case 1 : getAddPumpServiceType2Str = "Milking Only"
            Case 2 : getAddPumpServiceType2Str = "Washing Only"
            Case 3 : getAddPumpServiceType2Str = "Milking and Washing"
            Case Else : getAddPumpServiceType2Str = ""
        End Select
    End Function

    Public Function getDairyPumpTypeStr(ByVal eType As DairyPumpType) As String
        Select Case eType
            Case DairyPumpType.TURBINE : getDairyPumpTypeStr = "Turbine"
            Case DairyPumpType.ROTARY_VANE : getDairyPumpTypeStr = "Rotary Vane"
            Case DairyPumpType.LIQUID_RING : getDairyPumpTypeStr = "Liquid Ring"
            Case DairyPumpType.BLOWER : getDairyPumpTypeStr = "Blower"
            Case Else : getDairyPumpTypeStr = ""
        End Select
    End Function

    ''' <summary>
    ''' Input kW of motors of the given size code at full load: hp * 0.7457 / efficiency, with
    ''' 86% for standard and 91% for premium-efficiency motors.
    ''' </summary>
    Private Function MotorKW(ByVal iSize As Short, ByVal iMotorType As Short) As Double
        MotorKW = getPumpSizeHP(iSize) * KW_PER_BHP / IIf(iMotorType = 2, 0.91, 0.86)
    End Function

    ''' <summary>
    ''' Baseline: the primary and all additional pumps run for the existing hours. Proposed: the
    ''' primary pump (with its drive, if installed) runs for the proposed hours, and the additional
    ''' pumps only in the service they are kept for. kW is the milking demand, kWh counts 365 days.
    ''' </summary>
    Public Sub CalDairyPumpSavings(ByRef info As tDairyPumpInfo, ByRef res As CalcResults.CALC_RESULTS)
        Dim dAddKW, dBaseKW, dPropMilkKW, dPropWashKW As Double
        res = New CalcResults.CALC_RESULTS
        dAddKW = info.AddPumpNumE * MotorKW(info.AddPumpSizeE, info.PrimTypeMotorE)
        dBaseKW = MotorKW(info.PrimPumpSizeE, info.PrimTypeMotorE) + dAddKW
        dPropMilkKW = MotorKW(info.PrimPumpSizeP, info.PrimTypeMotorP)
        dPropWashKW = dPropMilkKW
        If info.PrimASDInstalledP <> 0 Then dPropMilkKW = dPropMilkKW * VSD_MILKING_FRACTION
        If info.AddTypeServiceP = 1 Or info.AddTypeServiceP = 3 Then dPropMilkKW = dPropMilkKW + dAddKW
        If info.AddTypeServiceP = 2 Or info.AddTypeServiceP = 3 Then dPropWashKW = dPropWashKW + dAddKW

        info.MilkingDemandReduction = dBaseKW - dPropMilkKW
        info.WashDemandReduction = dBaseKW - dPropWashKW
        res.dBaselineKW = dBaseKW
        res.dProposedKW = dPropMilkKW
        res.dBaselineHourMod = info.OpHourPerDayE * 365
        res.dProposedHourMod = info.OpHourPerDayP * 365
        res.dBaselineKWH = dBaseKW * res.dBaselineHourMod
        res.dProposedKWH = (dPropMilkKW * (1 - WASH_FRACTION) + dPropWashKW * WASH_FRACTION) * res.dProposedHourMod
    End Sub

    Public Sub LoadDairyPumpDetail(ByVal iMeasID As Integer, ByRef info As tDairyPumpInfo)
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        cmd.ActiveConnection = GlobalVars.WorkingDatabase
        cmd.CommandText = "SELECT * FROM DairyPumpMeasure WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, iMeasID))
        rs = cmd.Execute()
        info = New tDairyPumpInfo
        If Not rs.EOF Then
            With info
                .Location = Trim(Utils.SafeCStr(rs.Fields("Location")))
                .Description = Trim(Utils.SafeCStr(rs.Fields("Description")))
                .OpHourPerDayE = Utils.SafeCInt(rs.Fields("OpHourPerDayE"))
                .OpHourPerDayP = Utils.SafeCInt(rs.Fields("OpHourPerDayP"))
                .PrimPumpSizeE = Utils.SafeCInt(rs.Fields("PrimPumpSizeE"))
                .PrimPumpSizeP = Utils.SafeCInt(rs.Fields("PrimPumpSizeP"))
                .AddPumpSizeE = Utils.SafeCInt(rs.Fields("AddPumpSizeE"))
                .AddPumpNumE = Utils.SafeCInt(rs.Fields("AddPumpNumE"))
                .PrimASDInstalledP = Utils.SafeCInt(rs.Fields("PrimASDInstalledP"))
                .PrimTypeMotorE = Utils.SafeCInt(rs.Fields("PrimTypeMotorE"))
                .PrimTypeMotorP = Utils.SafeCInt(rs.Fields("PrimTypeMotorP"))
                .AddTypeServiceP = Utils.SafeCInt(rs.Fields("AddTypeServiceP"))
                .VacuumTypeE = Utils.SafeCInt(rs.Fields("VacuumTypeE"))
                .VacuumTypeP = Utils.SafeCInt(rs.Fields("VacuumTypeP"))
                .MilkingDemandReduction = Utils.SafeCDbl(rs.Fields("MilkingDemandReduction"))
                .WashDemandReduction = Utils.SafeCDbl(rs.Fields("WashDemandReduction"))
            End With
        End If
        rs.Close()
    End Sub

    Public Sub SaveDairyPumpDetail(ByVal iMeasID As Integer, ByVal info As tDairyPumpInfo)
        Dim cmd As New ADODB.Command
        Dim rs As New ADODB.Recordset
        cmd.ActiveConnection = GlobalVars.WorkingDatabase
        cmd.CommandText = "SELECT * FROM DairyPumpMeasure WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, iMeasID))
        rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = iMeasID
        End If
        With info
            rs.Fields("Location").Value = .Location
            rs.Fields("Description").Value = .Description
            rs.Fields("OpHourPerDayE").Value = .OpHourPerDayE
            rs.Fields("OpHourPerDayP").Value = .OpHourPerDayP
            rs.Fields("PrimPumpSizeE").Value = .PrimPumpSizeE
            rs.Fields("PrimPumpSizeP").Value = .PrimPumpSizeP
            rs.Fields("AddPumpSizeE").Value = .AddPumpSizeE
            rs.Fields("AddPumpNumE").Value = .AddPumpNumE
            rs.Fields("PrimASDInstalledP").Value = .PrimASDInstalledP
            rs.Fields("PrimTypeMotorE").Value = .PrimTypeMotorE
            rs.Fields("PrimTypeMotorP").Value = .PrimTypeMotorP
            rs.Fields("AddTypeServiceP").Value = .AddTypeServiceP
            rs.Fields("VacuumTypeE").Value = .VacuumTypeE
            rs.Fields("VacuumTypeP").Value = .VacuumTypeP
            rs.Fields("MilkingDemandReduction").Value = .MilkingDemandReduction
            rs.Fields("WashDemandReduction").Value = .WashDemandReduction
        End With
        rs.Update()
        rs.Close()
    End Sub
End Module
