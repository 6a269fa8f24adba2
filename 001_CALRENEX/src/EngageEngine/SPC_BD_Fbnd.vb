' Input structures for the window SHGC and cool-roof measures. SHGCInputs holds two window groups,
' each with an orientation, baseline and proposed data sources, U-factors and SHGC values, plus
' per-orientation areas. Because SHGCOrientation is a flag set, one group can cover several sides,
' for example EAST Or WEST = 12.
Namespace EngageEngine
    Public Structure SHGCInputs
        Dim iHVACType As Integer ' SHGCHVAC Enumeration HVAC
        Dim iBuildingTypeExt As SHGCBuildingType     ' Building Type
        Dim iOrientation1 As SHGCOrientation
        Dim iBaselineDataSource1 As SHGCDataSource
        Dim fBaselineUFactor1 As Single
        Dim fBaselineSHGC1 As Single
        Dim iProposedDataSource1 As SHGCDataSource
        Dim fProposedUFactor1 As Single
        Dim fProposedSHGC1 As Single
        Dim iOrientation2 As SHGCOrientation
        Dim iBaselineDataSource2 As SHGCDataSource
        Dim fBaselineUFactor2 As Single
        Dim fBaselineSHGC2 As Single
        Dim iProposedDataSource2 As SHGCDataSource
        Dim fProposedUFactor2 As Single
        Dim fProposedSHGC2 As Single
        ''' <summary>
        ''' Stored on its own; nothing here keeps it equal to the sum of the eight orientation
        ''' areas.
        ''' </summary>
        Dim iTotalArea As Integer ' total window area

        Dim iNorthArea1 As Integer
        Dim iSouthArea1 As Integer
        Dim iEastArea1 As Integer
        Dim iWestArea1 As Integer

        Dim iNorthArea2 As Integer
        Dim iSouthArea2 As Integer
        Dim iEastArea2 As Integer
        Dim iWestArea2 As Integer

    End Structure

    ''' <summary>
    ''' Uses the same building-type enum as SHGCInputs.
    ''' </summary>
    Public Structure CoolRoofInputs
        Dim iHVACType As Integer '        Cool Roof Measure Number
        Dim iBuildingTypeExt As SHGCBuildingType '     Building Type
        Dim fRoofArea As Single
        Dim fExistingIE As Single
        Dim fExistingSR As Single
        Dim fProposedIE As Single
        Dim fProposedSR As Single
    End Structure
End Namespace
