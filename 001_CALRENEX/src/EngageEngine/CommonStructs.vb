' Enumerations and a progress record used by measure analysis. SHGCOrientation is a bit-flag set
' whose sides combine with Or, for example NORTH Or EAST = 5. MsrProgress carries a cancel flag, a
' percent complete and a step text marshaled as an 80-character inline buffer.
Namespace EngageEngine
#Region "MeasureAnalyzer Structures"
    Public Enum SHGCDataSource As Integer
        NFRC = 1
        MANUFACTURER = 2
    End Enum

    Public Enum SHGCBuildingType As Integer
        OTHER = 0
        HOTEL_PUBLIC_AREAS = 1
        HOTEL_GUEST_ROOMS = 2
        UNIVERSITY_DORMITORY = 11
    End Enum

    <System.Flags()> Public Enum SHGCOrientation As Integer
        NONE = 0
        NORTH = 1
        SOUTH = 2
        EAST = 4
        WEST = 8
    End Enum

    Public Structure MsrProgress
        Dim iCancelAnalysis As Integer
        Dim iPercentComplete As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=80)> Public sCurrentStep As String
    End Structure
#End Region    ' MeasureAnalyzer Structures
End Namespace
