Option Strict Off
Option Explicit On
Imports ADODB
''' <summary>
''' One pump of a pump-system measure, stored as a row of PumpSystemDetails keyed by ID and
''' LineItem (Index + 1 for the baseline pumps, Index + 11 for the proposed ones). Efficiency is
''' held as a percent, like PumpSystemMotor.
''' </summary>
<Serializable()> Public Class PumpSystem
    Implements ICloneable

    ''' <summary>
    ''' The value picks the TypeN_Avg/TypeN_Max columns of PumpSystemEfficiency (9 and 10 use the
    ''' Type7 columns), so renumbering changes the lookups and the stored measures.
    ''' </summary>
    Public Enum PumpTypes
        POSITIVE_DISPLACEMENT = 0
        CENTRIF_END_SUCTION_SLURRY = 1
        CENTRIF_END_SUCTION_SEWAGE = 2
        CENTRIF_END_SUCTION_STOCK = 3
        CENTRIF_API_DOUBLE_SUCTION = 4
        CENTRIF_MULTISTAGE_BOILER_FEED = 5
        CENTRIF_END_SUCTION_ANSI_API = 6
        CENTRIF_AXIAL_FLOW = 7
        CENTRIF_DOUBLE_SUCTION = 8
        CENTRIF_VERTICAL_TURBINE = 9
        CENTRIF_LARGE_END_SUCTION = 10
    End Enum

    ''' <summary>
    ''' Stored as an integer in the ControlType column, so renumbering changes what saved rows mean.
    ''' New pumps default to ON_OFF.
    ''' </summary>
    Public Enum ControlTypes
        NO_CONTROL = 0
        ON_OFF = 1
        RECIRC = 2
        THROTTLING = 3
        VSD = 4
    End Enum

    ''' <summary>
    ''' Chooses between the _Avg and _Max columns in PumpEfficiency.
    ''' </summary>
    Public Enum PumpEfficiencyTypes
        AVERAGE = 0
        MAXIMUM = 1
    End Enum

    Dim m_PumpID As String = ""
    Dim m_Manufacturer As String = ""
    Dim m_Model As String = ""
    Dim m_SerialNum As String = ""
    ''' <summary>
    ''' A new pump starts as type 1, so an efficiency lookup reads the Type1 columns until the type
    ''' is set.
    ''' </summary>
    Dim m_PumpType As PumpTypes = PumpTypes.CENTRIF_END_SUCTION_SLURRY
    Dim m_ControlType As ControlTypes = ControlTypes.ON_OFF
    ''' <summary>
    ''' PumpSpecificSpeed treats 0 or a negative value as one stage.
    ''' </summary>
    Dim m_NumOfStages As Integer = 1
    Dim m_Flow As Double = 0
    Dim m_TotalDevelopedHead As Double = 0
    Dim m_Efficiency As Double = 0
    Dim m_PumpDischargePressure As Double = 0
    ''' <summary>
    ''' Each pump owns its own motor object; Clone copies it through the motor's Clone, so the copy
    ''' does not share it.
    ''' </summary>
    Dim m_DriveMotor As New PumpSystemMotor

    ''' <summary>
    ''' Raised only by the setters. PumpType, ControlType, NumOfStages and DriveMotor raise none,
    ''' and LoadFromDB writes the fields directly, so loading raises no events.
    ''' </summary>
    Public Event PumpIDChanged As EventHandler
    Public Event ManufacturerChanged As EventHandler
    Public Event ModelChanged As EventHandler
    Public Event SerialNumChanged As EventHandler
    Public Event FlowChanged As EventHandler
    Public Event TotalDevelopedHeadChanged As EventHandler
    Public Event EfficiencyChanged As EventHandler
    Public Event PumpDischargePressureChanged As EventHandler

    Public Property PumpID() As String
        Get
            PumpID = m_PumpID
        End Get
        Set(ByVal Value As String)
            m_PumpID = Value
            RaiseEvent PumpIDChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property Manufacturer() As String
        Get
            Manufacturer = m_Manufacturer
        End Get
        Set(ByVal Value As String)
            m_Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property Model() As String
        Get
            Model = m_Model
        End Get
        Set(ByVal Value As String)
            m_Model = Value
            RaiseEvent ModelChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property SerialNum() As String
        Get
            SerialNum = m_SerialNum
        End Get
        Set(ByVal Value As String)
            m_SerialNum = Value
            RaiseEvent SerialNumChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property PumpType() As PumpTypes
        Get
            PumpType = m_PumpType
        End Get
        Set(ByVal Value As PumpTypes)
            m_PumpType = Value
        End Set
    End Property

    Public Property ControlType() As ControlTypes
        Get
            ControlType = m_ControlType
        End Get
        Set(ByVal Value As ControlTypes)
            m_ControlType = Value
        End Set
    End Property

    Public Property NumOfStages() As Integer
        Get
            NumOfStages = m_NumOfStages
        End Get
        Set(ByVal Value As Integer)
            m_NumOfStages = Value
        End Set
    End Property

    Public Property Flow() As Double
        Get
            Flow = m_Flow
        End Get
        Set(ByVal Value As Double)
            m_Flow = Value
            RaiseEvent FlowChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property TotalDevelopedHead() As Double
        Get
            TotalDevelopedHead = m_TotalDevelopedHead
        End Get
        Set(ByVal Value As Double)
            m_TotalDevelopedHead = Value
            RaiseEvent TotalDevelopedHeadChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property Efficiency() As Double
        Get
            Efficiency = m_Efficiency
        End Get
        Set(ByVal Value As Double)
            m_Efficiency = Value
            RaiseEvent EfficiencyChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property PumpDischargePressure() As Double
        Get
            PumpDischargePressure = m_PumpDischargePressure
        End Get
        Set(ByVal Value As Double)
            m_PumpDischargePressure = Value
            RaiseEvent PumpDischargePressureChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property DriveMotor() As PumpSystemMotor
        Get
            DriveMotor = m_DriveMotor
        End Get
        Set(ByVal Value As PumpSystemMotor)
            ' Stores the reference it is given, so the caller and this pump share that motor
            ' object.
            m_DriveMotor = Value
        End Set
    End Property

    ''' <summary>
    ''' Specific speed per stage: rpm * gpm^0.5 / (head per stage)^0.75. For example 1750 rpm,
    ''' 500 gpm and 100 ft give 1750 * 22.36 / 31.62 = 1237.
    ''' </summary>
    Public ReadOnly Property PumpSpecificSpeed() As Double
        Get
            Dim dHeadPerStage As Double
            ' Example: 300 ft over 3 stages gives 100 ft per stage.
            dHeadPerStage = m_TotalDevelopedHead / IIf(m_NumOfStages > 0, m_NumOfStages, 1)
            ' A head of zero or less returns 0 instead of dividing by zero or raising a negative
            ' number to 0.75.
            If dHeadPerStage > 0 Then
                PumpSpecificSpeed = m_DriveMotor.Speed * System.Math.Sqrt(m_Flow) / dHeadPerStage ^ 0.75
            Else : PumpSpecificSpeed = 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Estimated pump efficiency in percent at this pump's flow, interpolated linearly between the
    ''' rows of PumpSystemEfficiency around Flow (TypeN_Avg for AVERAGE, TypeN_Max for MAXIMUM).
    ''' Outside the table the nearest row is used; without rows the result is 0.
    ''' </summary>
    Default Public ReadOnly Property PumpEfficiency(ByVal EffType As PumpEfficiencyTypes) As Double
        Get
            Dim rs As ADODB.Recordset
            Dim cmd As New ADODB.Command
            Dim iType As Integer
            Dim sCol As String
            Dim dLoFlow, dLoEff, dHiFlow, dHiEff As Double
            Dim bLo, bHi As Boolean

            iType = m_PumpType
            ' Types 9 and 10 reuse the Type7 columns. Example: type 10 with MAXIMUM gives
            ' "Type7_Max".
            If iType = 9 Or iType = 10 Then iType = 7
            ' The column name is built only from the enum's integer value and a fixed suffix; Flow
            ' itself is always passed as a parameter.
            sCol = "Type" & iType & IIf(EffType = PumpEfficiencyTypes.MAXIMUM, "_Max", "_Avg")
            ' Reads the global working database, not a connection from the caller, so that
            ' database must be open first.
            cmd.ActiveConnection = GlobalVars.WorkingDatabase
            ' The first row is the largest FlowRate at or below Flow. Rows whose efficiency in
            ' that column is zero or less are skipped, so an empty cell never becomes an endpoint.
            cmd.CommandText = "SELECT FlowRate, " & sCol & " FROM PumpSystemEfficiency WHERE " & sCol & " > 0 AND FlowRate <= ? ORDER BY FlowRate DESC"
            cmd.Parameters.Append(cmd.CreateParameter("Flow", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput, 0, m_Flow))
            rs = cmd.Execute()
            If Not rs.EOF Then
                bLo = True
                dLoFlow = Utils.SafeCDbl(rs.Fields(0))
                dLoEff = Utils.SafeCDbl(rs.Fields(1))
            End If
            rs.Close()
            ' A new Command is needed because the first one already holds a parameter; appending
            ' to it would give the query two.
            cmd = New ADODB.Command
            cmd.ActiveConnection = GlobalVars.WorkingDatabase
            ' The first row is the smallest FlowRate at or above Flow, under the same
            ' positive-efficiency filter.
            cmd.CommandText = "SELECT FlowRate, " & sCol & " FROM PumpSystemEfficiency WHERE " & sCol & " > 0 AND FlowRate >= ? ORDER BY FlowRate"
            cmd.Parameters.Append(cmd.CreateParameter("Flow", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput, 0, m_Flow))
            rs = cmd.Execute()
            If Not rs.EOF Then
                bHi = True
                dHiFlow = Utils.SafeCDbl(rs.Fields(0))
                dHiEff = Utils.SafeCDbl(rs.Fields(1))
            End If
            rs.Close()

            If bLo And bHi Then
                ' Example: 400 gpm at 70% and 600 gpm at 80% give 70 + 10 * 100 / 200 = 75% at 500
                ' gpm. When Flow equals a table row, both queries return that row, so the flows
                ' are equal and this test prevents a division by zero.
                If dHiFlow > dLoFlow Then
                    PumpEfficiency = dLoEff + (dHiEff - dLoEff) * (m_Flow - dLoFlow) / (dHiFlow - dLoFlow)
                Else : PumpEfficiency = dLoEff
                End If
            ElseIf bLo Then
                PumpEfficiency = dLoEff
            ElseIf bHi Then
                PumpEfficiency = dHiEff
            Else : PumpEfficiency = 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Copies the fields and a clone of the drive motor; the copy starts with no event handlers.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim pump As New PumpSystem
        With pump
            .m_PumpID = m_PumpID
            .m_Manufacturer = m_Manufacturer
            .m_Model = m_Model
            .m_SerialNum = m_SerialNum
            .m_PumpType = m_PumpType
            .m_ControlType = m_ControlType
            .m_NumOfStages = m_NumOfStages
            .m_Flow = m_Flow
            .m_TotalDevelopedHead = m_TotalDevelopedHead
            .m_Efficiency = m_Efficiency
            .m_PumpDischargePressure = m_PumpDischargePressure
            .m_DriveMotor = CType(m_DriveMotor.Clone, PumpSystemMotor)
        End With
        Clone = pump
    End Function

    ''' <summary>
    ''' bEdit True opens an updatable dynamic recordset with pessimistic locking; False returns the
    ''' read-only result of Execute. The caller closes either one.
    ''' </summary>
    Private Function OpenRow(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, _
                             ByRef Conn As ADODB.Connection, ByVal bEdit As Boolean) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM PumpSystemDetails WHERE ID=? AND LineItem=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        ' Example: Index 2 maps to LineItem 3 for an existing pump and 13 for a proposed one.
        cmd.Parameters.Append(cmd.CreateParameter("LineItem", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Index + IIf(Existing, 1, 11)))
        If bEdit Then
            rs = New Recordset
            rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        Else
            rs = cmd.Execute()
        End If
        OpenRow = rs
    End Function

    Public Overloads Sub LoadFromDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, _
                                    ByRef Conn As ADODB.Connection)
        ' Opened read-only, read through the record overload, and then closed here.
        Dim rs As ADODB.Recordset = OpenRow(ID, Index, Existing, Conn, False)
        Call LoadFromDB(rs)
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Reads the current record only; at EOF every field keeps its value.
    ''' </summary>
    Public Overloads Sub LoadFromDB(ByRef rs As ADODB.Recordset)
        If rs.EOF = False Then
            m_PumpID = Utils.SafeCStr(rs.Fields("PumpID"))
            m_Manufacturer = Utils.SafeCStr(rs.Fields("Manufacturer"))
            m_Model = Utils.SafeCStr(rs.Fields("Model"))
            m_SerialNum = Utils.SafeCStr(rs.Fields("SerialNum"))
            m_PumpType = Utils.SafeCInt(rs.Fields("PumpType"))
            m_ControlType = Utils.SafeCInt(rs.Fields("ControlType"))
            m_NumOfStages = Utils.SafeCInt(rs.Fields("NumOfStages"))
            m_Flow = Utils.SafeCDbl(rs.Fields("Flow"))
            m_TotalDevelopedHead = Utils.SafeCDbl(rs.Fields("TotalDevelopedHead"))
            m_Efficiency = Utils.SafeCDbl(rs.Fields("Efficiency"))
            m_PumpDischargePressure = Utils.SafeCDbl(rs.Fields("PumpDischargePressure"))
            ' The motor reads its own columns from this same row; passing True is its choice of
            ' column set.
            m_DriveMotor.LoadFromDB(True, rs)
        End If
    End Sub

    Public Overloads Sub SaveToDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, _
                                  ByRef Conn As ADODB.Connection)
        Dim rs As ADODB.Recordset = OpenRow(ID, Index, Existing, Conn, True)
        ' AddNew positions on the new record, which makes EOF False, so the record overload below
        ' does write its fields.
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = ID
            ' Must match the LineItem that OpenRow computes, or the next load will not find this
            ' row.
            rs.Fields("LineItem").Value = Index + IIf(Existing, 1, 11)
        End If
        SaveToDB(rs)
        ' Commits the pump fields and the motor fields together.
        rs.Update()
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Writes the current record only and does not call Update; SaveToDB by key does.
    ''' </summary>
    Public Overloads Sub SaveToDB(ByRef rs As ADODB.Recordset)
        ' At EOF nothing is written, so the caller must first be on an existing record or one
        ' created by AddNew.
        If rs.EOF = False Then
            rs.Fields("PumpID").Value = m_PumpID
            rs.Fields("Manufacturer").Value = m_Manufacturer
            rs.Fields("Model").Value = m_Model
            rs.Fields("SerialNum").Value = m_SerialNum
            ' Both enums are written as their integer values.
            rs.Fields("PumpType").Value = m_PumpType
            rs.Fields("ControlType").Value = m_ControlType
            rs.Fields("NumOfStages").Value = m_NumOfStages
            rs.Fields("Flow").Value = m_Flow
            rs.Fields("TotalDevelopedHead").Value = m_TotalDevelopedHead
            rs.Fields("Efficiency").Value = m_Efficiency
            rs.Fields("PumpDischargePressure").Value = m_PumpDischargePressure
            ' The motor writes into the same record before the caller's Update.
            m_DriveMotor.SaveToDB(True, rs)
        End If
    End Sub
End Class
