Option Strict Off
Option Explicit On 

Public Class ItemizedMeasureInfo
  
  Friend MeasType As GlobalVars.MeasureType
  Public MeasureIndex As Integer
  Public MeasureName As String
  Public MeasureDesc As String
  Public UnitDesc As String
  Public UnitsDesc As String
  Public UnitPrice As Double
  Public EnergySavings As Double
  Public DemandReduction As Double
  Public ThermSavings As Double
  Public Quantity As Integer
  Public Incentive As Double
  Public TotalCost As Double
  
  Friend Sub FromPrescribedMeasureItem(ByRef info As PrescribedMeasuresFuncs.PrescribedMeasureItem)
    MeasType = info.MeasureTypeID
    MeasureIndex = info.MeasureIndex
    MeasureName = info.MeasureName
    MeasureDesc = info.MeasureDesc
    UnitDesc = info.UnitDesc
    UnitsDesc = info.UnitsDesc
    UnitPrice = info.UnitPrice
    EnergySavings = info.EnergySavings
    DemandReduction = info.DemandReduction
    ThermSavings = info.ThermSavings
    Quantity = info.Quantity
    Incentive = info.Incentive
    TotalCost = info.TotalCost
  End Sub
  
  Friend Sub ToPrescribedMeasureItem(ByRef info As PrescribedMeasuresFuncs.PrescribedMeasureItem)
    info.MeasureTypeID = MeasType
    info.MeasureIndex = MeasureIndex
    info.MeasureName = MeasureName
    info.MeasureDesc = MeasureDesc
    info.UnitDesc = UnitDesc
    info.UnitsDesc = UnitsDesc
    info.UnitPrice = UnitPrice
    info.EnergySavings = EnergySavings
    info.DemandReduction = DemandReduction
    info.ThermSavings = ThermSavings
    info.Quantity = Quantity
    info.Incentive = Incentive
    info.TotalCost = TotalCost
  End Sub
  
  ''' <summary>
  ''' Fills this object from the PrescribedMeasureDetail row that matches both ID and LineItem, so
  ''' one object represents one line of one record. If no row exists, every field is reset to the
  ''' general defaults, so values from an earlier load do not carry over.
  ''' </summary>
  Public Sub LoadFromDB(ByVal ID As Integer, ByVal LineItem As Integer, ByRef Conn As ADODB.Connection)
    Dim sSQL As String
    Dim rs As ADODB.Recordset
    
    sSQL = "SELECT * FROM PrescribedMeasureDetail WHERE ID=" & ID & " AND LineItem=" & LineItem
    
    rs = Conn.Execute(sSQL)
    
    ' An EOF right after the query means no row matched. The defaults set MeasureIndex to 0, which
    ' SaveToDB reads as an empty line, so loading a missing line and then saving it leaves the
    ' table unchanged.
    If rs.EOF Then
      ' General default measure information
      MeasType = GlobalVars.MeasureType.TYPE_GENERAL
      MeasureIndex = 0
      MeasureName = ""
      MeasureDesc = ""
      UnitPrice = 0.0#
      UnitDesc = ""
      UnitsDesc = ""
      EnergySavings = 0.0#
      DemandReduction = 0.0#
      ThermSavings = 0.0#
      Quantity = 0
      Incentive = 0.0#
      TotalCost = 0.0#
    Else
      ' Several column names differ from the field names: Name feeds MeasureName, kWhSavings feeds
      ' EnergySavings, PeakDemandReduction feeds DemandReduction and ThermsSavings feeds
      ' ThermSavings. Any rename has to be matched in SaveToDB.
      MeasType = Utils.SafeCInt(rs.Fields("MeasureTypeID"))
      MeasureIndex = Utils.SafeCInt(rs.Fields("MeasureIndex"))
      MeasureName = Utils.SafeCStr(rs.Fields("Name"))
      UnitPrice = Utils.SafeCDbl(rs.Fields("UnitPrice"))
      UnitDesc = Utils.SafeCStr(rs.Fields("UnitDesc"))
      UnitsDesc = Utils.SafeCStr(rs.Fields("UnitsDesc"))
      EnergySavings = Utils.SafeCDbl(rs.Fields("kWhSavings"))
      DemandReduction = Utils.SafeCDbl(rs.Fields("PeakDemandReduction"))
      ThermSavings = Utils.SafeCDbl(rs.Fields("ThermsSavings"))
      Quantity = Utils.SafeCInt(rs.Fields("Quantity"))
      Incentive = Utils.SafeCDbl(rs.Fields("Incentive"))
      TotalCost = Utils.SafeCDbl(rs.Fields("TotalCost"))
    End If
    rs.Close()
  End Sub
  
  ''' <summary>
  ''' Writes this line back to the row keyed by ID and LineItem. A MeasureIndex of 0 deletes any
  ''' existing row. Any other value inserts the row or updates it in place. The dynamic cursor with
  ''' pessimistic locking opens the recordset so it can be edited.
  ''' </summary>
  Public Sub SaveToDB(ByVal ID As Integer, ByVal LineItem As Integer, ByRef Conn As ADODB.Connection)
    Dim rs As ADODB.Recordset
    Dim recsaffect As Short
    
    rs = New ADODB.Recordset
    Call rs.Open("SELECT * FROM PrescribedMeasureDetail WHERE ID=" & ID & " AND LineItem=" & LineItem, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
    
    If MeasureIndex = 0 Then
      If Not rs.EOF Then
        Call rs.Delete(ADODB.AffectEnum.adAffectCurrent)
      End If
    Else
      ' ID and LineItem are set only when a new row is added. An existing row keeps its key and
      ' has only its data columns overwritten.
      If rs.EOF Then
        rs.AddNew()
        rs.Fields("ID").Value = ID
        rs.Fields("LineItem").Value = LineItem
      End If
      
      rs.Fields("MeasureTypeID").Value = MeasType
      rs.Fields("MeasureIndex").Value = MeasureIndex
      rs.Fields("Name").Value = MeasureName
      rs.Fields("UnitPrice").Value = UnitPrice
      rs.Fields("UnitDesc").Value = UnitDesc
      rs.Fields("UnitsDesc").Value = UnitsDesc
      rs.Fields("PeakDemandReduction").Value = DemandReduction
      rs.Fields("kWhSavings").Value = EnergySavings
      rs.Fields("ThermsSavings").Value = ThermSavings
      rs.Fields("Quantity").Value = Quantity
      rs.Fields("Incentive").Value = Incentive
      rs.Fields("TotalCost").Value = TotalCost
      
      ' A single Update call commits either the new row from AddNew or the edits to the current
      ' row.
      rs.Update()
      recsaffect = recsaffect + 1
    End If
    
    rs.Close()
  End Sub
End Class

''' <summary>
''' Keeps one record per project site in m_Items. The index used by the indexed properties is the
''' record's zero-based position in that list. SaveToDB stores each record under LineItem equal to
''' that position plus one.
''' </summary>
Public Class PeakLightingControls
  
  ''' <summary>
  ''' Each instance is one site's control counts with derived totals. Changing any of the three
  ''' counts recomputes TotalIncentive and SavedKWH from the shared per-unit rates.
  ''' </summary>
  Private Class PeakLightingControlsRec
    
    Private m_SiteID As Integer
    Public Event SiteIDChanged As EventHandler
    Private m_Enabled As Boolean
    Public Event EnabledChanged As EventHandler
    Private m_Type1Count As Integer
    Public Event Type1CountChanged As EventHandler
    Private m_Type2Count As Integer
    Public Event Type2CountChanged As EventHandler
    Private m_Type3Count As Integer
    Public Event Type3CountChanged As EventHandler
    Private m_SavedKWH As Double
    Public Event SavedKWHChanged As EventHandler
    Private m_TotalIncentive As Double
    Public Event TotalIncentiveChanged As EventHandler
    
    Public Property SiteID() As Integer
      Get
        SiteID = m_SiteID
      End Get
      Set(ByVal Value As Integer)
        
        m_SiteID = Value
        RaiseEvent SiteIDChanged(Me, New EventArgs)
      End Set
    End Property
    
    Public Property Enabled() As Boolean
      Get
        Enabled = m_Enabled
      End Get
      Set(ByVal Value As Boolean)
        
        m_Enabled = Value
        RaiseEvent EnabledChanged(Me, New EventArgs)
      End Set
    End Property
    
    ''' <summary>
    ''' The setter recomputes the totals through the property setters. As a result,
    ''' TotalIncentiveChanged and then SavedKWHChanged fire before Type1CountChanged. The same order
    ''' holds for Type2Count and Type3Count.
    ''' </summary>
    Public Property Type1Count() As Integer
      Get
        Type1Count = m_Type1Count
      End Get
      Set(ByVal Value As Integer)
        
        m_Type1Count = Value
        
        UpdateIncent()
        UpdateSavings()
        
        RaiseEvent Type1CountChanged(Me, New EventArgs)
      End Set
    End Property
    
    Public Property Type2Count() As Integer
      Get
        Type2Count = m_Type2Count
      End Get
      Set(ByVal Value As Integer)
        
        m_Type2Count = Value
        
        UpdateIncent()
        UpdateSavings()
        
        RaiseEvent Type2CountChanged(Me, New EventArgs)
      End Set
    End Property
    
    Public Property Type3Count() As Integer
      Get
        Type3Count = m_Type3Count
      End Get
      Set(ByVal Value As Integer)
        
        m_Type3Count = Value
        
        UpdateIncent()
        UpdateSavings()
        
        RaiseEvent Type3CountChanged(Me, New EventArgs)
      End Set
    End Property
    
    ''' <summary>
    ''' SavedKWH can be set directly, but the next change to any count replaces it with the computed
    ''' value. TotalIncentive behaves the same way.
    ''' </summary>
    Public Property SavedKWH() As Double
      Get
        SavedKWH = m_SavedKWH
      End Get
      Set(ByVal Value As Double)
        m_SavedKWH = Value
        RaiseEvent SavedKWHChanged(Me, New EventArgs)
      End Set
    End Property
    
    Public Property TotalIncentive() As Double
      Get
        TotalIncentive = m_TotalIncentive
      End Get
      Set(ByVal Value As Double)
        m_TotalIncentive = Value
        RaiseEvent TotalIncentiveChanged(Me, New EventArgs)
      End Set
    End Property
    
    ''' <summary>
    ''' Writes the backing fields directly, so no events fire and nothing is recomputed. The stored
    ''' SavedKWH and TotalIncentive are kept exactly as saved. Enabled becomes True only when the
    ''' column holds 1.
    ''' </summary>
    Public Sub LoadFromRS(ByRef rs As ADODB.Recordset)
      m_SiteID = Utils.SafeCInt(rs.Fields("SiteID"))
      m_Enabled = Utils.SafeCInt(rs.Fields("Enabled")) = 1
      m_Type1Count = Utils.SafeCInt(rs.Fields("Type1Count"))
      m_Type2Count = Utils.SafeCInt(rs.Fields("Type2Count"))
      m_Type3Count = Utils.SafeCInt(rs.Fields("Type3Count"))
      m_SavedKWH = Utils.SafeCDbl(rs.Fields("SavedKWH"))
      m_TotalIncentive = Utils.SafeCDbl(rs.Fields("TotalIncentive"))
    End Sub
    
    ''' <summary>
    ''' The caller must already have positioned rs on a row, either through AddNew or on an existing
    ''' row, and must call Update afterwards. Enabled is stored as 1 or 0, which LoadFromRS reads
    ''' back.
    ''' </summary>
    Public Sub SaveToRS(ByRef rs As ADODB.Recordset)
      rs.Fields("SiteID").Value = m_SiteID
      rs.Fields("Enabled").Value = IIf(m_Enabled, 1, 0)
      rs.Fields("Type1Count").Value = m_Type1Count
      rs.Fields("Type2Count").Value = m_Type2Count
      rs.Fields("Type3Count").Value = m_Type3Count
      rs.Fields("SavedKWH").Value = m_SavedKWH
      rs.Fields("TotalIncentive").Value = m_TotalIncentive
    End Sub
    
    ''' <summary>
    ''' Example: Type1Count 2, Type2Count 1 and Type3Count 0 give 2*16.5 + 1*44 = 77.
    ''' </summary>
    Private Sub UpdateIncent()
      TotalIncentive = m_Type1Count * TYPE1RATE + m_Type2Count * TYPE2RATE + m_Type3Count * TYPE3RATE
    End Sub
    
    ''' <summary>
    ''' Using the same counts, 2*416.965 + 1*1428.925 = 2262.855. Because TYPE3KWH is 0, type 3
    ''' counts add to the incentive but never to SavedKWH.
    ''' </summary>
    Private Sub UpdateSavings()
      SavedKWH = m_Type1Count * TYPE1KWH + m_Type2Count * TYPE2KWH + m_Type3Count * TYPE3KWH
    End Sub
    
  End Class
  
  ''' <summary>
  ''' The order of m_Items fixes each record's index and its LineItem number.
  ''' </summary>
  Private m_Items As ArrayList
  Public Event NumSitesChanged As EventHandler
  
  ''' <summary>
  ''' These Shared per-unit values are used by every record when it recomputes its totals.
  ''' </summary>
  Private Shared TYPE1RATE As Double = 16.5
  Private Shared TYPE2RATE As Double = 44
  Private Shared TYPE3RATE As Double = 44
  Private Shared TYPE1KWH As Double = 416.965
  Private Shared TYPE2KWH As Double = 1428.925
  Private Shared TYPE3KWH As Double = 0
  
  Public Sub New()
    MyBase.New()
    m_Items = New ArrayList
  End Sub
  
  ''' <summary>
  ''' Rebuilds the list in two passes. The first pass adds one record per ProjectSite row, in query
  ''' order. The second pass sets each record's Enabled flag to True if at least one
  ''' PeakLightingDetail row under a Measure at that site has HasOccupancySensor=1. The list is
  ''' cleared first, so repeated calls do not duplicate sites.
  ''' </summary>
  Public Sub CreateFromProject(ByVal ProjID As Integer, ByRef Conn As ADODB.Connection)
    Dim rs As ADODB.Recordset
    Dim pl As PeakLightingControlsRec
    
    rs = Conn.Execute("SELECT * FROM ProjectSite WHERE ProjectID=" & ProjID)
    
    m_Items.Clear()
    While Not rs.EOF
      pl = New PeakLightingControlsRec
      ' Only SiteID is set here, so the counts stay at 0 and both totals stay at 0 until details
      ' are loaded.
      pl.SiteID = Utils.SafeCInt(rs.Fields("SiteID"))
      m_Items.Add(pl)
      rs.MoveNext()
    End While
    
    rs.Close()
    
    ' The first recordset is closed before this loop reuses rs for one query per site.
    For Each pl In m_Items
      rs = Conn.Execute("SELECT pld.* FROM PeakLightingDetail pld, Measure m WHERE m.ID=pld.ID AND m.SiteID=" & pl.SiteID & " AND pld.HasOccupancySensor=1")
      If Not rs.EOF Then
        pl.Enabled = True
      Else
        pl.Enabled = False
      End If
      rs.Close()
    Next pl
  End Sub
  
  ''' <summary>
  ''' Setting NumSites pads the list with blank records (SiteID 0, all counts 0) or trims records
  ''' from the end. NumSitesChanged is raised even when the count does not change.
  ''' </summary>
  Public Property NumSites() As Integer
    Get
      
      NumSites = m_Items.Count
    End Get
    Set(ByVal Value As Integer)
      
      If m_Items.Count < Value Then
        While m_Items.Count < Value
          m_Items.Add(New PeakLightingControlsRec)
        End While
      ElseIf m_Items.Count > Value Then
        While m_Items.Count > Value
          m_Items.RemoveAt(m_Items.Count - 1)
        End While
      End If
      
      RaiseEvent NumSitesChanged(Me, New EventArgs)
    End Set
  End Property
  
  ''' <summary>
  ''' This is the Default property, so obj(i) returns the SiteID of record i. An index outside 0 to
  ''' NumSites-1 makes the ArrayList throw.
  ''' </summary>
  Default Public Property SiteID(ByVal index As Integer) As Integer
    Get
      
      SiteID = CType(m_Items.Item(index), PeakLightingControlsRec).SiteID
    End Get
    Set(ByVal Value As Integer)
      
      CType(m_Items.Item(index), PeakLightingControlsRec).SiteID = Value
    End Set
  End Property
  Public ReadOnly Property Sites(ByVal index As Integer) As Integer
    Get
      Sites = SiteID(index)
    End Get
  End Property
  
  Public Property Enabled(ByVal index As Integer) As Boolean
    Get
      
      Enabled = CType(m_Items.Item(index), PeakLightingControlsRec).Enabled
    End Get
    Set(ByVal Value As Boolean)
      
      CType(m_Items.Item(index), PeakLightingControlsRec).Enabled = Value
    End Set
  End Property
  
  ''' <summary>
  ''' Setting a count through this property triggers that record's recomputation and change events,
  ''' so the matching SavedKWH and TotalIncentive values change as well.
  ''' </summary>
  Public Property Type1Count(ByVal index As Integer) As Integer
    Get
      
      Type1Count = CType(m_Items.Item(index), PeakLightingControlsRec).Type1Count
    End Get
    Set(ByVal Value As Integer)
      
      CType(m_Items.Item(index), PeakLightingControlsRec).Type1Count = Value
    End Set
  End Property
  
  Public Property Type2Count(ByVal index As Integer) As Integer
    Get
      
      Type2Count = CType(m_Items.Item(index), PeakLightingControlsRec).Type2Count
    End Get
    Set(ByVal Value As Integer)
      
      CType(m_Items.Item(index), PeakLightingControlsRec).Type2Count = Value
    End Set
  End Property
  
  Public Property Type3Count(ByVal index As Integer) As Integer
    Get
      
      Type3Count = CType(m_Items.Item(index), PeakLightingControlsRec).Type3Count
    End Get
    Set(ByVal Value As Integer)
      
      CType(m_Items.Item(index), PeakLightingControlsRec).Type3Count = Value
    End Set
  End Property
  
  ''' <summary>
  ''' A value set here lasts only until that record's next count change.
  ''' </summary>
  Public Property SavedKWH(ByVal index As Integer) As Double
    Get
      
      SavedKWH = CType(m_Items.Item(index), PeakLightingControlsRec).SavedKWH
    End Get
    Set(ByVal Value As Double)
      
      CType(m_Items.Item(index), PeakLightingControlsRec).SavedKWH = Value
    End Set
  End Property
  
  Public Property TotalIncentive(ByVal index As Integer) As Double
    Get
      
      TotalIncentive = CType(m_Items.Item(index), PeakLightingControlsRec).TotalIncentive
    End Get
    Set(ByVal Value As Double)
      
      CType(m_Items.Item(index), PeakLightingControlsRec).TotalIncentive = Value
    End Set
  End Property
  
  ''' <summary>
  ''' Rebuilds the site list from the project, then overlays each site's stored row, matched by ID
  ''' and SiteID. Sites without a stored row keep zero counts. One Recordset object is opened and
  ''' closed once per site.
  ''' </summary>
  Public Sub LoadFromDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
    Dim rs As ADODB.Recordset
    Dim pl As PeakLightingControlsRec
    Dim isAvailable As Boolean
    
    ' Get a list of the sites with peak lighting measures...
    Call CreateFromProject(ID, Conn)
    
    rs = New ADODB.Recordset
    For Each pl In m_Items
      rs.Open("SELECT * FROM PeakLightingControlDetail WHERE ID=" & ID & " AND SiteID=" & pl.SiteID, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
      If Not rs.EOF Then
        ' Don't allow the LoadFromRS to over-write the available state
        isAvailable = pl.Enabled
        ' LoadFromRS would replace Enabled with the stored flag. Restoring the value right after
        ' it keeps the sensor state that CreateFromProject just computed.
        pl.LoadFromRS(rs)
        pl.Enabled = isAvailable
      End If
      rs.Close()
    Next pl
  End Sub
  
  ''' <summary>
  ''' Saves every record under LineItem = index + 1. Example: with 3 records, rows with LineItem
  ''' above 3 are deleted first, so a shrunken list leaves no extra rows, and then rows 1, 2 and 3
  ''' are updated or inserted.
  ''' </summary>
  Public Sub SaveToDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
    Dim rs As ADODB.Recordset
    Dim pl As PeakLightingControlsRec
    Dim i As Integer
    
    Conn.Execute("DELETE * FROM PeakLightingControlDetail WHERE ID=" & ID & " AND LineItem > " & m_Items.Count)
    
    rs = New ADODB.Recordset
    For i = 0 To m_Items.Count - 1
      pl = CType(m_Items.Item(i), PeakLightingControlsRec)
      rs.Open("SELECT * FROM PeakLightingControlDetail WHERE ID=" & ID & " AND LineItem=" & i + 1, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
      ' Only a missing row needs its ID and LineItem keys set. An existing row is overwritten in
      ' place by SaveToRS.
      If rs.EOF Then
        rs.AddNew()
        rs.Fields("ID").Value = ID
        rs.Fields("LineItem").Value = i + 1
      End If
      
      pl.SaveToRS(rs)
      rs.Update()
      rs.Close()
    Next i
  End Sub
  
End Class
