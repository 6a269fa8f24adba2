' Stores a window retrofit measure and its window data, and persists them through ADODB against
' WorkingDatabase, importing CCT2008 only when CCTDB is defined. LowSHGCWindowsMeasure holds
' window areas by window type and direction, plus a grid of WindowProperties indexed by condition
' (EXISTING or PROPOSED) and type (TYPE_1 or TYPE_2). Its LoadFromDatabase reads the measure row
' by ID, then fills the four condition/type slots from LowSHGCWindowsProperties, keyed by ID,
' Condition and Type. Its SaveToDatabase writes the measure row first and then the four property
' rows, so all four slots must be non-null before saving.
#If CCTDB Then
Imports CCT2008
#Else
#End If
Public Module LowSHGCWindowsMeasureFuncs

    ''' <summary>
    ''' Holds the window rating and per-direction values for one condition/type pair, and maps
    ''' one-to-one onto a LowSHGCWindowsProperties row.
    ''' </summary>
    <Serializable()> Public Class WindowProperties
        Public PerformanceDataIndex As Integer
        Public Ufactor As Double
        Public SHGC As Double
        ''' <summary>
        ''' The upper bound of 4 gives five slots, indexed 0 to 4, while DirectionType uses 0 to 3.
        ''' </summary>
        Private m_Location(4) As Double

        ''' <summary>
        ''' Casts the DirectionType straight to an array index, so EAST reads slot 2.
        ''' </summary>
        Default Public Property Location(ByVal Idx As DirectionType) As Double
            Get
                Location = m_Location(Idx)
            End Get
            Set(ByVal Value As Double)
                m_Location(Idx) = Value
            End Set
        End Property

        ''' <summary>
        ''' The row key is the measure ID plus the condition and type codes. When no row matches,
        ''' every field keeps its current value, which is zero on a new instance.
        ''' </summary>
        Public Sub LoadFromDatabase(ByRef iID As Short, _
                                    ByVal iCond As Integer, _
                                    ByVal iType As Integer)
            Dim strSQL As String
            Dim objRecSet As ADODB.Recordset

            strSQL = "SELECT * FROM LowSHGCWindowsProperties " & _
                     "WHERE ID=" & iID & " AND Condition=" & iCond & _
                     " AND Type=" & iType

            objRecSet = WorkingDatabase.Execute(strSQL)

            If Not objRecSet.EOF Then
                With Me
                    .Location(DirectionType.NORTH) = Utils.SafeCInt(objRecSet.Fields("North"))
                    .Location(DirectionType.SOUTH) = Utils.SafeCInt(objRecSet.Fields("South"))
                    .Location(DirectionType.EAST) = Utils.SafeCInt(objRecSet.Fields("East"))
                    .Location(DirectionType.WEST) = Utils.SafeCInt(objRecSet.Fields("West"))
                    .PerformanceDataIndex = Utils.SafeCInt(objRecSet.Fields("PerformanceDataIndex"))
                    .Ufactor = Utils.SafeCDbl(objRecSet.Fields("Ufactor"))
                    .SHGC = Utils.SafeCDbl(objRecSet.Fields("SHGC"))
                End With
            End If

            objRecSet.Close()
        End Sub
        ''' <summary>
        ''' Upserts the row: it edits the matching row if one exists, or else adds one and sets the
        ''' three key columns.
        ''' </summary>
        Public Sub SaveToDatabase(ByRef iID As Short, _
                                  ByVal iCond As Integer, _
                                  ByVal iType As Integer)
            Dim strSQL As String
            Dim objRecSet As ADODB.Recordset

            objRecSet = New ADODB.Recordset
            strSQL = "SELECT * FROM LowSHGCWindowsProperties " & _
                     "WHERE ID=" & iID & " AND Condition=" & iCond & _
                     " AND Type=" & iType

            ' Opens its own Recordset with a dynamic cursor and a pessimistic lock, so fields can
            ' be edited and written back by Update.
            objRecSet.Open(strSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            If objRecSet.EOF Then
                ' The key columns are set only on a new row, because an existing row already
                ' matches them through the WHERE clause.
                objRecSet.AddNew()
                objRecSet.Fields("ID").Value = iID
                objRecSet.Fields("Condition").Value = iCond
                objRecSet.Fields("Type").Value = iType
            End If

            With Me
                objRecSet.Fields("North").Value = .Location(DirectionType.NORTH)
                objRecSet.Fields("South").Value = .Location(DirectionType.SOUTH)
                objRecSet.Fields("East").Value = .Location(DirectionType.EAST)
                objRecSet.Fields("West").Value = .Location(DirectionType.WEST)
                objRecSet.Fields("PerformanceDataIndex").Value = .PerformanceDataIndex
                objRecSet.Fields("Ufactor").Value = .Ufactor
                objRecSet.Fields("SHGC").Value = .SHGC
            End With

            objRecSet.Update()
            objRecSet.Close()
        End Sub
    End Class

    ''' <summary>
    ''' The members are used directly as array indices, so any new value must stay within the
    ''' arrays' upper bound of 4.
    ''' </summary>
    Public Enum DirectionType
        NORTH = 0
        SOUTH
        EAST
        WEST
    End Enum

    ''' <summary>
    ''' Pairs an ID with a description. ToString returns the description, so a list of these shows
    ''' its text.
    ''' </summary>
    Public Class HVACBuildingType
        Private iID As Integer
        Private sDescription As String
        Public Sub New(ByVal intID As Integer, ByVal strDescription As String)
            iID = intID
            sDescription = strDescription
        End Sub

        Public ReadOnly Property ID() As Integer
            Get
                ID = iID
            End Get
        End Property
        Public ReadOnly Property Description() As String
            Get
                Description = sDescription
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return sDescription
        End Function

    End Class

    ''' <summary>
    ''' EXISTING and PROPOSED serve as the first index of the properties grid and as the Condition
    ''' column value. TYPE_1 and TYPE_2 serve as the type index and as the Type column value.
    ''' </summary>
    Public Const EXISTING As Short = 0
    Public Const PROPOSED As Short = 1
    Public Const TYPE_1 As Short = 0
    Public Const TYPE_2 As Short = 1

    <Serializable()> Public Class LowSHGCWindowsMeasure
        Public BuildingTypeID As Integer
        Public BuildingTypeExt As Integer
        Public HVACSystemTypeID As Integer
        ''' <summary>
        ''' Indexed by window type and then direction. For example, WindowArea(TYPE_2,
        ''' DirectionType.EAST) is cell (1, 2) and maps to column Type2East.
        ''' </summary>
        Private m_WindowArea(2, 4) As Double
        ''' <summary>
        ''' Keeps -32768 until a stored row is loaded or a caller assigns it.
        ''' </summary>
        Public TotalWindowArea As Double = -32768
        ''' <summary>
        ''' Only indices 0 and 1 are used in each dimension. The slots stay Nothing until
        ''' LoadFromDatabase or a caller fills them.
        ''' </summary>
        Private m_WindowProperties(2, 2) As WindowProperties
        Default Public Property WindowArea(ByVal windowType As Integer, ByVal direction As DirectionType) As Double
            Get
                WindowArea = m_WindowArea(windowType, direction)
            End Get
            Set(ByVal Value As Double)
                m_WindowArea(windowType, direction) = Value
            End Set
        End Property
        ''' <summary>
        ''' Reads and writes the same cells as the default WindowArea property, so a change through
        ''' either name shows through both.
        ''' </summary>
        Public Property Windows(ByVal windowType As Integer, ByVal direction As DirectionType) As Double
            Get
                Windows = m_WindowArea(windowType, direction)
            End Get
            Set(ByVal Value As Double)
                m_WindowArea(windowType, direction) = Value
            End Set
        End Property
        Public Property WindowProperties(ByVal cond As Integer, ByVal type As Integer) As WindowProperties
            Get
                WindowProperties = m_WindowProperties(cond, type)
            End Get
            Set(ByVal Value As WindowProperties)
                m_WindowProperties(cond, type) = Value
            End Set
        End Property

        Public Sub ClearItem()
        End Sub

        ''' <summary>
        ''' Returns True only when the measure row exists and its MeasureSaved column is 1. A
        ''' missing row leaves the scalar fields unchanged and returns False.
        ''' </summary>
        Public Function LoadFromDatabase(ByRef iID As Short) As Boolean

            Dim strSQL As String
            Dim objRecSet As ADODB.Recordset
            Dim bResult As Boolean = False

            strSQL = "SELECT * FROM LowSHGCWindowsMeasure WHERE ID=" & iID

            objRecSet = WorkingDatabase.Execute(strSQL)

            If Not objRecSet.EOF Then
                With Me
                    .BuildingTypeID = Utils.SafeCInt(objRecSet.Fields("BuildingTypeID"))
                    .BuildingTypeExt = Utils.SafeCInt(objRecSet.Fields("BuildingTypeExt"))
                    .HVACSystemTypeID = Utils.SafeCInt(objRecSet.Fields("HVACSystemTypeID"))
                    .TotalWindowArea = Utils.SafeCDbl(objRecSet.Fields("TotalWindowArea"))
                    .WindowArea(TYPE_1, DirectionType.NORTH) = Utils.SafeCDbl(objRecSet.Fields("Type1North"))
                    .WindowArea(TYPE_1, DirectionType.SOUTH) = Utils.SafeCDbl(objRecSet.Fields("Type1South"))
                    .WindowArea(TYPE_1, DirectionType.EAST) = Utils.SafeCDbl(objRecSet.Fields("Type1East"))
                    .WindowArea(TYPE_1, DirectionType.WEST) = Utils.SafeCDbl(objRecSet.Fields("Type1West"))
                    .WindowArea(TYPE_2, DirectionType.NORTH) = Utils.SafeCDbl(objRecSet.Fields("Type2North"))
                    .WindowArea(TYPE_2, DirectionType.SOUTH) = Utils.SafeCDbl(objRecSet.Fields("Type2South"))
                    .WindowArea(TYPE_2, DirectionType.EAST) = Utils.SafeCDbl(objRecSet.Fields("Type2East"))
                    .WindowArea(TYPE_2, DirectionType.WEST) = Utils.SafeCDbl(objRecSet.Fields("Type2West"))
                    bResult = (Utils.SafeCInt(objRecSet.Fields("MeasureSaved")) = 1)
                End With
            End If

            objRecSet.Close()

            ' Each slot is created before loading so that LoadFromDatabase has an instance to
            ' fill. An existing instance is reused, and it keeps its old values if its row is
            ' missing.
            If Me.WindowProperties(EXISTING, TYPE_1) Is Nothing Then
                Me.WindowProperties(EXISTING, TYPE_1) = New WindowProperties
            End If
            Me.WindowProperties(EXISTING, TYPE_1).LoadFromDatabase(iID, EXISTING, TYPE_1)

            If Me.WindowProperties(EXISTING, TYPE_2) Is Nothing Then
                Me.WindowProperties(EXISTING, TYPE_2) = New WindowProperties
            End If
            Me.WindowProperties(EXISTING, TYPE_2).LoadFromDatabase(iID, EXISTING, TYPE_2)

            If Me.WindowProperties(PROPOSED, TYPE_1) Is Nothing Then
                Me.WindowProperties(PROPOSED, TYPE_1) = New WindowProperties
            End If
            Me.WindowProperties(PROPOSED, TYPE_1).LoadFromDatabase(iID, PROPOSED, TYPE_1)

            If Me.WindowProperties(PROPOSED, TYPE_2) Is Nothing Then
                Me.WindowProperties(PROPOSED, TYPE_2) = New WindowProperties
            End If
            Me.WindowProperties(PROPOSED, TYPE_2).LoadFromDatabase(iID, PROPOSED, TYPE_2)

            LoadFromDatabase = bResult
        End Function

        ''' <summary>
        ''' Unlike LoadFromDatabase, this does not create missing WindowProperties slots.
        ''' </summary>
        Public Sub SaveToDatabase(ByRef iID As Short)
            Dim strSQL As String
            Dim objRecSet As ADODB.Recordset

            objRecSet = New ADODB.Recordset
            strSQL = "SELECT * FROM LowSHGCWindowsMeasure WHERE ID=" & iID

            objRecSet.Open(strSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            If objRecSet.EOF Then
                objRecSet.AddNew()
                objRecSet.Fields("ID").Value = iID
            End If

            With Me
                objRecSet.Fields("BuildingTypeID").Value = .BuildingTypeID
                objRecSet.Fields("BuildingTypeExt").Value = .BuildingTypeExt
                objRecSet.Fields("HVACSystemTypeID").Value = .HVACSystemTypeID
                objRecSet.Fields("TotalWindowArea").Value = .TotalWindowArea
                objRecSet.Fields("Type1North").Value = .WindowArea(TYPE_1, DirectionType.NORTH)
                objRecSet.Fields("Type1South").Value = .WindowArea(TYPE_1, DirectionType.SOUTH)
                objRecSet.Fields("Type1East").Value = .WindowArea(TYPE_1, DirectionType.EAST)
                objRecSet.Fields("Type1West").Value = .WindowArea(TYPE_1, DirectionType.WEST)
                objRecSet.Fields("Type2North").Value = .WindowArea(TYPE_2, DirectionType.NORTH)
                objRecSet.Fields("Type2South").Value = .WindowArea(TYPE_2, DirectionType.SOUTH)
                objRecSet.Fields("Type2East").Value = .WindowArea(TYPE_2, DirectionType.EAST)
                objRecSet.Fields("Type2West").Value = .WindowArea(TYPE_2, DirectionType.WEST)
                ' Setting MeasureSaved to 1 is what makes a later LoadFromDatabase return True.
                objRecSet.Fields("MeasureSaved").Value = 1
            End With

            objRecSet.Update()
            objRecSet.Close()

            ' The property rows are saved after the measure row is updated and closed, each under
            ' the same ID with its own condition and type codes. For example, the (PROPOSED,
            ' TYPE_1) slot is written with Condition=1 and Type=0.
            With Me
                .WindowProperties(EXISTING, TYPE_1).SaveToDatabase(iID, EXISTING, TYPE_1)
                .WindowProperties(EXISTING, TYPE_2).SaveToDatabase(iID, EXISTING, TYPE_2)
                .WindowProperties(PROPOSED, TYPE_1).SaveToDatabase(iID, PROPOSED, TYPE_1)
                .WindowProperties(PROPOSED, TYPE_2).SaveToDatabase(iID, PROPOSED, TYPE_2)
            End With
        End Sub
    End Class


End Module
