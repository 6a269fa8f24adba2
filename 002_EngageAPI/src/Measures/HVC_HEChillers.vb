' Gathers and checks the inputs for a chiller replacement measure by building one chain of data
' items. The constructor creates each item and passes it to AddDataItem together with the item
' created just before it, in this order: the shared chiller history items, then the baseline
' ("Base") chiller, then the new ("Msr") chiller, then the SPC efficiency items. After that it
' calls LoadDataSource, which loads the building and program items and then calls
' RefreshEnabledStatus to switch items on and off from the current selections. Validate throws a
' DataValidationException at the first rule that fails. If every rule passes, it sets the
' project's early retirement flag from the SPC qualification message.
Namespace Measures
    Public Class HVC_HEChillers
        Inherits Measure

        '-----------------------------------------------------------------------------------
        '   Interface data members
        '-----------------------------------------------------------------------------------
        Private m_StrVintage As Data.DataItemStr
        Private m_StrBldgType As Data.DataItemStr
        ''' <summary>
        ''' Held so that Validate can write HasEarlyRetirement back to the project after every check
        ''' has passed.
        ''' </summary>
        Private m_Project As BuildingProject
        Private m_FltChlr_MeasureArea As Data.DataItemFlt


        '***Separete chiller related.  Labeled "markup"***
        '***These are same for Baseline and Measure, no need to switch around***

        'Chiller Eff Program
        Private m_IntChlr_EffProgram As Data.DataItemInt

        'Label for the different types of compresser baseline/measure
        Private m_StrCompressorLabel As Data.DataItemStatic

        'Chiller Manufacturer
        Private m_IntChlr_ManufacYr As Data.DataItemInt

        'Chiller Overhaulating
        Private m_IntChlr_Overhauled As Data.DataItemInt
        Private m_IntChlr_OverhaulYr As Data.DataItemInt

        'Baseline
        '***Separate chiller related.  Labeled "base".***
        Private m_LstBaseChillerType As Data.DataItemList
        Private m_LstBaseCondenserType As Data.DataItemList
        Private m_LstBaseChillerCompType As Data.DataItemList
        ''' <summary>
        ''' A nonzero value enables the baseline compressor type list and also the shared compressor
        ''' label.
        ''' </summary>
        Private m_IntBaseShowChlrCompType As Data.DataItemInt
        Private m_IntBaseChillerCount As Data.DataItemInt
        ''' <summary>
        ''' The selected item's iValue picks the sizing mode: above 0 enables the explicit size,
        ''' below 1 enables the size category.
        ''' </summary>
        Private m_LstBaseSpecifyChlrCap As Data.DataItemList
        Private m_LstBaseChillerSizeCateg As Data.DataItemList 'Auto-Size
        Private m_FltBaseChillerSize As Data.DataItemFlt 'Specify
        Private m_StrBaseChillerSizeUnit As Data.DataItemStatic 'Label
        Private m_StrBaseChlr_CapacityMsg As Data.DataItemStr 'verbiage (< 150 kbtuh)
        Private m_FltBaseChillerEff As Data.DataItemFlt 'avg Chiller efficiency
        Private m_LstBaseChillerEffUnits As Data.DataItemList 'units: kW/ton

        '--------- Measure --------
        '***Separate chiller related.  Labeled "Msr".***
        Private m_LstMsrChillerType As Data.DataItemList
        Private m_LstMsrCondenserType As Data.DataItemList
        Private m_LstMsrChillerCompType As Data.DataItemList
        Private m_IntMsrShowChlrCompType As Data.DataItemInt

        Private m_IntMsrChillerCount As Data.DataItemInt
        ''' <summary>
        ''' Unlike the baseline list, the measure side decides its sizing mode by comparing this
        ''' item's Text with "Specify" or "Auto-size".
        ''' </summary>
        Private m_StrMsrSpecifyChlrCap As Data.DataItemStr
        Private m_LstMsrChillerSizeCateg As Data.DataItemList
        Private m_FltMsrChillerSize As Data.DataItemFlt
        Private m_StrMsrChillerSizeUnit As Data.DataItemStatic
        Private m_StrMsrChlr_CapacityMsg As Data.DataItemStr
        Private m_FltMsrChillerEff As Data.DataItemFlt 'avg Chiller efficiency
        Private m_StrMsrChillerEffUnits As Data.DataItemStr 'units: kW/ton

        'Measure SPC
        Private m_FltSPCChillerEff As Data.DataItemFlt
        Private m_StrSPCChillerEffUnits As Data.DataItemStr
        ''' <summary>
        ''' Its Text decides the project's early retirement flag in Validate, and it is enabled only
        ''' when the manufacture year is above 1900.
        ''' </summary>
        Private m_StrSPCChlr_PrgQualMsg As Data.DataItemStr

        '-----------------------------------------------------------------------------------
        '   Constructors
        '-----------------------------------------------------------------------------------
        Public Sub New(ByRef Project As BuildingProject)
            MyBase.New(MeasureCategory.HVACChillers, MeasureID.ID_HVC_HEChillers)

            ' Stored before any item is built, so Validate can later use the project.
            m_Project = Project
            AddDataItem(m_StrBldgType, New Data.DataItemStr("DEERProto:BldgType"))
            AddDataItem(m_StrVintage, New Data.DataItemStr("DEERProto:Vintage"))

            'Static Label to define the different Compressor outputs depending on users selection
            m_StrCompressorLabel = New Data.DataItemStatic("Compressor(s):")

            ' The program and area items pass Nothing as their predecessor, while the manufacture
            ' year item hangs off the area item, so the history chain runs area, manufacture year,
            ' overhauled flag, overhaul year.
            AddDataItem(m_IntChlr_EffProgram, New Data.DataItemInt("DEERProto:Chlr_EffProgram", m_Rule, Nothing))
            AddDataItem(m_FltChlr_MeasureArea, New Data.DataItemFlt("DEERProto:Chlr_MeasureArea", m_Rule, Nothing))
            AddDataItem(m_IntChlr_ManufacYr, New Data.DataItemInt("DEERProto:Chlr_ManufacYr", m_Rule, m_FltChlr_MeasureArea))
            AddDataItem(m_IntChlr_Overhauled, New Data.DataItemInt("DEERProto:Chlr_Overhauled", m_Rule, m_IntChlr_ManufacYr))
            AddDataItem(m_IntChlr_OverhaulYr, New Data.DataItemInt("DEERProto:Chlr_OverhaulYr", m_Rule, m_IntChlr_Overhauled))

            '--------- Baseline --------
            '***Separate chiller related.  Labeled "Base". ***
            AddDataItem(m_LstBaseChillerType, New Data.DataItemList("PrimWiz:ChillerType", m_Rule, m_IntChlr_OverhaulYr))
            AddDataItem(m_LstBaseCondenserType, New Data.DataItemList("PrimWiz:CondenserType", m_Rule, m_LstBaseChillerType))
            AddDataItem(m_IntBaseShowChlrCompType, New Data.DataItemInt("PrimWiz:ShowChlrCompType", m_Rule, m_LstBaseCondenserType))
            AddDataItem(m_LstBaseChillerCompType, New Data.DataItemList("PrimWiz:ChillerCompType", m_Rule, m_IntBaseShowChlrCompType))
            AddDataItem(m_IntBaseChillerCount, New Data.DataItemInt("PrimWiz:ChillerCount", m_Rule, m_LstBaseChillerCompType))

            AddDataItem(m_LstBaseSpecifyChlrCap, New Data.DataItemList("PrimWiz:SpecifyChlrCap", m_Rule, m_IntBaseChillerCount))
            AddDataItem(m_LstBaseChillerSizeCateg, New Data.DataItemList("PrimWiz:ChillerSizeCateg", m_Rule, m_LstBaseSpecifyChlrCap))   'Auto-Size category
            AddDataItem(m_FltBaseChillerSize, New Data.DataItemFlt("PrimWiz:ChillerSize", m_Rule, m_LstBaseChillerSizeCateg, 0, 0, 1))    'Specify chiller size
            ' Static unit label registered through AddDataItem, unlike the compressor label above.
            AddDataItem(m_StrBaseChillerSizeUnit, New Data.DataItemStatic("ton"))
            AddDataItem(m_StrBaseChlr_CapacityMsg, New Data.DataItemStr("DEERProto:Chlr_CapacityMsg", m_Rule, m_FltBaseChillerSize, 0, 0))
            AddDataItem(m_LstBaseChillerEffUnits, New Data.DataItemList("PrimWiz:ChillerEffUnits", m_Rule, m_StrBaseChlr_CapacityMsg))
            AddDataItem(m_FltBaseChillerEff, New Data.DataItemFlt("PrimWiz:ChillerEff", m_Rule, m_LstBaseChillerEffUnits, 0, 0, 3))


            '--------- Measure --------
            '***Separate chiller related.  Labeled "Msr".***
            AddDataItem(m_LstMsrChillerType, New Data.DataItemList("PrimWiz:ChillerType", m_Rule, m_FltBaseChillerEff, 0, 20))
            AddDataItem(m_LstMsrCondenserType, New Data.DataItemList("PrimWiz:CondenserType", m_Rule, m_LstMsrChillerType, 0, 20))
            AddDataItem(m_IntMsrShowChlrCompType, New Data.DataItemInt("PrimWiz:ShowChlrCompType", m_Rule, m_LstMsrCondenserType, 0, 20))
            AddDataItem(m_LstMsrChillerCompType, New Data.DataItemList("PrimWiz:ChillerCompType", m_Rule, m_IntMsrShowChlrCompType, 0, 20))
            AddDataItem(m_IntMsrChillerCount, New Data.DataItemInt("PrimWiz:ChillerCount", m_Rule, m_LstMsrChillerCompType, 0, 20))

            AddDataItem(m_StrMsrSpecifyChlrCap, New Data.DataItemStr("PrimWiz:SpecifyChlrCap", m_Rule, m_IntMsrChillerCount, 0, 20))
            AddDataItem(m_LstMsrChillerSizeCateg, New Data.DataItemList("PrimWiz:ChillerSizeCateg", m_Rule, m_StrMsrSpecifyChlrCap, 0, 20))   'Auto-Size category
            AddDataItem(m_FltMsrChillerSize, New Data.DataItemFlt("PrimWiz:ChillerSize", m_Rule, m_LstMsrChillerSizeCateg, 0, 20, 1))    'Specify chiller size
            AddDataItem(m_StrMsrChillerSizeUnit, New Data.DataItemStatic("ton"))
            AddDataItem(m_StrMsrChlr_CapacityMsg, New Data.DataItemStr("DEERProto:Chlr_CapacityMsg", m_Rule, m_FltMsrChillerSize, 0, 1))
            AddDataItem(m_StrMsrChillerEffUnits, New Data.DataItemStr("PrimWiz:ChillerEffUnits", m_Rule, m_StrMsrChlr_CapacityMsg, 0, 20))
            AddDataItem(m_FltMsrChillerEff, New Data.DataItemFlt("PrimWiz:ChillerEff", m_Rule, m_StrMsrChillerEffUnits, 0, 20, 3))

            '-----------------------------------------------------------------------------------
            '   SPC
            '-----------------------------------------------------------------------------------
            AddDataItem(m_FltSPCChillerEff, New Data.DataItemFlt("PrimWiz:ChillerEff", m_Rule, m_FltMsrChillerEff, 0, 10, 3))    'Chiller Efficiency
            AddDataItem(m_StrSPCChillerEffUnits, New Data.DataItemStr("PrimWiz:ChillerEffUnits", m_Rule, m_FltSPCChillerEff, 0, 10))
            AddDataItem(m_StrSPCChlr_PrgQualMsg, New Data.DataItemStr("DEERProto:Chlr_PrgQualMsg", m_Rule, m_StrSPCChillerEffUnits))

            ' Called last, so every field already holds its item before any loading or
            ' enabled-status logic reads it.
            Me.LoadDataSource()
        End Sub

        '-----------------------------------------------------------------------------------
        '   Readonly properties for data objects
        '-----------------------------------------------------------------------------------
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

        'Base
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

        'Msr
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

        'SPC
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

        '-----------------------------------------------------------------------------------
        '   Overrides
        '-----------------------------------------------------------------------------------
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As Data.DataItem)
            ' The sender is ignored, and every enabled state is recomputed from the current values
            ' on each call, so the call order of earlier changes does not matter.
            Dim isOverhauled As Boolean

            '----- Enabled Status -----
            isOverhauled = (m_IntChlr_ManufacYr.Value > 1900)
            m_IntChlr_Overhauled.Enabled = isOverhauled
            m_StrSPCChlr_PrgQualMsg.Enabled = isOverhauled

            ' The overhaul year needs both a year above 1900 and Overhauled = 1. With year 1995
            ' and Overhauled 0 it stays disabled.
            isOverhauled = isOverhauled And m_IntChlr_Overhauled.Value = 1
            m_IntChlr_OverhaulYr.Enabled = isOverhauled

            'These variables so enabled status statements get shorter
            Dim ShowCompType_Check_NotZero As Boolean
            Dim MsrShowCompType_Check_NotZero As Boolean
            Dim SelectedChillerType_Not_None As Boolean

            ShowCompType_Check_NotZero = (m_IntBaseShowChlrCompType.Value <> 0)
            ' Only the visibility flag decides whether the list is enabled, whatever chiller type
            ' is chosen.
            m_LstBaseChillerCompType.Enabled = ShowCompType_Check_NotZero

            SelectedChillerType_Not_None = (m_LstBaseChillerType.SelectedItem.iValue > 0) 'Selected chiller type is listed first, so if it is "None", then selected index is 0. 
            m_LstBaseCondenserType.Enabled = SelectedChillerType_Not_None
            m_IntBaseChillerCount.Enabled = SelectedChillerType_Not_None
            m_LstBaseSpecifyChlrCap.Enabled = SelectedChillerType_Not_None
            m_StrBaseChillerSizeUnit.Enabled = SelectedChillerType_Not_None
            m_FltBaseChillerEff.Enabled = SelectedChillerType_Not_None
            m_LstBaseChillerEffUnits.Enabled = SelectedChillerType_Not_None

            ' These two conditions are complementary for integer iValue. With iValue 0, only the
            ' size category is enabled; with iValue 1, only the explicit size is. Both are
            ' disabled when the chiller type is "None".
            m_FltBaseChillerSize.Enabled = SelectedChillerType_Not_None And m_LstBaseSpecifyChlrCap.SelectedItem.iValue > 0
            m_LstBaseChillerSizeCateg.Enabled = SelectedChillerType_Not_None And m_LstBaseSpecifyChlrCap.SelectedItem.iValue < 1

            'Measure fields
            MsrShowCompType_Check_NotZero = (m_IntMsrShowChlrCompType.Value <> 0)
            m_LstMsrChillerCompType.Enabled = MsrShowCompType_Check_NotZero

            ' The same flag is reused for the measure side, so every baseline item above must be
            ' set before this line overwrites it.
            SelectedChillerType_Not_None = (m_LstMsrChillerType.SelectedItem.iValue > 0)
            m_LstMsrCondenserType.Enabled = SelectedChillerType_Not_None
            m_IntMsrChillerCount.Enabled = SelectedChillerType_Not_None
            m_StrMsrSpecifyChlrCap.Enabled = SelectedChillerType_Not_None
            m_StrMsrChillerSizeUnit.Enabled = SelectedChillerType_Not_None
            m_FltMsrChillerEff.Enabled = SelectedChillerType_Not_None
            m_StrMsrChillerEffUnits.Enabled = SelectedChillerType_Not_None


            ' These exact text comparisons are case sensitive, and any other text disables both
            ' the size and the category.
            m_FltMsrChillerSize.Enabled = SelectedChillerType_Not_None And m_StrMsrSpecifyChlrCap.Text = "Specify"
            m_LstMsrChillerSizeCateg.Enabled = SelectedChillerType_Not_None And m_StrMsrSpecifyChlrCap.Text = "Auto-size"

            ' The SPC efficiency items follow the measure chiller type, not the baseline one.
            m_FltSPCChillerEff.Enabled = SelectedChillerType_Not_None
            m_StrSPCChillerEffUnits.Enabled = SelectedChillerType_Not_None

            'Compressor(s) label enabled status
            m_StrCompressorLabel.Enabled = ShowCompType_Check_NotZero Or MsrShowCompType_Check_NotZero

        End Sub

        Public Overloads Overrides Sub Validate()
            ' Base validation runs first, and any exception it throws stops the checks below.
            MyBase.Validate()

            Dim intChlr_Type As Integer
            Dim intCond_Type As Integer
            Dim intMin_ManufacYr As Integer

            ' The current year comes from the system clock. For a year interval the week arguments
            ' do not change the result.
            Dim CurrentYear As Integer = DatePart(DateInterval.Year, Now(), _
                                                        FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            'Chiller type

            Select Case m_LstMsrChillerType.SelectedItem.sValue
                Case "Electric Centrifugal Hermetic"
                    intChlr_Type = 1
                Case "Electric Reciprocating Hermetic"
                    intChlr_Type = 2
                Case "Electric Centrifugal Open"
                    intChlr_Type = 3
                Case "Electric Reciprocating Open"
                    intChlr_Type = 4
                Case "Screw"
                    intChlr_Type = 5
                Case Else
                    intChlr_Type = 0
            End Select

            'Condenser type
            Select Case m_LstMsrCondenserType.SelectedItem.sValue
                Case "Water-Cooled"
                    intCond_Type = 0
                Case "Packaged Air-Cooled"
                    intCond_Type = 1
                Case "Remote Air-Cooled"
                    intCond_Type = 2
                Case Else
                    intCond_Type = 4
            End Select

            'Building vintage
            'If the vintage is "Before 1978", "1978 - 1992", min_manfac year is 1973
            Select Case m_StrVintage.Value
                Case "Before 1978", "1978 - 1992"
                    intMin_ManufacYr = 1973
                Case "1993 - 2001"
                    intMin_ManufacYr = 1988
                Case "2002 - 2005"
                    intMin_ManufacYr = 1997
                Case "After 2005"
                    intMin_ManufacYr = 2000
                Case Else
                    intMin_ManufacYr = 1973
            End Select

            ' With vintage "After 2005" the minimum is 2000, so a manufacture year of 1999 throws
            ' here.
            If Not m_IntChlr_ManufacYr.Value >= intMin_ManufacYr Then
                Throw New Data.DataValidationException("Chiller manufacture year expected to be no earlier than 5 years prior to the beginning of the building vintage")
            End If


            ' A year equal to the current year passes, which is why the message names the current
            ' year plus one.
            If m_IntChlr_ManufacYr.Value > CurrentYear Then
                Throw New Data.DataValidationException("Futuristic Chillers are not supported in this version. " + _
                        "Please enter a Year Manufactured prior to " + CStr(CurrentYear + 1))
            End If

            ' The overhaul checks run only when Overhauled = 1. Otherwise the overhaul year is
            ' ignored, even if it holds a value.
            If m_IntChlr_Overhauled.Value = 1 Then
                ' The overhaul must be at least 5 years after manufacture. With manufacture year
                ' 2000, overhaul year 2005 passes and 2004 throws.
                If Not m_IntChlr_OverhaulYr.Value >= m_IntChlr_ManufacYr.Value + 5 Then
                    Throw New Data.DataValidationException("Chiller overhaul year expected to be more than 5 years after the year of manufacture")
                End If


                If m_IntChlr_OverhaulYr.Value > CurrentYear Then
                    Throw New Data.DataValidationException("Futuristic Chillers are not supported in this version. " + _
                            "Please enter a Year Overhauled prior to " + CStr(CurrentYear + 1))
                End If
            End If

            ' For any recognised type code, a water-cooled baseline condenser requires a
            ' water-cooled measure condenser. For example, a baseline "Water-Cooled" with a
            ' measure "Remote Air-Cooled" (code 2) throws. Type code 0 skips this check.
            Select Case intChlr_Type
                Case 1, 3
                    Select Case m_LstBaseCondenserType.SelectedItem.sValue
                        Case "Water-Cooled"
                            If intCond_Type > 0 Then
                                Throw New Data.DataValidationException("Engage will not process this " + m_LstMsrCondenserType.SelectedItem.sValue + _
                                                              ", please select another Condenser Type")
                            End If

                        Case "Packaged Air-Cooled"
                    End Select
                Case 2, 4, 5
                    Select Case m_LstBaseCondenserType.SelectedItem.sValue
                        Case "Water-Cooled"
                            If intCond_Type > 0 Then
                                Throw New Data.DataValidationException("Engage will not process this " + m_LstMsrCondenserType.SelectedItem.sValue + _
                                                                      ", please select another Condenser Type")
                            End If
                    End Select
            End Select

            '***** Chiller Count maximum allowed values *****
            If m_IntBaseChillerCount.Value > 10 Or m_IntMsrChillerCount.Value > 10 Then
                Throw New Data.DataValidationException("Engage will not allow more than 10 units per measure")
            End If

            '***** Constant speed/Variable speed efficiency validation *****

            '--------- Check for "constant -> variable", only if
            '           Chiller Count, Chiller Size and Existing Chiller Eff are equal for both stages ----------

            If m_LstBaseChillerType.SelectedItem.sValue = m_LstMsrChillerType.SelectedItem.sValue And _
                m_LstBaseCondenserType.SelectedItem.sValue = m_LstMsrCondenserType.SelectedItem.sValue And _
                m_LstBaseChillerCompType.Enabled = True And _
                m_LstBaseChillerCompType.SelectedItem.sValue = "Constant Speed" And _
                m_LstMsrChillerCompType.SelectedItem.sValue = "Variable Speed" And _
                m_IntBaseChillerCount.Value = m_IntMsrChillerCount.Value And _
                m_LstBaseChillerSizeCateg.SelectedItem.sValue = m_LstMsrChillerSizeCateg.SelectedItem.sValue And _
                m_FltBaseChillerSize.Text = m_FltMsrChillerSize.Text Then

                ' Lower kW/ton is better, so the baseline must be at least the measure after
                ' rounding to 3 places. For example, 0.6004 and 0.6001 both round to 0.600 and
                ' pass here.
                If m_LstBaseChillerEffUnits.Text = "kW/ton" Then
                    If Not Math.Round(m_FltBaseChillerEff.Value, 3) >= Math.Round(m_FltMsrChillerEff.Value, 3) Then
                        Throw New Data.DataValidationException("New Chiller efficiency must be more efficient than existing efficiency")
                    End If
                ElseIf m_LstBaseChillerEffUnits.Text = "COP" Then
                    If Not Math.Round(m_FltBaseChillerEff.Value, 3) <= Math.Round(m_FltMsrChillerEff.Value, 3) Then
                        Throw New Data.DataValidationException("New Chiller efficiency must be more efficient than existing efficiency")
                    End If
                End If

            Else    '--------- Check for all the other chiller types ----------

                'check for BaseChillerEff = "kw/ton"
                If m_LstBaseChillerEffUnits.Text = "kW/ton" Then
                    ' Both comparisons are strict and both must hold. For example, with baseline
                    ' 0.70, SPC 0.65 and measure 0.65 kW/ton, the SPC test fails and this throws.
                    If Not (Math.Round(m_FltBaseChillerEff.Value, 3) > Math.Round(m_FltMsrChillerEff.Value, 3) And _
                        Math.Round(m_FltSPCChillerEff.Value, 3) > Math.Round(m_FltMsrChillerEff.Value, 3)) Then

                        Throw New Data.DataValidationException("New Chiller efficiency must be more efficient than Existing and Code Baseline efficiencies")

                    End If
                ElseIf m_LstBaseChillerEffUnits.Text = "COP" Then
                    ' The COP form of the same strict test. With baseline 5.0, SPC 5.5 and measure
                    ' 5.5, the SPC test fails and this throws.
                    If Not (Math.Round(m_FltBaseChillerEff.Value, 3) < Math.Round(m_FltMsrChillerEff.Value, 3) And _
                        Math.Round(m_FltSPCChillerEff.Value, 3) < Math.Round(m_FltMsrChillerEff.Value, 3)) Then
                        Throw New Data.DataValidationException("New Chiller efficiency must be more efficient than Existing and Code Baseline efficiencies")
                    End If
                End If
            End If  'End of Constant->Variable validation
            ' Reached only when no rule threw. The flag is written on every successful validation,
            ' so any text other than "(early retirement)" resets it to False.
            m_Project.HasEarlyRetirement = IIf(m_StrSPCChlr_PrgQualMsg.Text = "(early retirement)", True, False)

        End Sub

        Public Overloads Overrides Sub LoadDataSource()

            ' Change processing is paused while these items load and the program value is set, and
            ' it resumes before the enabled states are refreshed.
            SuspendChangeProcessing()
            m_StrBldgType.LoadDataSource(True)
            m_StrVintage.LoadDataSource(True)
            m_IntChlr_EffProgram.LoadDataSource(True)
            ' Set right after loading, so the program value is always 1 at the end of this method,
            ' whatever was loaded.
            m_IntChlr_EffProgram.Value = 1
            m_FltChlr_MeasureArea.LoadDataSource(True)
            ResumeChangeProcessing()
            ' Passing Nothing is fine because RefreshEnabledStatus never reads its sender.
            RefreshEnabledStatus(Nothing)
        End Sub

    End Class
End Namespace
