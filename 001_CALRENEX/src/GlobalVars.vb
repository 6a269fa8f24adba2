' Holds the program's shared state, enums and database connections, and opens and upgrades its
' databases at startup. InitGlobalVars has to run before other code reads these fields: it resets
' the state flags, reads options through AppConfig and builds the base, document and database
' folder paths. It then opens the working and final databases, creating the final one from the
' blank template if it is missing, and loads saved defaults and the main window placement from the
' Messages table. If the final database already existed, its version is compared with the
' template's and any difference triggers an update from the template. SaveGlobalVars writes the
' same settings back, storing the window placement as Base64 that can only be read back through
' PlacementBinder.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.IO
Imports System.Text
Imports ADODB

''' <summary>
''' Shared state for the whole program; each public field is a single process-wide value, so any
''' form that changes one changes it for all.
''' </summary>
Public Module GlobalVars
    Public Const IS_BETA As Boolean = False
    Public Const c_SPC_YEAR As Short = 2012
    Public Const DEFAULT_FORM_CAPTION As String = "CALRENEX"
    Public gsAppName As String = DEFAULT_FORM_CAPTION
    ''' <summary>
    ''' The # suffix makes the literal a Double, matching the constant's declared type.
    ''' </summary>
    Public Const DEFAULT_INCENTIVE As Double = 0.0#
    Public Const DEFAULT_IMG_LOGO_FILE As String = "CCTLogo.gif"
    Public Const MAX_CUST As Short = 50
    Public Const MAX_SITE As Short = 50
    Public Const MAX_MEAS As Short = 50

    'Colours by application theme
    Public FormBackColor() As Color = {Color.FromArgb(255, 192, 255, 255), Color.FromArgb(255, 7, 121, 141), Color.FromArgb(255, 192, 255, 255), Color.FromArgb(255, 238, 225, 193)}
    ''' <summary>
    ''' Each of the theme colour arrays holds four entries, so a theme index from 0 to 3 is valid
    ''' for all of them; LogoResourceName holds six and UtilityLogoResourceName four, so an index of
    ''' 4 or 5 only works for the logo list.
    ''' </summary>
    Public LabelBackColor() As Color = {Color.FromArgb(255, 192, 255, 255), Color.FromArgb(255, 7, 121, 141), Color.FromArgb(255, 192, 255, 255), Color.FromArgb(255, 238, 225, 193)}
    Public LabelForeColor() As Color = {Color.FromArgb(255, 0, 0, 0), Color.FromArgb(255, 255, 255, 255), Color.FromArgb(255, 0, 0, 0), Color.FromArgb(255, 0, 0, 0)}
    Public LabelResultBackColor() As Color = {Color.FromArgb(255, 224, 224, 224), Color.FromArgb(255, 224, 224, 224), Color.FromArgb(255, 224, 224, 224), Color.FromArgb(255, 189, 187, 133)}
    Public HeaderFooterBackColor() As Color = {Color.FromArgb(255, 0, 192, 192), Color.FromArgb(255, 255, 182, 25), Color.FromArgb(255, 0, 192, 192), Color.FromArgb(255, 173, 149, 0)}
    Public LogoResourceName() As String = {"CALRENEX.CCTLogo DEFAULT.png", "CALRENEX.CCTLogo PGE.png", "CALRENEX.CCTLogo SDGE.png", "CALRENEX.CCTLogo BELRAVEL.png", "CALRENEX.BELRAVELLogo EEP.png", "CALRENEX.BELRAVELLogo EEP.png"}
    Public UtilityLogoResourceName() As String = {"CALRENEX.PGE Logo.gif", "CALRENEX.PGE Logo.gif", "CALRENEX.SDGE Logo.gif", "CALRENEX.BELRAVEL Logo.png"}
    Public ButtonBackColor() As Color = {Color.FromArgb(255, 192, 192, 192), Color.FromArgb(255, 255, 182, 25), Color.FromArgb(255, 192, 192, 192), Color.FromArgb(255, 173, 149, 0)}
    Public ButtonHoverColor() As Color = {Color.FromArgb(255, 224, 224, 224), Color.FromArgb(255, 253, 207, 107), Color.FromArgb(255, 224, 224, 224), Color.FromArgb(255, 216, 188, 0)}

    ''' <summary>
    ''' Serializable so that BinaryFormatter can store it as part of iMainPlacement; PlacementBinder
    ''' matches it by its full type name when reading back.
    ''' </summary>
    <Serializable()> _
    Public Structure APIPOINT
        Dim x As Integer
        Dim y As Integer

        ''' <summary>
        ''' Gives x and y separated by a pipe; for example, x=10 and y=20 produce "10|20".
        ''' </summary>
        Public Overrides Function ToString() As String
            ToString = x & "|" & y
        End Function
    End Structure

    ''' <summary>
    ''' Field order left, top, right, bottom matches the Win32 RECT layout, because this structure
    ''' is passed by reference to the user32 placement calls.
    ''' </summary>
    <Serializable()> _
     Public Structure APIRECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer

        Public Overrides Function ToString() As String
            ToString = left & "|" & top & "|" & right & "|" & bottom
        End Function
    End Structure

    ''' <summary>
    ''' Mirrors the Win32 WINDOWPLACEMENT layout field for field; GetWindowPlacement and
    ''' SetWindowPlacement read and write it directly, so fields must not be reordered or retyped.
    ''' </summary>
    <Serializable()> _
     Public Structure APIWINDOWPLACEMENT
        ''' <summary>
        ''' Must hold the marshalled size of the structure before it is handed to the Win32 calls;
        ''' InitGlobalVars sets it after loading.
        ''' </summary>
        Dim length As Integer
        Dim flags As Integer
        Dim showCmd As Integer
        Dim ptMinPosition As APIPOINT
        Dim ptMaxPosition As APIPOINT
        Dim rcNormalPosition As APIRECT


        ''' <summary>
        ''' Joins the fields with pipes but leaves out length, so two placements differing only in
        ''' length give the same text.
        ''' </summary>
        Public Overrides Function ToString() As String
            ToString = flags & "|" & showCmd & "|" & ptMinPosition.ToString & "|" & ptMaxPosition.ToString & "|" & rcNormalPosition.ToString
        End Function
    End Structure

    ''' <summary>
    ''' Sticky flag: the bModified setter ORs each assigned value into it, so once any change is
    ''' recorded it stays True even after bModified is set back to False, until code assigns this
    ''' field directly.
    ''' </summary>
    Public bModifiedRatchet As Boolean = False
    ''' <summary>
    ''' While True, the bModified setter ignores every assignment, so neither the current flag nor
    ''' the sticky flag changes.
    ''' </summary>
    Public bModifiedInit As Boolean = False
    ''' <summary>
    ''' Backing field for bModified.
    ''' </summary>
    Private m_Modified As Boolean = False

    Public Property bModified() As Boolean
        Get
            bModified = m_Modified
        End Get
        Set(ByVal Value As Boolean)
            ' Example: with bModifiedInit False, setting True and then False leaves m_Modified
            ' False but bModifiedRatchet True; with bModifiedInit True both assignments are
            ' dropped.
            If bModifiedInit = False Then
                m_Modified = Value
                bModifiedRatchet = bModifiedRatchet Or Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Both placement calls take the structure ByRef so the Win32 side can read or fill it in
    ''' place; length must be set first.
    ''' </summary>
    Public Declare Function GetWindowPlacement Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpwndpl As APIWINDOWPLACEMENT) As Boolean
    Public Declare Function SetWindowPlacement Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpwndpl As APIWINDOWPLACEMENT) As Boolean

    'Splash Screen object
    Public Splash As SplashScreen

    'Closing/unloading boolean (to track whether app is already being unloaded)
    Public bIsClosed As Boolean
    ''' <summary>
    ''' Filled from the stored ScreenPlacement setting in InitGlobalVars and written back by
    ''' SaveGlobalVars.
    ''' </summary>
    Public iMainPlacement As APIWINDOWPLACEMENT

    'Prompt sub placement center
    Public iPromptCenterX As Short
    Public iPromptCenterY As Short

    ''' <summary>
    ''' Decimal forms of the standard Win32 close message, system command message and close command.
    ''' </summary>
    Public Const WM_CLOSE As Integer = 16
    Public Const WM_SYSCOMMAND As Integer = 274
    Public Const SC_CLOSE As Integer = 61536

    Public Declare Function RegisterDLLServer Lib "UpdateUtil.dll" Alias "_RegisterDLLServer@4" (ByVal lpDllName As String) As Integer
    Public Declare Function UnRegisterDLLServer Lib "UpdateUtil.dll" Alias "_UnregisterDLLServer@4" (ByVal lpDllName As String) As Integer

    'Project type
    Public Enum ProjectType
        ''' <summary>
        ''' Zero marks "no project chosen", which InitGlobalVars sets at startup.
        ''' </summary>
        PROJECT_NONE = 0
        PROJECT_SMALL = 1
        PROJECT_LARGE = 2
    End Enum

    'Form type
    Public Enum FormType
        FORM_PROJECT = 1
        FORM_SPONSOR = 2
        FORM_CUSTOMER = 3
        FORM_SITE = 4
        FORM_MEASURE = 5
        FORM_PAYEE = 6
    End Enum

    ''' <summary>
    ''' Kinds of input control a form field can be.
    ''' </summary>
    Public Enum FormFieldType
        FIELD_COMBO = 1
        FIELD_OPTION = 2
        FIELD_TEXT = 3
        FIELD_CHECK = 4
        FIELD_MULTI_TEXT = 5
        FIELD_MASK = 6
    End Enum

    'Customer types
    Public Enum CustomerType
        UNKNOWN = 0
        COMMERCIAL = 1
        INDUSTRIAL = 2
    End Enum

    'End use types
    Public Enum EndUseType
        UNKNOWN = 0
        LIGHTING = 1
        HVAC_I = 2
        GAS = 3
        OTHER = 4
        PEAK_LIGHTING = 5
        HVAC_II = 6
        MARKET_TRANSFORMATION_ELECTRIC = 7
        MARKET_TRANSFORMATION_GAS = 8
    End Enum

    'Submittal Levels
    Public Enum SubmittalLevel
        SUBMIT_NONE = 0
        SUBMIT_PRELIM = 1
        SUBMIT_APP = 2
        SUBMIT_INSTALL = 3
        SUBMIT_1YEAR = 4
    End Enum

    'Data entry mode
    Public Enum DataEntryMode
        MODE_STEP = 1
        MODE_PAGE = 2
        MODE_BELRAVEL_HYBRID = 3
    End Enum

    Public Enum ApplicationState
        APP_NEW = 1
        APP_EDIT = 2
        APP_CALC = 3
    End Enum

    Public bExpressEntry As Boolean
    Public iEntryMode As DataEntryMode
    Public iAppState As ApplicationState
    Public iCurCalcMeasure As Short
    Public bCreateCalcMeasure As Boolean
    Public bHelpViewerVisible As Boolean = False

    Public bDoNotAskStartupQuestions As Boolean = False
    Public bRestarting As Boolean = False


    'New Variables
    Public iProjType As ProjectType
    Public iSubmitLevel As SubmittalLevel

    ''' <summary>
    ''' The last two members reuse earlier values, so code that receives a CalcMethod cannot tell
    ''' METHOD_DEEM_CALC from METHOD_CALC_SAVINGS, or METHOD_HRLY_SIM_CALC from
    ''' METHOD_MEASURED_SAVINGS.
    ''' </summary>
    Public Enum CalcMethod
        METHOD_CALC_SAVINGS = 1
        METHOD_MEASURED_SAVINGS = 2
        METHOD_GENERAL = 3
        METHOD_PRESCRIBED = 4
        METHOD_MARKTRAN_LIGHT = 5
        METHOD_MARKTRAN_VSD = 6
        METHOD_MARKTRAN_HVACCTRL = 7
        METHOD_MARKTRAN_AIRCOMP = 8
        METHOD_MARKTRAN_REFRIG = 9
        METHOD_DEEM_CALC = METHOD_CALC_SAVINGS
        METHOD_HRLY_SIM_CALC = METHOD_MEASURED_SAVINGS
    End Enum

    Public Enum ApplicationType
        NORMAL_SPC = 0
        ENERGY_CALCULATOR = 1
        BELRAVEL_PEAK_LIGHTING = 2
        PGE_DR = 3
        ''' <summary>
        ''' An alias sharing the value 3 with the member above; both names refer to the same
        ''' application type.
        ''' </summary>
        JALNORIA_DR = PGE_DR
    End Enum

    Public iApplicationType As ApplicationType
    Public bAllowEngage As Boolean
    ''' <summary>
    ''' All five IDs are zero, so they cannot be told apart from each other by value.
    ''' </summary>
    Public Const CALC_METHOD_ID As Short = 0
    Public Const CALC_SPONSOR_ID As Short = 0
    Public Const CALC_PROJECT_ID As Short = 0
    Public Const CALC_SITE_ID As Short = 0
    Public Const CALC_MEASURE_ID As Short = 0
    Public Const CALC_PROJECT_NAME As String = "Energy Savings Calculator"
    Public bBELRAVELSuper As Boolean
    Public bShowAllResults As Boolean

    'Directories
    Public sDBDir As String
    Public sTemplateDir As String
    Public sManualDir As String
    Public sEngageDir As String
    Public sEngageProcDir As String
    Public sDocDir As String
    Public sUpdateDir As String
    Public sBaseDir As String
    Public sReportDir As String

    'Databases
    Public WorkingDatabase As ADODB.Connection
    ''' <summary>
    ''' InitGlobalVars points WorkingDatabase and FinalDatabase at the Working2012 and Final2012
    ''' connections; the other per-year connections are declared but not opened in this module.
    ''' </summary>
    Public FinalDatabase As ADODB.Connection
    Public sCurrentDatabaseFile As String
    Public Working2001 As ADODB.Connection
    Public Final2001 As ADODB.Connection
    Public Working2002 As ADODB.Connection
    Public Final2002 As ADODB.Connection
    Public Working2003 As ADODB.Connection
    Public Final2003 As ADODB.Connection
    Public Working2004 As ADODB.Connection
    Public Final2004 As ADODB.Connection
    Public Working2005 As ADODB.Connection
    Public Final2005 As ADODB.Connection
    Public Working2006 As ADODB.Connection
    Public Final2006 As ADODB.Connection
    Public Working2007 As ADODB.Connection
    Public Final2007 As ADODB.Connection
    Public Working2008 As ADODB.Connection
    Public Final2008 As ADODB.Connection
    Public Working2009 As ADODB.Connection
    Public Final2009 As ADODB.Connection
    Public Working2010 As ADODB.Connection
    Public Final2010 As ADODB.Connection
    Public Working2011 As ADODB.Connection
    Public Final2011 As ADODB.Connection
    Public Working2012 As ADODB.Connection
    Public Final2012 As ADODB.Connection

    ''' <summary>
    ''' Left at 0 by InitGlobalVars and assigned elsewhere once a project is loaded.
    ''' </summary>
    Public iProjectYear As Short
    ''' <summary>
    ''' Holds the blank template database's file name once InitGlobalVars has run; not a constant
    ''' despite its style of name.
    ''' </summary>
    Public DEFAULT_SUBMITTAL_FILE As String
    ''' <summary>
    ''' Set to the same folder as sDocDir during startup.
    ''' </summary>
    Public uExDir As String


    'Utility info
    Public Enum Utility
        ''' <summary>
        ''' Members assigned another member's name share its value, so each alias maps to the same
        ''' stored number as its original.
        ''' </summary>
        UNKNOWN = 0
        PGE = 1
        SDGE = 2
        BELRAVEL = 3
        JALNORIA = PGE
        ALMELOR = SDGE
    End Enum
    ''' <summary>
    ''' Loaded from and saved to the Messages table as its numeric value, so enum values must keep
    ''' their numbers.
    ''' </summary>
    Public iDefaultUtility As Utility

    Public Enum InstallType
        RETROFIT = 0
        RETROFIT_INCREASED_LOAD = 1
        NEW_INSTALL = 2
    End Enum

    'Program Type
    Public Enum ProgramType
        UNKNOWN = 0
        PGE_SPC = 1
        SDGE_SPC = 2
        BELRAVEL_SPC = 3
        BELRAVEL_INSTITUTIONAL = 4
        BELRAVEL_COMMUNITY = 5
    End Enum
    ''' <summary>
    ''' Stored in the Messages table as a number, like iDefaultUtility.
    ''' </summary>
    Public iDefaultProgramType As ProgramType

    'Sub-Program Type (Incentive program determines incentive rates and rulesets)
    Public Enum IncentiveProgram
        UNKNOWN = 0
        PGE_SPC = 1
        SDGE_SPC = 2
        BELRAVEL_SPC = 3
        BELRAVEL_INSTITUTIONAL_CCC = 4 'California Community Colleges
        BELRAVEL_INSTITUTIONAL_CDCR = 5
        BELRAVEL_INSTITUTIONAL_LOSANGELESCOUNTY_BELRAVEL_SCG = 6
        BELRAVEL_INSTITUTIONAL_RIVERSIDECOUNTY_BELRAVEL_SCG = 7
        BELRAVEL_INSTITUTIONAL_SANBERNARDINO_BELRAVEL_SCG = 8
        BELRAVEL_INSTITUTIONAL_STATEOFCALIFORNIA = 9
        BELRAVEL_INSTITUTIONAL_UC_CSU = 10
        ''' <summary>
        ''' Values are neither contiguous nor in declaration order (115 sits among the 10s), and
        ''' each is persisted as its number, so existing values must never be renumbered.
        ''' </summary>
        BELRAVEL_INSTITUTIONAL_PRIVATECOLLEGES = 115
        BELRAVEL_COMMUNITY_BEAUMONT = 11
        BELRAVEL_COMMUNITY_BREA = 13
        BELRAVEL_COMMUNITY_CORONA = 15
        BELRAVEL_COMMUNITY_IRVINE = 17
        BELRAVEL_COMMUNITY_MORENOVALLEY = 18
        BELRAVEL_COMMUNITY_SANBERNARDINO = 19
        BELRAVEL_COMMUNITY_SANTACLARITA = 20
        BELRAVEL_COMMUNITY_SANTAMONICA = 21
        BELRAVEL_COMMUNITY_PALMSPRINGS = 22
        BELRAVEL_COMMUNITY_CATHEDRALCITY = 23
        BELRAVEL_COMMUNITY_RANCHOMIRAGE = 24
        BELRAVEL_COMMUNITY_BLYTHE = 25
        BELRAVEL_COMMUNITY_PALMDESERT = 26
        BELRAVEL_COMMUNITY_DESERTHOTSPRINGS = 27
        BELRAVEL_COMMUNITY_LAQUINTA = 28
        BELRAVEL_COMMUNITY_BERMUDADUNES = 29
        BELRAVEL_COMMUNITY_WHITEWATER = 30
        BELRAVEL_COMMUNITY_THOUSANDPALMS = 31
        BELRAVEL_COMMUNITY_INDIANWELLS = 32
        BELRAVEL_COMMUNITY_MAMMOTHLAKES = 34
        BELRAVEL_COMMUNITY_CITYOFBISHOP = 35
        BELRAVEL_COMMUNITY_INYOCOUNTY = 36
        BELRAVEL_COMMUNITY_COUNTYOFKERN = 37
        BELRAVEL_COMMUNITY_CALIFORNIACITY = 38
        BELRAVEL_COMMUNITY_DELANO = 39
        BELRAVEL_COMMUNITY_MCFARLAND = 40
        BELRAVEL_COMMUNITY_TEHACHAPI = 42
        BELRAVEL_COMMUNITY_LONGBEACH = 43
        BELRAVEL_COMMUNITY_HUNTINGTONBEACH = 44
        BELRAVEL_COMMUNITY_COSTAMESA = 45
        BELRAVEL_COMMUNITY_FOUNTAINVALLEY = 46
        BELRAVEL_COMMUNITY_WESTMINSTER = 47
        BELRAVEL_COMMUNITY_RIDGECREST = 48
        BELRAVEL_COMMUNITY_ALHAMBRA = 50
        BELRAVEL_COMMUNITY_ARCADIA = 51
        BELRAVEL_COMMUNITY_BALDWINPARK = 52
        BELRAVEL_COMMUNITY_BRADBURY = 53
        BELRAVEL_COMMUNITY_CLAREMONT = 54
        BELRAVEL_COMMUNITY_COVINA = 55
        BELRAVEL_COMMUNITY_DIAMONDBAR = 56
        BELRAVEL_COMMUNITY_DUARTE = 57
        BELRAVEL_COMMUNITY_ELMONTE = 58
        BELRAVEL_COMMUNITY_GLENDORA = 59
        BELRAVEL_COMMUNITY_CITYOFINDUSTRY = 60
        BELRAVEL_COMMUNITY_IRWINDALE = 61
        BELRAVEL_COMMUNITY_LACANADA_FLINTRIDGE = 62
        BELRAVEL_COMMUNITY_LAPUENTE = 63
        BELRAVEL_COMMUNITY_LAVERNE = 64
        BELRAVEL_COMMUNITY_MONROVIA = 65
        BELRAVEL_COMMUNITY_MONTEBELLO = 66
        BELRAVEL_COMMUNITY_MONTEREYPARK = 67
        BELRAVEL_COMMUNITY_POMONA = 68
        BELRAVEL_COMMUNITY_ROSEMEAD = 69
        BELRAVEL_COMMUNITY_SANDIMAS = 70
        BELRAVEL_COMMUNITY_SANGABRIEL = 71
        BELRAVEL_COMMUNITY_SANMARINO = 72
        BELRAVEL_COMMUNITY_SIERRAMADRE = 73
        BELRAVEL_COMMUNITY_SOUTHELMONTE = 74
        BELRAVEL_COMMUNITY_SOUTHPASADENA = 75
        BELRAVEL_COMMUNITY_TEMPLECITY = 76
        BELRAVEL_COMMUNITY_WALNUT = 77
        BELRAVEL_COMMUNITY_SANTAANA = 78
        BELRAVEL_COMMUNITY_SANTABARBARACOUNTY = 79
        BELRAVEL_COMMUNITY_CARPINTERIA = 80
        BELRAVEL_COMMUNITY_GOLETA = 81
        BELRAVEL_COMMUNITY_SANTABARBARA = 82
        BELRAVEL_COMMUNITY_SIMIVALLEY = 83
        BELRAVEL_COMMUNITY_CARSON = 85
        BELRAVEL_COMMUNITY_ELSEGUNDO = 86
        BELRAVEL_COMMUNITY_GARDENA = 87
        BELRAVEL_COMMUNITY_HAWTHORNE = 88
        BELRAVEL_COMMUNITY_HERMOSABEACH = 89
        BELRAVEL_COMMUNITY_INGLEWOOD = 90
        BELRAVEL_COMMUNITY_LAWNDALE = 91
        BELRAVEL_COMMUNITY_LOMITA = 92
        BELRAVEL_COMMUNITY_MANHATTANBEACH = 93
        BELRAVEL_COMMUNITY_PALOSVERDESESTATES = 94
        BELRAVEL_COMMUNITY_RANCHOPALOSVERDES = 95
        BELRAVEL_COMMUNITY_REDONDOBEACH = 96
        BELRAVEL_COMMUNITY_ROLLINGHILLS = 97
        BELRAVEL_COMMUNITY_ROLLINGHILLSESTATES = 98
        BELRAVEL_COMMUNITY_TORRANCE = 99
        BELRAVEL_COMMUNITY_SOUTHGATE = 100
        BELRAVEL_COMMUNITY_CAMARILLO = 102
        BELRAVEL_COMMUNITY_FILLMORE = 103
        BELRAVEL_COMMUNITY_MOORPARK = 104
        BELRAVEL_COMMUNITY_OJAI = 105
        BELRAVEL_COMMUNITY_OXNARD = 106
        BELRAVEL_COMMUNITY_PORTHUENEME = 107
        BELRAVEL_COMMUNITY_SANTAPAULA = 108
        BELRAVEL_COMMUNITY_THOUSANDOAKS = 109
        BELRAVEL_COMMUNITY_VENTURA = 110
        BELRAVEL_COMMUNITY_VENTURACOUNTY = 111
        BELRAVEL_COMMUNITY_TULARECOUNTY = 112
        BELRAVEL_COMMUNITY_VISALIA = 113
        BELRAVEL_COMMUNITY_MONOCOUNTY = 116
        BELRAVEL_COMMUNITY_AZUSA = 117
        BELRAVEL_COMMUNITY_WESTCOVINA = 118
        BELRAVEL_COMMUNITY_EXETER = 119
        BELRAVEL_COMMUNITY_FARMERSVILLE = 120
        BELRAVEL_COMMUNITY_HANFORD = 121
        BELRAVEL_COMMUNITY_LINDSAY = 122
        BELRAVEL_COMMUNITY_PORTERVILLE = 123
        BELRAVEL_COMMUNITY_TULARE = 124
        BELRAVEL_COMMUNITY_WOODLAKE = 125
        BELRAVEL_COMMUNITY_REDLANDS = 126
    End Enum
    ''' <summary>
    ''' Persisted through SaveGlobalVars as CStr of the numeric value and read back by implicit
    ''' conversion in InitGlobalVars.
    ''' </summary>
    Public iDefaultIncentiveProgram As IncentiveProgram

    Public Enum EfficiencyUnits
        NONE = 0
        COP = 1
        EER = 2
        SEER = 3
        KW_PER_TON = 4
        IPLV = 5
        HSPF = 6
        AFUE = 7
    End Enum

    'Boiler Application
    Public Enum BoilerApplication
        UNKNOWN = 0
        REPLACE_PROCESS_BOILER = 1
        ADD_PROCESS_ECONOMIZER = 2
        REPLACE_SPACE_HEAT_BOILER = 3
    End Enum


    'Approach
    Public Enum Approach
        APPROACH_UNKNOWN = 0
        APPROACH_CALCULATED = 1
        APPROACH_MEASURED = 2
    End Enum

    'Air Compressor Type
    Public Enum AirCompType
        ACT_SS_LUBE = 1
        ACT_TS_LUBE = 2
        ACT_TS_NOLUBE = 3
        ACT_SS_REC = 4
        ACT_TS_REC = 5
    End Enum

    ''' <summary>
    ''' Describes one user-defined fixture as plain text and numeric fields.
    ''' </summary>
    Public Structure CustomFixture
        Dim LampType As String
        Dim TubeLength As String
        Dim BallastType As String
        Dim LampsPerFix As Short
        Dim WattsPerLamp As Double
    End Structure

    ''' <summary>
    ''' The fixed-size arrays start out as Nothing because a structure cannot initialise them, so
    ''' Initialize must be called on every new instance before any array element is touched.
    ''' </summary>
    Public Structure LightingInfo

        Public MeasureType_Renamed As Short

        Dim ControlType As Short

        Dim AreaDesc As String

        Dim UsageGroup As String

        ''' <summary>
        ''' VBFixedArray(2) gives bounds 0 to 2, so each of these arrays holds three elements.
        ''' </summary>
        <VBFixedArray(2)> Public NumFixtures() As Short
        <VBFixedArray(2)> Public LampType() As Short
        <VBFixedArray(2)> Public LampLength() As Short
        <VBFixedArray(2)> Public BallastType() As Short
        <VBFixedArray(2)> Public LampsPerFix() As Short
        <VBFixedArray(2)> Public WattsPerLamp() As Short
        <VBFixedArray(2)> Public WattsPerFix() As Double
        <VBFixedArray(2)> Public OpHours() As Double
        Dim NewOpHours As Double

        Dim SpaceType As Short
        Dim MaybeItemized As Boolean

        ''' <summary>
        ''' Allocates every array with an upper bound of 2, matching the VBFixedArray attributes;
        ''' calling it again discards any values already stored.
        ''' </summary>
        Public Sub Initialize()
            ReDim NumFixtures(2)
            ReDim LampType(2)
            ReDim LampLength(2)
            ReDim BallastType(2)
            ReDim LampsPerFix(2)
            ReDim WattsPerLamp(2)
            ReDim WattsPerFix(2)
            ReDim OpHours(2)
            MaybeItemized = False
        End Sub
    End Structure

    'Cooling tower fan type
    Public Enum CoolingTowerFanType
        NONE = 0
        AXIAL = 1
        PROPELLER = 2
        CENTRIFUGAL = 3
        SQUIRREL_CAGE = 4
    End Enum

    'Economizer type
    Public Enum EconomizerType
        NONE = 0
        INTEGRATED = 1
        NONINTEGRATED = 2
    End Enum

    Public Enum CoolSystemERCategory
        CAT_UNKNOWN = 0
        CAT_SMALL_PACKAGED = 1
        CAT_MEDIUM_PACKAGED = 2
        CAT_LARGE_PACKAGED = 3
        CAT_RECIPROCATING_CHILLER = 4
        CAT_CENTRIFUGAL_CHILLER = 5
        CAT_ABSORPTION_CHILLER = 6
        CAT_FRICTIONLESS_CHILLER = 7
    End Enum

    ''' <summary>
    ''' Uses the ANSI entry point, so string arguments are marshalled as ANSI text.
    ''' </summary>
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    Public Enum MeasureDRType
        NONE = 0
        PGE_DR = 1
    End Enum
    'Measure Types
    Public Enum MeasureType
        ''' <summary>
        ''' Numbers double as measure type IDs, so existing values must not change; the members
        ''' after TYPE_VEND_DISP_CONTROL are alternate names that reuse earlier values.
        ''' </summary>
        TYPE_GENERAL = 0
        TYPE_LIGHTING = 1
        TYPE_HVAC = 2
        TYPE_VSD = 3
        TYPE_BOILER = 4
        TYPE_PVSD = 5
        TYPE_INJ_MOLD = 6
        TYPE_MOTOR = 7
        TYPE_AIR_COMP = 8
        TYPE_ECONO_CYCLE = 9
        TYPE_DAIRY_PUMP = 10
        TYPE_LIGHTING_CONTROL = 11
        TYPE_COOLROOF = 12
        TYPE_FOOD_SVC = 13
        TYPE_REFRIGERATION = 14
        TYPE_AGRICULTURE = 15
        TYPE_CHILLER_VSD = 16
        TYPE_DEMAND_CONTROL_VENT = 17
        TYPE_GARAGE_CO_SENSOR = 18
        TYPE_WET_CLEANING = 19
        TYPE_PULSE_COOLING = 20
        TYPE_DRIP_IRRIGATION = 21
        TYPE_PUMP_OFF_CONTROL = 22
        TYPE_WASTEWATER_RETRO = 23
        TYPE_THERMAL_OXIDIZER = 24
        TYPE_OTHER_HVAC = 25
        TYPE_PLUG_LOAD_SENSOR = 26
        TYPE_PROCESS_CHILLER = 27
        TYPE_REFRIGERATED_TANK = 28
        TYPE_COOLING_TOWER_VSD = 29
        TYPE_RAPID_CLOSE_DOORS = 30
        TYPE_BELRAVEL_PEAK_LIGHTING = 31
        TYPE_PGE_DEMAND_RESPONSE = 32
        TYPE_OTHER_NATURAL_GAS = 33
        TYPE_OTHER_OTHER = 34
        TYPE_STEAM_TRAP = 35
        TYPE_LOW_SHGC_WINDOWS = 36
        TYPE_PUMPING_SYSTEM = 37
        TYPE_INT_BALLAST_CMH_LAMP = 38
        TYPE_RETRO_T5_LIGHTING = 39
        TYPE_ECM_CONDENSOR_FAN = 40
        TYPE_HIGH_EFF_POOL_HEATER = 41
        TYPE_COMMERCIAL_LAUNDRY = 42
        TYPE_COOLROOF_ENGAGE = 43
        TYPE_HVAC_ENGAGE = 44
        TYPE_HVAC_SPLIT_WSHP_ENGAGE = 45
        TYPE_ECONO_CYCLE_ENGAGE = 46
        TYPE_LOW_SHGC_WINDOWS_ENGAGE = 47
        TYPE_COOLING_TOWER_VSD_ENGAGE = 48
        TYPE_HVAC_VSD_ENGAGE = 49
        TYPE_VAV_RETROFIT_ENGAGE = 50
        TYPE_HVAC_SPLIT_AC_ENGAGE = 51
        TYPE_HVAC_SPLIT_HP_ENGAGE = 52
        TYPE_FAN_SYSTEM = 53
        TYPE_HIGH_PERFORMING_BAL = 54
        TYPE_VEND_DISP_CONTROL = 55
        TYPE_PGE_DR = TYPE_PGE_DEMAND_RESPONSE
        MEASTYPEID_HVAC_VSD = TYPE_VSD
        MEASURE_RAPID_CLOSE_DOOR = TYPE_RAPID_CLOSE_DOORS
        MEAS_RAPID_CLOSE_DOOR = TYPE_RAPID_CLOSE_DOORS
        MEAS_RCDOORS = TYPE_RAPID_CLOSE_DOORS
        MEASURE_REPLACE_WASTEWATER_AERATION = TYPE_WASTEWATER_RETRO
        MEASURE_WastewaterSystem = TYPE_WASTEWATER_RETRO
        MEAS_WASTEWATER = TYPE_WASTEWATER_RETRO
        WASTE_WATER = TYPE_WASTEWATER_RETRO
        MEASURE_THERMALOXIDIZERS = TYPE_THERMAL_OXIDIZER
        MEASURE_THERMAL_OXIDIZER = TYPE_THERMAL_OXIDIZER
        MEAS_OXIDIZERS = TYPE_THERMAL_OXIDIZER
        MEASURE_WET_CLEAN = TYPE_WET_CLEANING
        MEAS_ECM_PROCESS_CHILLER = TYPE_PROCESS_CHILLER
    End Enum

    ''' <summary>
    ''' Must run once at startup before any other code reads the directories, connections or
    ''' defaults; with On Error Resume Next every failing step is skipped and the next one still
    ''' runs, so failures show up only through the database state check at the end.
    ''' </summary>
    Public Sub InitGlobalVars()
        On Error Resume Next
        Dim sFile As String
        Dim oAppConfig As AppConfig

        ' AppConfig supplies the three option flags below, each with the fallback given as the
        ' third argument.
        oAppConfig = New AppConfig

        iAppState = ApplicationState.APP_NEW

        iProjType = ProjectType.PROJECT_NONE
        iSubmitLevel = SubmittalLevel.SUBMIT_NONE
        iEntryMode = DataEntryMode.MODE_PAGE
        iApplicationType = ApplicationType.NORMAL_SPC

        bAllowEngage = oAppConfig.GetValue("AllowEngageMeasures", GetType(Boolean), True)

        bBELRAVELSuper = oAppConfig.GetValue("BELRAVELSuperUser", GetType(Boolean), False)
        bShowAllResults = oAppConfig.GetValue("ShowAllResults", GetType(Boolean), False)
        ' Runs the bModified setter, so it is dropped if bModifiedInit is already True and never
        ' clears bModifiedRatchet.
        bModified = False

        ' Halving gives a Double that is narrowed to Short under Option Strict Off with banker's
        ' rounding: a width of 1366 gives 683, and a width of 1365 gives 682.5, which rounds to
        ' 682.
        iPromptCenterX = Screen.PrimaryScreen.Bounds.Width / 2
        iPromptCenterY = Screen.PrimaryScreen.Bounds.Height / 2

        iProjectYear = 0 'Set later

        DEFAULT_SUBMITTAL_FILE = "Blank2012.MDB"

        ' Switching the current drive and folder to the program's own folder makes CurDir return
        ' that path for sBaseDir and for the ".\" expansion below.
        ChDrive(VB6.GetPath)
        ChDir(VB6.GetPath)
        sBaseDir = CurDir()
        ' Every folder path built here ends with a backslash so that file names can be appended
        ' directly.
        If Not Right(sBaseDir, 1) = "\" Then
            sBaseDir = sBaseDir & "\"
        End If

        ' Folder names carry the year constant, so each yearly build reads its own template,
        ' manual and report folders.
        sTemplateDir = sBaseDir & "Template" & c_SPC_YEAR & "\"
        sManualDir = sBaseDir & "Manual" & c_SPC_YEAR & "\"
        sEngageDir = sBaseDir & "Engage_SPC"
        sReportDir = sBaseDir & "Reports" & c_SPC_YEAR & "\"
        sDocDir = Trim(oAppConfig.GetValue("DocumentDirectory", GetType(String), "default"))

        'An empty value or the word default means the common documents directory
        If sDocDir = "" Or sDocDir.ToLower = "default" Then
            ' A path returned without a trailing backslash gets one inserted before the subfolder,
            ' so both forms end in the same folder.
            sDocDir = SpecialFolders.GetFolderPath(SpecialFolders.SpecialFolderEx.CommonDocuments)
            If VB.Right(sDocDir, 1) <> "\" Then
                sDocDir = sDocDir & "\CCT\CCT" & c_SPC_YEAR & "\"
            Else
                sDocDir = sDocDir & "CCT\CCT" & c_SPC_YEAR & "\"
            End If
        End If
        ' A relative setting is made absolute: Replace with start 1 and count 1 swaps only the
        ' first "." for CurDir, so ".\Docs" becomes CurDir & "\Docs".
        If Left(sDocDir, 2) = ".\" Then
            sDocDir = Replace(sDocDir, ".", CurDir, 1, 1)
        End If
        If Not VB.Right(sDocDir, 1) = "\" Then
            sDocDir = sDocDir & "\"
        End If

        ' Database, engage-processing and update folders all live under the document folder, so
        ' changing DocumentDirectory moves all of them.
        sDBDir = sDocDir & "DB\"
        sEngageProcDir = sDocDir & "EngageProc\"
        sUpdateDir = sDocDir & "Updates\"
        uExDir = sDocDir

        'Open the databases
        Err.Clear()
        ' Err is cleared first so that the check below reflects only this Open; if the first
        ' provider fails, the older Jet provider is tried with the same file.
        Working2012 = New ADODB.Connection
        Working2012.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDBDir & "working2012.mdb;" & "Persist Security Info=False")
        If Err.Number <> 0 Then
            Working2012.Open("Provider=Microsoft.Jet.OLEDB.3.51;Data Source=" & sDBDir & "working2012.mdb;" & "Persist Security Info=False")
        End If

        ' Records whether the final database was just created, which decides between first-time
        ' setup and a version check below.
        Dim bNewCCTDB As Boolean
        bNewCCTDB = False
        ' The final database is created by copying the blank template, so the template must exist
        ' in the DB folder on first run.
        If Not File.Exists(sDBDir & "calrenex.mdb") Then
            File.Copy(sDBDir & "blank2012.mdb", sDBDir & "calrenex.mdb")
            bNewCCTDB = True
        End If

        Err.Clear()
        Final2012 = New ADODB.Connection
        ' Share Deny Read|Share Deny Write opens the file exclusively, so no other process can
        ' open calrenex.mdb while this connection is open.
        Final2012.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDBDir & "calrenex.mdb;" & "Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
        ' Same provider fallback as the working database, keeping the exclusive share mode.
        If Err.Number <> 0 Then
            Final2012.Open("Provider=Microsoft.Jet.OLEDB.3.51;Data Source=" & sDBDir & "calrenex.mdb;" & "Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
        End If

        ' Clears any provider error so that later steps start with no error pending.
        Err.Clear()

        ' Both active-connection fields now point at the yearly pair opened above; code using
        ' WorkingDatabase or FinalDatabase works on these files.
        sCurrentDatabaseFile = "Default"
        WorkingDatabase = Working2012
        FinalDatabase = Final2012

        If bNewCCTDB Then
            ' A new database gets a fresh GUID as its InstanceId in the Messages table before its
            ' first project is created.
            SetStringField("Message", "Messages", "Code='InstanceId'", Guid.NewGuid.ToString, Final2012)
            CreateESCProject()
        Else

            Dim dbConnBlank As ADODB.Connection
            dbConnBlank = New ADODB.Connection
            ' Opens the blank template with the same exclusive mode and provider fallback to read
            ' its version.
            dbConnBlank.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDBDir & "Blank2012.mdb;" & "Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
            If Err.Number <> 0 Then
                dbConnBlank.Open("Provider=Microsoft.Jet.OLEDB.3.51;Data Source=" & sDBDir & "Blank2012.mdb;" & "Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
            End If

            ' Only a version mismatch between the final database and the template triggers the
            ' table and message update.
            If IsDBDiff(Final2012, dbConnBlank) Then
                UpdateDB(dbConnBlank)
            End If

            ' Closing the template connection releases the exclusive lock.
            dbConnBlank.Close()
            dbConnBlank = Nothing
        End If


        ' LookupStringField returns text that Option Strict Off converts implicitly, so a stored
        ' "2" becomes the enum value 2 and the default "0" gives UNKNOWN.
        iDefaultUtility = LookupStringField("Message", "Messages", "Code='DefaultUtility'", CStr(0), FinalDatabase)
        iDefaultProgramType = LookupStringField("Message", "Messages", "Code='DefaultProgramType'", CStr(0), FinalDatabase)
        iDefaultIncentiveProgram = LookupStringField("Message", "Messages", "Code='DefaultIncentiveProgram'", CStr(0), FinalDatabase)
        ' Window placement is stored as Base64 text; if it is absent or cannot be read back,
        ' Base64ToObject returns Nothing.
        Dim obj As Object = Base64ToObject(LookupStringField("Message", "Messages", "Code='ScreenPlacement'", "", FinalDatabase))
        If Not obj Is Nothing Then
            iMainPlacement = obj
        Else
            ' With showCmd at -1 the rest of the structure keeps its zero values.
            iMainPlacement.showCmd = -1 'Just open a normal window
        End If
        ' Set after both branches so the length is correct whether the placement came from storage
        ' or the default.
        iMainPlacement.length = Runtime.InteropServices.Marshal.SizeOf(iMainPlacement)
        ' CStr(False) gives "False", which converts back to the Boolean False when no value is
        ' stored.
        bDoNotAskStartupQuestions = LookupStringField("Message", "Messages", "Code='DoNotAskStartupQuestions'", CStr(False), FinalDatabase)
        bRestarting = LookupStringField("Message", "Messages", "Code='Restarting'", CStr(False), FinalDatabase)


        ' This check runs after the lookups above, which fail silently on a closed connection.
        ' The text shown is the last error raised. End stops the program at once.
        If Final2012.State <> ObjectStateEnum.adStateOpen Or Working2012.State <> ObjectStateEnum.adStateOpen Then
            'oops...cannot open db...abort
            sFile = "There was a problem accessing the database.  Please try again."
            ' The message ends with Err.Description appended below, so it reports whichever error
            ' was last raised.
            sFile = sFile & vbCrLf & "If problems persist, contact Sam Example at Example Engineering."
            sFile = sFile & vbCrLf & "(555) 010-0199 Ext 100" & vbCrLf & "support@engineering.example"
            sFile = sFile & vbCrLf & vbCrLf & Err.Description
            MsgBox(sFile, MsgBoxStyle.Critical)
            End
        End If

    End Sub

    ''' <summary>
    ''' Returns True when any of the three version parts differs, whether the final database is
    ''' older or newer than the template; this is not an ordered comparison.
    ''' </summary>
    Private Function IsDBDiff(ByRef DbConnWorking As ADODB.Connection, dbConnBlank As ADODB.Connection) As Boolean
        IsDBDiff = False

        On Error Resume Next

        ' Both version triples start at zero, so a part that cannot be read compares as 0.
        Dim iMajorWorking As Short = 0, iMinorWorking As Short = 0, iBuildWorking As Short = 0
        GetDBVersion(DbConnWorking, iMajorWorking, iMinorWorking, iBuildWorking)
        Dim iMajorBlank As Short = 0, iMinorBlank As Short = 0, iBuildBlank As Short = 0
        GetDBVersion(dbConnBlank, iMajorBlank, iMinorBlank, iBuildBlank)

        If iMajorWorking <> iMajorBlank Or iMinorWorking <> iMinorBlank Or iBuildWorking <> iBuildBlank Then
            IsDBDiff = True
        End If
    End Function

    ''' <summary>
    ''' Parses a "major.minor.build" string from the DatabaseVersion message, for example "3.1.7"
    ''' into 3, 1 and 7; with "3.1" the build stays 0.
    ''' </summary>
    Private Sub GetDBVersion(ByRef DbConn As ADODB.Connection, ByRef iMajor As Short, ByRef iMinor As Short, ByRef iBuild As Short)

        On Error Resume Next

        ' Resetting the ByRef outputs first means that a failed lookup or parse leaves zeros
        ' rather than the caller's earlier values.
        iMajor = 0
        iMinor = 0
        iBuild = 0
        Dim sVersion As String
        sVersion = LookupStringField("Message", "Messages", "Code='DatabaseVersion'", "", DbConn)

        Dim asVerParts() As String
        asVerParts = Split(sVersion, ".")

        ' Each nested UBound check stops before reading a part the string does not have, so short
        ' version strings do not index past the array.
        If UBound(asVerParts) >= 0 Then
            iMajor = Utils.SafeCInt(asVerParts(0))
            If UBound(asVerParts) >= 1 Then
                iMinor = Utils.SafeCInt(asVerParts(1))
                If UBound(asVerParts) >= 2 Then
                    iBuild = Utils.SafeCInt(asVerParts(2))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Brings the final database up to the template: table structure first, then the Messages rows.
    ''' </summary>
    Private Sub UpdateDB(ByVal a_BlankDB As ADODB.Connection)
        Dim sFile As String
        Dim iMajor As Short, iMinor As Short, iBuild As Short

        ' Unlike the check at the end of InitGlobalVars, this path shows its message and returns
        ' without ending the program, so startup continues.
        If Final2012.State <> ObjectStateEnum.adStateOpen Or a_BlankDB.State <> ObjectStateEnum.adStateOpen Then
            'Oops... version of database opened is out of date.  close down and reopen
            sFile = "There was a problem updating the database version.  Please try again."
            sFile = sFile & vbCrLf & "If problems persist, contact Sam Example at Example Engineering."
            sFile = sFile & vbCrLf & "(555) 010-0199 Ext 100" & vbCrLf & "support@engineering.example"
            sFile = sFile & vbCrLf & vbCrLf & Err.Description
            MsgBox(sFile, MsgBoxStyle.Critical)
        Else

            GetDBVersion(Final2012, iMajor, iMinor, iBuild)

            'Update structure, then content...
            Call ADOXWrapper.UpdateTables(Final2012, a_BlankDB)
            ' Runs after the table update so that the Messages table in the final database has the
            ' template's structure before rows are copied into it.
            Call UpdateMessages(a_BlankDB, Final2012)

        End If

    End Sub

    ''' <summary>
    ''' Copies the Messages rows from SrcConn to DestConn one ID at a time; errors in any single
    ''' step are skipped and the loop continues.
    ''' </summary>
    Public Sub UpdateMessages(ByRef SrcConn As ADODB.Connection, ByRef DestConn As ADODB.Connection)
        Dim lID As Integer
        Dim rs_Renamed As ADODB.Recordset
        Dim sCommand As String
        On Error Resume Next
        ' Clears the destination's rows with IDs up to 4 before copying.
        sCommand = "DELETE * FROM Messages WHERE ID <= 4"
        DestConn.Execute(sCommand)
        ' Lets the interface process pending window messages between the delete and the copy loop.
        System.Windows.Forms.Application.DoEvents()
        ' Ascending ID order makes the rows arrive in the same order as the source.
        rs_Renamed = SrcConn.Execute("SELECT ID FROM Messages WHERE ID > 0 ORDER BY ID")
        Do While Not rs_Renamed.EOF
            lID = rs_Renamed.Fields("ID").Value
            ' Hands each source row's ID to Import.ImpCopyTable, which moves that Messages row
            ' from SrcConn to DestConn.
            Import.ImpCopyTable("Messages", lID, SrcConn, DestConn, 0, False, "", "ID", False)

            rs_Renamed.Fields("ID").Value = lID
            rs_Renamed.MoveNext()
        Loop
        rs_Renamed.Close()
    End Sub

    ''' <summary>
    ''' Counterpart of the lookups in InitGlobalVars; it writes to Final2012 directly rather than
    ''' through FinalDatabase, and stores enums as their numbers and flags as "True" or "False".
    ''' </summary>
    Public Sub SaveGlobalVars()
        SetStringField("Message", "Messages", "Code='DefaultUtility'", CStr(iDefaultUtility), Final2012)
        SetStringField("Message", "Messages", "Code='DefaultProgramType'", CStr(iDefaultProgramType), Final2012)
        SetStringField("Message", "Messages", "Code='DefaultIncentiveProgram'", CStr(iDefaultIncentiveProgram), Final2012)
        ' The placement is serialised with BinaryFormatter and Base64-encoded; if serialisation
        ' fails, an empty string is stored and the next startup falls back to a normal window.
        SetStringField("Message", "Messages", "Code='ScreenPlacement'", ObjectToBase64(iMainPlacement), Final2012)
        SetStringField("Message", "Messages", "Code='DoNotAskStartupQuestions'", CStr(bDoNotAskStartupQuestions), Final2012)
        SetStringField("Message", "Messages", "Code='Restarting'", CStr(bRestarting), Final2012)
    End Sub

    ''' <summary>
    ''' Returns the BinaryFormatter bytes of o as Base64, or "" if serialisation throws.
    ''' </summary>
    Private Function ObjectToBase64(ByVal o As Object) As String
        Dim ms As New MemoryStream
        Dim bf As New BinaryFormatter

        ObjectToBase64 = ""
        Try
            bf.Serialize(ms, o)
            ObjectToBase64 = Convert.ToBase64String(ms.ToArray)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Serialises o with SoapFormatter and decodes the bytes as ASCII, so any byte above 127 comes
    ''' out as "?"; failures return "".
    ''' </summary>
    Private Function ObjectToXML(ByVal o As Object) As String
        Dim ms As New MemoryStream
        Dim s As New SoapFormatter
        Dim ascii As New ASCIIEncoding

        ObjectToXML = ""
        Try
            s.Serialize(ms, o)
            ObjectToXML = ascii.GetString(ms.ToArray())
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Inverse of ObjectToBase64: returns the object, or Nothing if decoding or deserialisation
    ''' throws.
    ''' </summary>
    Private Function Base64ToObject(ByVal x As String) As Object
        Dim ms As New MemoryStream
        Dim bf As New BinaryFormatter
        Dim ascii As New ASCIIEncoding
        Dim bw As New BinaryWriter(ms)
        Dim y As Object = Nothing

        'Only the stored window placement may be read back
        bf.Binder = New PlacementBinder

        Try
            ' The Base64 text is decoded into bytes, written to an empty stream and rewound so
            ' that Deserialize reads from the first byte.
            ms.SetLength(0)
            bw.Write(Convert.FromBase64String(x))
            bw.Flush()
            ms.Seek(0, SeekOrigin.Begin)
            ' Any type outside PlacementBinder's list raises SerializationException, which the
            ' Catch turns into a Nothing result.
            y = bf.Deserialize(ms)
        Catch ex As Exception
        End Try

        Base64ToObject = y
    End Function

    ''' <summary>
    ''' Writes the text through a StreamWriter (UTF-8 by default), rewinds and deserialises it with
    ''' SoapFormatter; any failure returns Nothing.
    ''' </summary>
    Private Function XMLToObject(ByVal x As String) As Object
        Dim ms As New MemoryStream
        Dim s As New SoapFormatter
        Dim ascii As New ASCIIEncoding
        Dim sw As New IO.StreamWriter(ms)
        Dim y As Object = Nothing

        Try
            ms.SetLength(0)
            sw.Write(x)
            sw.Flush()
            ms.Seek(0, SeekOrigin.Begin)
            y = s.Deserialize(ms)
        Catch ex As Exception
        End Try

        XMLToObject = y
    End Function

    Private NotInheritable Class PlacementBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Resolves types by full type name only and ignores assemblyName; only the three placement
        ''' structures resolve, and any other name throws so that Base64ToObject returns Nothing.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' APIWINDOWPLACEMENT has APIPOINT and APIRECT fields, so both of those must be listed
            ' as well or reading a stored placement would fail.
            Dim allowedTypes() As Type = {GetType(APIWINDOWPLACEMENT), GetType(APIPOINT), GetType(APIRECT)}
            For Each allowedType As Type In allowedTypes
                If typeName = allowedType.FullName Then
                    Return allowedType
                End If
            Next
            ' Reached for every type name not matched above, including unexpected nested or system
            ' types.
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in stored data.")
        End Function
    End Class


End Module
