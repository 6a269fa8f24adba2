Option Explicit On
Imports EngageAPI.Base
Imports EngageAPI.Stages

''' <summary>
''' One building project in the engine: its paths, its stages and the measure it is opened for.
''' </summary>
Public Class BuildingProject

    ''' <summary>
    ''' Values line up with the calling program's utility numbers.
    ''' </summary>
    Public Enum Utility
        Unknown = 0
        ElectricityGas = 1
    End Enum

    ''' <summary>
    ''' The three strings are kept as given and only combined into engine paths by
    ''' InitBuildingProject, which always appends a backslash, so AppDir and ProjectPath should come
    ''' without a trailing one.
    ''' </summary>
    Private m_ProgramVersion As String
    Private m_AppDir As String
    Private m_ProjectPath As String
    ''' <summary>
    ''' Engine data passed to every API call below; its path fields are set only by
    ''' InitBuildingProject or by a caller through ProjectData.
    ''' </summary>
    Private m_ProjectData As Interop.D2LSPC_ProjectData
    Private m_Specifications As BuildingSpecifications
    Private m_Seasons As BuildingSeasons
    Private m_Operations As BuildingOperations
    Private m_MeasureSpecs As BuildingMeasureSpecs

    ''' <summary>
    ''' A new project holds Unknown (0) until a caller sets this.
    ''' </summary>
    Public Property UtilityID As Utility
    Public Property ActiveMeasureID As Measures.MeasureID
    ''' <summary>
    ''' Written by HVS_HEAir_XEquip.Validate; each validation of any unit overwrites it.
    ''' </summary>
    Public Property HasEarlyRetirement As Boolean

    Public Sub New(ByVal ProgramVersion As String, ByVal AppDir As String, ByVal ProjectPath As String)
        m_ProgramVersion = ProgramVersion
        m_AppDir = AppDir
        m_ProjectPath = ProjectPath
        ' Each stage object gets this project as its owner, so all four exist before a caller can
        ' reach them through the read-only properties below.
        m_Specifications = New BuildingSpecifications(Me)
        m_Seasons = New BuildingSeasons(Me)
        m_Operations = New BuildingOperations(Me)
        m_MeasureSpecs = New BuildingMeasureSpecs(Me)
    End Sub

    Public Property ProjectData() As Interop.D2LSPC_ProjectData
        Get
            Return m_ProjectData
        End Get
        Set(ByVal value As Interop.D2LSPC_ProjectData)
            m_ProjectData = value
        End Set
    End Property

    ''' <summary>
    ''' Colour of the engine's progress dialog (a VB RGB value).
    ''' </summary>
    Public Property BackColor() As Integer
        Get
            ' Read and written directly on the engine data, so a colour set here is part of what
            ' InitBuildingProject passes to API.InitProject, which leaves this field alone.
            Return m_ProjectData.dwProgressDlgColor
        End Get
        Set(ByVal value As Integer)
            m_ProjectData.dwProgressDlgColor = value
        End Set
    End Property

    Public ReadOnly Property Specifications() As BuildingSpecifications
        Get
            Return m_Specifications
        End Get
    End Property

    Public ReadOnly Property Seasons() As BuildingSeasons
        Get
            Return m_Seasons
        End Get
    End Property

    Public ReadOnly Property Operations() As BuildingOperations
        Get
            Return m_Operations
        End Get
    End Property

    Public ReadOnly Property MeasureSpecs() As BuildingMeasureSpecs
        Get
            Return m_MeasureSpecs
        End Get
    End Property

    ''' <summary>
    ''' Opens the project ProjectPath\ProjectName in the engine; a project file
    ''' ProjectName.spc08 already in that folder is loaded by the engine.
    ''' </summary>
    Public Sub InitBuildingProject(ByVal ProjectName As String)
        ' Example: ProjectPath C:\Work and ProjectName Shop give the folder C:\Work\Shop and,
        ' below, the project file C:\Work\Shop\Shop.spc08.
        Dim ProjectDir As String = m_ProjectPath & "\" & ProjectName
        With m_ProjectData
            .sProjectName = ProjectName
            .sProgVer = m_ProgramVersion
            .sApplicationPath = m_AppDir & "\"
            .sBDBasePathAndFile = m_AppDir & "\BDBase\BDBase.bin"
            ' No user-defaults file is named; the field is set to an empty string.
            .sBDBUserDfltsPathAndFile = ""
            .sBDBRulePathAndFile = m_AppDir & "\BDBase\Rules.bin"
            .sStdD2Dir = m_AppDir & "\DOE-2\"
            .sStdD2UserLibPathAndFile = m_AppDir & "\DOE-2\eQ_Lib.dat"
            .sRfgD2Dir = m_AppDir & "\DOE-2R\"
            .sRfgD2UserLibPathAndFile = m_AppDir & "\DOE-2R\eQ_Lib.dat"
            .sPrototypePath = m_AppDir & "\Prototypes\"
            .sWeatherPath = m_AppDir & "\Weather\"
            .sCustomRateDir = m_AppDir & "\Rates\"
            .sProcessingPath = ProjectDir & "\"
            .sProjectPathAndFile = ProjectDir & "\" & ProjectName & ".spc08"
            .sLogPathAndFile = ProjectDir & "\Measure Processing Log.txt"
            .sCSVPathAndFile = ProjectDir & "\Measure Processing.csv"
            .sProgressDlgCaption = "hide"
        End With
        ' Runs only after every field above is set, so the engine receives the complete structure
        ' in one call.
        API.InitProject(m_ProjectData)
    End Sub

    Public Sub LoadBuildingPrototype()
        ' Passes the same structure, so it relies on the paths that InitBuildingProject filled in.
        API.LoadPrototype(m_ProjectData)
    End Sub

    Public Sub WriteProjectFile()
        ' Only the project file path is passed; before InitBuildingProject it holds whatever
        ' m_ProjectData already contained.
        API.WriteProjectFile(m_ProjectData.sProjectPathAndFile)
    End Sub

End Class
