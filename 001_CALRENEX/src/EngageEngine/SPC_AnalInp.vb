' Fixed-layout structures that carry measure-analysis settings in and results out across a native
' interop boundary. Each ByValTStr string is marshaled as an inline buffer of SizeConst
' characters, holding SizeConst minus one characters plus a terminator. Each ByValArray is
' marshaled as an inline array, so every structure has a fixed byte size. Structures default to
' sequential layout, so field order and sizes form the contract with the unmanaged side:
' reordering, retyping or resizing a field shifts every later field. MsrAnalInps and SPCAnalInps
' are Friend, while MsrAnalRes is Public.
Namespace EngageEngine
#Region "Meausre Analyzer Structures"

#Region " Structure: MsrAnalInps "
    ''' <summary>
    ''' Run setup: program version, database, ruleset, prototype, weather, log and output locations,
    ''' followed by Integer selections and flags that each marshal as 32 bits.
    ''' </summary>
    Friend Structure MsrAnalInps
        ' Output variables on report 1

        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)> Public sProgVer As String
        ''' <summary>
        ''' Path-and-file fields use 260 characters, the Windows MAX_PATH limit, while
        ''' directory-only fields use 256; a longer string is cut to fit when marshaled.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sBDBasePathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sBDBUserDfltsPathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sBDBRulePathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sStdD2Dir As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sStdD2UserLibPathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sStdD2RulesetPathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Public sStdD2RulesetVersion As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sRfgD2Dir As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sRfgD2UserLibPathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sRfgD2RulesetPathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Public sRfgD2RulesetVersion As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sPrototypePath As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sWeatherPath As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sCustomRateDir As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sLogPathAndFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sCSVPathAndFile As String
        ' used to communicate back to Windows App what message to show in progress dialog
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Public sProgressDlgCaption As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sProcessingPath As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public sHourlyCSVPathAndFile As String

        Public iMeasureAnalysisType As Integer ' analysis type ... other values used to convey analysis mode with new simulation engine

        Public iAnalDOE2Ver As Integer
        Public iRegion As Integer ' see RegionEnumeration for possible values.  user-selected region number.
        Public iBuildingType As Integer ' see PrototypeEnumeration for possible values.  user-selected prototype type.
        Public iVintage As Integer ' vintage of newly constructed PrototypeVintages enumeration, used currently only by Windows interface
        Public iAllowHVACResize As Integer
        Public iMeasure As Integer ' which retrofit measure the user is selecting

        ''' <summary>
        ''' Plain Integer flags, each taking a 4-byte slot in the layout.
        ''' </summary>
        Public iRptCodeBaseline As Integer
        Public iSizingRunReqd As Integer
        Public iHVACSizesSpecified As Integer
        Public iResizeAllHVAC As Integer
        Public iCodeBaselineFlag As Integer
        Public iSimulateMeasure As Integer ' flag indicating whether or not to simulate the measure

        Public iStorageOption As Integer ' not used in MeasureAnalyzer.  Used with MsrHdwrCost.dll

        Public iNumErrors As Integer ' number of errors that we have encountered - this is used for deciding whether to exit back to browser with SUCCESS=FALSE or not
        Public iLastMsrAnalysisStep As Integer ' last step that the DLLMeasureAnalysis function completed successfully.

        Public iDebugOutput As Integer

        ' Compliance Items
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sPrototypeFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public sWeatherFile As String
        ''' <summary>
        ''' Holds at most 15 characters when marshaled, fewer than the 20-character sRunAcronym in
        ''' MsrAnalRes, so a longer acronym copied from one to the other is truncated.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=16)> Public sRunAcronym As String
    End Structure
#End Region
#Region " Structure: MsrAnalRes "
    ''' <summary>
    ''' Results for one run: electric use, gas use and electric demand for each of the baseline, the
    ''' baseline impact, the code baseline and the code-baseline impact, plus label strings and two
    ''' further Single fields.
    ''' </summary>
    Public Structure MsrAnalRes
        ' Fields

        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=20)> Public sRunAcronym As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Public sCommonUnit As String
        ''' <summary>
        ''' A four-character buffer, so at most three characters survive marshaling.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public sMeasureFuel As String
        ''' <summary>
        ''' Single fields marshal as 4-byte IEEE floats, giving about seven significant digits per
        ''' result.
        ''' </summary>
        Public fReportArea As Single
        Public fCommonUnitDiv As Single
        ''' <summary>
        ''' The twelve energy fields follow a fixed group order, and anything that reads them by
        ''' position depends on that order.
        ''' </summary>
        Public fBaseline_ElecUse As Single
        Public fBaseline_GasUse As Single
        Public fBaseline_ElecDem As Single
        Public fBaselineImpact_ElecUse As Single
        Public fBaselineImpact_GasUse As Single
        Public fBaselineImpact_ElecDem As Single
        Public fCodeBase_ElecUse As Single
        Public fCodeBase_GasUse As Single
        Public fCodeBase_ElecDem As Single
        Public fCodeBaseImpact_ElecUse As Single
        Public fCodeBaseImpact_GasUse As Single
        Public fCodeBaseImpact_ElecDem As Single

    End Structure
#End Region
#Region " Structure: SPCAnalInps "
    ''' <summary>
    ''' Per-measure equipment, schedule and building inputs that compare a baseline case with a
    ''' proposed case.
    ''' </summary>
    Friend Structure SPCAnalInps
        Public iNumUnits As Integer
        Public fUnitSize As Single
        Public iBaselineHVACType As Integer
        Public fBaselineEfficiency As Single
        Public fBaselineHeatEfficiency As Single
        Public iBaselineEconType As Integer
        Public fProposedEfficiency As Single
        Public fProposedHeatEfficiency As Single
        Public iProposedEconType As Integer
        ''' <summary>
        ''' Each ByValArray field must hold exactly seven elements when marshaled. A new structure
        ''' starts with these arrays as Nothing, so allocate them first; for example, ReDim
        ''' iOnTime(6) gives seven slots.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=7)> Public iOnTime() As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=7)> Public iOffTime() As Integer
        Public fBuildingSize As Single
        Public iNumFloors As Integer
        Public fSecBuildingSize As Single
        Public iSecNumFloors As Integer
        Public fAreaServed As Single
        Public iMotorSpeed As Integer
        Public iMotorEnclosure As Integer
        Public iTowerFanType As Integer
        Public iElecResistHeat As Integer
        Public iCustomProfile As Integer
        ''' <summary>
        ''' The same seven-element rule applies to the peak schedule arrays and to the Single
        ''' non-peak levels.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=7)> Public iPeakOnTime() As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=7)> Public iPeakOffTime() As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=7)> Public fNonPeakLevel() As Single
        Public fStaticPressure As Single
        Public fAirflow As Single
        Public iExemptFromT24Econ As Integer
        ''' <summary>
        ''' Marshals as a raw pointer, and the memory it refers to is not copied. That memory must
        ''' therefore stay valid for as long as the unmanaged side reads it.
        ''' </summary>
        Public pAdditionalData As IntPtr
    End Structure
#End Region

#End Region
End Namespace
