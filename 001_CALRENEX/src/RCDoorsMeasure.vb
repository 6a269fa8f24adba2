Imports System.IO
Imports System.Globalization
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Xml
Imports ADODB

''' <summary>
''' Estimates refrigeration losses and energy use through cold-storage doors, comparing an existing
''' and a proposed door for each door type. A RapidCloseDoorMeasure holds a city, the monthly
''' temperature and humidity of its weather zone, and a list of DoorType entries. Each DoorType
''' pairs two DoorDefinition objects, and each DoorDefinition owns a DoorOperation of monthly
''' schedules. Calculations climb back-references: a DoorDefinition combines its own dimensions and
''' cached device factors, its DoorOperation's monthly values and, through m_Parent.m_Parent, the
''' zone weather into monthly ton-hours and kWh. Data persists either as an XML file of
''' SOAP-serialized DoorType elements or in RCDoorMeasure, RCDoorDetail and DataPerMonth rows, and
''' every load path re-links the non-serialized back-references before any weather-dependent
''' calculation runs.
''' </summary>
Module RCDoorsMeasure

#Region "Classes"

    ''' <summary>
    ''' Root of the model. Door types are linked back through DoorType.m_Parent so that their
    ''' calculations can reach the zone weather held here. The weather fields are marked
    ''' NonSerialized and are rebuilt by LoadWeatherData whenever the city is set or loaded.
    ''' </summary>
    <Serializable()> Public Class RapidCloseDoorMeasure
        Private m_NumDoorTypes As Integer
        ''' <summary>
        ''' ReDim gives this array m_NumDoorTypes + 1 elements because VB's upper bound is
        ''' inclusive. Only indices 0 to m_NumDoorTypes - 1 are filled and iterated, and the last
        ''' slot can stay Nothing, which the Nothing checks in LoadWeatherData allow for.
        ''' </summary>
        Private m_DoorTypes() As DoorType
        Private m_City As String
        ''' <summary>
        ''' Zone ID found for m_City in the WeatherZone table. It keys the RCDWeather rows and, plus
        ''' one, the GetDemandHours call in DoorDefinition.CalcPeakKW.
        ''' </summary>
        <NonSerialized()> Private m_WeatherZone As Integer
        ''' <summary>
        ''' Zone average outside temperature by month index, where RCDWeather month 1 lands at index
        ''' 0. The loops in this class only touch indices 0 to 11. DoorDefinition reads these values
        ''' through AverageTemp for doors that do not open to conditioned space.
        ''' </summary>
        <NonSerialized()> Private m_Temp(12) As Double
        ''' <summary>
        ''' Zone average relative humidity, indexed like m_Temp. It is copied into existing-door
        ''' operations and read by DoorDefinition.SensibleHeatRatio through AverageHumid.
        ''' </summary>
        <NonSerialized()> Private m_Humid(12) As Double
        Public Event NumDoorTypesChanged As EventHandler
        Public Event CityChanged As EventHandler
        Public Event DoorTypesChanged As EventHandler

        ''' <summary>
        ''' Starts with one door type so that index 0 always exists. The parent link is set at once
        ''' so the new door can reach this object's weather data.
        ''' </summary>
        Public Sub New()
            m_NumDoorTypes = 1
            m_City = ""
            m_WeatherZone = 0
            ReDim m_DoorTypes(m_NumDoorTypes)
            m_DoorTypes(0) = New DoorType
            m_DoorTypes(0).m_Parent = Me
        End Sub

        ''' <summary>
        ''' The setter clamps the count to at least 1, then resizes with Preserve so current door
        ''' types keep their data. Linked DoorType objects are created only for empty slots, and
        ''' shrinking drops the trailing entries. Example: going from 2 to 4 keeps doors 0 and 1 and
        ''' creates doors 2 and 3.
        ''' </summary>
        Public Property NumDoorTypes() As Integer
            Get
                NumDoorTypes = m_NumDoorTypes
            End Get
            Set(ByVal value As Integer)
                m_NumDoorTypes = value
                If m_NumDoorTypes < 1 Then m_NumDoorTypes = 1
                ReDim Preserve m_DoorTypes(m_NumDoorTypes)
                Dim i As Integer
                For i = 0 To m_NumDoorTypes - 1
                    If m_DoorTypes(i) Is Nothing Then
                        m_DoorTypes(i) = New DoorType
                        m_DoorTypes(i).m_Parent = Me
                    End If
                Next i
                RaiseEvent NumDoorTypesChanged(Me, New EventArgs())
            End Set
        End Property

        ''' <summary>
        ''' Setting the city reloads zone weather and pushes it into the existing-door operations
        ''' before CityChanged fires, so listeners already see the new weather.
        ''' </summary>
        Public Property City() As String
            Get
                City = m_City
            End Get
            Set(ByVal value As String)
                m_City = value
                Call LoadWeatherData()
                RaiseEvent CityChanged(Me, New EventArgs())
            End Set
        End Property

        Public ReadOnly Property WeatherZone() As Integer
            Get
                WeatherZone = m_WeatherZone
            End Get
        End Property

        ''' <summary>
        ''' Default property, so code holding a measure can write obj(Idx) to get the zone
        ''' temperature for month Idx. DoorDefinition reaches it through
        ''' m_Parent.m_Parent.AverageTemp.
        ''' </summary>
        Default Public ReadOnly Property AverageTemp(ByVal Idx As Integer) As Double
            Get
                AverageTemp = m_Temp(Idx)
            End Get
        End Property

        Public ReadOnly Property AverageHumid(ByVal Idx As Integer) As Double
            Get
                AverageHumid = m_Humid(Idx)
            End Get
        End Property

        ''' <summary>
        ''' Assigning a door type re-points its m_Parent here, so a door moved from another measure
        ''' computes against this measure's weather. Assigning Nothing throws on the parent line
        ''' before any event is raised.
        ''' </summary>
        Public Property DoorTypes(ByVal Idx As Integer) As DoorType
            Get
                DoorTypes = m_DoorTypes(Idx)
            End Get
            Set(ByVal value As DoorType)
                m_DoorTypes(Idx) = value
                m_DoorTypes(Idx).m_Parent = Me
                RaiseEvent DoorTypesChanged(Me, New EventArgs)
            End Set
        End Property

        ''' <summary>
        ''' Reads the XML written by SaveToFile. The root element supplies the NumDoorTypes and City
        ''' attributes, and each child carries a SOAP envelope for one door type. Counts, city and
        ''' doors go straight into the fields, so no NumDoorTypesChanged, CityChanged or
        ''' DoorTypesChanged event fires.
        ''' </summary>
        Public Sub LoadFromFile(ByVal sFile As String)
            Dim docXML As New XmlDocument
            Dim Stream As New MemoryStream
            Dim Encoding As New System.Text.ASCIIEncoding
            Dim formatSoap As New SoapFormatter
            Dim Writer As TextWriter
            Dim rootNode As XmlNode
            Dim DoorNode As XmlNode
            Dim Idx As Integer
            Dim objTemp As Object

            Writer = New StreamWriter(Stream)
            ' The binder turns away every serialized type except the door classes, their nested
            ' enums, strings and primitives. A file naming any other type fails with
            ' SerializationException.
            formatSoap.Binder = New DoorTypeBinder
            docXML.Load(sFile)
            ' FirstChild has to be the root element. SaveToFile writes no XML declaration, so the
            ' first node is the RapidCloseDoorMeasure element itself.
            rootNode = docXML.FirstChild
            m_NumDoorTypes = rootNode.Attributes.Item("NumDoorTypes").Value
            ' Every slot is Nothing after this ReDim, so the LoadWeatherData call below finds no
            ' door to update. Loaded doors keep the monthly outside values stored in the file.
            ReDim m_DoorTypes(m_NumDoorTypes)
            m_City = rootNode.Attributes.Item("City").Value
            Call LoadWeatherData()
            DoorNode = rootNode.FirstChild
            Do Until DoorNode Is Nothing
                ' The idx attribute, not document order, picks the slot. An idx beyond the array's
                ' upper bound throws IndexOutOfRangeException.
                Idx = DoorNode.Attributes.Item("idx").Value
                Try
                    ' The writer and stream are shared by all door elements. Truncating the stream
                    ' first means the formatter only ever sees this element's envelope.
                    Stream.SetLength(0)
                    ' InnerXml is the envelope that SaveToFile wrote raw inside the element. It is
                    ' written, flushed and rewound so that Deserialize reads from the start.
                    Writer.Write(DoorNode.InnerXml)
                    Writer.Flush()
                    Stream.Seek(0, SeekOrigin.Begin)
                    objTemp = formatSoap.Deserialize(Stream)
                    ' Only elements named DoorType are stored. Any other child is still
                    ' deserialized and then ignored.
                    Select Case DoorNode.Name
                        Case "DoorType"
                            m_DoorTypes(Idx) = objTemp
                            ' Parent links are NonSerialized, so they are Nothing after
                            ' deserialization. They are rebuilt here for the door and both of its
                            ' definitions before anything reads zone weather through them.
                            m_DoorTypes(Idx).m_Parent = Me
                            m_DoorTypes(Idx).ExistingDoor.m_Parent = m_DoorTypes(Idx)
                            m_DoorTypes(Idx).ProposedDoor.m_Parent = m_DoorTypes(Idx)
                    End Select
                Catch ex As Exception
                    Throw
                End Try
                DoorNode = DoorNode.NextSibling
            Loop

        End Sub

        ''' <summary>
        ''' Writes a root element carrying the count and city, then one DoorType element per door
        ''' holding that door's SOAP envelope. Each DoorOperation travels inside its
        ''' DoorDefinition's serialized graph. Weather arrays and parent links are not written,
        ''' because LoadFromFile rebuilds them.
        ''' </summary>
        Public Sub SaveToFile(ByVal sFile As String)
            Dim docXML As New XmlDocument
            Dim Stream As New MemoryStream
            Dim Encoding As New System.Text.UTF8Encoding
            Dim formatSoap As New SoapFormatter
            Dim Writer As XmlTextWriter
            Dim Idx As Integer

            ' A Nothing encoding makes XmlTextWriter write UTF-8. No WriteStartDocument call
            ' follows, so the file has no declaration, which LoadFromFile's FirstChild depends on.
            Writer = New XmlTextWriter(sFile, Nothing)
            Writer.WriteStartElement("RapidCloseDoorMeasure")
            Writer.WriteAttributeString("NumDoorTypes", Nothing, CStr(m_NumDoorTypes))
            Writer.WriteAttributeString("City", Nothing, m_City)
            For Idx = 0 To m_NumDoorTypes - 1
                Writer.WriteStartElement("DoorType")
                Writer.WriteAttributeString("idx", Nothing, CStr(Idx))
                formatSoap.Serialize(Stream, m_DoorTypes(Idx))
                ' The serialized bytes are decoded as UTF-8 text and inserted unescaped. This
                ' keeps the envelope as nested XML that LoadFromFile reads back through InnerXml.
                Writer.WriteRaw(Encoding.GetString(Stream.ToArray))
                Writer.WriteEndElement()
                ' Clears the stream so that the next door's envelope does not follow this one's
                ' bytes.
                Stream.SetLength(0)
            Next Idx
            Writer.WriteEndElement()
            Writer.Close()

        End Sub

        ''' <summary>
        ''' Loads the header row for ID, then each door type by line item. A missing header row
        ''' yields one door type and an empty city.
        ''' </summary>
        Public Sub LoadFromDB(ByVal ID As Integer, ByRef Conn As Connection)
            Dim rsData As New Recordset
            Dim doorType As DoorType
            Dim idx As Integer
            Dim mon As Integer

            rsData.Open("SELECT * FROM RCDoorMeasure WHERE ID=" & ID, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If Not rsData.EOF Then
                m_NumDoorTypes = rsData.Fields.Item("NumDoorTypes").Value
                m_City = rsData.Fields.Item("City").Value
            Else
                m_NumDoorTypes = 1
                m_City = ""
            End If
            rsData.Close()

            ' Assigning the property its own backing value is what runs LoadWeatherData.
            City = m_City
            ' The NumDoorTypes setter resizes the array and creates door types for empty slots.
            ' Those doors are then filled by their own LoadFromDB in the loop.
            NumDoorTypes = m_NumDoorTypes

            ' doorType.LoadFromDB overwrites the existing operation's monthly outside values from
            ' DataPerMonth, so zone weather is copied in again afterwards for doors not opening to
            ' conditioned space. Proposed operations keep the values read from the database.
            For idx = 0 To m_NumDoorTypes - 1
                doorType = m_DoorTypes(idx)
                Call doorType.LoadFromDB(ID, idx, Conn)

                With doorType
                    If Not doorType Is Nothing _
                        AndAlso Not .ExistingDoor Is Nothing _
                        AndAlso Not .ExistingDoor.Operation Is Nothing _
                        AndAlso Not .ExistingDoor.OpensToConditionedSpace _
                        Then
                        For mon = 0 To 11
                            ' The operation's default property is OutsideTemp, so this line sets
                            ' the outside temperature for month mon.
                            .ExistingDoor.Operation(mon) = m_Temp(mon)
                            .ExistingDoor.Operation.OutsideHumid(mon) = m_Humid(mon)
                        Next
                    End If
                End With
            Next

        End Sub

        ''' <summary>
        ''' Upserts the header row, then deletes every RCDoorDetail row for ID before each door
        ''' rewrites its own. Door types dropped by lowering NumDoorTypes therefore leave no detail
        ''' rows behind. The delete goes through WorkingDatabase, while the rows are written through
        ''' Conn.
        ''' </summary>
        Public Sub SaveToDB(ByVal ID As Integer, ByRef Conn As Connection)
            Dim rsData As New Recordset
            Dim strSQL As String
            Dim doorType As DoorType
            Dim idx As Integer

            rsData.Open("SELECT * FROM RCDoorMeasure WHERE ID=" & ID, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            ' A missing header row is added under the given ID before the shared fields are
            ' written.
            If rsData.EOF Then
                rsData.AddNew()
                rsData.Fields.Item("ID").Value = ID
            End If
            rsData.Fields.Item("NumDoorTypes").Value = m_NumDoorTypes
            rsData.Fields.Item("City").Value = m_City
            rsData.Update()
            rsData.Close()

            strSQL = "DELETE FROM RCDoorDetail WHERE ID=" & ID
            WorkingDatabase.Execute(strSQL)

            For idx = 0 To m_NumDoorTypes - 1
                doorType = m_DoorTypes(idx)
                Call doorType.SaveToDB(ID, idx, Conn)
            Next
        End Sub

        ''' <summary>
        ''' Resolves m_City to a zone and resets all twelve months to 0. It then fills the months
        ''' present in RCDWeather and copies them into the existing-door operations. Months absent
        ''' from RCDWeather stay at 0.
        ''' </summary>
        Private Sub LoadWeatherData()
            Dim RS As Recordset
            Dim doorType As DoorType
            Dim SQL As String
            Dim Mon As Integer

            ' Single quotes in the city name are doubled so that a name containing an apostrophe
            ' stays one SQL string literal.
            m_WeatherZone = LookupIntegerField("ZoneID", "WeatherZone", "Name='" & Replace(m_City, "'", "''") & "'", 0, Nothing)

            For Mon = 0 To 11
                m_Temp(Mon) = 0
                m_Humid(Mon) = 0
            Next
            SQL = "SELECT * FROM RCDWeather WHERE ZoneID=" & m_WeatherZone
            RS = WorkingDatabase.Execute(SQL)
            Do Until RS.EOF
                ' RCDWeather months are 1-based and are shifted to 0-based indices. A month that
                ' converts to 0 or less is skipped.
                Mon = SafeCInt(RS.Fields("Month"))
                If Mon > 0 Then
                    m_Temp(Mon - 1) = SafeCDbl(RS.Fields("AverageTemp"))
                    m_Humid(Mon - 1) = SafeCDbl(RS.Fields("AverageRH"))
                End If
                RS.MoveNext()
            Loop
            RS.Close()
            RS = Nothing

            ' Doors opening to conditioned space keep their own outside values, because DeltaT and
            ' the heat lookups read those doors' temperatures from the operation rather than from
            ' the zone. Empty slots, including the spare last element, fail the Nothing check.
            For Each doorType In m_DoorTypes
                If Not doorType Is Nothing _
                    AndAlso Not doorType.ExistingDoor Is Nothing _
                    AndAlso Not doorType.ExistingDoor.Operation Is Nothing _
                    AndAlso Not doorType.ExistingDoor.OpensToConditionedSpace Then
                    With doorType
                        For Mon = 0 To 11
                            .ExistingDoor.Operation(Mon) = m_Temp(Mon)
                            .ExistingDoor.Operation.OutsideHumid(Mon) = m_Humid(Mon)
                        Next
                    End With
                End If
            Next
        End Sub

        ''' <summary>
        ''' Limits what LoadFromFile's SoapFormatter may create. Arrays are judged by their element
        ''' type, so Double() and Integer() pass as primitives. Only primitives, String, DoorType,
        ''' DoorDefinition, DoorOperation and enums nested in DoorDefinition are returned; any other
        ''' type, or a name that does not resolve, throws SerializationException. A new serialized
        ''' field of another type, such as Decimal or DateTime, would make files containing it
        ''' unreadable until it is allowed here.
        ''' </summary>
        Private Class DoorTypeBinder
            Inherits SerializationBinder

            Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
                Dim t As Type = Type.GetType(typeName & ", " & assemblyName)
                If t IsNot Nothing Then
                    Dim et As Type = If(t.IsArray, t.GetElementType(), t)
                    If et.IsPrimitive OrElse et Is GetType(String) _
                        OrElse et Is GetType(DoorType) _
                        OrElse et Is GetType(DoorDefinition) _
                        OrElse et Is GetType(DoorOperation) _
                        OrElse (et.IsEnum AndAlso et.DeclaringType Is GetType(DoorDefinition)) Then
                        Return t
                    End If
                End If
                Throw New SerializationException("Unexpected type in door data: " & typeName)
            End Function
        End Class
    End Class

    ''' <summary>
    ''' One line item of the measure: a door count plus the existing and proposed definitions being
    ''' compared. Each definition's m_Parent points here, and this object's m_Parent points to the
    ''' measure, giving definitions a two-step path to zone weather.
    ''' </summary>
    <Serializable()> Public Class DoorType
        ''' <summary>
        ''' Set by RapidCloseDoorMeasure on creation, on assignment and on every load path. It is
        ''' NonSerialized, so it is Nothing right after SOAP deserialization.
        ''' </summary>
        <NonSerialized()> Friend m_Parent As RapidCloseDoorMeasure
        Private m_NumDoors As Integer
        Public Event NumDoorsChanged As EventHandler
        Private m_MonthlyOps As Boolean
        Public Event MonthlyOpsChanged As EventHandler
        Private m_ExistingDoor As DoorDefinition
        Public Event ExistingDoorChanged As EventHandler
        Private m_ProposedDoor As DoorDefinition
        Public Event ProposedDoorChanged As EventHandler

        ''' <summary>
        ''' Both definitions are created and linked immediately, so ExistingDoor and ProposedDoor
        ''' are not Nothing on a newly built door.
        ''' </summary>
        Public Sub New()
            m_NumDoors = 0
            m_MonthlyOps = True
            m_ExistingDoor = New DoorDefinition
            m_ExistingDoor.m_Parent = Me
            m_ProposedDoor = New DoorDefinition
            m_ProposedDoor.m_Parent = Me
        End Sub

        Public Property NumDoors() As Integer
            Get
                NumDoors = m_NumDoors
            End Get
            Set(ByVal Value As Integer)
                m_NumDoors = Value
                RaiseEvent NumDoorsChanged(Me, New EventArgs())
            End Set
        End Property

        Public Property MonthlyOps() As Boolean
            Get
                MonthlyOps = m_MonthlyOps
            End Get
            Set(ByVal Value As Boolean)
                m_MonthlyOps = Value
                RaiseEvent MonthlyOpsChanged(Me, New EventArgs())
            End Set
        End Property

        Public Property ExistingDoor() As DoorDefinition
            Get
                ExistingDoor = m_ExistingDoor
            End Get
            Set(ByVal Value As DoorDefinition)
                ' Assigning re-links the definition to this door. Nothing cannot be assigned,
                ' because the next line dereferences the value.
                m_ExistingDoor = Value
                m_ExistingDoor.m_Parent = Me
                RaiseEvent ExistingDoorChanged(Me, New EventArgs)
            End Set
        End Property

        Public Property ProposedDoor() As DoorDefinition
            Get
                ProposedDoor = m_ProposedDoor
            End Get
            Set(ByVal Value As DoorDefinition)
                m_ProposedDoor = Value
                m_ProposedDoor.m_Parent = Me
                RaiseEvent ProposedDoorChanged(Me, New EventArgs)
            End Set
        End Property

        Public Sub LoadFromFile(ByVal sFile As String)

        End Sub

        Public Sub SaveToFile(ByVal sFile As String)

        End Sub

        ''' <summary>
        ''' Reads the RCDoorDetail row for (ID, LineItem = Idx). Its E- and P-suffixed columns hold
        ''' the existing and proposed definitions side by side. If the row is missing, the current
        ''' field values remain.
        ''' </summary>
        Public Sub LoadFromDB(ByVal ID As Integer, ByVal Idx As Integer, ByRef Conn As Connection)
            Dim rsData As New Recordset

            rsData.Open("SELECT * FROM RCDoorDetail WHERE ID=" & ID & " AND LineItem=" & Idx, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If Not rsData.EOF Then
                m_NumDoors = rsData.Fields.Item("NumDoors").Value
                m_MonthlyOps = rsData.Fields.Item("HasMonthlyOps").Value
                m_ExistingDoor.LoadFromRecordset(rsData, True)
                m_ProposedDoor.LoadFromRecordset(rsData, False)
            End If

            rsData.Close()

            ' Operations load even when no detail row exists. The bExisting flag chooses which
            ' stand-open series each one reads.
            m_ExistingDoor.Operation.LoadFromDB(ID, Idx, Conn, True)
            m_ProposedDoor.Operation.LoadFromDB(ID, Idx, Conn, False)
            ' Self-assignment runs the DoorDevice and OpenDoorDevice setters, which query
            ' RCDDoorTypes and refresh the cached flow factors and effectiveness values.
            ' LoadFromRecordset stores only the device IDs, so without these lines the caches
            ' would keep whatever they held before.
            m_ExistingDoor.DoorDevice = m_ExistingDoor.DoorDevice
            m_ExistingDoor.OpenDoorDevice = m_ExistingDoor.OpenDoorDevice
            m_ProposedDoor.DoorDevice = m_ProposedDoor.DoorDevice
            m_ProposedDoor.OpenDoorDevice = m_ProposedDoor.OpenDoorDevice

        End Sub

        ''' <summary>
        ''' Upserts the RCDoorDetail row for (ID, Idx) with both definitions in its E and P columns,
        ''' then saves the operations. The existing operation writes every shared monthly series
        ''' plus OPEN_TIME, while the proposed one writes only OPEN_TIME_POST. On reload the
        ''' proposed operation therefore takes its temperatures and hours from the existing door's
        ''' rows.
        ''' </summary>
        Public Sub SaveToDB(ByVal ID As Integer, ByVal Idx As Integer, ByRef Conn As Connection)
            Dim rsData As New ADODB.Recordset

            rsData.Open("SELECT * FROM RCDoorDetail WHERE ID=" & ID & " AND LineItem=" & Idx, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If rsData.EOF Then
                rsData.AddNew()
                rsData.Fields.Item("ID").Value = ID
                rsData.Fields.Item("LineItem").Value = Idx
            End If
            rsData.Fields.Item("NumDoors").Value = m_NumDoors
            rsData.Fields.Item("HasMonthlyOps").Value = m_MonthlyOps
            m_ExistingDoor.SaveToRecordset(rsData, True)
            m_ProposedDoor.SaveToRecordset(rsData, False)

            rsData.Update()
            rsData.Close()

            m_ExistingDoor.Operation.SaveToDB(ID, Idx, Conn, True)
            m_ProposedDoor.Operation.SaveToDB(ID, Idx, Conn, False)
        End Sub
    End Class

    ''' <summary>
    ''' One door, existing or proposed, described by its geometry, opening type, devices,
    ''' insulation, efficiencies and its DoorOperation. Read-only properties indexed by month 0 to
    ''' 11 compute infiltration, gap, open-door and conduction losses, then combine them into
    ''' ton-hours and kWh using interpolation in RCDHeatGain and RCDHeatRatio. Several of these run
    ''' database queries on every call, so a yearly total issues many lookups.
    ''' </summary>
    <Serializable()> Public Class DoorDefinition
        ''' <summary>
        ''' The owning DoorType, whose own m_Parent supplies AverageTemp and AverageHumid.
        ''' Calculations for doors not opening to conditioned space throw NullReferenceException if
        ''' either link is unset.
        ''' </summary>
        <NonSerialized()> Friend m_Parent As DoorType
        Private m_Operation As DoorOperation
        Public Event OperationChanged As EventHandler
        Private m_BuildingID As String
        Public Event BuildingIDChanged As EventHandler
        Private m_Width As Double
        Public Event WidthChanged As EventHandler
        Private m_Height As Double
        Public Event HeightChanged As EventHandler
        Private m_OpensTo As OpeningType
        Public Event OpensToChanged As EventHandler
        Private m_DoorDevice As Int16
        ''' <summary>
        ''' Cached from the DoorDevice row: flow factors for temperature differences under 20 and at
        ''' or over 20, plus the first static effectiveness. The second static and the traffic
        ''' effectiveness come from the OpenDoorDevice row. These caches are serialized, so a file
        ''' round trip keeps them without a database query.
        ''' </summary>
        Private m_DoorwayFlowFactorOver20 As Double
        Private m_DoorwayFlowFactorUnder20 As Double
        Private m_DeviceEffectivenessStatic As Double
        Private m_DeviceEffectivenessStatic2 As Double
        Private m_DeviceEffectivenessTraffic As Double
        Public Event DoorDeviceChanged As EventHandler
        Private m_OpenDoorDevice As Int16
        Public Event OpenDoorDeviceChanged As EventHandler
        Private m_InsulationMaterial As String
        Public Event InsulationMaterialChanged As EventHandler
        Private m_InsulationThickness As Double
        Public Event InsulationThicknessChanged As EventHandler
        Private m_UFactor As Double
        Public Event UFactorChanged As EventHandler
        Private m_OpenUFactor As Double
        Public Event OpenUFactorChanged As EventHandler
        Private m_RefrigerationEff As Double
        Public Event RefrigerationEffChanged As EventHandler
        Private m_RefrigerationEffUnits As EffUnits
        Public Event RefrigerationEffUnitsChanged As EventHandler
        Private m_ExteriorRefrigEff As Double
        Public Event ExteriorRefrigEffChanged As EventHandler
        Private m_ExteriorRefrigEffUnits As EffUnits
        Public Event ExteriorRefrigEffUnitsChanged As EventHandler
        Private m_CondenserType As CondenserTypes
        Public Event CondenserTypeChanged As EventHandler
        Private m_HeadType As HeadTypes
        Public Event HeadTypeChanged As EventHandler
        Private m_OpenCloseTime1 As Double
        Public Event OpenCloseTime1Changed As EventHandler
        Private m_OpenCloseTime2 As Double
        Public Event OpenCloseTime2Changed As EventHandler
        Private m_VisHeaterKW As Double
        Public Event VisHeaterKWChanged As EventHandler

        ''' <summary>
        ''' Defaults to an exterior-from-dock door with a fresh operation. The parent link stays
        ''' Nothing until a DoorType assigns it.
        ''' </summary>
        Public Sub New()
            m_InsulationMaterial = ""
            m_OpensTo = OpeningType.EXTERIOR_FROM_DOCK
            m_Operation = New DoorOperation
            m_Parent = Nothing
            m_UFactor = 0

            m_BuildingID = ""
        End Sub


        ''' <summary>
        ''' These numbers are stored in the RefrigerationEffUnits and ExteriorRefrigEffUnits
        ''' columns, so existing values must keep their numbers. RCDoorsFormatter holds the display
        ''' labels.
        ''' </summary>
        Public Enum EffUnits
            COP = 1
            EER = 2
            SEER = 3
            KW_PER_TON = 4
        End Enum

        Public Enum CondenserTypes
            WATER_COOLED
            AIR_COOLED
            EVAPORATIVE_COOLED
        End Enum

        ''' <summary>
        ''' The numbers are persisted in the OpensTo columns and in SOAP files, so existing values
        ''' must keep their numbers. The UNC_ entries count as neither exterior nor conditioned
        ''' space in the predicates below. DeltaT and the heat lookups therefore use zone weather
        ''' for them, as for exterior doors.
        ''' </summary>
        Public Enum OpeningType
            EXTERIOR_FROM_DOCK = 0
            EXTERIOR_FROM_COOLER = 1
            EXTERIOR_FROM_FREEZER = 2
            DOCK_FROM_COOLER = 3
            DOCK_FROM_FREEZER = 4
            COOLER_FROM_FREEZER = 5
            UNC_DOCK_FROM_COOLER = 6
            UNC_DOCK_FROM_FREEZER = 7
        End Enum

        Public Enum HeadTypes
            FIXED_PRESSURE_HEAD
            FLOATINC_PRESSURE_HEAD
        End Enum

        Public Property Operation As DoorOperation
            Get
                Return m_Operation
            End Get
            Set(value As DoorOperation)
                m_Operation = value
                RaiseEvent OperationChanged(Me, New EventArgs)
            End Set
        End Property

        Property BuildingID() As String
            Get
                Return m_BuildingID
            End Get
            Set(value As String)
                m_BuildingID = value
                RaiseEvent BuildingIDChanged(Me, New EventArgs)
            End Set
        End Property

        Property Width() As Double
            Get
                Width = m_Width
            End Get
            Set(ByVal Value As Double)
                m_Width = Value
                RaiseEvent WidthChanged(Me, New EventArgs())
            End Set
        End Property

        Property Height() As Double
            Get
                Height = Me.m_Height
            End Get
            Set(ByVal Value As Double)
                m_Height = Value
                RaiseEvent HeightChanged(Me, New EventArgs())
            End Set
        End Property

        Public Property OpensTo As OpeningType
            Get
                Return m_OpensTo
            End Get
            Set(value As OpeningType)
                m_OpensTo = value
                RaiseEvent OpensToChanged(Me, New EventArgs)
            End Set
        End Property

        ReadOnly Property OpensToExterior() As Boolean
            Get
                Return m_OpensTo = OpeningType.EXTERIOR_FROM_DOCK _
                            Or m_OpensTo = OpeningType.EXTERIOR_FROM_COOLER _
                            Or m_OpensTo = OpeningType.EXTERIOR_FROM_FREEZER
            End Get
        End Property

        ReadOnly Property OpensToDock() As Boolean
            Get
                Return m_OpensTo = OpeningType.DOCK_FROM_COOLER _
                            Or m_OpensTo = OpeningType.DOCK_FROM_FREEZER
            End Get
        End Property

        ReadOnly Property OpensToCooler() As Boolean
            Get
                Return m_OpensTo = OpeningType.COOLER_FROM_FREEZER
            End Get
        End Property

        ''' <summary>
        ''' Decides whether temperatures come from the operation's own outside series or from zone
        ''' weather. It is used in DeltaT, SensibleHeatRatio, SensibleHeatGain and weather copying.
        ''' </summary>
        ReadOnly Property OpensToConditionedSpace() As Boolean
            Get
                Return m_OpensTo = OpeningType.DOCK_FROM_COOLER _
                            Or m_OpensTo = OpeningType.DOCK_FROM_FREEZER _
                            Or m_OpensTo = OpeningType.COOLER_FROM_FREEZER
            End Get
        End Property

        ReadOnly Property OpensFromFreezer() As Boolean
            Get
                ' Freezer-side doors are the only ones whose SubCoolFactor can differ from 1.
                Return m_OpensTo = OpeningType.COOLER_FROM_FREEZER _
                        Or m_OpensTo = OpeningType.DOCK_FROM_FREEZER _
                        Or m_OpensTo = OpeningType.EXTERIOR_FROM_FREEZER
            End Get
        End Property

        ''' <summary>
        ''' Stores the ID, then reads its RCDDoorTypes row to refresh the flow factors and the first
        ''' static effectiveness. If no row matches, the previously cached values stay. Each
        ''' assignment runs a query, which is why DoorType.LoadFromDB assigns this property once
        ''' after loading.
        ''' </summary>
        Public Property DoorDevice As Int16
            Get
                Return m_DoorDevice
            End Get
            Set(value As Int16)
                Dim rs As Recordset
                m_DoorDevice = value

                rs = WorkingDatabase.Execute("SELECT * FROM RCDDoorTypes WHERE ID=" & m_DoorDevice)
                If Not rs.EOF Then
                    m_DoorwayFlowFactorOver20 = SafeCDbl(rs.Fields.Item("FlowFactorOver20"))
                    m_DoorwayFlowFactorUnder20 = SafeCDbl(rs.Fields.Item("FlowFactorUnder20"))
                    m_DeviceEffectivenessStatic = SafeCDbl(rs.Fields.Item("EffectivenessStatic"))
                End If
                rs.Close()
                rs = Nothing

                RaiseEvent DoorDeviceChanged(Me, New EventArgs)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern for the second device. Its row supplies the second static effectiveness and
        ''' the traffic effectiveness.
        ''' </summary>
        Public Property OpenDoorDevice As Int16
            Get
                Return m_OpenDoorDevice
            End Get
            Set(value As Int16)
                Dim rs As Recordset

                m_OpenDoorDevice = value

                rs = WorkingDatabase.Execute("SELECT * FROM RCDDoorTypes WHERE ID=" & m_OpenDoorDevice)
                If Not rs.EOF Then
                    m_DeviceEffectivenessStatic2 = SafeCDbl(rs.Fields.Item("EffectivenessStatic"))
                    m_DeviceEffectivenessTraffic = SafeCDbl(rs.Fields.Item("EffectivenessTraffic"))
                End If
                rs.Close()
                rs = Nothing

                RaiseEvent OpenDoorDeviceChanged(Me, New EventArgs)
            End Set
        End Property

        ''' <summary>
        ''' Default property keyed by temperature difference, so Me(DeltaT(Idx)) elsewhere picks a
        ''' flow factor. The split is strict: a DeltaT of 19.9, or any negative value, uses the
        ''' under-20 factor, while exactly 20 and above use the over-20 factor.
        ''' </summary>
        Default Public ReadOnly Property DoorwayFlowFactor(ByVal DeltaT As Double) As Double
            Get
                If DeltaT < 20 Then
                    DoorwayFlowFactor = m_DoorwayFlowFactorUnder20
                Else
                    DoorwayFlowFactor = m_DoorwayFlowFactorOver20
                End If
            End Get
        End Property

        ''' <summary>
        ''' With traffic, the open-door device's traffic effectiveness applies. Otherwise the larger
        ''' of the two static effectivenesses is used, which is the same value as
        ''' MaxStaticEffectiveness.
        ''' </summary>
        ReadOnly Property DeviceEffectiveness(Traffic As Boolean) As Double
            Get
                If Traffic Then
                    DeviceEffectiveness = m_DeviceEffectivenessTraffic
                Else
                    DeviceEffectiveness = Math.Max(StaticEffectiveness1, StaticEffectiveness2)
                End If
            End Get
        End Property

        ReadOnly Property StaticEffectiveness1() As Double
            Get
                StaticEffectiveness1 = m_DeviceEffectivenessStatic
            End Get
        End Property

        ReadOnly Property StaticEffectiveness2() As Double
            Get
                StaticEffectiveness2 = m_DeviceEffectivenessStatic2
            End Get
        End Property

        ReadOnly Property TrafficEffectiveness() As Double
            Get
                TrafficEffectiveness = m_DeviceEffectivenessTraffic
            End Get
        End Property

        ReadOnly Property MaxStaticEffectiveness() As Double
            Get
                MaxStaticEffectiveness = Math.Max(StaticEffectiveness1, StaticEffectiveness2)
            End Get
        End Property

        Public Property InsulationMaterial As String
            Get
                Return m_InsulationMaterial
            End Get
            Set(value As String)
                m_InsulationMaterial = value
                RaiseEvent InsulationMaterialChanged(Me, New EventArgs)
            End Set
        End Property

        Property InsulationThickness() As Double
            Get
                InsulationThickness = m_InsulationThickness
            End Get
            Set(value As Double)
                m_InsulationThickness = value
                RaiseEvent InsulationThicknessChanged(Me, New EventArgs)
            End Set
        End Property

        Property UFactor() As Double
            Get
                Return m_UFactor
            End Get
            Set(value As Double)
                m_UFactor = value
                RaiseEvent UFactorChanged(Me, New EventArgs)
            End Set
        End Property

        Property OpenUFactor() As Double
            Get
                OpenUFactor = m_OpenUFactor
            End Get
            Set(value As Double)
                m_OpenUFactor = value
                RaiseEvent OpenUFactorChanged(Me, New EventArgs)
            End Set
        End Property

        Property RefrigerationEff() As Double
            Get
                RefrigerationEff = m_RefrigerationEff
            End Get
            Set(value As Double)
                m_RefrigerationEff = value
                RaiseEvent RefrigerationEffChanged(Me, New EventArgs)
            End Set
        End Property

        Property RefrigerationEffUnits As EffUnits
            Get
                Return m_RefrigerationEffUnits
            End Get
            Set(value As EffUnits)
                m_RefrigerationEffUnits = value
                RaiseEvent RefrigerationEffUnitsChanged(Me, New EventArgs)
            End Set
        End Property

        Property ExteriorRefrigEff() As Double
            Get
                ExteriorRefrigEff = m_ExteriorRefrigEff
            End Get
            Set(value As Double)
                m_ExteriorRefrigEff = value
                RaiseEvent ExteriorRefrigEffChanged(Me, New EventArgs)
            End Set
        End Property

        Property ExteriorRefrigEffUnits As EffUnits
            Get
                Return m_ExteriorRefrigEffUnits
            End Get
            Set(value As EffUnits)
                m_ExteriorRefrigEffUnits = value
                RaiseEvent ExteriorRefrigEffUnitsChanged(Me, New EventArgs)
            End Set
        End Property

        Property CondenserType As CondenserTypes
            Get
                Return m_CondenserType
            End Get
            Set(value As CondenserTypes)
                m_CondenserType = value
                RaiseEvent CondenserTypeChanged(Me, New EventArgs)
            End Set
        End Property

        Property HeadType As HeadTypes
            Get
                Return m_HeadType
            End Get
            Set(value As HeadTypes)
                m_HeadType = value
                RaiseEvent HeadTypeChanged(Me, New EventArgs)
            End Set
        End Property

        Property OpenCloseTime1() As Double
            Get
                OpenCloseTime1 = m_OpenCloseTime1
            End Get
            Set(value As Double)
                m_OpenCloseTime1 = value
                RaiseEvent OpenCloseTime1Changed(Me, New EventArgs)
            End Set
        End Property

        Property OpenCloseTime2() As Double
            Get
                OpenCloseTime2 = m_OpenCloseTime2
            End Get
            Set(value As Double)
                m_OpenCloseTime2 = value
                RaiseEvent OpenCloseTime2Changed(Me, New EventArgs)
            End Set
        End Property

        Property VisHeaterKW() As Double
            Get
                VisHeaterKW = m_VisHeaterKW
            End Get
            Set(value As Double)
                m_VisHeaterKW = value
                RaiseEvent VisHeaterKWChanged(Me, New EventArgs)
            End Set
        End Property

        ''' <summary>
        ''' Interpolates RCDHeatRatio with the cold side at the operation's inside temperature and a
        ''' fixed 90 humidity. For doors opening to conditioned space, the warm side is the
        ''' operation's own outside temperature (its default property) and humidity. For all other
        ''' doors it is the zone average for month Idx, read through the parent chain.
        ''' </summary>
        ReadOnly Property SensibleHeatRatio(ByVal Idx As Integer) As Double
            Get
                If OpensToConditionedSpace Then
                    SensibleHeatRatio = LookupSensibleHeatRatio(m_Operation.InsideTemp(Idx), 90, m_Operation(Idx), m_Operation.OutsideHumid(Idx))
                Else
                    SensibleHeatRatio = LookupSensibleHeatRatio(m_Operation.InsideTemp(Idx), 90, m_Parent.m_Parent.AverageTemp(Idx), m_Parent.m_Parent.AverageHumid(Idx))
                End If
            End Get
        End Property

        ''' <summary>
        ''' Interpolates RCDHeatGain by inside temperature and infiltration temperature. The
        ''' infiltration temperature comes from the operation or from zone weather by the same rule
        ''' as SensibleHeatRatio.
        ''' </summary>
        ReadOnly Property SensibleHeatGain(ByVal Idx As Integer) As Double
            Get
                If Not OpensToConditionedSpace Then
                    SensibleHeatGain = LookupSensibleHeatGain(m_Operation.InsideTemp(Idx), m_Parent.m_Parent.AverageTemp(Idx))
                Else
                    SensibleHeatGain = LookupSensibleHeatGain(m_Operation.InsideTemp(Idx), m_Operation(Idx))
                End If
            End Get
        End Property

        ''' <summary>
        ''' Multiplies 3790 by the width, by the height to the 1.5 power, and by heat gain over heat
        ''' ratio, then applies the sign of DeltaT. Example: width 8, height 10, gain 0.5 and ratio
        ''' 0.8 give 3790 * 8 * 31.62 * 0.625, about 599,250. The result is negative when outside is
        ''' colder than inside and 0 when they are equal. A ratio of 0 or less, as when the lookup
        ''' finds no rows, returns 0.
        ''' </summary>
        ReadOnly Property InfiltrationLoad(ByVal Idx As Integer) As Double
            Get
                Dim dSHR As Double
                Dim InfiltrationCFM As Double = 0

                dSHR = SensibleHeatRatio(Idx)
                If dSHR > 0 Then
                    InfiltrationCFM = 3790 * m_Width * m_Height ^ 1.5 * SensibleHeatGain(Idx) / dSHR
                    InfiltrationCFM *= Math.Sign(DeltaT(Idx))
                End If

                InfiltrationLoad = InfiltrationCFM
            End Get
        End Property

        ReadOnly Property LossThruGaps(ByVal Idx As Integer, ByVal OpHours As Boolean) As Double
            Get
                Dim rval As Double

                ' Closed-door leakage is infiltration times the flow factor for this month's
                ' DeltaT times the share the static devices do not stop, then times the
                ' sub-cooling factor. During op hours it is also weighted by the closed fraction.
                ' Example: infiltration 1000, open fraction 0.2, flow factor 0.5, best static
                ' effectiveness 0.3 and sub-cool 1 give 1000 * 0.8 * 0.5 * 0.7 = 280.
                If OpHours Then
                    '9) Loss thru gaps. Btuh/door/year. = 6) infiltration during op hrs
                    '    *(1-12) open door percentage for standard practice doors
                    '    *22) door way flow factor at curret temp differential
                    '    *(1-(3) door device effectiveness for standard practice doors)
                    rval = InfiltrationLoad(Idx) * (1 - OpenTimeFactor1(Idx)) * Me(DeltaT(Idx)) * (1 - MaxStaticEffectiveness)
                Else
                    'BTUH Loss thru Gaps. Col 10 - Btuh/door/year. = Col 6 - Btuh/door/year. (during non op hrs.) = Col 6 * Col 22
                    rval = InfiltrationLoad(Idx) * Me(DeltaT(Idx)) * (1 - MaxStaticEffectiveness)
                End If

                Dim dSubCoolFac As Double = SubCoolFactor(Idx)
                Return rval * dSubCoolFac
            End Get
        End Property

        ''' <summary>
        ''' Outside minus inside temperature for month Idx. Outside is the zone average, unless the
        ''' door opens to conditioned space, in which case it is the operation's OutsideTemp.
        ''' Example: zone 85 and inside 35 give 50, and a -10 freezer behind a 35 dock gives 45. The
        ''' sign carries into InfiltrationLoad and ConductionLosses.
        ''' </summary>
        ReadOnly Property DeltaT(ByVal Idx As Integer) As Double
            Get
                If Not OpensToConditionedSpace Then
                    DeltaT = m_Parent.m_Parent.AverageTemp(Idx) - m_Operation.InsideTemp(Idx)
                Else
                    DeltaT = m_Operation(Idx) - m_Operation.InsideTemp(Idx)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Area times DeltaT times a U-factor. During op hours the closed fraction uses UFactor,
        ''' and the open fraction beyond OpenTimeFactor2 uses OpenUFactor. Example: an 8 by 10 door,
        ''' DeltaT 50, U 0.1, open U 0.5 and fractions 0.2 and 0.05 give 80 * 50 * (0.08 + 0.075) =
        ''' 620. Outside op hours the door counts as fully closed: 80 * 50 * 0.1 = 400.
        ''' </summary>
        ReadOnly Property ConductionLosses(ByVal Idx As Integer, ByVal OpHours As Boolean) As Double
            Get
                Dim pctOpen As Double

                If OpHours Then
                    '3) pct open
                    pctOpen = OpenTimeFactor1(Idx)
                    '4) pct open for posative press doors or floating press doors  (3b)
                    Dim pctOpen_for_posMV As Double = OpenTimeFactor2(Idx)

                    ConductionLosses = m_Width * m_Height * _
                                       DeltaT(Idx) * (m_UFactor * (1 - pctOpen) + m_OpenUFactor * (pctOpen - pctOpen_for_posMV))
                Else
                    ConductionLosses = m_Width * m_Height * m_UFactor * DeltaT(Idx)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Fraction of each hour the door is open, capped at 1. Each call queries RCDDoorTypes for
        ''' the DoorDevice description; one starting with lower-case "rapid" (a case-sensitive test)
        ''' has 1.5 taken off each open-close time, floored at 0. Example: 20 openings,
        ''' OpenCloseTime1 10 and TimeDoorStandsOpen 5 give (170 + 300) / 3600, about 0.131, for a
        ''' rapid device, and (200 + 300) / 3600, about 0.139, otherwise.
        ''' </summary>
        ReadOnly Property OpenTimeFactor1(ByVal Idx As Integer) As Double
            Get
                Dim rs As Recordset
                Dim devType As String = ""
                Dim rapidCloseDev As Boolean = False

                rs = WorkingDatabase.Execute("SELECT * FROM RCDDoorTypes WHERE ID=" & m_DoorDevice)
                If Not rs.EOF Then
                    devType = SafeCStr(rs.Fields("Description"))
                    If devType.StartsWith("rapid") Then rapidCloseDev = True
                End If
                rs.Close()
                rs = Nothing

                If rapidCloseDev Then
                    OpenTimeFactor1 = Math.Min((Operation.OpeningsPerHour(Idx) * Math.Max(m_OpenCloseTime1 - 1.5, 0) + Operation.TimeDoorStandsOpen(Idx) * 60) / 3600, 1)
                Else
                    OpenTimeFactor1 = Math.Min((Operation.OpeningsPerHour(Idx) * m_OpenCloseTime1 + Operation.TimeDoorStandsOpen(Idx) * 60) / 3600, 1)
                End If

            End Get
        End Property

        ''' <summary>
        ''' Same rapid-device test, but against OpenDoorDevice and OpenCloseTime2 and without the
        ''' stand-open term. Example: 20 openings and a time of 10 give 200 / 3600, about 0.056, or
        ''' 170 / 3600, about 0.047, for a rapid device.
        ''' </summary>
        ReadOnly Property OpenTimeFactor2(ByVal Idx As Integer) As Double
            Get
                Dim rs As Recordset
                Dim devType As String = ""
                Dim rapidCloseDev As Boolean = False

                rs = WorkingDatabase.Execute("SELECT * FROM RCDDoorTypes WHERE ID=" & m_OpenDoorDevice)
                If Not rs.EOF Then
                    devType = SafeCStr(rs.Fields("Description"))
                    If devType.StartsWith("rapid") Then rapidCloseDev = True
                End If
                rs.Close()
                rs = Nothing

                If rapidCloseDev Then
                    OpenTimeFactor2 = Math.Min(Operation.OpeningsPerHour(Idx) * Math.Max(m_OpenCloseTime2 - 1.5, 0) / 3600, 1)
                Else
                    OpenTimeFactor2 = Math.Min(Operation.OpeningsPerHour(Idx) * m_OpenCloseTime2 / 3600, 1)
                End If

            End Get
        End Property

        ''' <summary>
        ''' Open-door gain is infiltration times the open fraction times the flow factor, then times
        ''' a blend of device losses. The OpenTimeFactor2 share is charged at 1 minus the traffic
        ''' effectiveness, and the rest at 1 minus the second static effectiveness. Example: share
        ''' 0.05, static2 0.4 and traffic 0.6 give 0.95 * 0.6 + 0.05 * 0.4 = 0.59. Sub-cooling then
        ''' applies as in LossThruGaps.
        ''' </summary>
        ReadOnly Property OpenDoorHeatGain(ByVal idx As Integer) As Double
            Get
                Dim dPctOpen As Double = OpenTimeFactor1(idx)
                Dim dPctOpenForPos As Double = OpenTimeFactor2(idx)

                Return InfiltrationLoad(idx) * dPctOpen * Me(DeltaT(idx)) * ((1 - dPctOpenForPos) * (1 - StaticEffectiveness2) + dPctOpenForPos * (1 - TrafficEffectiveness)) * SubCoolFactor(idx)

            End Get
        End Property

        ''' <summary>
        ''' Differs from 1 only for doors from a freezer whose inside is below 32. It weights 1.05
        ''' by the heat ratio and 0.0034 * (32 - inside) + 2.224 by one minus the ratio. Example:
        ''' inside 0 and ratio 0.8 give 0.84 + 2.3328 * 0.2, about 1.307.
        ''' </summary>
        Private Function SubCoolFactor(ByVal idx As Integer) As Double
            Dim dSaturatedTemp As Double = 32 - Operation.InsideTemp(idx)

            'Sub cooling adjustment.  This adjusts for the cooler being subcooled by calling for refrigeration before it's too cold.
            If OpensFromFreezer And dSaturatedTemp > 0 Then
                Dim dheatRatio As Double = SensibleHeatRatio(idx)
                SubCoolFactor = 1.05 * dheatRatio + (0.0034 * dSaturatedTemp + 2.224) * (1 - dheatRatio)
            Else
                SubCoolFactor = 1
            End If
        End Function

        ''' <summary>
        ''' Hourly loss while operating is open-door gain plus gap leakage plus conduction, each
        ''' with the op-hour weighting. Each term re-runs the open-time queries and the heat
        ''' lookups.
        ''' </summary>
        ReadOnly Property LossesDuringOpHours(ByVal Idx As Integer) As Double
            Get
                LossesDuringOpHours = OpenDoorHeatGain(Idx) _
                                        + LossThruGaps(Idx, True) _
                                        + ConductionLosses(Idx, True)
            End Get
        End Property

        ''' <summary>
        ''' Outside op hours no open-door gain is counted, and gaps and conduction treat the door as
        ''' fully closed.
        ''' </summary>
        ReadOnly Property LossesDuringNonOpHours(ByVal Idx As Integer) As Double
            Get
                LossesDuringNonOpHours = LossThruGaps(Idx, False) _
                                            + ConductionLosses(Idx, False)
            End Get
        End Property

        ''' <summary>
        ''' Op and non-op hourly losses are multiplied by their monthly hours and divided by 12000
        ''' Btu per ton-hour. A month with 0 op hours returns 0 outright, so its non-op losses are
        ''' not counted.
        ''' </summary>
        ReadOnly Property TonHours(ByVal Idx As Integer) As Double
            Get
                'Tons - Col 18/(30*24) = Col 14*Col 17 + Col 15*Col 16
                If Operation.OpHours(Idx) = 0 Then
                    TonHours = 0
                Else
                    TonHours = (LossesDuringOpHours(Idx) * Operation.OpHours(Idx) _
                                + LossesDuringNonOpHours(Idx) * Operation.NonOpHours(Idx)) _
                                / 12000
                End If
            End Get
        End Property

        ''' <summary>
        ''' The two factors sum to 3415 and are its 35% and 65% shares, for the inside and outside
        ''' sides. They are applied over every hour of the month. This uses the definition's single
        ''' VisHeaterKW, not the operation's monthly series.
        ''' </summary>
        ReadOnly Property HeaterCoolingLoad(ByVal Idx As Integer, ByVal Inside As Boolean) As Double
            Get
                'Heater cooling load = Col 21*Col 17  + Col 21* Col 16
                If Inside Then
                    HeaterCoolingLoad = 1195.25 * m_VisHeaterKW * (Operation.OpHours(Idx) + Operation.NonOpHours(Idx))
                Else
                    HeaterCoolingLoad = 2219.75 * m_VisHeaterKW * (Operation.OpHours(Idx) + Operation.NonOpHours(Idx))
                End If
            End Get
        End Property

        ReadOnly Property DemandKW(ByVal Idx As Integer) As Double
            Get
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Month Idx energy has four parts. Refrigeration ton-hours are charged at the net
        ''' KWPerTon. The heater's inside and outside loads are each divided by 12000 and charged at
        ''' the inside or exterior efficiency in kW per ton. Last comes the heater's own kWh for the
        ''' month.
        ''' </summary>
        ReadOnly Property UsageKWh(ByVal Idx As Integer) As Double
            Get
                Dim inKWPerTon As Double = ConvertEff(m_RefrigerationEff, m_RefrigerationEffUnits, EfficiencyUnits.KW_PER_TON)
                Dim extKWPerTon As Double = ConvertEff(m_ExteriorRefrigEff, m_ExteriorRefrigEffUnits, EfficiencyUnits.KW_PER_TON)

                UsageKWh = TonHours(Idx) * KWPerTon(Idx) _
                            + HeaterCoolingLoad(Idx, True) * inKWPerTon / 12000 _
                            + HeaterCoolingLoad(Idx, False) * extKWPerTon / 12000 _
                            + m_VisHeaterKW * (Operation.OpHours(Idx) + Operation.NonOpHours(Idx))

            End Get
        End Property

        ''' <summary>
        ''' Reads two 1-based months from GetDemandHours for zone WeatherZone + 1: the first "/"
        ''' field, and element 2 of the second field split on spaces. Both are shifted to indices.
        ''' The month with the higher zone average temperature wins, with ties going to the first.
        ''' Peak kW is that month's kWh over its op hours, 0 when there are none, and never
        ''' negative.
        ''' </summary>
        Function CalcPeakKW()
            Dim WkDayMonFri As Integer
            Dim WkDaySatSun As Integer
            Dim idx As Integer
            Dim PeakKW As Double

            WkDayMonFri = CInt(GetDemandHours(m_Parent.m_Parent.WeatherZone + 1).Split("/")(0)) - 1
            WkDaySatSun = CInt(GetDemandHours(m_Parent.m_Parent.WeatherZone + 1).Split("/")(1).Split(" ")(2)) - 1
            If m_Parent.m_Parent.AverageTemp(WkDayMonFri) >= m_Parent.m_Parent.AverageTemp(WkDaySatSun) Then
                idx = WkDayMonFri
            Else
                idx = WkDaySatSun
            End If

            PeakKW = If(Operation.OpHours(idx) > 0, UsageKWh(idx) / Operation.OpHours(idx), 0)

            Return System.Math.Max(PeakKW, 0)
        End Function

        ''' <summary>
        ''' Sums UsageKWh over the twelve months and reports a negative total as 0.
        ''' </summary>
        Function CalcAnnualKWh()
            Dim idx As Integer
            Dim AnnualKWh As Double = 0

            For idx = 0 To 11
                AnnualKWh += UsageKWh(idx)
            Next

            Return IIf(AnnualKWh > 0, AnnualKWh, 0)
        End Function

        ''' <summary>
        ''' Writes every persisted field to the E (existing) or P (proposed) column variant, so both
        ''' definitions of a door share one RCDoorDetail row. The cached device factors are not
        ''' written, since they are re-derived from the device IDs.
        ''' </summary>
        Public Sub SaveToRecordset(ByRef rs As Recordset, ByVal bExisting As Boolean)
            rs.Fields("BuildingID" & IIf(bExisting, "E", "P")).Value = m_BuildingID
            rs.Fields("Width" & IIf(bExisting, "E", "P")).Value = m_Width
            rs.Fields("Height" & IIf(bExisting, "E", "P")).Value = m_Height
            rs.Fields("OpensTo" & IIf(bExisting, "E", "P")).Value = m_OpensTo
            rs.Fields("DoorDevice" & IIf(bExisting, "E", "P")).Value = m_DoorDevice
            rs.Fields("OpenDoorDevice" & IIf(bExisting, "E", "P")).Value = m_OpenDoorDevice
            rs.Fields("InsulationMaterial" & IIf(bExisting, "E", "P")).Value = m_InsulationMaterial
            rs.Fields("InsulationThickness" & IIf(bExisting, "E", "P")).Value = m_InsulationThickness
            rs.Fields("UFactor" & IIf(bExisting, "E", "P")).Value = m_UFactor
            rs.Fields("RefrigerationEff" & IIf(bExisting, "E", "P")).Value = m_RefrigerationEff
            rs.Fields("RefrigerationEffUnits" & IIf(bExisting, "E", "P")).Value = m_RefrigerationEffUnits
            rs.Fields("CondenserType" & IIf(bExisting, "E", "P")).Value = m_CondenserType
            rs.Fields("HeadType" & IIf(bExisting, "E", "P")).Value = m_HeadType
            rs.Fields("OpenCloseTime1" & IIf(bExisting, "E", "P")).Value = m_OpenCloseTime1
            rs.Fields("OpenCloseTime2" & IIf(bExisting, "E", "P")).Value = m_OpenCloseTime2
            rs.Fields("ExteriorRefrigEff" & IIf(bExisting, "E", "P")).Value = m_ExteriorRefrigEff
            rs.Fields("ExteriorRefrigEffUnits" & IIf(bExisting, "E", "P")).Value = m_ExteriorRefrigEffUnits
            rs.Fields("OpenUFactor" & IIf(bExisting, "E", "P")).Value = m_OpenUFactor
            rs.Fields("VisHeaterKW" & IIf(bExisting, "E", "P")).Value = m_VisHeaterKW
        End Sub

        ''' <summary>
        ''' Mirror of SaveToRecordset and must list the same columns. Values go straight into the
        ''' fields, so no Changed events fire and the device caches are not refreshed;
        ''' DoorType.LoadFromDB re-runs the device setters afterwards for that reason.
        ''' </summary>
        Public Sub LoadFromRecordset(ByRef rs As Recordset, ByVal bExisting As Boolean)
            m_BuildingID = rs.Fields("BuildingID" & IIf(bExisting, "E", "P")).Value
            m_Width = rs.Fields("Width" & IIf(bExisting, "E", "P")).Value
            m_Height = rs.Fields("Height" & IIf(bExisting, "E", "P")).Value
            m_OpensTo = rs.Fields("OpensTo" & IIf(bExisting, "E", "P")).Value
            m_DoorDevice = rs.Fields("DoorDevice" & IIf(bExisting, "E", "P")).Value
            m_OpenDoorDevice = rs.Fields("OpenDoorDevice" & IIf(bExisting, "E", "P")).Value
            m_InsulationMaterial = rs.Fields("InsulationMaterial" & IIf(bExisting, "E", "P")).Value
            m_InsulationThickness = rs.Fields("InsulationThickness" & IIf(bExisting, "E", "P")).Value
            m_UFactor = rs.Fields("UFactor" & IIf(bExisting, "E", "P")).Value
            m_RefrigerationEff = rs.Fields("RefrigerationEff" & IIf(bExisting, "E", "P")).Value
            m_RefrigerationEffUnits = rs.Fields("RefrigerationEffUnits" & IIf(bExisting, "E", "P")).Value
            m_CondenserType = rs.Fields("CondenserType" & IIf(bExisting, "E", "P")).Value
            m_HeadType = rs.Fields("HeadType" & IIf(bExisting, "E", "P")).Value
            m_OpenCloseTime1 = rs.Fields("OpenCloseTime1" & IIf(bExisting, "E", "P")).Value
            m_OpenCloseTime2 = rs.Fields("OpenCloseTime2" & IIf(bExisting, "E", "P")).Value
            m_ExteriorRefrigEff = rs.Fields("ExteriorRefrigEff" & IIf(bExisting, "E", "P")).Value
            m_ExteriorRefrigEffUnits = rs.Fields("ExteriorRefrigEffUnits" & IIf(bExisting, "E", "P")).Value
            m_OpenUFactor = rs.Fields("OpenUFactor" & IIf(bExisting, "E", "P")).Value
            m_VisHeaterKW = rs.Fields("VisHeaterKW" & IIf(bExisting, "E", "P")).Value

        End Sub

        ''' <summary>
        ''' Net refrigeration kW per ton is the inside figure minus the exterior figure, floored at
        ''' 0, with a 0.93 factor for floating head pressure. Example: 1.2 and 0.4 give 0.8, or
        ''' 0.744 with floating head.
        ''' </summary>
        Private Function KWPerTon(idx As Integer)
            Dim inKWPerTon As Double = ConvertEff(m_RefrigerationEff, m_RefrigerationEffUnits, EfficiencyUnits.KW_PER_TON)
            Dim extKWPerTon As Double = ConvertEff(m_ExteriorRefrigEff, m_ExteriorRefrigEffUnits, EfficiencyUnits.KW_PER_TON)
            Dim compFactor As Double
            If m_HeadType = HeadTypes.FLOATINC_PRESSURE_HEAD Then
                compFactor = 0.93
            Else
                compFactor = 1
            End If

            Return Math.Max(inKWPerTon - extKWPerTon, 0) * compFactor
        End Function

        ''' <summary>
        ''' Bilinear interpolation in RCDHeatGain. GetBracket finds the table values around each
        ''' input, each row is weighted on both axes by 1 minus distance over bracket width, and
        ''' rows with negative HeatGain are skipped. Example: room 35 between 30 and 40 weights each
        ''' value 0.5, and infiltration 82 between 80 and 90 weights them 0.8 and 0.2, so the four
        ''' corner weights sum to 1.
        ''' </summary>
        Private Function LookupSensibleHeatGain(ByVal dRoomTemp As Double, ByVal dInfiltrationTemp As Double) As Double
            Dim dInfTemp As Double
            Dim dRmTemp As Double
            Dim dHeatGain As Double
            Dim dInfRange As Double
            Dim aInfTemps() As Double
            Dim dRoomRange As Double
            Dim aRoomTemps() As Double
            Dim nCount As Integer
            Dim dTotal As Double = 0

            aRoomTemps = GetBracket(dRoomTemp, "RCDHeatGain", "RoomTemp", "")
            If aRoomTemps.GetLength(0) > 1 Then
                dRoomRange = Math.Abs(aRoomTemps(0) - aRoomTemps(1))
            Else
                dRoomRange = 0
            End If
            aInfTemps = GetBracket(dInfiltrationTemp, "RCDHeatGain", "InfiltrationTemp", "")
            If aInfTemps.GetLength(0) > 1 Then
                dInfRange = Math.Abs(aInfTemps(0) - aInfTemps(1))
            Else
                dInfRange = 0
            End If

            Dim RS As Recordset
            Dim SQL As String
            SQL = "SELECT * FROM RCDHeatGain WHERE RoomTemp IN (" & Join(aRoomTemps, ",") _
                & ") AND InfiltrationTemp IN (" & Join(aInfTemps, ",") & ")"
            RS = WorkingDatabase.Execute(SQL)
            nCount = 0
            Do Until RS.EOF
                dRmTemp = SafeCDbl(RS.Fields("RoomTemp"))
                dInfTemp = SafeCDbl(RS.Fields("InfiltrationTemp"))
                dHeatGain = SafeCDbl(RS.Fields("HeatGain"))
                If dHeatGain >= 0 Then
                    dTotal += IIf(dRoomRange > 0, 1 - Math.Abs((dRmTemp - dRoomTemp) / dRoomRange), 1) _
                            * IIf(dInfRange > 0, 1 - Math.Abs((dInfTemp - dInfiltrationTemp) / dInfRange), 1) _
                            * dHeatGain
                    nCount += 1
                End If
                RS.MoveNext()
            Loop
            RS.Close()
            RS = Nothing

            ' When rows are missing or skipped, the sum is scaled by the expected rows over the
            ' rows found. Example: with 3 of 4 corners found, the total is multiplied by 4/3. No
            ' rows at all leaves 0.
            If nCount > 0 Then
                dTotal = dTotal * aRoomTemps.GetLength(0) * aInfTemps.GetLength(0) / nCount
            End If

            LookupSensibleHeatGain = dTotal
        End Function

        ''' <summary>
        ''' Interpolates over warm temperature here and hands the other axes to
        ''' LookupSensibleHeatRatio2 for each bracketing warm value. Each value passed down is an
        ''' exact table value, so the inner lookup finds a single warm temperature with weight 1.
        ''' </summary>
        Private Function LookupSensibleHeatRatio(ByVal dColdTemp As Double, ByVal dColdRH As Double, ByVal dWarmTemp As Double, ByVal dWarmRH As Double) As Double
            Dim dRatio As Double
            Dim dTemp As Double
            Dim aWarmTemps() As Double
            Dim dWarmRange As Double
            Dim nCount As Integer
            Dim dTotal As Double = 0

            aWarmTemps = GetBracket(dWarmTemp, "RCDHeatRatio", "WarmTemp", "")
            If aWarmTemps.GetLength(0) > 1 Then
                dWarmRange = Math.Abs(aWarmTemps(0) - aWarmTemps(1))
            Else
                dWarmRange = 0
            End If

            nCount = 0
            For Each dTemp In aWarmTemps
                dRatio = LookupSensibleHeatRatio2(dColdTemp, dColdRH, dTemp, dWarmRH)
                ' Negative ratios are left out, and the remaining weights are rescaled below as in
                ' LookupSensibleHeatGain.
                If dRatio >= 0 Then
                    dTotal += IIf(dWarmRange > 0, 1 - Math.Abs((dTemp - dWarmTemp) / dWarmRange), 1) * dRatio
                    nCount += 1
                End If
            Next

            If nCount > 0 Then
                dTotal = dTotal * aWarmTemps.GetLength(0) / nCount
            End If

            LookupSensibleHeatRatio = dTotal
        End Function

        ''' <summary>
        ''' Interpolation in RCDHeatRatio over cold temperature, cold RH, warm temperature and warm
        ''' RH, using the same bracket, weight and rescale steps as LookupSensibleHeatGain.
        ''' </summary>
        Private Function LookupSensibleHeatRatio2(ByVal dColdTemp As Double, ByVal dColdRH As Double, ByVal dWarmTemp As Double, ByVal dWarmRH As Double) As Double
            Dim dRH1 As Double
            Dim dTemp1 As Double
            Dim dRatio As Double
            Dim dRH2 As Double
            Dim dTemp2 As Double
            Dim aColdRHs() As Double
            Dim dColdRHRange As Double
            Dim aColdTemps() As Double
            Dim dColdTempRange As Double
            Dim aWarmRHs() As Double
            Dim dWarmRHRange As Double
            Dim aWarmTemps() As Double
            Dim dWarmTempRange As Double
            Dim nCount As Integer
            Dim dTotal As Double = 0

            aColdTemps = GetBracket(dColdTemp, "RCDHeatRatio", "ColdTemp", "")
            If aColdTemps.GetLength(0) > 1 Then
                dColdTempRange = Math.Abs(aColdTemps(0) - aColdTemps(1))
            Else
                dColdTempRange = 0
            End If
            aColdRHs = GetBracket(dColdRH, "RCDHeatRatio", "ColdRH", "")
            If aColdRHs.GetLength(0) > 1 Then
                dColdRHRange = Math.Abs(aColdRHs(0) - aColdRHs(1))
            Else
                dColdRHRange = 0
            End If
            aWarmTemps = GetBracket(dWarmTemp, "RCDHeatRatio", "WarmTemp", "")
            If aWarmTemps.GetLength(0) > 1 Then
                dWarmTempRange = Math.Abs(aWarmTemps(0) - aWarmTemps(1))
            Else
                dWarmTempRange = 0
            End If

            Dim RS As Recordset
            ' The RH bracket is built only from humidities present at this warm temperature.
            Dim sCrit As String = "WarmTemp=" & dWarmTemp
            aWarmRHs = GetBracket(dWarmRH, "RCDHeatRatio", "WarmRH", sCrit)
            If aWarmRHs.GetLength(0) > 1 Then
                dWarmRHRange = Math.Abs(aWarmRHs(0) - aWarmRHs(1))
            Else
                dWarmRHRange = 0
            End If

            Dim SQL As String
            SQL = "SELECT * FROM RCDHeatRatio WHERE ColdTemp IN (" & Join(aColdTemps, ",") _
                & ") AND ColdRH IN (" & Join(aColdRHs, ",") _
                & ") AND WarmTemp IN (" & Join(aWarmTemps, ",") _
                & ") AND WarmRH IN (" & Join(aWarmRHs, ",") & ")"
            RS = WorkingDatabase.Execute(SQL)
            nCount = 0
            Do Until RS.EOF
                dTemp1 = SafeCDbl(RS.Fields("ColdTemp"))
                dRH1 = SafeCDbl(RS.Fields("ColdRH"))
                dTemp2 = SafeCDbl(RS.Fields("WarmTemp"))
                dRH2 = SafeCDbl(RS.Fields("WarmRH"))
                dRatio = SafeCDbl(RS.Fields("HeatRatio"))
                If dRatio >= 0 Then
                    dTotal += IIf(dColdTempRange > 0, 1 - Math.Abs((dTemp1 - dColdTemp) / dColdTempRange), 1) _
                            * IIf(dColdRHRange > 0, 1 - Math.Abs((dRH1 - dColdRH) / dColdRHRange), 1) _
                            * IIf(dWarmTempRange > 0, 1 - Math.Abs((dTemp2 - dWarmTemp) / dWarmTempRange), 1) _
                            * IIf(dWarmRHRange > 0, 1 - Math.Abs((dRH2 - dWarmRH) / dWarmRHRange), 1) _
                            * dRatio
                    nCount += 1
                End If
                RS.MoveNext()
            Loop
            RS.Close()
            RS = Nothing

            If nCount > 0 Then
                ' The expected row count is the product of the four bracket sizes, from 1 up to
                ' 16.
                dTotal = dTotal * aColdTemps.GetLength(0) * aColdRHs.GetLength(0) * aWarmTemps.GetLength(0) * aWarmRHs.GetLength(0) / nCount
            End If

            LookupSensibleHeatRatio2 = dTotal
        End Function

        ''' <summary>
        ''' Formats with the invariant culture so the SQL IN lists always use a period as decimal
        ''' separator. The array needs at least one element, and GetBracket's result always has one
        ''' or two.
        ''' </summary>
        Private Function Join(ByVal dArray() As Double, Optional ByVal Delimiter As String = " ") As String
            Dim i As Integer
            Dim sResult As String = dArray(dArray.GetLowerBound(0)).ToString(CultureInfo.InvariantCulture)

            For i = dArray.GetLowerBound(0) + 1 To dArray.GetUpperBound(0)
                sResult = sResult & Delimiter & dArray(i).ToString(CultureInfo.InvariantCulture)
            Next

            Join = sResult
        End Function

        ''' <summary>
        ''' Scans the sorted distinct values of sField, keeping the largest at or below dValue and
        ''' the smallest at or above it. Two distinct bounds come back as a pair. Otherwise a single
        ''' value comes back: the exact match, the nearest table end when dValue is out of range, or
        ''' dValue itself when the table is empty. Example: with 30, 40 and 50 on file, 35 gives
        ''' {30, 40}, 40 gives {40} and 60 gives {50}, so lookups clamp at the table edges.
        ''' </summary>
        Private Function GetBracket(ByVal dValue As Double, ByVal sTable As String, ByVal sField As String, Optional ByVal sCrit As String = "") As Double()
            Dim dVal As Double
            Dim dHigh As Double
            Dim dLow As Double = Double.MinValue
            dHigh = Double.MaxValue
            Dim aResult() As Double
            Dim RS As Recordset
            Dim SQL As String = "SELECT DISTINCT " & sField & " FROM " & sTable

            If sCrit <> "" Then
                SQL = SQL & " WHERE " & sCrit
            End If
            SQL = SQL & " ORDER BY " & sField

            RS = WorkingDatabase.Execute(SQL)
            Do Until RS.EOF
                dVal = SafeCDbl(RS.Fields(0))
                If dVal > dLow And dVal <= dValue Then
                    dLow = dVal
                End If
                If dVal < dHigh And dVal >= dValue Then
                    dHigh = dVal
                End If
                RS.MoveNext()
            Loop
            RS.Close()
            RS = Nothing

            If Not dLow = Double.MinValue And Not dHigh = Double.MaxValue And Not dLow = dHigh Then
                ReDim aResult(1)
                aResult(0) = dLow
                aResult(1) = dHigh
            Else
                ReDim aResult(0)
                aResult(0) = IIf(Not dLow = Double.MinValue, dLow, IIf(Not dHigh = Double.MaxValue, dHigh, dValue))
            End If

            GetBracket = aResult
        End Function

    End Class

    ''' <summary>
    ''' Monthly series for one door: outside temperature and humidity, inside temperature, weekday,
    ''' Saturday and Sunday hours, openings, heater kW and stand-open time. OpHours and NonOpHours
    ''' turn the hour schedules into monthly totals using fixed month lengths. Storage uses
    ''' DataPerMonth rows keyed by ID, LineItem and a DataTypes code, with one column per month
    ''' name.
    ''' </summary>
    <Serializable()> Public Class DoorOperation
        ''' <summary>
        ''' Declared with upper bound 12, so each array has 13 elements. The loops in this class
        ''' only touch indices 0 to 11.
        ''' </summary>
        Private m_OutsideTemp(12) As Double
        Public Event OutsideTempChanged As EventHandler
        Private m_OutsideHumid(12) As Double
        Public Event OutsideHumidChanged As EventHandler
        Private m_InsideTemp(12) As Double
        Public Event InsideTempChanged As EventHandler
        Private m_HoursPerDay(12) As Double
        Public Event HoursPerDayChanged As EventHandler
        Private m_HoursPerSaturday(12) As Double
        Public Event HoursPerSaturdayChanged As EventHandler
        Private m_HoursPerSunday(12) As Double
        Public Event HoursPerSundayChanged As EventHandler
        Private m_OpeningsPerHour(12) As Integer
        ''' <summary>
        ''' Fixed month lengths, with February at 28, shared by all instances.
        ''' </summary>
        Private Shared m_DaysPerMonth() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Public Event OpeningsPerHourChanged As EventHandler
        Private m_VisHeaterKW(12) As Double
        Public Event VisHeaterKWChanged As EventHandler
        Private m_TimeDoorStandsOpen(12) As Double
        Public Event TimeDoorStandsOpenChanged As EventHandler

        ''' <summary>
        ''' English month name for index 0 to 11, formatted with the invariant culture so it matches
        ''' the DataPerMonth column names whatever the machine's locale. Index 0 gives January, and
        ''' any year would serve to build the date. Other indices throw ArgumentOutOfRangeException.
        ''' </summary>
        Public Shared ReadOnly Property Month(ByVal Idx As Integer) As String
            Get
                Dim dt As DateTime
                If Idx >= 0 And Idx < 12 Then
                    dt = New DateTime(1999, Idx + 1, 1)
                    Month = dt.ToString("MMMM", CultureInfo.InvariantCulture)
                Else
                    Throw New ArgumentOutOfRangeException("Idx", Idx, "Idx must be between 0 and 11")
                End If
            End Get
        End Property

        ''' <summary>
        ''' Default property: DoorDefinition's m_Operation(Idx) means this outside temperature.
        ''' </summary>
        Default Public Property OutsideTemp(ByVal Idx As Integer) As Double
            Get
                OutsideTemp = m_OutsideTemp(Idx)
            End Get
            Set(ByVal Value As Double)
                m_OutsideTemp(Idx) = Value
                RaiseEvent OutsideTempChanged(Me, New EventArgs())
            End Set
        End Property

        Property OutsideHumid(ByVal Idx As Integer) As Double
            Get
                OutsideHumid = m_OutsideHumid(Idx)
            End Get
            Set(ByVal Value As Double)
                m_OutsideHumid(Idx) = Value
                RaiseEvent OutsideHumidChanged(Me, New EventArgs)
            End Set
        End Property

        Property InsideTemp(ByVal Idx As Integer) As Double
            Get
                InsideTemp = m_InsideTemp(Idx)
            End Get
            Set(ByVal Value As Double)
                m_InsideTemp(Idx) = Value
                RaiseEvent InsideTempChanged(Me, New EventArgs)
            End Set
        End Property

        Property HoursPerDay(ByVal Idx As Integer) As Double
            Get
                HoursPerDay = m_HoursPerDay(Idx)
            End Get
            Set(ByVal Value As Double)
                m_HoursPerDay(Idx) = Value
                RaiseEvent HoursPerDayChanged(Me, New EventArgs)
            End Set
        End Property

        Property HoursPerSaturday(ByVal Idx As Integer) As Double
            Get
                HoursPerSaturday = m_HoursPerSaturday(Idx)
            End Get
            Set(ByVal Value As Double)
                m_HoursPerSaturday(Idx) = Value
                RaiseEvent HoursPerSaturdayChanged(Me, New EventArgs)
            End Set
        End Property

        Property HoursPerSunday(ByVal Idx As Integer) As Double
            Get
                HoursPerSunday = m_HoursPerSunday(Idx)
            End Get
            Set(ByVal Value As Double)
                m_HoursPerSunday(Idx) = Value
                RaiseEvent HoursPerSundayChanged(Me, New EventArgs)
            End Set
        End Property

        Property OpeningsPerHour(ByVal Idx As Integer) As Integer
            Get
                OpeningsPerHour = m_OpeningsPerHour(Idx)
            End Get
            Set(ByVal Value As Integer)
                m_OpeningsPerHour(Idx) = Value
                RaiseEvent OpeningsPerHourChanged(Me, New EventArgs)
            End Set
        End Property

        Property VisHeaterKW(ByVal Idx As Integer) As Double
            Get
                VisHeaterKW = m_VisHeaterKW(Idx)
            End Get
            Set(ByVal Value As Double)
                m_VisHeaterKW(Idx) = Value
                RaiseEvent VisHeaterKWChanged(Me, New EventArgs)
            End Set
        End Property

        ReadOnly Property HeaterToStorage(ByVal Idx As Integer) As Double
            Get
                ' Splits the month's heater kW 35% to storage and 65% to the dock, converted at
                ' 3413 Btu per hour per kW.
                Return m_VisHeaterKW(Idx) * 0.35 * 3413
            End Get
        End Property

        ReadOnly Property HeaterToDock(ByVal Idx As Integer) As Double
            Get
                Return m_VisHeaterKW(Idx) * 0.65 * 3413
            End Get
        End Property

        Property TimeDoorStandsOpen(ByVal Idx As Integer) As Double
            Get
                TimeDoorStandsOpen = m_TimeDoorStandsOpen(Idx)
            End Get
            Set(ByVal Value As Double)
                m_TimeDoorStandsOpen(Idx) = Value
                RaiseEvent TimeDoorStandsOpenChanged(Me, New EventArgs)
            End Set
        End Property

        ''' <summary>
        ''' Weeks in the month times weekly hours, counting five weekdays plus Saturday and Sunday.
        ''' Example: January with 10 weekday hours, 4 on Saturday and none on Sunday gives 31 / 7 *
        ''' 54, about 239.1 hours, leaving 744 - 239.1, about 504.9, non-op hours.
        ''' </summary>
        ReadOnly Property OpHours(ByVal Idx As Integer) As Double
            Get
                OpHours = m_DaysPerMonth(Idx) / 7 * (m_HoursPerDay(Idx) * 5 + m_HoursPerSaturday(Idx) + m_HoursPerSunday(Idx))
            End Get
        End Property

        ReadOnly Property NonOpHours(ByVal Idx As Integer) As Double
            Get
                NonOpHours = (m_DaysPerMonth(Idx) * 24) - OpHours(Idx)
            End Get
        End Property

        ReadOnly Property AnnualOpHours() As Double
            Get
                Dim i As Integer
                Dim hrs As Double = 0
                For i = 0 To 11
                    hrs += OpHours(i)
                Next
                AnnualOpHours = hrs
            End Get
        End Property

        ''' <summary>
        ''' DataID codes stored in DataPerMonth, so existing numbers must stay fixed. OPEN_TIME
        ''' holds the existing door's stand-open time and OPEN_TIME_POST the proposed door's.
        ''' </summary>
        Private Enum DataTypes
            OUTSIDE_TEMP = 67
            INSIDE_TEMP = 68
            HOURS_PER_DAY = 69
            DAYS_PER_WEEK = 70
            OPENINGS_PER_HOUR = 71
            VIS_HEATER_KW = 72
            OPEN_TIME = 73
            HOURS_PER_SATURDAY = 74
            HOURS_PER_SUNDAY = 75
            OPEN_TIME_POST = 76
            OUTSIDE_HUMID = 77
        End Enum

        ''' <summary>
        ''' Reads every DataPerMonth row for the line item and fills the matching series. Existing
        ''' and proposed operations both read the shared series; only the stand-open time depends on
        ''' bExisting. Humidity starts at 80 each month, so a line item without an OUTSIDE_HUMID row
        ''' still has values, while other series with no row keep what they held.
        ''' </summary>
        Public Sub LoadFromDB(ByVal ID As Integer, ByVal Idx As Integer, ByRef Conn As Connection, ByVal bExisting As Boolean)
            Dim mon As Integer
            For mon = 0 To 11
                m_OutsideHumid(mon) = 80
            Next
            Dim rsData As New Recordset
            rsData.Open("SELECT * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            Do Until rsData.EOF
                ' Any DataID not listed below is ignored.
                Select Case CInt(rsData.Fields("DataID").Value)
                    Case DataTypes.OUTSIDE_TEMP
                        LoadArray(rsData, m_OutsideTemp)
                    Case DataTypes.INSIDE_TEMP
                        LoadArray(rsData, m_InsideTemp)
                    Case DataTypes.HOURS_PER_DAY
                        LoadArray(rsData, m_HoursPerDay)
                    Case DataTypes.OPENINGS_PER_HOUR
                        LoadArray(rsData, m_OpeningsPerHour)
                    Case DataTypes.VIS_HEATER_KW
                        LoadArray(rsData, m_VisHeaterKW)
                    Case DataTypes.OPEN_TIME
                        If bExisting Then LoadArray(rsData, m_TimeDoorStandsOpen)
                    Case DataTypes.OPEN_TIME_POST
                        If Not bExisting Then LoadArray(rsData, m_TimeDoorStandsOpen)
                    Case DataTypes.HOURS_PER_SATURDAY
                        LoadArray(rsData, m_HoursPerSaturday)
                    Case DataTypes.HOURS_PER_SUNDAY
                        LoadArray(rsData, m_HoursPerSunday)
                    Case DataTypes.OUTSIDE_HUMID
                        LoadArray(rsData, m_OutsideHumid)
                End Select
                rsData.MoveNext()
            Loop
            rsData.Close()
        End Sub

        ''' <summary>
        ''' The existing operation deletes and then re-adds one row for each of its nine series. The
        ''' proposed operation replaces only OPEN_TIME_POST, so the shared series on file come from
        ''' the existing door's operation. Deleting first keeps a single row per series, which
        ''' matters because LoadFromDB lets a later row overwrite an earlier one.
        ''' </summary>
        Public Sub SaveToDB(ByVal ID As Integer, ByVal Idx As Integer, ByRef Conn As Connection, ByVal bExisting As Boolean)
            Dim rsData As Recordset

            If bExisting Then
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.OUTSIDE_TEMP)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.INSIDE_TEMP)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.HOURS_PER_DAY)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.OPENINGS_PER_HOUR)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.VIS_HEATER_KW)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.OPEN_TIME)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.HOURS_PER_SATURDAY)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.HOURS_PER_SUNDAY)
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.OUTSIDE_HUMID)

                rsData = New Recordset
                ' The recordset is opened only to add rows. Each AddNew and Update pair writes one
                ' DataID row with its twelve month columns.
                rsData.Open("SELECT * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.OUTSIDE_TEMP
                SaveArray(rsData, m_OutsideTemp)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.INSIDE_TEMP
                SaveArray(rsData, m_InsideTemp)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.HOURS_PER_DAY
                SaveArray(rsData, m_HoursPerDay)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.OPENINGS_PER_HOUR
                SaveArray(rsData, m_OpeningsPerHour)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.VIS_HEATER_KW
                SaveArray(rsData, m_VisHeaterKW)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.OPEN_TIME
                SaveArray(rsData, m_TimeDoorStandsOpen)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.HOURS_PER_SATURDAY
                SaveArray(rsData, m_HoursPerSaturday)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.HOURS_PER_SUNDAY
                SaveArray(rsData, m_HoursPerSunday)
                rsData.Update()

                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.OUTSIDE_HUMID
                SaveArray(rsData, m_OutsideHumid)
                rsData.Update()
                rsData.Close()

            Else
                Conn.Execute("DELETE * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx & " AND DataID=" & DataTypes.OPEN_TIME_POST)

                rsData = New Recordset
                rsData.Open("SELECT * FROM DataPerMonth WHERE ID=" & ID & " AND LineItem=" & Idx, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                rsData.AddNew()
                rsData.Fields("ID").Value = ID
                rsData.Fields("LineItem").Value = Idx
                rsData.Fields("DataID").Value = DataTypes.OPEN_TIME_POST
                SaveArray(rsData, m_TimeDoorStandsOpen)
                rsData.Update()
                rsData.Close()
            End If

        End Sub

        ''' <summary>
        ''' Writes months 0 to 11 to the columns named by Month. The Integer overload serves
        ''' OpeningsPerHour.
        ''' </summary>
        Private Sub SaveArray(ByRef rs As Recordset, ByVal ary() As Double)
            Dim i As Integer
            For i = 0 To 11
                rs.Fields(Month(i)).Value = ary(i)
            Next
        End Sub

        Private Sub SaveArray(ByRef rs As Recordset, ByVal ary() As Integer)
            Dim i As Integer
            For i = 0 To 11
                rs.Fields(Month(i)).Value = ary(i)
            Next
        End Sub

        ''' <summary>
        ''' The array parameter is ByVal, but arrays are reference types, so element writes land in
        ''' the caller's field. Values are converted implicitly from the column type.
        ''' </summary>
        Private Sub LoadArray(ByRef rs As Recordset, ByVal ary() As Double)
            Dim i As Integer
            For i = 0 To 11
                ary(i) = rs.Fields(Month(i)).Value
            Next
        End Sub

        Private Sub LoadArray(ByRef rs As Recordset, ByVal ary() As Integer)
            Dim i As Integer
            For i = 0 To 11
                ary(i) = rs.Fields(Month(i)).Value
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Custom formatter for composite formatting. A format string starting with ENUM, in any case
    ''' and after trimming, turns the DoorDefinition enums into display labels, and Parse turns
    ''' those labels back. Other values use their own formatting.
    ''' </summary>
    Public Class RCDoorsFormatter
        Implements IFormatProvider, ICustomFormatter

        ''' <summary>
        ''' Returns itself only when asked for ICustomFormatter, which is how composite formatting
        ''' finds Format.
        ''' </summary>
        Public Function GetFormat(ByVal formatType As Type) As Object Implements IFormatProvider.GetFormat
            If formatType Is GetType(ICustomFormatter) Then
                Return Me
            Else
                Return Nothing
            End If
        End Function

        Public Function Format(ByVal formatStr As String, ByVal arg As Object, ByVal formatProvider As IFormatProvider) As String Implements System.ICustomFormatter.Format
            ' An ENUM format whose argument is not one of these four enums, or is an undefined
            ' value of one, falls through to Return Nothing.
            If formatStr IsNot Nothing AndAlso formatStr.ToUpper.Trim.StartsWith("ENUM") _
                Then 'found a format string with enum in it (is not case sensitive!)
                If TypeOf arg Is DoorDefinition.EffUnits Then
                    Select Case CType(arg, DoorDefinition.EffUnits)
                        Case DoorDefinition.EffUnits.COP
                            Return "COP"
                        Case DoorDefinition.EffUnits.EER
                            Return "EER"
                        Case DoorDefinition.EffUnits.SEER
                            Return "SEER"
                        Case DoorDefinition.EffUnits.KW_PER_TON
                            Return "kW/Ton"
                    End Select
                ElseIf TypeOf arg Is DoorDefinition.OpeningType Then
                    Select Case CType(arg, DoorDefinition.OpeningType)
                        Case DoorDefinition.OpeningType.EXTERIOR_FROM_DOCK
                            Return "Outside from Loading Dock"
                        Case DoorDefinition.OpeningType.EXTERIOR_FROM_COOLER
                            Return "Outside from Cooler"
                        Case DoorDefinition.OpeningType.EXTERIOR_FROM_FREEZER
                            Return "Outside from Freezer"
                        Case DoorDefinition.OpeningType.DOCK_FROM_COOLER
                            Return "Conditioned Loading Dock from Cooler"
                        Case DoorDefinition.OpeningType.DOCK_FROM_FREEZER
                            Return "Conditioned Loading Dock from Freezer"
                        Case DoorDefinition.OpeningType.COOLER_FROM_FREEZER
                            Return "Cooler from Freezer"
                        Case DoorDefinition.OpeningType.UNC_DOCK_FROM_COOLER
                            Return "Unconditioned Loading Dock from Cooler"
                        Case DoorDefinition.OpeningType.UNC_DOCK_FROM_FREEZER
                            Return "Unconditioned Loading Dock from Freezer"
                    End Select
                ElseIf TypeOf arg Is DoorDefinition.CondenserTypes Then
                    Select Case CType(arg, DoorDefinition.CondenserTypes)
                        Case DoorDefinition.CondenserTypes.WATER_COOLED
                            Return "Water Cooled"
                        Case DoorDefinition.CondenserTypes.AIR_COOLED
                            Return "Air Cooled"
                        Case DoorDefinition.CondenserTypes.EVAPORATIVE_COOLED
                            Return "Evaporative Cooled"
                    End Select
                ElseIf TypeOf arg Is DoorDefinition.HeadTypes Then
                    Select Case CType(arg, DoorDefinition.HeadTypes)
                        Case DoorDefinition.HeadTypes.FIXED_PRESSURE_HEAD
                            Return "Fixed Pressure Head"
                        Case DoorDefinition.HeadTypes.FLOATINC_PRESSURE_HEAD
                            Return "Floating Pressure Head"
                    End Select
                End If
            ElseIf (TypeOf arg Is IFormattable) Then
                ' For non-ENUM formats the request passes to the argument's own formatting with
                ' the same provider.
                Return DirectCast(arg, IFormattable).ToString(formatStr, formatProvider)
            Else
                Return arg.ToString()
            End If
            Return Nothing
        End Function 'Format

        ''' <summary>
        ''' Inverse of Format's ENUM labels. Matching is exact and case-sensitive, so these strings
        ''' must stay identical to those in Format. An unknown label or enum type returns Nothing.
        ''' </summary>
        Public Shared Function Parse(ByVal enumType As Type, ByVal value As String) As Object
            If enumType Is GetType(DoorDefinition.EffUnits) Then
                Select Case value
                    Case "COP"
                        Return DoorDefinition.EffUnits.COP
                    Case "EER"
                        Return DoorDefinition.EffUnits.EER
                    Case "SEER"
                        Return DoorDefinition.EffUnits.SEER
                    Case "kW/Ton"
                        Return DoorDefinition.EffUnits.KW_PER_TON
                End Select
            ElseIf enumType Is GetType(DoorDefinition.OpeningType) Then
                Select Case value
                    Case "Outside from Loading Dock"
                        Return DoorDefinition.OpeningType.EXTERIOR_FROM_DOCK
                    Case "Outside from Cooler"
                        Return DoorDefinition.OpeningType.EXTERIOR_FROM_COOLER
                    Case "Outside from Freezer"
                        Return DoorDefinition.OpeningType.EXTERIOR_FROM_FREEZER
                    Case "Conditioned Loading Dock from Cooler"
                        Return DoorDefinition.OpeningType.DOCK_FROM_COOLER
                    Case "Conditioned Loading Dock from Freezer"
                        Return DoorDefinition.OpeningType.DOCK_FROM_FREEZER
                    Case "Cooler from Freezer"
                        Return DoorDefinition.OpeningType.COOLER_FROM_FREEZER
                    Case "Unconditioned Loading Dock from Cooler"
                        Return DoorDefinition.OpeningType.UNC_DOCK_FROM_COOLER
                    Case "Unconditioned Loading Dock from Freezer"
                        Return DoorDefinition.OpeningType.UNC_DOCK_FROM_FREEZER
                End Select
            ElseIf enumType Is GetType(DoorDefinition.CondenserTypes) Then
                Select Case value
                    Case "Water Cooled"
                        Return DoorDefinition.CondenserTypes.WATER_COOLED
                    Case "Air Cooled"
                        Return DoorDefinition.CondenserTypes.AIR_COOLED
                    Case "Evaporative Cooled"
                        Return DoorDefinition.CondenserTypes.EVAPORATIVE_COOLED
                End Select
            ElseIf enumType Is GetType(DoorDefinition.HeadTypes) Then
                Select Case value
                    Case "Fixed Pressure Head"
                        Return DoorDefinition.HeadTypes.FIXED_PRESSURE_HEAD
                    Case "Floating Pressure Head"
                        Return DoorDefinition.HeadTypes.FLOATINC_PRESSURE_HEAD
                End Select
            End If
            Return Nothing
        End Function

    End Class

#End Region

End Module
