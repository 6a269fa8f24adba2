''' <summary>
''' Holds the data of a low-SHGC window measure and moves it to and from the measure tables.
''' LowSHGCWindowsMeasure keeps building type, HVAC system type, total window area, a two-by-two
''' grid of WindowProperties and window areas by type and direction; the form fills these fields and
''' calls SaveToDatabase, and LoadFromDatabase fills them back. Loading and saving go through
''' base-class helpers, with detail values carried in DetailArr indexed by field and then the two
''' grid indexes, while the total area is written to the class table by a separate statement. The
''' enums name the grid and direction indexes.
''' </summary>
Public Class LowSHGCWindowsMeasureFuncs
''' <summary>
''' Existing and proposed names share index values, so EXISTING1 and PROPOSED1 both name slot 0, and
''' the two type-2 names both name slot 1. NUM_WINDOW_TYPES is the slot count, not a slot.
''' </summary>
Enum WindowType
    NUM_WINDOW_TYPES = 2
    EXISTING1 = 0
    PROPOSED1 = 0
    EXISTING2 = 1
    PROPOSED2 = 1
End Enum

''' <summary>
''' Second index of Windows and of each window's direction flags. NUM_DIRECTION_TYPES counts the
''' four directions and is not itself a direction.
''' </summary>
Enum DirectionType
    NUM_DIRECTION_TYPES = 4
    NORTH = 0
    SOUTH = 1
    EAST = 2
    WEST = 3
End Enum


Public Class LowSHGCWindowsMeasure
    Inherits MeasureBase

#Region "Fields and Properties"
    Private Const CLASS_MEASURE_NAME As String = "LOW SHGC WINDOWS"
    Private Const CLASS_MEASURE_TABLE As String = "EngageLowSHGCWindows"
    Private Const CLASS_MEASURE_DETAIL As String = "EngageLowSHGCWindowsDetail"
    Private Const CLASS_METER_ID As Integer = 1200 'Electric Metering is Correct
    Private Shared c_CalcMethod As GlobalVars.CalcMethod = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS
    Private Shared c_MeasureType As GlobalVars.MeasureType = GlobalVars.MeasureType.LOW_SHGC_WINDOWS

    ''' <summary>
    ''' The rebate amount is the proposed measure cost, so reading or setting one reads or sets the
    ''' other.
    ''' </summary>
    Public Overrides Property RebateCurrentMeasure() As Double
        Get
            Return (ProposedMeasureCost)
        End Get
        Set(ByVal value As Double)
            ProposedMeasureCost = value
        End Set
    End Property

    'Unit Properties

    Public BuildingTypeID As Integer
    ''' <summary>
    ''' Set by the form's building-type handler: 11 for convenience stores, 1 or 2 for the office
    ''' public area depending on the user's answer, and 0 otherwise.
    ''' </summary>
    Public BuildingTypeExt As Integer
    Public HVACSystemTypeID As Integer
    Public TotalWindowArea As Double

    ''' <summary>
    ''' The first index is existing (0) or proposed (1) and the second is window type 1 (0) or 2
    ''' (1), as the form uses it. All four entries are created in the constructor.
    ''' </summary>
    Public WindowProperties(1, 1) As WindowProperties

    ''' <summary>
    ''' Area for each window type (0 or 1) and DirectionType (0 to 3).
    ''' </summary>
    Public Windows(1, 3) As Double

#End Region

#Region "New Constructers"
    ''' <summary>
    ''' Creates all four WindowProperties entries so that the form and LoadFromDatabase can write
    ''' into them without null checks.
    ''' </summary>
    Public Sub New()
        Dim [cType] As Integer
        Dim cDir As Integer
        For [cType] = 0 To 1
            For cDir = 0 To 1
                WindowProperties([cType], cDir) = New WindowProperties
            Next
        Next

        RebatableCostAdjustmentReason = "Adjusted Cost Used"

        eQuestIO = New LowSHGCWindows_eQuest_IO
    End Sub
#End Region

#Region "Database Access Methods"
    ' Loads measure information from the database into this object
    '   Protected over-ride on base method
    Public Overrides Function LoadFromDatabase(ByRef iMeasureID As Integer) As Boolean
        Dim iCurType As Integer
        Dim iCurDir As Integer
        'Perform the load using base class method
        LoadFromDatabase = LoadFromDatabaseBase(iMeasureID, CLASS_MEASURE_TABLE)
        ' The class fields are read only when the base load succeeds; otherwise the function
        ' returns False and every field keeps its current value.
        If LoadFromDatabase = True Then
            'Perform additional actions related to loading from the class measure table
            BuildingTypeID = SavedSimpleField
            HVACSystemTypeID = CInt(GetSavedClassField("HVAC_SYS_TYPE_ID"))
            TotalWindowArea = CDbl(GetSavedClassField("TOT_WINDOW_AREA"))

            For iCurType = 0 To 1
                For iCurDir = 0 To 1
                    ' DetailArr rows hold, in order: 0 the performance index, 1 the U-factor, 2
                    ' the SHGC, and 3 to 6 the north, south, east and west flags. SaveToDatabase
                    ' fills the same layout.
                    WindowProperties(iCurType, iCurDir).PerformanceDataIndex = CInt(DetailArr(0, iCurType, iCurDir))
                    WindowProperties(iCurType, iCurDir).Ufactor = CDbl(DetailArr(1, iCurType, iCurDir))
                    WindowProperties(iCurType, iCurDir).SHGC = CDbl(DetailArr(2, iCurType, iCurDir))
                    WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.NORTH) = DetailArr(3, iCurType, iCurDir)
                    WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.SOUTH) = DetailArr(4, iCurType, iCurDir)
                    WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.EAST) = DetailArr(5, iCurType, iCurDir)
                    WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.WEST) = DetailArr(6, iCurType, iCurDir)
                Next
            Next


            'Retrieve the window areas
            For d = 0 To 1 ' Directions (NSEW)
                For t = 0 To 1 'Existing and Proposed Types
                    Windows(t, d) = 0
                Next t
            Next d
        End If

    End Function

    ' Saves all measure data to the measure database tables, based on internal structure
    Public Overrides Sub SaveToDatabase(ByRef iMeasureID As Integer)
        ' Saves in three steps: the base row with BuildingTypeID, the detail rows from DetailArr,
        ' and then TOT_WINDOW_AREA by a direct UPDATE. The UPDATE changes nothing unless a row
        ' with this ID exists in the class table, so it runs after the base save.
        Dim iCurType As Integer
        Dim iCurDir As Integer
        'Perform the save-to-database using base method
        SaveToDatabaseBase(iMeasureID, CLASS_MEASURE_TABLE, BuildingTypeID)
        'Perform additional tasks related to saving to the class measure table.
        ReDim DetailArr(6, 1, 1)
        ' DetailArr has just been redimensioned to seven fields by two by two, which discards
        ' earlier contents, and is filled here in the layout LoadFromDatabase reads.
        For iCurType = 0 To 1
            For iCurDir = 0 To 1
                DetailArr(0, iCurType, iCurDir) = WindowProperties(iCurType, iCurDir).PerformanceDataIndex
                DetailArr(1, iCurType, iCurDir) = WindowProperties(iCurType, iCurDir).Ufactor
                DetailArr(2, iCurType, iCurDir) = WindowProperties(iCurType, iCurDir).SHGC
                DetailArr(3, iCurType, iCurDir) = WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.NORTH)
                DetailArr(4, iCurType, iCurDir) = WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.SOUTH)
                DetailArr(5, iCurType, iCurDir) = WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.EAST)
                DetailArr(6, iCurType, iCurDir) = WindowProperties(iCurType, iCurDir).PropDirections(DirectionType.WEST)
            Next
        Next
        SaveToDatabaseDXFN(iMeasureID, CLASS_MEASURE_DETAIL, 2, 2)

        WorkingDatabase.Execute("UPDATE " & CLASS_MEASURE_TABLE & " SET TOT_WINDOW_AREA=" & _
                                TotalWindowArea & " WHERE ID = " & iMeasureID)

    End Sub

    ''' <summary>
    ''' Returns the items AllowableShells gives for this project-sponsor and site, passing this
    ''' measure's name as the only allowed type.
    ''' </summary>
    Public Overrides Function LoadList(ByVal iProjSponID As Integer, ByVal iSiteID As Integer) As XArray.ItemInfo()
        Dim sAllowedMeasTypes(0) As String
        Dim typeItems() As ItemInfo
        sAllowedMeasTypes(0) = CLASS_MEASURE_NAME
        typeItems = AllowableShells(CLASS_MEASURE_NAME, iProjSponID, iSiteID, sAllowedMeasTypes)

        Return (typeItems)

    End Function
#End Region

#Region "Calculations"
    Public Overrides Sub Calculate()

    End Sub
#End Region

    Public Function CalculateWindowArea(ByVal t As Integer) As Double
    End Function

    ''' <summary>
    ''' Replaces the calculation method that all instances share.
    ''' </summary>
    Private Shared Sub SetCalcMethod(ByVal cMeth As GlobalVars.CalcMethod)
        c_CalcMethod = cMeth
    End Sub


#Region "eQuest Access Methods"

#End Region



End Class

End Class
