' Wraps the native SPC functions declared in Interop as module subs. Each sub passes one structure
' to one native call, treats any nonzero return as failure, and throws an APIException. The
' exception message joins the return code with a text chosen for that code. The native side keeps
' the project between calls: InitProject and LoadPrototype set it up, PerformMeasureAnalysis and
' GetMeasureAnalysisResults run it and read it back, and CleanUpProject releases it. Several
' return codes report "SPC Project not yet initialized", so the BDBase property, symbol and name
' calls depend on an earlier successful InitProject.
Imports System.Runtime.InteropServices
Imports System.Collections
Imports EngageAPI.Data

Namespace Base

    Public Module API

        ''' <summary>
        ''' Starts a fresh native project from ProjectData. ProjectData is passed ByRef so the
        ''' native call can read the caller's structure in place.
        ''' </summary>
        Public Sub InitProject(ByRef ProjectData As Interop.D2LSPC_ProjectData)
            ' Any project left from an earlier call is torn down first, because return code 2
            ' below shows initialization refuses an already-initialized project. The cleanup
            ' result is overwritten on the next line and never checked, so cleaning up when
            ' nothing is loaded cannot block initialization.
            Dim APIReturn As Integer = Interop.SPCAPI_CleanupProject()
            APIReturn = Interop.SPCAPI_InitializeProject(ProjectData)
            ' Every nonzero code throws. The text is picked by code, so a return of 4 yields the
            ' message "InitProject Failed.  ReturnCode=4  Error in path(s) specified in
            ' D2LSPC_ProjectData". Codes outside 1 to 10 get the generic text.
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "InitProject Failed.  ReturnCode=" & APIReturn.ToString
                Select Case APIReturn
                    Case 1 : exMessage &= "  D2LSPC_ProjectData pointer invalid"
                    Case 2 : exMessage &= "  SPC Project already initialized"
                    Case 3 : exMessage &= "  Analysis already being performed"
                    Case 4 : exMessage &= "  Error in path(s) specified in D2LSPC_ProjectData"
                    Case 5 : exMessage &= "  Error allocating CDOE2BaseClass"
                    Case 6 : exMessage &= "  Error initializing CDOE2BaseClass"
                    Case 7 : exMessage &= "  Error initializing measure analysis database IDs"
                    Case 8 : exMessage &= "  Error retrieving BDBase component IDs"
                    Case 9 : exMessage &= "  Error creating BDBase components"
                    Case 10 : exMessage &= "  Error retrieving Project Initialization BDBase database IDs (DBIDs)"
                    Case Else : exMessage &= "  Unknown error initializing project"
                End Select
                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

        'Utilized for functions that get properties from BDBase 
        'Desc: Example: GetBDBaseData(MyBDBData)
        Public Sub GetBDBaseData(ByRef BDBData As Interop.D2LSPC_BDBaseIO)
            ' BDBData goes ByRef so the native call can write the value, status and other fields
            ' into the caller's structure. The caller must fill in sCompParam and IDataType before
            ' calling.
            Dim APIReturn As Integer = Interop.SPCBDB_GetData(BDBData)
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "GetBDBaseData Failed.  ReturnCode=" & APIReturn.ToString
                Select Case APIReturn
                    Case 1 : exMessage &= "  Invalid D2LSPC_BDBaseIO pointer"
                    Case 2 : exMessage &= "  pszCompParam member of D2LSPC_BDBaseIO does not translate to valid database ID"
                    Case 3 : exMessage &= "  Invalid iDataType member of D2LSPC_BDBaseIO (should be 0, 1 or 3 (int, flt or str))"
                    Case 4 : exMessage &= "  Error retrieving Integer value from BDBase"
                    Case 5 : exMessage &= "  Error retrieving Float value from BDBase"
                    Case 6 : exMessage &= "  Error retrieving String from BDBase"
                    Case 7 : exMessage &= "  String retrieved from BDBase exceeds maximum length (D2L_BDBIO_MAX_DATA_STR)"
                    Case 8 : exMessage &= "  Error retrieving Status of BDBase property"
                    Case 9 : exMessage &= "  SPC Project not yet initialized"
                    Case Else : exMessage &= "  Unknown error retrieving BDBase data"
                End Select
                ex = New APIException(exMessage)
                Throw ex
            End If

            ' The text form depends on the data type. A float uses the "N" format with
            ' iDecPrecision decimals, so fData 1234.5 with precision 2 becomes "1,234.50" under a
            ' culture that groups with commas. An integer uses "D", and any other type gets a
            ' fixed placeholder.
            Dim propertyData As String = ""
            Select Case BDBData.IDataType
                Case Interop.DataType.DataTypeFlt
                    propertyData = BDBData.fData.ToString("N" & BDBData.iDecPrecision.ToString())
                Case Interop.DataType.DataTypeInt
                    propertyData = BDBData.lData.ToString("D")
                Case Interop.DataType.DataTypeStr
                    propertyData = BDBData.sData
                Case Else
                    propertyData = "Object or Symbol"
            End Select
        End Sub

        'Utilized for functions that set properties in BDBase 
        'Desc: Example: SetBDBaseData(MyBDBData)
        '      Example: SetBDBaseData(MyBDBData, PropertyStatus.Override)
        '      Example: SetBDBaseData(MyBDBData, PropertyStatus.Undefined, "")
        Public Sub SetBDBaseData(ByVal BDBData As Interop.D2LSPC_BDBaseIO, Optional ByRef OverrideStatus As Interop.PropertyStatus = Interop.PropertyStatus.Undefined, Optional ByRef OverrideRule As String = "")
            ' The value is formatted the same way as in GetBDBaseData, before any override is
            ' applied.
            Dim propertyData As String = ""
            Select Case BDBData.IDataType
                Case Interop.DataType.DataTypeFlt
                    propertyData = BDBData.fData.ToString("N" & BDBData.iDecPrecision.ToString())
                Case Interop.DataType.DataTypeInt
                    propertyData = BDBData.lData.ToString("D")
                Case Interop.DataType.DataTypeStr
                    propertyData = BDBData.sData
                Case Else
                    propertyData = "Object or Symbol"
            End Select

            ' Undefined is the default and means "no override", so BDBData.iStatus is kept. As a
            ' result, Undefined itself can never be forced through this parameter.
            If OverrideStatus <> Interop.PropertyStatus.Undefined Then BDBData.iStatus = OverrideStatus
            ' An empty OverrideRule likewise keeps the rule already in BDBData.sRule.
            If OverrideRule <> "" Then BDBData.sRule = OverrideRule

            Dim APIReturn As Integer = Interop.SPCBDB_SetData(BDBData)
            ' The mapping has no entry for code 7, so a return of 7 falls through to the generic
            ' text.
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "SetBDBaseData Failed.  ReturnCode=" & APIReturn.ToString
                Select Case APIReturn
                    Case 1 : exMessage &= "  Invalid D2LSPC_BDBaseIO pointer"
                    Case 2 : exMessage &= "  pszCompParam member of D2LSPC_BDBaseIO does not translate to valid database ID"
                    Case 3 : exMessage &= "  Invalid iDataType member of D2LSPC_BDBaseIO (should be 0, 1 or 3 (int, flt or str))"
                    Case 4 : exMessage &= "  Error setting Integer value to BDBase"
                    Case 5 : exMessage &= "  Error setting Float value to BDBase"
                    Case 6 : exMessage &= "  Error setting String to BDBase"
                    Case 8 : exMessage &= "  Invalid iStatus member of D2LSPC_BDBaseIO (must be 0-8)"
                    Case 9 : exMessage &= "  SPC Project not yet initialized"
                    Case Else : exMessage &= "  Unknown error setting BDBase data"
                End Select
                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

        ''' <summary>
        ''' Asks the native side to reset the property named in BDBData to its default. Code 8 shows
        ''' the native call also checks iStatus, so that member must hold 0 to 8.
        ''' </summary>
        Public Sub SetBDBaseDataDefault(ByRef BDBData As Interop.D2LSPC_BDBaseIO)
            Dim APIReturn As Integer = Interop.SPCBDB_SetDataDefault(BDBData)
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "SetBDBaseDataDefault Failed.  ReturnCode=" & APIReturn.ToString
                Select Case APIReturn
                    Case 1 : exMessage &= "  Invalid D2LSPC_BDBaseIO pointer"
                    Case 2 : exMessage &= "  pszCompParam member of D2LSPC_BDBaseIO does not translate to valid database ID"
                    Case 3 : exMessage &= "  Error setting default value to BDBase"
                    Case 8 : exMessage &= "  Invalid iStatus member of D2LSPC_BDBaseIO (must be 0-8)"
                    Case 9 : exMessage &= "  SPC Project not yet initialized"
                    Case Else : exMessage &= "  Unknown error setting BDBase default data"
                End Select
                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

        'Used to get the symbol list from the BDBase.  Using the list, data can be
        'attained for the purpose of selecting values from a droplist.
        Public Sub GetBDBaseSymbolArray(ByRef bdbData As Interop.D2LSPC_BDBaseIO, _
                                        ByRef indexTable As Hashtable, _
                                        ByRef items As DataValuesList, _
                                        ByRef allowedItems As DataValuesList)

            ' Reads a symbolic property's symbol list in pages. It adds each new symbol to items
            ' and records its position in indexTable, keyed by the symbol's integer value.
            Dim APIReturn As Integer = 0
            Dim symbolOffset As Integer = 0

            Dim bdbSymbols As New Interop.D2LSPC_BDBSymbolArray
            bdbSymbols.sCompParam = bdbData.sCompParam
            bdbSymbols.iCompOccur = bdbData.iCompOccur
            bdbSymbols.iDBInstance = bdbData.iDBInstance
            ' On input, iNumSymbols carries the offset of the first symbol wanted, starting at 0.
            ' On return, it carries how many symbols came back in this page.
            bdbSymbols.iNumSymbols = symbolOffset

            Do
                APIReturn = Interop.SPCBDB_GetSymbolArray(bdbSymbols)
                ' Return 5 ("maximum number of symbols exceeded") is treated as "more symbols
                ' remain". Its page is processed like a successful one.
                If APIReturn = 0 Or APIReturn = 5 Then
                    For i As Integer = 0 To bdbSymbols.iNumSymbols - 1
                        Dim listItem As New DataValues(bdbSymbols.aSymbols(i).iValue, bdbSymbols.aSymbols(i).sString)
                        ' An empty allowedItems means no filter. Otherwise only symbols that
                        ' allowedItems.Contains accepts are kept.
                        If allowedItems.Count <= 0 OrElse allowedItems.Contains(listItem) Then
                            ' Symbols already in items are skipped, so a symbol repeated across
                            ' pages is not added twice. This also keeps Hashtable.Add from
                            ' throwing ArgumentException on a repeated iValue key. That holds as
                            ' long as indexTable and items were built together.
                            If Not items.Contains(listItem) Then
                                Dim tracksIndex As Integer = items.AddItem(listItem)
                                ' indexTable maps a symbol's value to its index in items, so a
                                ' caller can find a droplist position from a stored value.
                                indexTable.Add(bdbSymbols.aSymbols(i).iValue, tracksIndex)
                            End If
                        End If
                    Next
                    ' The offset advances by the page size. If the first call returns 5 with 100
                    ' symbols, the next call asks from offset 100. If that one returns 0 with 30
                    ' symbols, the loop ends after 130 symbols have been considered.
                    If APIReturn = 5 Then
                        symbolOffset = symbolOffset + bdbSymbols.iNumSymbols
                        bdbSymbols.iNumSymbols = symbolOffset
                    End If
                End If
            Loop Until APIReturn = 0 Or APIReturn <> 5

            ' An error code ends the loop with no symbols added on that pass. Items and indexTable
            ' keep whatever earlier pages added before the exception is thrown.
            If APIReturn <> 0 Then

                Dim ex As APIException
                Dim exMessage As String = "GetBDBaseSymbolArray Failed.  ReturnCode=" & APIReturn.ToString

                Select Case APIReturn
                    Case 1 : exMessage &= "  Invalid D2LSPC_BDBSymbolArray pointer"
                    Case 2 : exMessage &= "  pszCompParam member of D2LSPC_BDBSymbolArray does not translate to valid database ID"
                    Case 3 : exMessage &= "  Error retrieving BDBase property type (corresponding to pszCompParam)"
                    Case 4 : exMessage &= "  BDBase property (corresponding to pszCompParam) NOT symbolic"
                    Case 5 : exMessage &= "  Maximum number of symbols (D2L_BDBIO_MAX_SYM_LIST) exceeded"
                    Case 6 : exMessage &= "  Maximum symbol string length (D2L_BDBIO_MAX_SYM_STR) exceeded"
                    Case 7 : exMessage &= "  Error retrieving symbol list from BDBase"
                    Case 9 : exMessage &= "  SPC Project not yet initialized"
                    Case Else : exMessage &= "  Unknown error setting BDBase data"
                End Select

                ex = New APIException(exMessage)
                Throw ex

            End If
        End Sub

        ''' <summary>
        ''' Fetches the list of component names for sCompParam in a single call, with no paging.
        ''' Only sCompParam is copied, so iCompOccur and iDBInstance from bdbData do not reach the
        ''' native call.
        ''' </summary>
        Public Sub GetBDBaseNameArray(ByRef bdbData As Interop.D2LSPC_BDBaseIO, _
                                        ByRef indexTable As Hashtable, _
                                        ByRef items As DataValuesList, _
                                        ByRef allowedItems As DataValuesList)

            Dim APIReturn As Integer = 0
            Dim symbolOffset As Integer = 0

            Dim bdbSymbols As New Interop.D2LSPC_BDBSymbolArray
            bdbSymbols.sCompParam = bdbData.sCompParam

            APIReturn = Interop.SPCBDB_GetNameArray(bdbSymbols)
            ' Here return 5 is a failure rather than a signal to fetch more, so a list larger than
            ' the native maximum throws.
            If APIReturn = 0 Then
                For i As Integer = 0 To bdbSymbols.iNumSymbols - 1
                    Dim listItem As New DataValues(bdbSymbols.aSymbols(i).iValue, bdbSymbols.aSymbols(i).sString)
                    ' The filter works as in GetBDBaseSymbolArray, with one difference: there is
                    ' no check against items. Each iValue must therefore be absent from indexTable
                    ' already, or Hashtable.Add throws ArgumentException.
                    If allowedItems.Count <= 0 OrElse allowedItems.Contains(listItem) Then
                        Dim tracksIndex As Integer = items.AddItem(listItem)
                        indexTable.Add(bdbSymbols.aSymbols(i).iValue, tracksIndex)
                    End If
                Next
            Else
                Dim ex As APIException
                Dim exMessage As String = "GetBDBaseSymbolArray Failed.  ReturnCode=" & APIReturn.ToString

                Select Case APIReturn
                    Case 1 : exMessage &= "  Invalid D2LSPC_BDBSymbolArray pointer"
                    Case 2 : exMessage &= "  pszCompParam member of D2LSPC_BDBSymbolArray does not translate to valid component database ID"
                    Case 3 : exMessage &= "  Error retrieving BDBaseID of component (corresponding to pszCompParam)"
                    Case 4 : exMessage &= "  Error retrieving name of component from BDBase"
                    Case 5 : exMessage &= "  Maximum number of symbols (D2L_BDBIO_MAX_SYM_LIST) exceeded"
                    Case 6 : exMessage &= "  Maximum symbol string length (D2L_BDBIO_MAX_SYM_STR) exceeded"
                    Case 9 : exMessage &= "  SPC Project not yet initialized"
                    Case Else : exMessage &= "  Unknown error retrieving Component Names"
                End Select

                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

        ''' <summary>
        ''' Copies the prototype into a project processing directory. The error texts show this
        ''' needs an initialized project and no analysis in progress.
        ''' </summary>
        Public Sub LoadPrototype(ByRef ProjectData As Interop.D2LSPC_ProjectData)
            Dim APIReturn As Integer = Interop.SPCAPI_LoadPrototype(ProjectData)
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "LoadPrototype Failed.  ReturnCode=" & APIReturn.ToString
                ' Codes 5 to 8 cover directory and file problems: a missing prototype directory,
                ' the project directory, a unique directory name, and the file copy.
                Select Case APIReturn
                    Case 1 : exMessage &= "  D2LSPC_ProjectData pointer invalid"
                    Case 2 : exMessage &= "  SPC Project not yet initialized"
                    Case 3 : exMessage &= "  Analysis already being performed"
                    Case 4 : exMessage &= "  Error in path(s) specified in D2LSPC_ProjectData"
                    Case 5 : exMessage &= "  Prototype directory not found"
                    Case 6 : exMessage &= "  Error locating/creating project directory"
                    Case 7 : exMessage &= "  Unable to create unique project directory"
                    Case 8 : exMessage &= "  Unable to copy prototype file into processing directory"
                    Case Else : exMessage &= "  Unknown error loading prototype"
                End Select
                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

        ''' <summary>
        ''' Runs the measure analysis for the loaded project. Code 2 means another analysis is still
        ''' running, so calls must not overlap.
        ''' </summary>
        Public Sub PerformMeasureAnalysis(ByRef ProjectData As Interop.D2LSPC_ProjectData)
            Dim APIReturn As Integer = Interop.SPCAPI_PerformMeasureAnalysis(ProjectData)
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "Measure Analysis Failed.  ReturnCode=" & APIReturn.ToString
                Select Case APIReturn
                    Case 1 : exMessage &= "  Error.  D2LSPC_ProjectData pointer invalid"
                    Case 2 : exMessage &= "  Error.  Analysis already being performed"
                    Case 3 : exMessage &= "  Error in path(s) specified in ProjectData"
                    Case 4 : exMessage &= "  Error retrieving BDBase component IDs"
                    Case 5 : exMessage &= "  Error retrieving BDBase database IDs (DBIDs)"
                    Case 6 : exMessage &= "  Error retrieving BDBase data"
                    Case 7 : exMessage &= "  Error accessing CDOE2BaseClass"
                    Case 8 : exMessage &= "  Error(s) performing analysis"
                    Case Else : exMessage &= "  Unknown error performing analysis"
                End Select
                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

        ''' <summary>
        ''' Fetches results of the last analysis into two freshly created native structures. The
        ''' native call fills both.
        ''' </summary>
        Public Sub GetMeasureAnalysisResults(ByRef MeasureResults As MeasureResultDetails)

            Dim APIReturn As Integer


            Dim measureResults2 As New Interop.D2LSPC_MeasureResults
            Dim resultDetails As New Interop.D2LSPC_MeasureResultDetails

            APIReturn = Interop.SPCAPI_MeasureResults(measureResults2, resultDetails)

            ' Codes 1 and 2 have specific texts, with 2 meaning no analysis object is available,
            ' such as before PerformMeasureAnalysis has run. All other codes get the generic text.
            If APIReturn <> 0 Then

                Dim ex As APIException
                Dim exMessage As String = "GetMeasureAnalysisResults Failed.  ReturnCode=" & APIReturn.ToString

                Select Case APIReturn
                    Case 1 : exMessage += "  D2LSPC_MeasureResults pointer invalid"
                    Case 2 : exMessage += "  Analysis object not available"
                    Case Else : exMessage += "  Unknown error retrieving results"
                End Select

                ex = New APIException(exMessage)
                Throw ex
            End If

            ' The caller's MeasureResults is replaced only on success and is built from
            ' resultDetails alone. On failure the throw above leaves the caller's reference
            ' untouched.
            MeasureResults = New MeasureResultDetails(resultDetails)

        End Sub

        ''' <summary>
        ''' Saves the current project to the given path and file name. The path is only read and is
        ''' copied into the native structure.
        ''' </summary>
        Public Sub WriteProjectFile(ByRef ProjectFilePath As String)

            Dim APIReturn As Integer
            Dim ProjectData As New Interop.D2LSPC_ProjectFile
            ProjectData.sProjectPathAndFile = ProjectFilePath

            APIReturn = Interop.SPCAPI_WriteProjectFile(ProjectData)

            ' The native codes are not told apart here, so every nonzero return gets the same
            ' generic text after its code.
            If APIReturn <> 0 Then

                Dim ex As APIException
                Dim exMessage As String = "WriteProjectFile Failed.  ReturnCode=" & APIReturn.ToString

                exMessage += "  Unknown error writing file"

                ex = New APIException(exMessage)
                Throw ex
            End If

        End Sub

        ''' <summary>
        ''' Releases the native project. Unlike the unchecked cleanup inside InitProject, a failure
        ''' here throws, with only the return code in the message.
        ''' </summary>
        Public Sub CleanUpProject()
            Dim APIReturn As Integer = Interop.SPCAPI_CleanupProject()
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "CleanUpProject Failed.  ReturnCode=" & APIReturn.ToString
                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

        ''' <summary>
        ''' Passes the rule identifier to the native rule processor in a D2LSPC_Rule structure. Any
        ''' nonzero return throws with the return code in the message.
        ''' </summary>
        Public Sub RuleProcEvalList(ByRef ruleID As String)
            Dim APIReturn As Integer
            Dim ruleData As New Interop.D2LSPC_Rule
            ruleData.sRule = ruleID
            APIReturn = Interop.SPCAPI_RuleProcEvalList(ruleData)
            If APIReturn <> 0 Then
                Dim ex As APIException
                Dim exMessage As String = "RuleProcEvalList Failed.  ReturnCode=" & APIReturn.ToString
                exMessage += "  Unknown error writing file"
                ex = New APIException(exMessage)
                Throw ex
            End If
        End Sub

    End Module

End Namespace
