' Presents a building-specifications stage whose building type, vintage and HVAC prototype lists
' are narrowed to the entries compatible with one measure ID. The two-argument constructor chains
' to the one-argument one, records the measure ID, then fills each list from the working database.
' Each loader clears the stage list's allowed values, puts a placeholder with ID 0 first, and
' appends the query rows. It then assigns the list back through its property so the setter reloads
' the control's data source. The stage lists themselves are held by the base class through
' m_Stage.
Option Strict Off
Option Explicit On 

Imports EngageAPI
Imports System.Data.SqlClient
Public Class SPCBuildingSpecifications

    ''' <summary>
    ''' Measure ID that each loader puts into its WHERE clause; it stays 0 when only the
    ''' one-argument constructor is used, and then no lists are loaded.
    ''' </summary>
    Private m_EngageMeasureID As Integer

    Public Sub New(ByRef Project As BuildingProject)
        MyBase.New(Project)
        InitializeComponent()
        ' Panel1 is hidden for both constructors, because the two-argument constructor chains
        ' through this one.
        Me.Panel1.Hide()

    End Sub

    Public Sub New(ByRef Project As BuildingProject, ByRef EngageMeasureID As Integer)
        Me.New(Project)
        ' Must be set before the three loaders run, since each query reads it.
        m_EngageMeasureID = EngageMeasureID

        LoadBuildingTypes()
        LoadVintage()
        LoadHVACTypes()

    End Sub

    ''' <summary>
    ''' Shadows hides the base member of the same name; setting it replaces the allowed list and
    ''' calls LoadDataSource(True) so the control shows the new values.
    ''' </summary>
    Public Shadows Property AllowedBuildingTypes() As Data.DataValuesList
        Get
            Return MyBase.m_Stage.ListBuildingType.AllowedDataValuesList
        End Get
        Set(ByVal RHS As Data.DataValuesList)
            m_Stage.ListBuildingType.AllowedDataValuesList = RHS
            m_Stage.ListBuildingType.LoadDataSource(True)
        End Set
    End Property 

    ''' <summary>
    ''' Same pattern as AllowedBuildingTypes, for the vintage list.
    ''' </summary>
    Public Shadows Property AllowedVintages() As Data.DataValuesList
        Get
            Return MyBase.m_Stage.ListVintage.AllowedDataValuesList
        End Get
        Set(ByVal RHS As Data.DataValuesList)
            m_Stage.ListVintage.AllowedDataValuesList = RHS
            m_Stage.ListVintage.LoadDataSource(True)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as AllowedBuildingTypes, for the HVAC prototype list.
    ''' </summary>
    Public Shadows Property AllowedHVACSystems() As Data.DataValuesList
        Get
            Return MyBase.m_Stage.ListHVACSystem.AllowedDataValuesList
        End Get
        Set(ByVal RHS As Data.DataValuesList)
            m_Stage.ListHVACSystem.AllowedDataValuesList = RHS
            m_Stage.ListHVACSystem.LoadDataSource(True)

        End Set
    End Property

    Public Overrides Function ToString() As String
        Return "Building Specifications"
    End Function

    ''' <summary>
    ''' Returning Nothing reports that no activity comes before this stage.
    ''' </summary>
    Public Overrides ReadOnly Property PreviousActivity() As EngageAPI.UserControls.Activity
        Get
            Return Nothing
        End Get
    End Property
    Private Sub LoadBuildingTypes()
        With MyBase.m_Stage.ListBuildingType.AllowedDataValuesList

            .Clear()

            ' DISTINCT merges the several compatibility rows that share a building type; with no
            ' ORDER BY, the row order is whatever the database returns.
            Dim querystring As String = "SELECT DISTINCT bt.ID,bt.BuildingType " & _
                                " FROM EngageLookupMeasureCompatibility mb, " & _
                                "EngageLookupBuildingType bt " & _
                                " WHERE  mb.BuildingTypeID = bt.ID " & _
                                "AND mb.ID =" & m_EngageMeasureID

            Dim BuildingTypeRS As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute(querystring)

            ' The placeholder always comes first, so two matching building types give a
            ' three-entry list with ID 0 at index 0.
            .Add(New Data.DataValues(0, "--- Select Building Type ---"))
            While Not BuildingTypeRS.EOF
                .Add(New Data.DataValues(CInt(BuildingTypeRS.Fields("ID").Value), CStr(BuildingTypeRS.Fields("BuildingType").Value)))
                BuildingTypeRS.MoveNext()
            End While
            BuildingTypeRS.Close()
        End With
        ' Assigning the same list through the property runs its setter, which reloads the list's
        ' data source.
        Me.AllowedBuildingTypes = m_Stage.ListBuildingType.AllowedDataValuesList
    End Sub
    Private Sub LoadVintage()
        With MyBase.m_Stage.ListVintage.AllowedDataValuesList

            .Clear()

            ' A vintage is listed only when a compatibility row for this measure matches both a
            ' building type and that vintage; rows are sorted by vintage ID.
            Dim querystring As String = "SELECT DISTINCT v.ID, v.Vintage " & _
                                " FROM EngageLookupMeasureCompatibility mb, " & _
                                "EngageLookupBuildingType bt, EngageLookupVintage v " & _
                                " WHERE  mb.BuildingTypeID = bt.ID AND mb.VintageID = v.ID  AND mb.ID = " & m_EngageMeasureID & _
                                " ORDER BY v.ID"

            Dim VintageRS As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute(querystring)
            .Add(New Data.DataValues(0, "--- Select Vintage ---"))
            While Not VintageRS.EOF
                .Add(New Data.DataValues(CInt(VintageRS.Fields("ID").Value), CStr(VintageRS.Fields("Vintage").Value)))
                VintageRS.MoveNext()
            End While
            VintageRS.Close()
        End With
        Me.AllowedVintages = m_Stage.ListVintage.AllowedDataValuesList
    End Sub
    Private Sub LoadHVACTypes()
        With MyBase.m_Stage.ListHVACSystem.AllowedDataValuesList

            .Clear()

            ' An HVAC prototype is listed only when its compatibility row's building type, vintage
            ' and prototype IDs all match lookup rows; rows are sorted by prototype ID.
            Dim querystring As String = "SELECT DISTINCT hp.ID,hp.HVACPrototype" & _
                                " FROM EngageLookupMeasureCompatibility mb," & _
                                "EngageLookupBuildingType bt,EngageLookupVintage v,EngageLookupHVACPrototype hp" & _
                                " WHERE mb.BuildingTypeID = bt.ID AND mb.VintageID = v.ID" & _
                                " AND mb.HVACPrototypeID = hp.ID AND mb.ID = " & m_EngageMeasureID & _
                                " ORDER BY hp.ID"

            Dim HVACRS As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute(querystring)
            ' The Finally block closes the recordset even if adding an entry or converting a field
            ' throws.
            Try
                .Add(New Data.DataValues(0, "--- Select HVAC Prototype ---"))
                While Not HVACRS.EOF
                    .Add(New Data.DataValues(CInt(HVACRS.Fields("ID").Value), CStr(HVACRS.Fields("HVACPrototype").Value)))
                    HVACRS.MoveNext()
                End While
            Finally
                HVACRS.Close()
            End Try
        End With
        Me.AllowedHVACSystems = m_Stage.ListHVACSystem.AllowedDataValuesList
    End Sub
End Class
