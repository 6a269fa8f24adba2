Option Strict Off
Option Explicit On
Imports ADODB
''' <summary>
''' Pulse-cooling measure: the pulse-cooling device takes over mould temperature control from
''' the thermolators, whose input power is saved; the circulating pumps keep running. Inputs and
''' nameplate data (Site) are one row of PCDMeasure. Combo codes are stored 1-based.
''' </summary>
<Serializable()> Public Class PCDMeasure

    ''' <summary>
    ''' Fields of this type start at 0, which matches no member, so 0 means that no method has been
    ''' chosen yet.
    ''' </summary>
    Public Enum EstimationMethod
        NAMEPLATERATING = 1
        MEASUREWITHPOWERMETER = 2
    End Enum

    ''' <summary>
    ''' CalcSavings converts pump power only when the value is HP; KW and the unset 0 both leave
    ''' PumpInputPower as kW.
    ''' </summary>
    Public Enum PumpInputTypes
        HP = 1
        KW = 2
    End Enum

    ''' <summary>
    ''' Example: two pumps of 5 hp give 10 hp * 0.7457 = 7.457 kW.
    ''' </summary>
    Const KW_PER_BHP As Double = 0.7457

    ''' <summary>
    ''' Created with the instance and filled in place by LoadFromDatabase, so every load and save
    ''' goes through this same object.
    ''' </summary>
    Public Site As New PCDData
    ''' <summary>
    ''' Stored and loaded with the row; CalcSavings does not read it, so oil and water give the same
    ''' savings.
    ''' </summary>
    Public ThermType As Integer = 0          '1 = oil, 2 = water
    ''' <summary>
    ''' ThermEstMethod and PumpEstMethod are only persisted; the savings formula does not branch on
    ''' either one.
    ''' </summary>
    Public ThermEstMethod As EstimationMethod = 0
    Public PumpInputUnit As PumpInputTypes = 0
    Public PumpEstMethod As EstimationMethod = 0
    ''' <summary>
    ''' Not serialized, so a deserialized copy has no results until CalcSavings runs again.
    ''' </summary>
    <NonSerialized()> Public Results As CalcResults.CALC_RESULTS

    ''' <summary>
    ''' Baseline kW = thermolator units * input kW + pump units * pump power (hp converted at
    ''' 0.7457 kW/hp); proposed kW = the pumps alone. kWh = kW * thermolator annual hours.
    ''' </summary>
    Public Sub CalcSavings()
        Dim dThermKW, dPumpKW, dHours As Double
        ' A fresh object on each call, so a caller still holding the previous Results keeps the
        ' old figures.
        Results = New CalcResults.CALC_RESULTS
        ' Example: 4 thermolators at 15 kW give 60 kW.
        dThermKW = Site.ThermUnits * Site.ThermInputPower
        dPumpKW = Site.PumpUnits * Site.PumpInputPower
        ' With the 60 kW above and two 5 hp pumps, baseline = 60 + 7.457 = 67.457 kW and proposed
        ' = 7.457 kW.
        If PumpInputUnit = PumpInputTypes.HP Then dPumpKW = dPumpKW * KW_PER_BHP
        ' Both sides use the thermolator hours, so the pump energy cancels and the kWh saving
        ' equals the thermolator kW times hours. Example: 67.457 * 4000 = 269,828 kWh less 29,828
        ' kWh leaves 240,000 kWh.
        dHours = Site.ThermAnnualOpHours
        Results.dBaselineKW = dThermKW + dPumpKW
        Results.dProposedKW = dPumpKW
        Results.dBaselineHourMod = dHours
        Results.dProposedHourMod = dHours
        Results.dBaselineKWH = Results.dBaselineKW * dHours
        Results.dProposedKWH = Results.dProposedKW * dHours
    End Sub

    Public Sub LoadFromDatabase(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM PCDMeasure WHERE ID=?"
        ' ID goes in as a typed parameter, not as text in the SQL.
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        rs = cmd.Execute()
        ' When no row matches, every field keeps its current value, including the defaults of a
        ' new object.
        If Not rs.EOF Then
            ThermType = Utils.SafeCInt(rs.Fields("ThermType"))
            ' Option Strict Off lets the integer go straight into the enum, so any stored number
            ' is accepted unchecked.
            ThermEstMethod = Utils.SafeCInt(rs.Fields("ThermEstMethod"))
            PumpInputUnit = Utils.SafeCInt(rs.Fields("PumpInputUnit"))
            PumpEstMethod = Utils.SafeCInt(rs.Fields("PumpEstMethod"))
            With Site
                .IMManufacturer = Utils.SafeCStr(rs.Fields("IMManufacturer"))
                .IMModel = Utils.SafeCStr(rs.Fields("IMModel"))
                .IMSerial = Utils.SafeCStr(rs.Fields("IMSerial"))
                .IMUnits = Utils.SafeCInt(rs.Fields("IMUnits"))
                .IMUnitCapacity = Utils.SafeCDbl(rs.Fields("IMUnitCapacity"))
                .ThermManufacturer = Utils.SafeCStr(rs.Fields("ThermManufacturer"))
                .ThermModel = Utils.SafeCStr(rs.Fields("ThermModel"))
                .ThermSerial = Utils.SafeCStr(rs.Fields("ThermSerial"))
                .ThermUnits = Utils.SafeCInt(rs.Fields("ThermUnits"))
                .ThermInputPower = Utils.SafeCDbl(rs.Fields("ThermInputPower"))
                .ThermAnnualOpHours = Utils.SafeCDbl(rs.Fields("ThermAnnualOpHours"))
                .PumpUnits = Utils.SafeCInt(rs.Fields("PumpUnits"))
                .PumpInputPower = Utils.SafeCDbl(rs.Fields("PumpInputPower"))
                .PCDManufacturer = Utils.SafeCStr(rs.Fields("PCDManufacturer"))
                .PCDModel = Utils.SafeCStr(rs.Fields("PCDModel"))
                .PCDSerial = Utils.SafeCStr(rs.Fields("PCDSerial"))
            End With
        End If
        ' Closed on both paths, whether or not a row was found.
        rs.Close()
    End Sub

    ''' <summary>
    ''' Updates the row for ID, or inserts it when it does not exist yet.
    ''' </summary>
    Public Sub SaveToDatabase(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
        Dim cmd As New ADODB.Command
        Dim rs As New ADODB.Recordset
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM PCDMeasure WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        ' A dynamic cursor with pessimistic locking gives an updatable recordset, which
        ' cmd.Execute alone would not provide for the edit below.
        rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If rs.EOF Then
            ' AddNew moves onto the new record, so the field writes that follow fill the inserted
            ' row instead of an existing one.
            rs.AddNew()
            rs.Fields("ID").Value = ID
        End If
        rs.Fields("ThermType").Value = ThermType
        ' Enums are written as their integer values, so an unchosen method is stored as 0.
        rs.Fields("ThermEstMethod").Value = ThermEstMethod
        rs.Fields("PumpInputUnit").Value = PumpInputUnit
        rs.Fields("PumpEstMethod").Value = PumpEstMethod
        With Site
            rs.Fields("IMManufacturer").Value = .IMManufacturer
            rs.Fields("IMModel").Value = .IMModel
            rs.Fields("IMSerial").Value = .IMSerial
            rs.Fields("IMUnits").Value = .IMUnits
            rs.Fields("IMUnitCapacity").Value = .IMUnitCapacity
            rs.Fields("ThermManufacturer").Value = .ThermManufacturer
            rs.Fields("ThermModel").Value = .ThermModel
            rs.Fields("ThermSerial").Value = .ThermSerial
            rs.Fields("ThermUnits").Value = .ThermUnits
            rs.Fields("ThermInputPower").Value = .ThermInputPower
            rs.Fields("ThermAnnualOpHours").Value = .ThermAnnualOpHours
            rs.Fields("PumpUnits").Value = .PumpUnits
            rs.Fields("PumpInputPower").Value = .PumpInputPower
            rs.Fields("PCDManufacturer").Value = .PCDManufacturer
            rs.Fields("PCDModel").Value = .PCDModel
            rs.Fields("PCDSerial").Value = .PCDSerial
        End With
        ' Commits the insert or the edit in a single step; Close follows only after Update
        ' succeeds.
        rs.Update()
        rs.Close()
    End Sub
End Class
