' Stand-in for the ADODB COM library: the ADO enumerations the program uses, with ADO's numeric values.

Public Enum CursorTypeEnum
    adOpenUnspecified = -1
    ''' <summary>
    ''' ADO also defines adOpenKeyset (1), which is not defined here.
    ''' </summary>
    adOpenForwardOnly = 0
    adOpenDynamic = 2
    adOpenStatic = 3
End Enum

Public Enum LockTypeEnum
    adLockUnspecified = -1
    adLockReadOnly = 1
    adLockPessimistic = 2
    adLockOptimistic = 3
End Enum

Public Enum ObjectStateEnum
    adStateClosed = 0
    adStateOpen = 1
End Enum

Public Enum EditModeEnum
    adEditNone = 0
    adEditInProgress = 1
    adEditAdd = 2
End Enum

Public Enum AffectEnum
    adAffectCurrent = 1
End Enum

''' <summary>
''' Only forward search is defined here; ADO also has adSearchBackward (-1).
''' </summary>
Public Enum SearchDirectionEnum
    adSearchForward = 1
End Enum

Public Enum ParameterDirectionEnum
    adParamInput = 1
End Enum

Public Enum DataTypeEnum
    adEmpty = 0
    adSmallInt = 2
    adInteger = 3
    adSingle = 4
    adDouble = 5
    adCurrency = 6
    adDate = 7
    adBSTR = 8
    adBoolean = 11
    adDecimal = 14
    adTinyInt = 16
    adUnsignedTinyInt = 17
    adUnsignedSmallInt = 18
    adUnsignedInt = 19
    adBigInt = 20
    adUnsignedBigInt = 21
    adBinary = 128
    adChar = 129
    adWChar = 130
    adNumeric = 131
    adVarNumeric = 139
    adVarChar = 200
    adLongVarChar = 201
    adVarWChar = 202
    adLongVarWChar = 203
    adVarBinary = 204
    adLongVarBinary = 205
End Enum
