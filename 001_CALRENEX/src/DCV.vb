' Estimates demand-controlled ventilation savings by looking up before and after kW and kWh
' figures in the DCVDef table, keyed by the site's weather zone, economy cycle, equipment
' efficiency and building type. DCVMeasure owns a DCVData instance that it saves to and loads from
' the DCVMeasure table by ID. CalcSavings drives CalDCVSaving, which uses a DCVDef row that
' matches the building area exactly, or else interpolates between two bracketing table areas.
' GetArea picks those two areas, and two GetHiLoValue calls then fill the Lo and Hi fields, so
' GetArea must run first. The rounded figures go into Results, while DCVData raises a change event
' on every property set.
Imports ADODB

<Serializable()> Public Class DCVMeasure

    ''' <summary>
    ''' Created up front so Site and the database methods have an object to work on until a caller
    ''' replaces it.
    ''' </summary>
    Dim m_Site As New DCVData
    ''' <summary>
    ''' m_Ex* hold the DCVDef "Before" values and m_Pr* the "After" values; CalcSavings copies them
    ''' into the baseline and proposed results.
    ''' </summary>
    Dim m_ExkW As Double
    Dim m_PrkW As Double
    Dim m_ExkWh As Double
    Dim m_PrkWh As Double

    ''' <summary>
    ''' The lower and upper DCVDef areas around the site's area, set by GetArea; if none of its
    ''' branches match, they keep their earlier values.
    ''' </summary>
    Dim m_Area1 As Double
    Dim m_Area2 As Double

    ''' <summary>
    ''' The four table values at m_Area1 (Lo*) and m_Area2 (Hi*), filled by GetHiLoValue; a query
    ''' with no rows leaves them unchanged.
    ''' </summary>
    Dim LokW As Double
    Dim HikW As Double
    Dim AfterLokW As Double
    Dim AfterHikW As Double
    Dim LokWh As Double
    Dim HikWh As Double
    Dim AfterLokWh As Double
    Dim AfterHikWh As Double

    <NonSerialized()> Public Results As CalcResults.CALC_RESULTS

    Public Property Site() As DCVData
        Set(ByVal value As DCVData)
            m_Site = value
        End Set
        Get
            Site = m_Site
        End Get
    End Property

    ''' <summary>
    ''' Opens the row with a pessimistic lock, adds it if it is missing, then overwrites its fields
    ''' from m_Site; Serial and WeatherZone are not written, and LoadFromDatabase rebuilds
    ''' WeatherZone from the city.
    ''' </summary>
    Public Sub SaveToDatabase(ByVal iID As Integer, ByVal DBConn As Connection)
        Dim rs As New ADODB.Recordset
        Dim strSQL As String

        strSQL = "SELECT * FROM DCVMeasure WHERE ID =" & iID
        rs.Open(strSQL, DBConn, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        ' With no row for this ID, AddNew plus the ID field makes rs.Update insert a new record
        ' instead of changing one.
        If rs.EOF Then
            'New Records
            rs.AddNew()
            rs.Fields("ID").Value = iID
        End If


        With m_Site
            rs.Fields("Manufacturer").Value = .Manufacturer
            rs.Fields("ModelNum").Value = .Model
            rs.Fields("CityZone").Value = .City
            rs.Fields("EconomyCycle").Value = .IsEconomy
            rs.Fields("EquipmentEffcy").Value = .Efficiency
            rs.Fields("BuildingType").Value = .BldgType
            rs.Fields("BuildingArea").Value = .BldgArea
        End With
        rs.Update()
        rs.Close()
    End Sub

    ''' <summary>
    ''' Uses WorkingDatabase when DBConn is Nothing; when no row exists, m_Site keeps whatever
    ''' values it already had.
    ''' </summary>
    Public Sub LoadFromDatabase(ByVal ID As Integer, ByRef DBConn As Connection)
        Dim rs As Recordset
        Dim strSQL As String

        strSQL = "SELECT * FROM DCVMeasure WHERE ID=" & ID
        If DBConn Is Nothing Then
            rs = WorkingDatabase.Execute(strSQL)
        Else
            rs = DBConn.Execute(strSQL)
        End If

        If rs.EOF Then
            'No Records
            Exit Sub
        End If

        With m_Site
            .Manufacturer = rs.Fields("Manufacturer").Value
            .Model = rs.Fields("ModelNum").Value
            .City = rs.Fields("CityZone").Value
            ' The zone is the lookup result plus one, so a lookup that yields -1 stores zone 0; a
            ' ZoneID of 3 gives WeatherZone 4, the value the DCVDef queries compare.
            .WeatherZone = LookupIntegerField("ZoneID", "WeatherZone", "ID=" & .City, -1) + 1
            .IsEconomy = rs.Fields("EconomyCycle").Value
            .Efficiency = rs.Fields("EquipmentEffcy").Value
            .BldgType = rs.Fields("BuildingType").Value
            .BldgArea = rs.Fields("BuildingArea").Value
        End With

        rs.Close()
    End Sub

    ''' <summary>
    ''' Because of On Error Resume Next, a failed query does not stop the calculation; it runs on
    ''' with whatever values the fields already hold.
    ''' </summary>
    Public Sub CalDCVSaving()
        On Error Resume Next
        Dim dblBldgArea As Double
        dblBldgArea = m_Site.BldgArea

        ' A zero or negative area skips every lookup and sets all four values to zero.
        If dblBldgArea > 0 Then

            ' An exact DCVDef match sets the four values inside isBldgAreaExist, so no
            ' interpolation is needed.
            If isBldgAreaExist(dblBldgArea) = True Then Exit Sub

            Call GetArea(dblBldgArea)
            Dim Area1 As Double
            Dim Area2 As Double
            Dim dblTemp As Double
            Area1 = m_Area1
            Area2 = m_Area2

            ' The False call fills the Lo* fields from Area1 and the True call fills the Hi*
            ' fields from Area2, matching how the formulas below pair them.
            Call GetHiLoValue(" AND [Bldg Area]=" & Area1, False)
            Call GetHiLoValue(" AND [Bldg Area]=" & Area2, True)

            ' Linear interpolation: with Area1 5000, Area2 10000, area 7500, LokW 2 and HikW 4,
            ' the result is 2 + 2500*2/5000 = 3. When GetArea chose the end pair, the same formula
            ' extrapolates, and negative results are clamped to 0.
            dblTemp = LokW + (dblBldgArea - Area1) * (HikW - LokW) / (Area2 - Area1)
            If dblTemp > 0 Then m_ExkW = dblTemp Else m_ExkW = 0

            dblTemp = AfterLokW + (dblBldgArea - Area1) * (AfterHikW - AfterLokW) / (Area2 - Area1)
            If dblTemp > 0 Then m_PrkW = dblTemp Else m_PrkW = 0

            dblTemp = LokWh + (dblBldgArea - Area1) * (HikWh - LokWh) / (Area2 - Area1)
            If dblTemp > 0 Then m_ExkWh = dblTemp Else m_ExkWh = 0

            dblTemp = AfterLokWh + (dblBldgArea - Area1) * (AfterHikWh - AfterLokWh) / (Area2 - Area1)
            If dblTemp > 0 Then m_PrkWh = dblTemp Else m_PrkWh = 0
        Else
            m_ExkW = 0
            m_PrkW = 0
            m_ExkWh = 0
            m_PrkWh = 0
        End If
    End Sub

    ''' <summary>
    ''' Both helpers that query DCVDef filter on the same site attributes; BldgType minus 1 is what
    ''' is compared to [Bldg Types], and the caller's clause picks the area. Only the first returned
    ''' row is read.
    ''' </summary>
    Public Sub GetHiLoValue(ByVal sWithBldgArea As String, ByVal isHi As Boolean)

        Dim rslt As Recordset
        Dim stSQL As String

        On Error Resume Next
        stSQL = "SELECT [Before kW], [After kW], [Before kWh], [After kWh] FROM DCVDef"
        stSQL = stSQL & " WHERE [WeatherZone]=" & m_Site.WeatherZone & " AND [Economy Cycle]=" & m_Site.IsEconomy
        stSQL = stSQL & " AND [Equip Efficiency]=" & m_Site.Efficiency & " AND [Bldg Types]=" & m_Site.BldgType - 1
        stSQL = stSQL & sWithBldgArea
        rslt = WorkingDatabase.Execute(stSQL)
        If Not rslt.EOF Then
            ' isHi decides whether the row fills the upper (Hi*) or lower (Lo*) set that
            ' CalDCVSaving interpolates between.
            If isHi = True Then
                HikW = rslt.Fields(0).Value
                AfterHikW = rslt.Fields(1).Value
                HikWh = rslt.Fields(2).Value
                AfterHikWh = rslt.Fields(3).Value
            Else
                LokW = rslt.Fields(0).Value
                AfterLokW = rslt.Fields(1).Value
                LokWh = rslt.Fields(2).Value
                AfterLokWh = rslt.Fields(3).Value
            End If
        End If
        rslt = Nothing

    End Sub

    Public Function isBldgAreaExist(ByVal dblBldgArea As Double) As Boolean
        On Error Resume Next
        Dim stSQL As String
        Dim rs As Recordset
        stSQL = "SELECT * FROM DCVDef"
        stSQL = stSQL & " WHERE [WeatherZone]=" & m_Site.WeatherZone & " AND [Economy Cycle]=" & m_Site.IsEconomy
        stSQL = stSQL & " AND [Equip Efficiency]=" & m_Site.Efficiency & " AND [Bldg Types]=" & m_Site.BldgType - 1
        stSQL = stSQL & " AND [Bldg Area]=" & dblBldgArea
        rs = WorkingDatabase.Execute(stSQL)
        If rs.EOF = False Then
            m_ExkW = rs.Fields("Before kW").Value
            m_PrkW = rs.Fields("After kW").Value
            m_ExkWh = rs.Fields("Before kWh").Value
            m_PrkWh = rs.Fields("After kWh").Value
            isBldgAreaExist = True
            Exit Function
        Else
            isBldgAreaExist = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Collects the distinct DCVDef areas for this site's filters in the order the query returns
    ''' them (the array has slots 0 to 3) and picks the pair that brackets inputArea.
    ''' </summary>
    Public Sub GetArea(ByVal inputArea As Double)
        Dim n As Integer
        Dim stSQL As String
        Dim rs As Recordset
        Dim Area(3) As Double

        On Error Resume Next
        n = 0
        stSQL = "SELECT [Bldg Area] FROM DCVDef"
        stSQL = stSQL & " WHERE [WeatherZone]=" & m_Site.WeatherZone & " AND [Economy Cycle]=" & m_Site.IsEconomy
        stSQL = stSQL & " AND [Equip Efficiency]=" & m_Site.Efficiency & " AND [Bldg Types]=" & m_Site.BldgType - 1
        stSQL = stSQL & " GROUP BY [Bldg Area]"
        rs = WorkingDatabase.Execute(stSQL)
        Do While rs.EOF = False
            Area.SetValue(CDbl(rs.Fields(0).Value), n)
            n = n + 1
            rs.MoveNext()
        Loop
        rs = Nothing
        ' Example with areas 5000, 10000, 20000, 40000: input 3000 takes the first pair (5000,
        ' 10000); 15000 takes 10000 and 20000; 50000, with n = 4, takes 20000 and 40000. An input
        ' equal to a table area is already handled by isBldgAreaExist.
        If Area.GetValue(0) > inputArea Then
            m_Area1 = Area.GetValue(0)
            m_Area2 = Area.GetValue(1)
        ElseIf Area.GetValue(0) < inputArea And Area.GetValue(1) > inputArea Then
            m_Area1 = Area.GetValue(0)
            m_Area2 = Area.GetValue(1)
        ElseIf Area.GetValue(1) < inputArea And Area.GetValue(2) > inputArea Then
            m_Area1 = Area.GetValue(1)
            m_Area2 = Area.GetValue(2)
        ElseIf Area.GetValue(2) < inputArea And Area.GetValue(3) > inputArea Then
            m_Area1 = Area.GetValue(2)
            m_Area2 = Area.GetValue(3)
        ElseIf Area.GetValue(n - 1) < inputArea Then
            m_Area1 = Area.GetValue(n - 2)
            m_Area2 = Area.GetValue(n - 1)
        End If
    End Sub

    ''' <summary>
    ''' Therms and hour modification are always zero here; only electric savings are reported.
    ''' </summary>
    Public Sub CalcSavings()
        Call CalDCVSaving()

        Results.dBaselineTherms = 0
        Results.dProposedTherms = 0
        Results.dBaselineHourMod = 0

        ' Figures are copied only when before kWh is at least after kWh, so a measure that would
        ' raise use reports all zeros. kW rounds to one decimal and kWh to a whole number: 12345.6
        ' and 10000.2 become 12346 and 10000.
        If m_ExkWh >= m_PrkWh Then
            Results.dBaselineKW = System.Math.Round(m_ExkW, 1)
            Results.dBaselineKWH = System.Math.Round(m_ExkWh)
            Results.dProposedKW = System.Math.Round(m_PrkW, 1)
            Results.dProposedKWH = System.Math.Round(m_PrkWh)
        Else
            Results.dBaselineKW = 0
            Results.dBaselineKWH = 0
            Results.dProposedKW = 0
            Results.dProposedKWH = 0
        End If
    End Sub
End Class

''' <summary>
''' Holds the site inputs for DCVMeasure. Each setter raises its Changed event even when the value
''' is the same.
''' </summary>
<Serializable()> Public Class DCVData

    Enum BldgTypes
        SCHOOL
        RETAIL
        RESTAURANT
        SMALLOFFICE
    End Enum
    ''' <summary>
    ''' DCVMeasure puts these values into SQL as numbers, so NO and YES are compared to [Economy
    ''' Cycle] as 0 and 1.
    ''' </summary>
    Enum EconomyTypes
        NO
        YES
    End Enum
    Enum EfficiencyTypes
        LOW
        MEDIUM
        HIGH
    End Enum

    Dim m_Manufacturer As String
    Dim m_Model As String
    Dim m_Serial As String
    Dim m_City As Integer
    Dim m_WeatherZone As Integer
    Dim m_Economy As EconomyTypes
    Dim m_Efficiency As EfficiencyTypes
    ''' <summary>
    ''' Stored as a plain Integer, not as BldgTypes; the DCVDef queries subtract 1 before comparing
    ''' it to [Bldg Types].
    ''' </summary>
    Dim m_BldgType As Integer
    Dim m_BldgArea As Double


    Public Event ManufacturerChanged As EventHandler
    Public Event ModelChanged As EventHandler
    Public Event SerialChanged As EventHandler
    Public Event CityChanged As EventHandler
    Public Event WeatherZoneChanged As EventHandler
    Public Event IsEconomyChanged As EventHandler
    Public Event EfficiencyChanged As EventHandler
    Public Event BldgTypeChanged As EventHandler
    Public Event BldgAreaChanged As EventHandler

    Public Property Manufacturer() As String
        Set(ByVal Value As String)
            m_Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New EventArgs())
        End Set
        Get
            ' A string field that was never set reads back as an empty string, so SaveToDatabase
            ' never writes Nothing for it.
            If Not IsNothing(m_Manufacturer) Then
                Manufacturer = m_Manufacturer
            Else
                Manufacturer = ""
            End If
        End Get
    End Property

    Public Property Model() As String
        Set(ByVal Value As String)
            m_Model = Value
            RaiseEvent ModelChanged(Me, New EventArgs())
        End Set
        Get
            If Not IsNothing(m_Model) Then
                Model = m_Model
            Else
                Model = ""
            End If
        End Get
    End Property

    Public Property Serial() As String
        Set(ByVal Value As String)
            m_Serial = Value
            RaiseEvent SerialChanged(Me, New EventArgs())
        End Set
        Get
            If Not IsNothing(m_Serial) Then
                Serial = m_Serial
            Else
                Serial = ""
            End If
        End Get
    End Property

    Public Property City() As Integer
        Set(ByVal Value As Integer)
            m_City = Value
            RaiseEvent CityChanged(Me, New EventArgs())
        End Set
        Get
            City = m_City
        End Get
    End Property

    Public Property WeatherZone() As Integer
        Set(ByVal Value As Integer)
            m_WeatherZone = Value
            RaiseEvent WeatherZoneChanged(Me, New EventArgs())
        End Set
        Get
            WeatherZone = m_WeatherZone
        End Get
    End Property

    Public Property IsEconomy() As EconomyTypes
        Set(ByVal Value As EconomyTypes)
            m_Economy = Value
            RaiseEvent IsEconomyChanged(Me, New EventArgs())
        End Set
        Get
            IsEconomy = m_Economy
        End Get
    End Property

    Public Property Efficiency() As EfficiencyTypes
        Set(ByVal Value As EfficiencyTypes)
            m_Efficiency = Value
            RaiseEvent EfficiencyChanged(Me, New EventArgs())
        End Set
        Get
            Efficiency = m_Efficiency
        End Get
    End Property

    Public Property BldgType() As Integer
        Set(ByVal Value As Integer)
            m_BldgType = Value
            RaiseEvent BldgTypeChanged(Me, New EventArgs())
        End Set
        Get
            BldgType = m_BldgType
        End Get
    End Property

    Public Property BldgArea() As Double
        Set(ByVal Value As Double)
            m_BldgArea = Value
            RaiseEvent BldgAreaChanged(Me, New EventArgs())
        End Set
        Get
            BldgArea = m_BldgArea
        End Get
    End Property


End Class
