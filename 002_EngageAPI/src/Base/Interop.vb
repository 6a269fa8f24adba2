' Declares the managed side of the calls into DOE2SPC.dll: buffer sizes, status and type codes,
' the P/Invoke entry points and the structures they exchange. Every entry point takes its
' structures ByRef, so the marshaler copies each structure into a native buffer before the call
' and copies the native contents back into the caller's variable afterwards. Fixed-length string
' and array fields take their sizes from the D2L_Const values, so field order, types and sizes
' here must match the native layout exactly, and changing one shifts every field after it.
' DataItem keeps one D2LSPC_BDBaseIO per property as its record of identity, status and value.
Imports System.Runtime.InteropServices

Namespace Base
    Public Class Interop

        ''' <summary>
        ''' Only the constants of this structure are referenced in this file. A ByValTStr field with
        ''' SizeConst n holds at most n-1 characters because one slot is reserved for the
        ''' terminator, so D2L_MAX_PROJECTNAME = 80 allows a 79-character project name, and longer
        ''' strings are cut short.
        ''' </summary>
        Public Structure D2L_Const
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance field, so this member
            ''' only lets the constant holder compile; the other Dummy fields exist for the same
            ''' reason.
            ''' </summary>
            Dim Dummy As Single

            '// General.
            Public Const D2L_MAX_RULENAME As Integer = 120
            ''' <summary>
            ''' These lengths feed the SizeConst attributes below, so editing one changes the size
            ''' of every structure that uses it and has to match the native definition.
            ''' </summary>
            Public Const D2L_MAX_PROJECTNAME As Integer = 80
            Public Const D2L_MAX_PROGVER As Integer = 32
            Public Const D2L_MAX_RULESETVER As Integer = 64
            Public Const D2L_MAX_DLGCAPTION As Integer = 64

            ''' <summary>
            ''' D2L_MAX_RUNACRONYM (16) and D2L_MAX_RUNACRO (20) are separate values;
            ''' D2LSPC_MeasureResults sizes sRunAcronym with D2L_MAX_RUNACRO.
            ''' </summary>
            Public Const D2L_MAX_RUNACRONYM As Integer = 16
            Public Const D2L_MAX_ANALSTEP As Integer = 80

            'SPC values 
            Public Const D2L_MAX_RUNACRO As Integer = 20
            Public Const D2L_MAX_COMUNIT As Integer = 64
            Public Const D2L_MAX_MSRFUEL As Integer = 4

            '// File definitions.
            Public Const D2L_MAX_SUFFIX As Integer = 10
            ''' <summary>
            ''' D2L_MAX_PATH sizes the path-and-file fields of D2LSPC_ProjectData and D2L_MAX_DIR
            ''' sizes its directory fields, while sProjectPathAndFile and D2LSPC_ProjectFile use the
            ''' DIR size.
            ''' </summary>
            Public Const D2L_MAX_PATH As Integer = 260
            Public Const D2L_MAX_DIR As Integer = 256
            Public Const D2L_MAX_FNAME As Integer = 256

            ''' <summary>
            ''' Worked limits for the property I/O records: parameter names up to 63 characters,
            ''' string values up to 255, symbol strings up to 95, and 80 symbol slots per
            ''' D2LSPC_BDBSymbolArray.
            ''' </summary>
            Public Const D2L_BDBIO_COMPPARAMLEN As Integer = 64
            Public Const D2L_BDBIO_MAX_DATA_STR As Integer = 256
            Public Const D2L_BDBIO_MAX_SYM_STR As Integer = 96
            Public Const D2L_BDBIO_MAX_SYM_LIST As Integer = 80

        End Structure
        ''-- DataType --
        Public Structure BD_DataType
            Dim Dummy As Single
            ''' <summary>
            ''' Codes for D2LSPC_BDBaseIO.IDataType; they equal the DataType enum values, so either
            ''' form can be stored in the same Integer field.
            ''' </summary>
            Public Const BDP_Int As Integer = 0
            Public Const BDP_Flt As Integer = 1
            Public Const BDP_Sym As Integer = 2
            Public Const BDP_Str As Integer = 3
            Public Const BDP_Obj As Integer = 4
        End Structure


        ''-- Property Status --
        Public Structure BD_PropertyStatus
            Dim Dummy As Single
            ''' <summary>
            ''' Integer codes for D2LSPC_BDBaseIO.iStatus, mirrored one-for-one by the
            ''' PropertyStatus enum below.
            ''' </summary>
            Public Const BDS_Undefined As Integer = 0 '// Uninitialized
            Public Const BDS_ProgDefault As Integer = 1 '// Default values set from program
            Public Const BDS_RuleDefault As Integer = 2 '// Default values set from rule file
            Public Const BDS_RuleLibrary As Integer = 3 '// Defined in rule library
            Public Const BDS_RuleDefined As Integer = 4 '// Defined from last rule in list
            Public Const BDS_UserDefault As Integer = 5 '// Default values set from user file
            Public Const BDS_UserLibrary As Integer = 6 '// Defined from last user file
            Public Const BDS_UserDefined As Integer = 7 '// Defined from last user in list
            Public Const BDS_SimResult As Integer = 8 '// Output after a simulation
            ''' <summary>
            ''' BDS_NumTypes is one past the last status, the count of codes 0 through 8, and is not
            ''' a status itself.
            ''' </summary>
            Public Const BDS_NumTypes As Integer = 9
        End Structure

        'Public Enums - don't ever change the ordering or the common interop layers
        'will break 
        Public Enum PropertyStatus As Integer
            ''' <summary>
            ''' These values must stay equal to the BD_PropertyStatus constants, because DataItem
            ''' assigns enum members straight into the Integer iStatus field that goes to the DLL.
            ''' </summary>
            Undefined = 0      '// Uninitialized
            ProgDefault = 1 '// Default values set from program
            RuleDefault = 2 '// Default values set from rule file
            RuleLibrary = 3 '// Defined in rule library
            RuleDefined = 4 '// Defined from last rule in list
            UserDefault = 5 '// Default values set from user file
            UserLibrary = 6 '// Defined from last user file
            UserDefined = 7 '// Defined from last user in list
            SimResult = 8 '// Output after a simulation
            NumTypes = 9
        End Enum

        ''' <summary>
        ''' Mirrors BD_DataType. The trailing aliases share values with the first members, so
        ''' turning a value such as 1 back into a name with ToString may give DataTypeFlt or one of
        ''' its aliases; compare values, not names.
        ''' </summary>
        Public Enum DataType As Integer
            DataTypeInt = 0
            DataTypeFlt = 1
            DataTypeSym = 2
            DataTypeStr = 3
            DataTypeObj = 4
            ' The names the data controls use.
            DATA_TYPE_INT = 0 : DATA_TYPE_FLOAT = 1 : vtInteger = 0 : vtFloat = 1
        End Enum


#Region "External Calls to DLL"

        ''' <summary>
        ''' Each entry point binds by its exact export name, since ExactSpelling stops the A/W
        ''' suffix search, and records the native last-error code for Marshal.GetLastWin32Error
        ''' right after the call. The library loads on the first call to any of them, and a missing
        ''' file or export shows up then as DllNotFoundException or EntryPointNotFoundException.
        ''' </summary>
        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="D2LVB_MeasureAnalysisProgress")> _
        Public Shared Function D2LVB_MeasureAnalysisProgress(ByRef progress As D2LSPC_MeasureProgress) As Integer
        End Function

        ''' <summary>
        ''' The structure is marshaled in and back out, so whatever the native side writes into it
        ''' is in the caller's variable after return.
        ''' </summary>
        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="D2LVB_MeasureAnalysisResults")> _
        Public Shared Function D2LVB_MeasureAnalysisResults(ByRef results As D2LSPC_MeasureResults) As Integer
        End Function

        ''' <summary>
        ''' SPCBDB_GetData, SPCBDB_SetData and SPCBDB_SetDataDefault all exchange the same
        ''' D2LSPC_BDBaseIO record, including all three value fields and every string buffer, on
        ''' each call.
        ''' </summary>
        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCBDB_GetData")> _
        Public Shared Function SPCBDB_GetData(ByRef pBDBData As D2LSPC_BDBaseIO) As Integer
        End Function

        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCBDB_SetData")> _
        Public Shared Function SPCBDB_SetData(ByRef pBDBData As D2LSPC_BDBaseIO) As Integer
        End Function

        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCBDB_SetDataDefault")> _
        Public Shared Function SPCBDB_SetDataDefault(ByRef pBDBData As D2LSPC_BDBaseIO) As Integer
        End Function

        ''' <summary>
        ''' Both symbol calls exchange a D2LSPC_BDBSymbolArray whose 80-slot inline array is copied
        ''' across in full each time, whatever the count field holds.
        ''' </summary>
        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCBDB_GetSymbolArray")> _
        Public Shared Function SPCBDB_GetSymbolArray(ByRef pBDBSyms As D2LSPC_BDBSymbolArray) As Integer
        End Function

        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCBDB_GetNameArray")> _
        Public Shared Function SPCBDB_GetNameArray(ByRef pBDBSyms As D2LSPC_BDBSymbolArray) As Integer
        End Function

        ''' <summary>
        ''' InitializeProject, LoadPrototype and PerformMeasureAnalysis each take the whole
        ''' D2LSPC_ProjectData, so every string field is converted into its fixed ANSI buffer on
        ''' each call and copied back afterwards.
        ''' </summary>
        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCAPI_InitializeProject")> _
        Public Shared Function SPCAPI_InitializeProject(ByRef pProjectData As D2LSPC_ProjectData) As Integer
        End Function

        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCAPI_WriteProjectFile")> _
        Public Shared Function SPCAPI_WriteProjectFile(ByRef pProjectFile As D2LSPC_ProjectFile) As Integer
        End Function

        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCAPI_LoadPrototype")> _
        Public Shared Function SPCAPI_LoadPrototype(ByRef pProjectData As D2LSPC_ProjectData) As Integer
        End Function

        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCAPI_PerformMeasureAnalysis")> _
        Public Shared Function SPCAPI_PerformMeasureAnalysis(ByRef pProjectData As D2LSPC_ProjectData) As Integer
        End Function

        ''' <summary>
        ''' Takes two records at once, the summary D2LSPC_MeasureResults and the nested
        ''' D2LSPC_MeasureResultDetails; both are copied back on return.
        ''' </summary>
        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCAPI_MeasureResults")> _
        Public Shared Function SPCAPI_MeasureResults(ByRef pResults As D2LSPC_MeasureResults, ByRef pResultDetails As D2LSPC_MeasureResultDetails) As Integer
        End Function

        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCAPI_CleanupProject")> _
        Public Shared Function SPCAPI_CleanupProject() As Integer
        End Function

        ''' <summary>
        ''' The rule name travels in a 120-byte ANSI buffer, so at most 119 characters reach the
        ''' native side.
        ''' </summary>
        <DllImport("Engage_SPC\DOE2SPC.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True, EntryPoint:="SPCAPI_RuleProcEvalList")> _
        Public Shared Function SPCAPI_RuleProcEvalList(ByRef ruleID As D2LSPC_Rule) As Integer
        End Function

#End Region

#Region "BDBIO structures"
        ''' <summary>
        ''' Starts with the same identity fields as D2LSPC_BDBaseIO, in the same order and with the
        ''' same sizes.
        ''' </summary>
        Public Structure D2LSPC_BDBSymbolArray
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_BDBIO_COMPPARAMLEN)> Public sCompParam As String
            Public iCompOccur As Integer
            Public iDBInstance As Integer
            Public iNumSymbols As Integer
            ''' <summary>
            ''' The native side always sees 80 inline D2LSPC_BDBSymbol entries of 4 + 96 = 100 bytes
            ''' each, so the array alone takes 8,000 bytes.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=D2L_Const.D2L_BDBIO_MAX_SYM_LIST)> Public aSymbols As D2LSPC_BDBSymbol()
        End Structure

        ''' <summary>
        ''' An Integer paired with a string of up to 95 characters, laid out as a 4-byte integer
        ''' followed by a 96-byte ANSI buffer.
        ''' </summary>
        Public Structure D2LSPC_BDBSymbol
            Public iValue As Integer
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_BDBIO_MAX_SYM_STR)> Public sString As String
        End Structure

        ''' <summary>
        ''' The value is carried in three separate fields, lData, fData and sData, and all three are
        ''' always marshaled; DataItem clears all three together before asking for defaults.
        ''' </summary>
        Public Structure D2LSPC_BDBaseIO
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_BDBIO_COMPPARAMLEN)> Public sCompParam As String
            Public iCompOccur As Integer
            Public iDBInstance As Integer
            ''' <summary>
            ''' Holds a BD_PropertyStatus / PropertyStatus code; DataItem keeps it at UserDefined
            ''' except while it resets to defaults.
            ''' </summary>
            Public iStatus As Integer
            Public IDataType As Integer '// BD_DataType.{BDP_Int | BDP_Flt | BDP_Sym | BDP_Str}
            Public lData As Integer
            Public fData As Single
            ''' <summary>
            ''' sData holds at most 255 characters.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_BDBIO_MAX_DATA_STR)> Public sData As String

            '// Summary data.
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_BDBIO_COMPPARAMLEN)> Public sRule As String
            Public iGetStatus As Integer
            ' These should be treated as apply to Integers and Floats only and as if they are boolean values
            '// add commas / rounding only applies
            '// to floats and is only enabled if it is
            '// also set in the .rul file.
            Public iAddCommas As Integer
            '// The precision to display value.
            Public iDecPrecision As Integer
        End Structure
#End Region

#Region "Data Structures"

        ''' <summary>
        ''' Holds four-byte Integers and Singles, seven-element inline arrays and a trailing
        ''' pointer, with fields in the exact order the native layout expects.
        ''' </summary>
        Public Structure D2LSPC_SPCInputs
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
            ''' The native side sees exactly seven inline values for each of the seven-element
            ''' arrays in this structure.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public iOnTime As Integer()
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public iOffTime As Integer()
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
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public iPeakOnTime As Integer()
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public iPeakOffTime As Integer()
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public fNonPeakLevel As Single()
            Public fStaticPressure As Single
            Public fAirflow As Single
            Public iExemptFromT24Econ As Integer

            ''' <summary>
            ''' IntPtr is 4 or 8 bytes depending on process bitness, so the total size of this
            ''' structure differs between 32- and 64-bit processes.
            ''' </summary>
            Public pAdditionalData As IntPtr
        End Structure

        ''' <summary>
        ''' Carries the project's path, file and version strings as inline ANSI buffers, so a path
        ''' longer than its SizeConst minus one is cut short rather than rejected.
        ''' </summary>
        Public Structure D2LSPC_ProjectData
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PROJECTNAME)> Public sProjectName As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PROGVER)> Public sProgVer As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sApplicationPath As String
            '
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sBDBasePathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sBDBUserDfltsPathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sBDBRulePathAndFile As String
            '
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sStdD2Dir As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sStdD2UserLibPathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sStdD2RulesetPathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_RULESETVER)> Public sStdD2RulesetVersion As String
            '
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sRfgD2Dir As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sRfgD2UserLibPathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sRfgD2RulesetPathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_RULESETVER)> Public sRfgD2RulesetVersion As String
            ''' <summary>
            ''' sProjectSuffix has room for only 9 characters.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_SUFFIX)> Public sProjectSuffix As String
            '
            '// Use Paths
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sPrototypePath As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sWeatherPath As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sCustomRateDir As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sProcessingPath As String
            '
            '// Use files
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sProjectPathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sLogPathAndFile As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_PATH)> Public sCSVPathAndFile As String
            '
            '// Progress Dlg info
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DLGCAPTION)> Public sProgressDlgCaption As String
            ''' <summary>
            ''' The Integers after the strings have offsets that depend on the length of every
            ''' buffer before them, which is why buffer sizes can't change on one side alone.
            ''' </summary>
            Public dwProgressDlgColor As Integer
            Public iMeasureAnalysisType As Integer
            Public iDebugOutput As Integer
            '
            '// New storage options for version 7.
            Public iStorageOption As Integer
        End Structure

        ''' <summary>
        ''' A single-field wrapper that lets the project path be passed ByRef as a structure; its
        ''' D2L_MAX_DIR buffer leaves 255 usable characters.
        ''' </summary>
        Public Structure D2LSPC_ProjectFile
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_DIR)> Public sProjectPathAndFile As String
        End Structure

        Public Structure D2LSPC_Rule
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_RULENAME)> Public sRule As String
        End Structure

        ''' <summary>
        ''' Explicit Sequential/Ansi layout, the same layout and character set the other structures
        ''' here get by default.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
         Public Structure D2LSPC_MeasureResultDetails
            Public lMeasure As Single
            ''' <summary>
            ''' Holds only Singles nested by value: each D2LSPC_RunResultDetails is 3 × 13 + 6 = 45
            ''' Singles, so this structure is 1 + 3 × 45 = 136 Singles, 544 bytes, with no strings
            ''' to convert.
            ''' </summary>
            Public existingBaselineRun As D2LSPC_RunResultDetails
            Public codeBaselineRun As D2LSPC_RunResultDetails
            Public proposedMeasureRun As D2LSPC_RunResultDetails
        End Structure

        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
         Public Structure D2LSPC_MeasureResults
            ''' <summary>
            ''' Three short ANSI buffers of 20, 64 and 4 bytes come before the Singles, so
            ''' sMeasureFuel fits only three characters.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_RUNACRO)> Public sRunAcronym As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_COMUNIT)> Public sCommonUnit As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_MSRFUEL)> Public sMeasureFuel As String
            Public fReportArea As Single
            Public fCommonUnitDiv As Single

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

        ''' <summary>
        ''' Thirteen Singles; D2LSPC_RunResultDetails reuses this structure for energy use and for
        ''' both demand figures.
        ''' </summary>
        Public Structure D2LSPC_ElectricityUseDetails
            Public fAllElectricity As Single
            Public fInteriorLighting As Single
            Public fTaskLighting As Single
            Public fMiscellaneousEquipment As Single
            Public fSpaceHeating As Single
            Public fSpaceCooling As Single
            Public fHeatRejection As Single
            Public fPumpingAndAuxiliaries As Single
            Public fVentilation As Single
            Public fRefrigeration As Single
            Public fHeatPumpSupplemental As Single
            Public fDomesticHotWater As Single
            Public fExteriorUsage As Single
        End Structure
        ''' <summary>
        ''' Six Singles, used once per run in D2LSPC_RunResultDetails.
        ''' </summary>
        Public Structure D2LSPC_NaturalGasUseDetails
            Public fAllNaturalGas As Single
            Public fMiscellaneousEquipment As Single
            Public fSpaceHeating As Single
            Public fSpaceCooling As Single
            Public fDomesticHotWater As Single
            Public fExteriorUsage As Single
        End Structure

        ''' <summary>
        ''' Nested by value, so changing any detail structure changes the size of this one and of
        ''' D2LSPC_MeasureResultDetails.
        ''' </summary>
        Public Structure D2LSPC_RunResultDetails
            Public energyUse As D2LSPC_ElectricityUseDetails
            Public peakCoincidentDemand As D2LSPC_ElectricityUseDetails
            Public nonCoincidentDemand As D2LSPC_ElectricityUseDetails
            Public naturalGasUse As D2LSPC_NaturalGasUseDetails
        End Structure

        ''' <summary>
        ''' Exchanged ByRef with D2LVB_MeasureAnalysisProgress, so values the caller sets are sent
        ''' in and the native values are copied back in the same call.
        ''' </summary>
        Public Structure D2LSPC_MeasureProgress
            Public iCancelAnalysis As Integer
            Public iPercentComplete As Integer
            ''' <summary>
            ''' sCurrentStep holds up to 79 characters.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=D2L_Const.D2L_MAX_ANALSTEP)> Public sCurrentStep As String
        End Structure

#End Region

    End Class
End Namespace
