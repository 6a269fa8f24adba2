Imports System.Math

Namespace Measures
''' <summary>
''' Compares an existing chiller set with a replacement set. Validate checks the early retirement
''' years, the unit counts and the efficiency gain, and then marks the project for early retirement.
''' </summary>
Public Class HVC_HEChillersVSD
    Inherits Measure
    'this measure only does a comparison to the code standard or a 'Specified' baseline.  
    'It does not do full DEER Chiller (unity performance curve).

#Region "Member Data Items"

    Private m_StrVintage As Data.DataItemStr
    Private m_StrBldgType As Data.DataItemStr

    ''' <summary>
    ''' The project is kept so Validate can set its early retirement flag.
    ''' </summary>
    Private m_Project As BuildingProject

    '-------Unique Data Items-------
    Private m_FltChlr_MeasureArea As Data.DataItemFlt
    Private m_IntChlr_EffProgram As Data.DataItemInt
    Private m_StrCompressorLabel As Data.DataItemStatic

    'early retirement addition
    Private m_IntChlr_ManufacYr As Data.DataItemInt            'Year of Manufacture
    Private m_IntChlr_Overhauled As Data.DataItemInt
    Private m_IntChlr_OverhaulYr As Data.DataItemInt

    '--- These are values for Existing Base Case - will come from ProBuilder
    Private m_LstBaseChillerType As Data.DataItemList
    Private m_LstBaseCondenserType As Data.DataItemList
    Private m_LstBaseChillerCompType As Data.DataItemList
    Private m_IntBaseShowChlrCompType As Data.DataItemInt
    Private m_IntBaseChillerCount As Data.DataItemInt
    Private m_LstBaseSpecifyChlrCap As Data.DataItemList
    Private m_LstBaseChillerSizeCateg As Data.DataItemList
    Private m_FltBaseChillerSize As Data.DataItemFlt
    Private m_StrBaseChillerSizeUnit As Data.DataItemStatic
    Private m_StrBaseChlr_CapacityMsg As Data.DataItemStr
    Private m_FltBaseChillerEff As Data.DataItemFlt
    Private m_LstBaseChillerEffUnits As Data.DataItemList

    '--- These are values for Measure - Initialized to ProCalc values 
    Private m_LstMsrChillerType As Data.DataItemList
    Private m_LstMsrCondenserType As Data.DataItemList
    Private m_LstMsrChillerCompType As Data.DataItemList
    Private m_IntMsrShowChlrCompType As Data.DataItemInt
    Private m_IntMsrChillerCount As Data.DataItemInt
    Private m_StrMsrSpecifyChlrCap As Data.DataItemStr
    Private m_LstMsrChillerSizeCateg As Data.DataItemList
    Private m_FltMsrChillerSize As Data.DataItemFlt
    Private m_StrMsrChillerSizeUnit As Data.DataItemStatic
    Private m_StrMsrChlr_CapacityMsg As Data.DataItemStr
    Private m_FltMsrChillerEff As Data.DataItemFlt
    Private m_StrMsrChillerEffUnits As Data.DataItemStr

    '---- HERE IS THE STRANGNESS WITH STATE SPECIFIC/NOT SPECIFIC ------------------------------------------
    'With this measure, the DEER vs. State Specific is specific to the project. That is, the project itself 
    '6-11    is either all DEER or State Specific.  Because of other problems encountered because of this, I have 
    'decided to make the switch between DEER values and State Specific values dependant upon what Program quality
    'with which the user flags a chiller.  The concept is that if you select 'NOT' higher than a code standard 
    'chiller, you remain with DEER values even if you use a specific path through the wizard. In this way,
    '6-11  the "user rules", or "Program ruled".  

    '--- These values are only available if doing an sSPC path.......
    Private m_FltSPCChillerEff As Data.DataItemFlt
    Private m_StrSPCChillerEffUnits As Data.DataItemStr
    Private m_StrSPCChlr_PrgQualMsg As Data.DataItemStr

#End Region

#Region "Public Properties"
    'basics
    Public ReadOnly Property FltChlr_MeasureArea() As Data.DataItemFlt
        Get
            Return m_FltChlr_MeasureArea
        End Get
    End Property
    Public ReadOnly Property IntChlr_EffProgram() As Data.DataItemInt
        Get
            Return m_IntChlr_EffProgram
        End Get
    End Property


    'early retirement addition
    Public ReadOnly Property IntChlr_ManufacYr() As Data.DataItemInt
        Get
            Return m_IntChlr_ManufacYr
        End Get
    End Property
    Public ReadOnly Property IntChlr_OverhaulYr() As Data.DataItemInt
        Get
            Return m_IntChlr_OverhaulYr
        End Get
    End Property
    Public ReadOnly Property IntChlr_Overhauled() As Data.DataItemInt
        Get
            Return m_IntChlr_Overhauled
        End Get
    End Property

    '------------BASE CASE PROPERTIES------------
    Public ReadOnly Property LstBaseChillerType() As Data.DataItemList
        Get
            Return m_LstBaseChillerType
        End Get
    End Property

    Public ReadOnly Property LstBaseCondenserType() As Data.DataItemList
        Get
            Return m_LstBaseCondenserType
        End Get
    End Property

    Public ReadOnly Property LstBaseChillerCompType() As Data.DataItemList
        Get
            Return m_LstBaseChillerCompType
        End Get
    End Property

    Public ReadOnly Property IntBaseChillerCount() As Data.DataItemInt
        Get
            Return m_IntBaseChillerCount
        End Get

    End Property

    Public ReadOnly Property LstBaseSpecifyChlrCap() As Data.DataItemList
        Get
            Return m_LstBaseSpecifyChlrCap
        End Get
    End Property

    Public ReadOnly Property LstBaseChillerSizeCateg() As Data.DataItemList
        Get
            Return m_LstBaseChillerSizeCateg
        End Get
    End Property
    Public ReadOnly Property FltBaseChillerSize() As Data.DataItemFlt
        Get
            Return m_FltBaseChillerSize
        End Get
    End Property

    Public ReadOnly Property StrBaseChillerSizeUnit() As Data.DataItemStatic
        Get
            Return m_StrBaseChillerSizeUnit
        End Get
    End Property

    Public ReadOnly Property StrBaseChlr_CapacityMsg() As Data.DataItemStr
        Get
            Return m_StrBaseChlr_CapacityMsg
        End Get
    End Property

    Public ReadOnly Property FltBaseChillerEff() As Data.DataItemFlt
        Get
            Return m_FltBaseChillerEff
        End Get
    End Property

    Public ReadOnly Property LstBaseChillerEffUnits() As Data.DataItemList
        Get
            Return m_LstBaseChillerEffUnits
        End Get
    End Property

    '-----MeasurePropeties-----------
    Public ReadOnly Property LstMsrChillerType() As Data.DataItemList
        Get
            Return m_LstMsrChillerType
        End Get
    End Property

    Public ReadOnly Property LstMsrCondenserType() As Data.DataItemList
        Get
            Return m_LstMsrCondenserType
        End Get
    End Property

    Public ReadOnly Property LstMsrChillerCompType() As Data.DataItemList
        Get
            Return m_LstMsrChillerCompType
        End Get
    End Property

    Public ReadOnly Property IntMsrChillerCount() As Data.DataItemInt
        Get
            Return m_IntMsrChillerCount
        End Get
    End Property

    Public ReadOnly Property StrMsrSpecifyChlrCap() As Data.DataItemStr
        Get
            Return m_StrMsrSpecifyChlrCap
        End Get
    End Property

    Public ReadOnly Property LstMsrChillerSizeCateg() As Data.DataItemList
        Get
            Return m_LstMsrChillerSizeCateg
        End Get
    End Property
    Public ReadOnly Property FltMsrChillerSize() As Data.DataItemFlt
        Get
            Return m_FltMsrChillerSize
        End Get
    End Property

    Public ReadOnly Property StrMsrChillerSizeUnit() As Data.DataItemStatic
        Get
            Return m_StrMsrChillerSizeUnit
        End Get

    End Property

    Public ReadOnly Property StrMsrChlr_CapacityMsg() As Data.DataItemStr
        Get
            Return m_StrMsrChlr_CapacityMsg
        End Get
    End Property

    Public ReadOnly Property FltMsrChillerEff() As Data.DataItemFlt
        Get
            Return m_FltMsrChillerEff
        End Get
    End Property

    Public ReadOnly Property StrMsrChillerEffUnits() As Data.DataItemStr
        Get
            Return m_StrMsrChillerEffUnits
        End Get

    End Property

    '---- For User rules --------
    Public ReadOnly Property FltSPCChillerEff() As Data.DataItemFlt
        Get
            Return m_FltSPCChillerEff
        End Get
    End Property
    Public ReadOnly Property StrSPCChillerEffUnits() As Data.DataItemStr
        Get
            Return m_StrSPCChillerEffUnits
        End Get
    End Property

    Public ReadOnly Property StrSPCChlr_PrgQualMsg() As Data.DataItemStr
        Get
            Return m_StrSPCChlr_PrgQualMsg
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Each data item after the first few gets the item added just before it as its third argument.
    ''' This makes a chain in the order of the wizard steps, so an item inserted in the middle must
    ''' be wired to its neighbours. Base, measure and SPC items reuse the same PrimWiz keys and are
    ''' told apart only by the field they are stored in.
    ''' </summary>
    Public Sub New(ByRef Project As BuildingProject)
        MyBase.New(MeasureCategory.HVACChillers, MeasureID.ID_HVC_HEChillers)
        m_Project = Project

        ' The vintage read here sets the minimum manufacture year in Validate.
        AddDataItem(m_StrBldgType, New Data.DataItemStr("DEERProto:BldgType", Nothing))
        AddDataItem(m_StrVintage, New Data.DataItemStr("DEERProto:Vintage", Nothing))

        'Basic Input and measure level
        'M1
        m_StrCompressorLabel = New EngageAPI.Data.DataItemStatic("Compressor(s):")

        AddDataItem(m_IntChlr_EffProgram, New Data.DataItemInt("DEERProto:Chlr_EffProgram", m_Rule, Nothing, 0, 0))
        AddDataItem(m_FltChlr_MeasureArea, New Data.DataItemFlt("DEERProto:Chlr_MeasureArea", m_Rule, Nothing, 0, 0, 0))

        'early retirement addition
        AddDataItem(m_IntChlr_ManufacYr, New EngageAPI.Data.DataItemInt("DEERProto:Chlr_ManufacYr", m_Rule, m_FltChlr_MeasureArea, 0, 0))
        AddDataItem(m_IntChlr_Overhauled, New EngageAPI.Data.DataItemInt("DEERProto:Chlr_Overhauled", m_Rule, m_IntChlr_ManufacYr, 0, 0))
        AddDataItem(m_IntChlr_OverhaulYr, New EngageAPI.Data.DataItemInt("DEERProto:Chlr_OverhaulYr", m_Rule, m_IntChlr_Overhauled, 0, 0))

        'Base Case
        'M1
        AddDataItem(m_LstBaseChillerType, New Data.DataItemList("PrimWiz:ChillerType", m_Rule, m_IntChlr_OverhaulYr, 0, 0))
        'M1a
        AddDataItem(m_LstBaseCondenserType, New Data.DataItemList("PrimWiz:CondenserType", m_Rule, m_LstBaseChillerType, 0, 0))
        'M1b
        AddDataItem(m_IntBaseShowChlrCompType, New Data.DataItemInt("PrimWiz:ShowChlrCompType", m_Rule, m_LstBaseCondenserType, 0, 0))
        AddDataItem(m_LstBaseChillerCompType, New Data.DataItemList("PrimWiz:ChillerCompType", m_Rule, m_IntBaseShowChlrCompType, 0, 0))
        AddDataItem(m_IntBaseChillerCount, New Data.DataItemInt("PrimWiz:ChillerCount", m_Rule, m_LstBaseChillerCompType, 0, 0))
        'M2
        AddDataItem(m_LstBaseSpecifyChlrCap, New Data.DataItemList("PrimWiz:SpecifyChlrCap", m_Rule, m_IntBaseChillerCount, 0, 0))
        'M2b
        AddDataItem(m_LstBaseChillerSizeCateg, New Data.DataItemList("PrimWiz:ChillerSizeCateg", m_Rule, m_LstBaseSpecifyChlrCap, 0, 0))
        'M2c
        AddDataItem(m_FltBaseChillerSize, New Data.DataItemFlt("PrimWiz:ChillerSize", m_Rule, m_LstBaseChillerSizeCateg, Nothing, Nothing, 1))
        ' The base size unit is fixed text and is registered like the other items.
        AddDataItem(m_StrBaseChillerSizeUnit, New Data.DataItemStatic("ton"))   'hardcode text
        'M2d
        AddDataItem(m_StrBaseChlr_CapacityMsg, New Data.DataItemStr("DEERProto:Chlr_CapacityMsg", m_Rule, m_FltBaseChillerSize, 0, 0))
        'M3, M3a
        AddDataItem(m_LstBaseChillerEffUnits, New Data.DataItemList("PrimWiz:ChillerEffUnits", m_Rule, m_StrBaseChlr_CapacityMsg, 0, 0))
        AddDataItem(m_FltBaseChillerEff, New Data.DataItemFlt("PrimWiz:ChillerEff", m_Rule, m_LstBaseChillerEffUnits, Nothing, Nothing, 3))

        'Measure Case
        'M1
        AddDataItem(m_LstMsrChillerType, New Data.DataItemList("PrimWiz:ChillerType", m_Rule, m_FltBaseChillerEff, Nothing, 20))
        'M1a
        AddDataItem(m_LstMsrCondenserType, New Data.DataItemList("PrimWiz:CondenserType", m_Rule, m_LstMsrChillerType, Nothing, 20))
        'M1b
        AddDataItem(m_IntMsrShowChlrCompType, New Data.DataItemInt("PrimWiz:ShowChlrCompType", m_Rule, m_LstMsrCondenserType, Nothing, 20))
        AddDataItem(m_LstMsrChillerCompType, New Data.DataItemList("PrimWiz:ChillerCompType", m_Rule, m_IntMsrShowChlrCompType, Nothing, 20))
        AddDataItem(m_IntMsrChillerCount, New Data.DataItemInt("PrimWiz:ChillerCount", m_Rule, m_LstMsrChillerCompType, Nothing, 20))
        'M2
        AddDataItem(m_StrMsrSpecifyChlrCap, New Data.DataItemStr("PrimWiz:SpecifyChlrCap", m_Rule, m_IntMsrChillerCount, Nothing, 20))
        'M2b
        AddDataItem(m_LstMsrChillerSizeCateg, New Data.DataItemList("PrimWiz:ChillerSizeCateg", m_Rule, m_StrMsrSpecifyChlrCap, Nothing, 20))
        'M2c
        AddDataItem(m_FltMsrChillerSize, New Data.DataItemFlt("PrimWiz:ChillerSize", m_Rule, m_LstMsrChillerSizeCateg, Nothing, 20, 1))
        AddDataItem(m_StrMsrChillerSizeUnit, New Data.DataItemStatic("ton"))   'hardcode text
        'M2d
        AddDataItem(m_StrMsrChlr_CapacityMsg, New EngageAPI.Data.DataItemStr("DEERProto:Chlr_CapacityMsg", m_Rule, m_FltMsrChillerSize, Nothing, 1))
        'M3, M3a
        AddDataItem(m_StrMsrChillerEffUnits, New Data.DataItemStr("PrimWiz:ChillerEffUnits", m_Rule, m_StrMsrChlr_CapacityMsg, Nothing, 20))
        AddDataItem(m_FltMsrChillerEff, New Data.DataItemFlt("PrimWiz:ChillerEff", m_Rule, m_StrMsrChillerEffUnits, Nothing, 20, 3))

        'specific Case - SPC Data points
        'M8
        AddDataItem(m_FltSPCChillerEff, New Data.DataItemFlt("PrimWiz:ChillerEff", m_Rule, m_FltMsrChillerEff, Nothing, 10, 3))
        AddDataItem(m_StrSPCChillerEffUnits, New Data.DataItemStr("PrimWiz:ChillerEffUnits", m_Rule, m_FltSPCChillerEff, Nothing, 10))
        AddDataItem(m_StrSPCChlr_PrgQualMsg, New Data.DataItemStr("DEERProto:Chlr_PrgQualMsg", m_Rule, m_StrSPCChillerEffUnits))

        ' This runs last because it calls RefreshEnabledStatus, which reads every field created
        ' above.
        LoadDataSource()

    End Sub

    Public Overrides Sub RefreshEnabledStatus(ByRef sender As Data.DataItem)

        'Early Retirement Settings
        'Year Manufactured >>> must have entry first. 
        Dim BoolYearManuf As Boolean = m_IntChlr_ManufacYr.Value > 1900

        m_IntChlr_Overhauled.Enabled = BoolYearManuf
        m_StrSPCChlr_PrgQualMsg.Enabled = BoolYearManuf

        'Year overhauled  >>> entry of year overhauled shows if response 'yes' to overhauled.
        BoolYearManuf = BoolYearManuf And m_IntChlr_Overhauled.Value = 1
        m_IntChlr_OverhaulYr.Enabled = BoolYearManuf

        '-----Chillers'Base Case chiller type----------
        'M1b below only 
        Dim BoolOldComp As Boolean = m_IntBaseShowChlrCompType.Value <> 0
        m_LstBaseChillerCompType.Enabled = BoolOldComp

        'M1a, counts and OLD Type TRUE
        Dim BoolOldType As Boolean = (m_LstBaseChillerType.SelectedItem.iValue > 0)
        m_LstBaseCondenserType.Enabled = BoolOldType
        m_IntBaseChillerCount.Enabled = BoolOldType
        m_LstBaseSpecifyChlrCap.Enabled = BoolOldType
        m_StrBaseChillerSizeUnit.Enabled = BoolOldType
        m_FltBaseChillerEff.Enabled = BoolOldType
        m_LstBaseChillerEffUnits.Enabled = BoolOldType

        'Size stuff (one true, other false.....)
        m_FltBaseChillerSize.Enabled = BoolOldType And m_LstBaseSpecifyChlrCap.SelectedItem.iValue > 0
        m_LstBaseChillerSizeCateg.Enabled = BoolOldType And m_LstBaseSpecifyChlrCap.SelectedItem.iValue < 1


        '-----Chillers'Proposed Case chiller type----------
        'M1b below only 
        Dim BoolNewComp As Boolean = m_IntMsrShowChlrCompType.Value <> 0
        m_LstMsrChillerCompType.Enabled = BoolNewComp

        'M1a, counts and OLD Type TRUE
        Dim BoolNewType As Boolean = (m_LstMsrChillerType.SelectedItem.iValue > 0)
        m_LstMsrCondenserType.Enabled = BoolNewType
        m_IntMsrChillerCount.Enabled = BoolNewType
        m_StrMsrSpecifyChlrCap.Enabled = BoolNewType
        m_StrMsrChillerSizeUnit.Enabled = BoolNewType
        m_FltMsrChillerEff.Enabled = BoolNewType
        m_StrMsrChillerEffUnits.Enabled = BoolNewType

        'Size stuff (one true, other false.....)
        m_FltMsrChillerSize.Enabled = BoolNewType And m_StrMsrSpecifyChlrCap.Text = "Specify"
        m_LstMsrChillerSizeCateg.Enabled = BoolNewType And m_StrMsrSpecifyChlrCap.Text = "Auto-size"

        '-----User rule Paths Chillers' ----------
        m_FltSPCChillerEff.Enabled = BoolNewType
        m_StrSPCChillerEffUnits.Enabled = BoolNewType

        ' The compressor label is shared by both cases, so it shows if either case shows a
        ' compressor type.
        m_StrCompressorLabel.Enabled = BoolOldComp Or BoolNewComp

    End Sub

    Public Overrides Sub Validate()
        ' Base checks run first, and any exception they raise stops the custom checks below.
        MyBase.Validate()
        'Begin custom validation
        'If it didn't throw an exception above, then validation succeeded.

        'Early Retirement problems.....
        'Step 1: Validate Year manufactured.
        Dim year As Integer = DatePart(DateInterval.Year, Now())
        Dim MinManuYear As Integer
        ' These cases must match the vintage text exactly, including spaces around the dash.
        Select Case m_StrVintage.Value
            Case "Before 1978", "1978 - 1992"
                MinManuYear = 1973
            Case "1993 - 2001"
                MinManuYear = 1988
            Case "2002 - 2005"
                MinManuYear = 1997
            Case "After 2005"
                MinManuYear = 2000
            ' An unrecognised or empty vintage gets the oldest minimum, so it is never stricter
            ' than a known one.
            Case Else
                MinManuYear = 1973
        End Select
        ' The empty Then branch means only a year below the vintage minimum throws. The minimum
        ' sits five years before the vintage start, so "1993 - 2001" gives 1988. A default 0 year
        ' always fails here.
        If m_IntChlr_ManufacYr.Value >= (MinManuYear) Then 'unit could not have been manufactured prior to this
        Else
            Throw New Data.DataValidationException("Chiller manufacture year expected to be no earlier than 5 years prior to the beginning of the building vintage")
        End If

        'NO LATER than this year, lower for previous states
        If m_IntChlr_ManufacYr.Value > year Then
            Throw New Data.DataValidationException("Futuristic Chillers are not supported in this version. Please enter a Year Manufactured prior to " & (year + 1))
        End If

        'Step 2: Overhaul validation (if exists)
        'Must be at least 5 years post manufacture date
        If m_IntChlr_Overhauled.Value = 1 Then
            ' Exactly five years passes, so a unit made in 1990 may be overhauled in 1995.
            If m_IntChlr_OverhaulYr.Value >= (m_IntChlr_ManufacYr.Value + 5) Then 'must be at least 5 years past the manufacture date
            Else
                Throw New Data.DataValidationException("Chiller overhaul year expected to be more than 5 years after the year of manufacture")
            End If

            'NO LATER than this year, lower for previous states
            If m_IntChlr_OverhaulYr.Value > year Then
                Throw New Data.DataValidationException("Futuristic Chillers are not supported in this version. Please enter a Year Overhauled prior to " & (year + 1))
            End If
        End If
        'Early Retirement ends here....


        '8-12 Do not allow project to someupth more than 10 units per measure
        If (m_IntBaseChillerCount.Value > 10) Or (m_IntMsrChillerCount.Value > 10) Then
            Throw New Data.DataValidationException("Engage will not allow more than 10 units per measure")
        End If

        '4-15 Efficiency improvement problem. To avoid this, temporarily rounding 
        'values DOWN to 3 places (which is what is displayed in the GUI for the user, so 
        'this won't confuse the user to see it "now passing" on subtraction...
        'The tricky thing here is that chiller efficiency has opposite effect for kw/ton and COP
        If m_LstBaseChillerEffUnits.Text = "kW/ton" Then
            ' Round goes to the nearest thousandth, not down, so 0.5676 becomes 0.568. Equal
            ' rounded values pass in either unit.
            Dim bB = Round(m_FltBaseChillerEff.Value, 3)
            Dim bM = Round(m_FltMsrChillerEff.Value, 3)
            If Not bB >= bM Then
                Throw New Data.DataValidationException("New Chiller efficiency must be more efficient than existing efficiency")
            End If
        ElseIf m_LstBaseChillerEffUnits.Text = "COP" Then
            Dim bB = Round(m_FltBaseChillerEff.Value, 3)
            Dim bM = Round(m_FltMsrChillerEff.Value, 3)
            If Not bB <= bM Then
                Throw New Data.DataValidationException("New Chiller efficiency must be more efficient than existing efficiency")
            End If
        End If

        ' This flag is written only when every check above passes, because any throw leaves
        ' Validate early. It is true only when the message text is exactly "(early retirement)",
        ' so any other wording clears the flag on the shared project.
        m_Project.HasEarlyRetirement = IIf(m_StrSPCChlr_PrgQualMsg.Text = "(early retirement)", True, False)
    End Sub


    Public Overrides Sub LoadDataSource()
        ' Change processing is suspended while the sources load, and the enabled states are
        ' recomputed once at the end rather than after each load.
        SuspendChangeProcessing()

        m_StrBldgType.LoadDataSource(True)
        m_StrVintage.LoadDataSource(True)
        m_IntChlr_EffProgram.LoadDataSource(True)
        ' The program value is set after its source loads, so the loaded value cannot override it.
        m_IntChlr_EffProgram.Value = 1
        m_FltChlr_MeasureArea.LoadDataSource(True)

        ResumeChangeProcessing()
        ' Nothing is passed as the sender because this refresh is not caused by any single item.
        RefreshEnabledStatus(Nothing)
    End Sub

End Class
End Namespace
