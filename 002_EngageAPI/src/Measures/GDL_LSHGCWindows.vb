' Defines a glazing measure, derived from Measure, that collects window data for up to two window
' types: existing (X) values, program baseline (C) values and proposed replacement (R) values,
' plus how much replacement window area faces north, south, east and west. The constructor
' registers each data item under a DEERProto key and ties items together through constructor
' arguments and RegisterDependency. It then calls LoadDataSource, which loads the selector and
' flag items with change processing suspended and finishes with RefreshEnabledStatus.
' RefreshEnabledStatus switches groups of inputs on or off by comparing flag-like values with 0.5.
' Validate enforces numeric ranges and throws DataValidationException at the first rule that
' fails.
Imports EngageAPI.Data

Namespace Measures
''' <summary>
''' Window rows 1 and 2 repeat the same set of items with the same DEERProto keys and differ only in
''' the trailing constructor arguments (0, 0 for row 1 and 0, 1 for row 2), so a change to one row
''' usually needs the mirror change in the other.
''' </summary>
Public Class GDL_LSHGCWindows : Inherits Measure
#Region "Data Item Declarations"
#Region "Static Items"
    ''' <summary>
    ''' Created inline rather than in the constructor and never passed to AddDataItem, yet
    ''' RefreshEnabledStatus still enables it together with the building-section list.
    ''' </summary>
    Private m_LblBldSection As New DataItemStatic("Portion of Facility:")
#End Region

    ''' <summary>
    ''' Read as a flag: a value above 0.5 enables the building-section label and list.
    ''' </summary>
    Private WithEvents m_FltBldgSecShow As DataItemFlt
    ''' <summary>
    ''' Constructed with m_FltBldgSecShow as its constructor item, and is itself the constructor
    ''' item of the site-area type list.
    ''' </summary>
    Private WithEvents m_LstBldgSection As DataItemList

    'XGls Structure Vectors
    'A
    Private WithEvents m_IntXAssignedToN1 As DataItemInt
    ''' <summary>
    ''' The four window 1 direction flags each enable the matching column 1 replacement area, and if
    ''' any of them is above 0.5 the window 2 direction flags become editable.
    ''' </summary>
    Private WithEvents m_IntXAssignedToS1 As DataItemInt
    Private WithEvents m_IntXAssignedToE1 As DataItemInt
    Private WithEvents m_IntXAssignedToW1 As DataItemInt
    ''' <summary>
    ''' Window 1 presence flag. Above 0.5 it enables window 1's existing, baseline and proposed
    ''' inputs, and Validate throws when it is 0 or below, so row 1 must always describe a window.
    ''' </summary>
    Private WithEvents m_IntXGls_Have1 As DataItemInt
    'X
    Private WithEvents m_LstXDataType1 As DataItemList

    ''' <summary>
    ''' Existing U-factor for window 1; Validate accepts 0.1 through 1.28 inclusive whenever window
    ''' 1 is flagged.
    ''' </summary>
    Private WithEvents m_FltXUFactor1 As DataItemFlt
    ''' <summary>
    ''' Must be strictly greater than 0 while window 1 is flagged.
    ''' </summary>
    Private WithEvents m_FltXSHGC1 As DataItemFlt
    'LblX
    Private m_LblXUFactor1 As DataItemStatic
    ''' <summary>
    ''' Label items only ever change their Enabled state, which RefreshEnabledStatus sets alongside
    ''' the matching inputs.
    ''' </summary>
    Private m_LblXSHGC1 As DataItemStatic

    'A2
    Private WithEvents m_IntXAssignedToN2 As DataItemInt
    ''' <summary>
    ''' Window 2 direction flags stay disabled until at least one window 1 direction flag is above
    ''' 0.5.
    ''' </summary>
    Private WithEvents m_IntXAssignedToS2 As DataItemInt
    Private WithEvents m_IntXAssignedToE2 As DataItemInt
    Private WithEvents m_IntXAssignedToW2 As DataItemInt
    ''' <summary>
    ''' Window 2 presence flag. Unlike window 1, a value of 0.5 or below is allowed and simply skips
    ''' all of window 2's checks in Validate.
    ''' </summary>
    Private WithEvents m_IntXGls_Have2 As DataItemInt
    'X
    Private WithEvents m_LstXDataType2 As DataItemList

    ''' <summary>
    ''' Same 0.1 to 1.28 U-factor rule as window 1, checked only while the window 2 flag is above
    ''' 0.5.
    ''' </summary>
    Private WithEvents m_FltXUFactor2 As DataItemFlt
    Private WithEvents m_FltXSHGC2 As DataItemFlt

    'LblX
    Private m_LblXUFactor2 As DataItemStatic
    Private m_LblXSHGC2 As DataItemStatic

    'CGLS Structure
    'C
    Private WithEvents m_StrCDataType1 As DataItemStr
    ''' <summary>
    ''' Baseline values for window 1; m_FltCSHGC1 is the upper limit for the proposed SHGC and is
    ''' quoted in that error message.
    ''' </summary>
    Private WithEvents m_FltCUFactor1 As DataItemFlt
    Private WithEvents m_FltCSHGC1 As DataItemFlt
    'Lbl
    Private m_LblCUFactor1 As DataItemStatic
    Private m_LblCSHGC1 As DataItemStatic

    'C2
    Private WithEvents m_StrCDataType2 As DataItemStr
    ''' <summary>
    ''' Window 2 baseline; m_FltCSHGC2 caps the window 2 proposed SHGC in the same way.
    ''' </summary>
    Private WithEvents m_FltCUFactor2 As DataItemFlt
    Private WithEvents m_FltCSHGC2 As DataItemFlt
    'Lbl
    Private m_LblCUFactor2 As DataItemStatic
    Private m_LblCSHGC2 As DataItemStatic

    'R
    Private WithEvents m_LstRDataType1 As DataItemList
    Private m_LblRUFactor1 As DataItemStatic
    ''' <summary>
    ''' Proposed U-factor for window 1, held to the same 0.1 to 1.28 range as the existing one.
    ''' </summary>
    Private WithEvents m_FltRUFactor1 As DataItemFlt
    Private m_LblRSHGC1 As DataItemStatic
    ''' <summary>
    ''' Proposed SHGC for window 1 must be above 0 and at most the baseline. For example, a baseline
    ''' of 0.40 accepts 0.40 but rejects 0.41 or 0.
    ''' </summary>
    Private WithEvents m_FltRSHGC1 As DataItemFlt

    'R2
    Private WithEvents m_LstRDataType2 As DataItemList

    ''' <summary>
    ''' Window 2 proposed values follow window 1's rules but are compared against m_FltCSHGC2.
    ''' </summary>
    Private WithEvents m_FltRUFactor2 As DataItemFlt
    Private WithEvents m_FltRSHGC2 As DataItemFlt

    'LblR
    Private m_LblRUFactor2 As DataItemStatic
    Private m_LblRSHGC2 As DataItemStatic

    ''' <summary>
    ''' The iValue of its selected item decides how Validate reads m_FltSiteAreaInp: with 1 the
    ''' input is a percent, with 3 it is an area that must be positive.
    ''' </summary>
    Private WithEvents m_LstSiteAreaType As DataItemList
    ''' <summary>
    ''' Defaults to "Percent Glass" and sits between the site-area type list and m_FltSiteAreaInp in
    ''' the constructor chain.
    ''' </summary>
    Private WithEvents m_StrSiteAreaLbls1 As DataItemStr
    ''' <summary>
    ''' Site window amount. In percent mode it must be above 0 and at most 100: 75 becomes 0.75 and
    ''' passes, while 150 becomes 1.5 and throws.
    ''' </summary>
    Private WithEvents m_FltSiteAreaInp As DataItemFlt

    'These Labels change depending on the user's input for SiteAreaType
    Private WithEvents m_StrSiteAreaLbls2 As DataItemStr
    'Column 1 - Replacement Collection
    Private WithEvents m_FltReplaceAreaN1 As DataItemFlt
    Private WithEvents m_FltReplaceAreaS1 As DataItemFlt
    Private WithEvents m_FltReplaceAreaE1 As DataItemFlt
    Private WithEvents m_FltReplaceAreaW1 As DataItemFlt
    ''' <summary>
    ''' Column totals take no constructor item; each registers its column's four direction items
    ''' instead.
    ''' </summary>
    Private WithEvents m_FltReplaceAreaT1 As DataItemFlt
    'Column 2 - Replacement Collection
    Private WithEvents m_FltReplaceAreaN2 As DataItemFlt
    Private WithEvents m_FltReplaceAreaS2 As DataItemFlt
    Private WithEvents m_FltReplaceAreaE2 As DataItemFlt
    Private WithEvents m_FltReplaceAreaW2 As DataItemFlt
    Private WithEvents m_FltReplaceAreaT2 As DataItemFlt
    'Column 3 - Replacement Collection
    Private WithEvents m_FltReplaceAreaN3 As DataItemFlt
    Private WithEvents m_FltReplaceAreaS3 As DataItemFlt
    Private WithEvents m_FltReplaceAreaE3 As DataItemFlt
    Private WithEvents m_FltReplaceAreaW3 As DataItemFlt
    ''' <summary>
    ''' Validate checks only column 3 areas, and each must be 0 or more. Each of them is enabled
    ''' when either window is assigned that direction.
    ''' </summary>
    Private WithEvents m_FltReplaceAreaT3 As DataItemFlt
#End Region

#Region "Properties"
    ''' <summary>
    ''' Each property returns the stored item instance itself. ReadOnly stops callers from replacing
    ''' the item, but they still work directly on the shared object.
    ''' </summary>
    Public ReadOnly Property LblBldSection() As DataItemStatic
        Get
            Return m_LblBldSection
        End Get
    End Property

    Public ReadOnly Property FltBldgSecShow() As DataItemFlt
        Get
            Return m_FltBldgSecShow
        End Get
    End Property

    Public ReadOnly Property LstBldgSection() As DataItemList
        Get
            Return m_LstBldgSection
        End Get
    End Property
#Region "A Properties"
    '////// WINDOW 1
    Public ReadOnly Property IntXAssignedToN1() As DataItemInt
        Get
            Return m_IntXAssignedToN1
        End Get
    End Property

    Public ReadOnly Property IntXAssignedToS1() As DataItemInt
        Get
            Return m_IntXAssignedToS1
        End Get
    End Property

    Public ReadOnly Property IntXAssignedToE1() As DataItemInt
        Get
            Return m_IntXAssignedToE1
        End Get
    End Property

    Public ReadOnly Property IntXAssignedToW1() As DataItemInt
        Get
            Return m_IntXAssignedToW1
        End Get
    End Property

    Public ReadOnly Property IntXGls_Have1() As DataItemInt
        Get
            Return m_IntXGls_Have1
        End Get
    End Property

    'X
    Public ReadOnly Property LstXDataType1() As DataItemList
        Get
            Return m_LstXDataType1
        End Get
    End Property

    ''' <summary>
    ''' Label properties return the static items whose Enabled flag RefreshEnabledStatus keeps in
    ''' step with the inputs beside them.
    ''' </summary>
    Public ReadOnly Property LblXUFactor1() As DataItemStatic
        Get
            Return m_LblXUFactor1
        End Get
    End Property

    Public ReadOnly Property FltXUFactor1() As DataItemFlt
        Get
            Return m_FltXUFactor1
        End Get
    End Property

    Public ReadOnly Property LblXSHGC1() As DataItemStatic
        Get
            Return m_LblXSHGC1
        End Get
    End Property

    Public ReadOnly Property FltXSHGC1() As DataItemFlt
        Get
            Return m_FltXSHGC1
        End Get
    End Property

    '////// WINDOW 2
    'A2
    Public ReadOnly Property IntXAssignedToN2() As DataItemInt
        Get
            Return m_IntXAssignedToN2
        End Get
    End Property

    Public ReadOnly Property IntXAssignedToS2() As DataItemInt
        Get
            Return m_IntXAssignedToS2
        End Get
    End Property

    Public ReadOnly Property IntXAssignedToE2() As DataItemInt
        Get
            Return m_IntXAssignedToE2
        End Get
    End Property

    Public ReadOnly Property IntXAssignedToW2() As DataItemInt
        Get
            Return m_IntXAssignedToW2
        End Get
    End Property

    Public ReadOnly Property IntXGls_Have2() As DataItemInt
        Get
            Return m_IntXGls_Have2
        End Get
    End Property

    'X2
    Public ReadOnly Property LstXDataType2() As DataItemList
        Get
            Return m_LstXDataType2
        End Get
    End Property

    Public ReadOnly Property LblXUFactor2() As DataItemStatic
        Get
            Return m_LblXUFactor2
        End Get
    End Property

    Public ReadOnly Property FltXUFactor2() As DataItemFlt
        Get
            Return m_FltXUFactor2
        End Get
    End Property

    Public ReadOnly Property LblXSHGC2() As DataItemStatic
        Get
            Return m_LblXSHGC2
        End Get
    End Property

    Public ReadOnly Property FltXSHGC2() As DataItemFlt
        Get
            Return m_FltXSHGC2
        End Get
    End Property

#End Region

#Region "C Properties"
    '////// WINDOW 1
    'CGls_DataType
    Public ReadOnly Property StrCDataType1() As DataItemStr
        Get
            ' Baseline data type for window 1, built from the existing data-type list rather than
            ' chosen directly.
            Return m_StrCDataType1
        End Get
    End Property

    Public ReadOnly Property LblCUFactor1() As DataItemStatic
        Get
            Return m_LblCUFactor1
        End Get
    End Property

    Public ReadOnly Property FltCUFactor1() As DataItemFlt
        Get
            Return m_FltCUFactor1
        End Get
    End Property

    Public ReadOnly Property LblCSHGC1() As DataItemStatic
        Get
            Return m_LblCSHGC1
        End Get
    End Property

    Public ReadOnly Property FltCSHGC1() As DataItemFlt
        Get
            Return m_FltCSHGC1
        End Get
    End Property

    '////// WINDOW 2
    'C2
    'CGls_DataType
    Public ReadOnly Property StrCDataType2() As DataItemStr
        Get
            Return m_StrCDataType2
        End Get
    End Property


    Public ReadOnly Property LblCUFactor2() As DataItemStatic
        Get
            Return m_LblCUFactor2
        End Get
    End Property

    Public ReadOnly Property FltCUFactor2() As DataItemFlt
        Get
            Return m_FltCUFactor2
        End Get
    End Property

    Public ReadOnly Property LblCSHGC2() As DataItemStatic
        Get
            Return m_LblCSHGC2
        End Get
    End Property

    Public ReadOnly Property FltCSHGC2() As DataItemFlt
        Get
            Return m_FltCSHGC2
        End Get
    End Property

#End Region

#Region "R Properties"
    '////// WINDOW 1
    'RGls_DataType
    Public ReadOnly Property LstRDataType1() As DataItemList
        Get
            ' Proposed type list for window 1; its Enabled state follows the existing type list,
            ' not a flag of its own.
            Return m_LstRDataType1
        End Get
    End Property

    Public ReadOnly Property LblRUFactor1() As DataItemStatic
        Get
            Return m_LblRUFactor1
        End Get
    End Property

    Public ReadOnly Property FltRUFactor1() As DataItemFlt
        Get
            Return m_FltRUFactor1
        End Get
    End Property

    Public ReadOnly Property LblRSHGC1() As DataItemStatic
        Get
            Return m_LblRSHGC1
        End Get
    End Property

    Public ReadOnly Property FltRSHGC1() As DataItemFlt
        Get
            Return m_FltRSHGC1
        End Get
    End Property

    '////// WINDOW 2
    'R2
    'RGls_DataType
    Public ReadOnly Property LstRDataType2() As DataItemList
        Get
            Return m_LstRDataType2
        End Get
    End Property

    Public ReadOnly Property LblRUFactor2() As DataItemStatic
        Get
            Return m_LblRUFactor2
        End Get
    End Property

    Public ReadOnly Property FltRUFactor2() As DataItemFlt
        Get
            Return m_FltRUFactor2
        End Get
    End Property

    Public ReadOnly Property LblRSHGC2() As DataItemStatic
        Get
            Return m_LblRSHGC2
        End Get
    End Property

    Public ReadOnly Property FltRSHGC2() As DataItemFlt
        Get
            Return m_FltRSHGC2
        End Get
    End Property
#End Region

    Public ReadOnly Property LstSiteAreaType() As DataItemList
        Get
            ' Validate reads SelectedItem.iValue through this property, so the list needs a
            ' selected item before Validate runs or the member access fails.
            Return m_LstSiteAreaType
        End Get
    End Property

    'Initial Label
    Public ReadOnly Property StrSiteAreaLbls1() As DataItemStr
        Get
            ' Label item placed between the type list and the site input; its default text is
            ' replaced per type by the data source.
            Return m_StrSiteAreaLbls1
        End Get
    End Property

    Public ReadOnly Property FltSiteAreaInp() As DataItemFlt
        Get
            Return m_FltSiteAreaInp
        End Get
    End Property

    'Dynamic Labels
    Public ReadOnly Property StrSiteAreaLbls2() As DataItemStr
        Get
            ' Second label item under the same key, defaulting to "%".
            Return m_StrSiteAreaLbls2
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaN1() As DataItemFlt
        Get
            ' Column 1 north area; RefreshEnabledStatus enables it only while the window 1 north
            ' flag is above 0.5.
            Return m_FltReplaceAreaN1
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaS1() As DataItemFlt
        Get
            Return m_FltReplaceAreaS1
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaE1() As DataItemFlt
        Get
            Return m_FltReplaceAreaE1
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaW1() As DataItemFlt
        Get
            Return m_FltReplaceAreaW1
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaT1() As DataItemFlt
        Get
            Return m_FltReplaceAreaT1
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaN2() As DataItemFlt
        Get
            ' Column 2 items mirror column 1 but are driven by the window 2 direction flags.
            Return m_FltReplaceAreaN2
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaS2() As DataItemFlt
        Get
            Return m_FltReplaceAreaS2
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaE2() As DataItemFlt
        Get
            Return m_FltReplaceAreaE2
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaW2() As DataItemFlt
        Get
            Return m_FltReplaceAreaW2
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaT2() As DataItemFlt
        Get
            Return m_FltReplaceAreaT2
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaN3() As DataItemFlt
        Get
            ' Column 3 items are enabled by either window's flag for the same direction.
            Return m_FltReplaceAreaN3
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaS3() As DataItemFlt
        Get
            Return m_FltReplaceAreaS3
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaE3() As DataItemFlt
        Get
            Return m_FltReplaceAreaE3
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaW3() As DataItemFlt
        Get
            Return m_FltReplaceAreaW3
        End Get
    End Property

    Public ReadOnly Property FltReplaceAreaT3() As DataItemFlt
        Get
            Return m_FltReplaceAreaT3
        End Get
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Recomputes Enabled for every dependent group from current values, whichever item changed.
    ''' While change processing is suspended it does nothing, which is why LoadDataSource calls it
    ''' again after resuming.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        If Not IsChangeProcessingSuspended Then
            Dim bTemp As Boolean

            'enable building sections if singular facility was selected
            bTemp = m_FltBldgSecShow.Value > 0.5
            ' Label and list share one state, so the label never shows active beside a disabled
            ' list.
            m_LblBldSection.Enabled = bTemp
            m_LstBldgSection.Enabled = bTemp

            'Window 1
            bTemp = m_IntXGls_Have1.Value > 0.5
            ' Flags are compared with 0.5, so 1 means on and 0 means off. For example, Have1 = 1
            ' enables all five window 1 existing-value items.
            m_LstXDataType1.Enabled = bTemp
            m_LblXUFactor1.Enabled = bTemp
            m_FltXUFactor1.Enabled = bTemp
            m_LblXSHGC1.Enabled = bTemp
            m_FltXSHGC1.Enabled = bTemp
            'Window 2
            bTemp = m_IntXGls_Have2.Value > 0.5
            m_LstXDataType2.Enabled = bTemp
            m_LblXUFactor2.Enabled = bTemp
            m_FltXUFactor2.Enabled = bTemp
            m_LblXSHGC2.Enabled = bTemp
            m_FltXSHGC2.Enabled = bTemp

            'Windows 2
            bTemp = m_IntXAssignedToN1.Value > 0.5 Or m_IntXAssignedToS1.Value > 0.5 Or m_IntXAssignedToE1.Value > 0.5 Or m_IntXAssignedToW1.Value > 0.5
            ' N1 = 0 with S1 = 1 still enables these four flags; only when all four window 1 flags
            ' are 0 or below do they turn off.
            m_IntXAssignedToN2.Enabled = bTemp
            m_IntXAssignedToS2.Enabled = bTemp
            m_IntXAssignedToE2.Enabled = bTemp
            m_IntXAssignedToW2.Enabled = bTemp

            ' Reads the Enabled state set earlier in this method rather than testing Have1 again,
            ' so this block must stay after the window 1 block. Baseline inputs follow the
            ' existing data-type list.
            bTemp = m_LstXDataType1.Enabled
            m_StrCDataType1.Enabled = bTemp
            m_LblCUFactor1.Enabled = bTemp
            m_FltCUFactor1.Enabled = bTemp
            m_LblCSHGC1.Enabled = bTemp
            m_FltCSHGC1.Enabled = bTemp

            ' Window 2 baseline inputs follow the window 2 existing list in the same way.
            bTemp = m_LstXDataType2.Enabled
            m_StrCDataType2.Enabled = bTemp
            m_LblCUFactor2.Enabled = bTemp
            m_FltCUFactor2.Enabled = bTemp
            m_LblCSHGC2.Enabled = bTemp
            m_FltCSHGC2.Enabled = bTemp

            bTemp = m_LstXDataType1.Enabled
            ' Proposed inputs share the same derived state as the baseline block above.
            m_LstRDataType1.Enabled = bTemp
            m_LblRUFactor1.Enabled = bTemp
            m_FltRUFactor1.Enabled = bTemp
            m_LblRSHGC1.Enabled = bTemp
            m_FltRSHGC1.Enabled = bTemp

            bTemp = m_LstXDataType2.Enabled
            m_LstRDataType2.Enabled = bTemp
            m_LblRUFactor2.Enabled = bTemp
            m_FltRUFactor2.Enabled = bTemp
            m_LblRSHGC2.Enabled = bTemp
            m_FltRSHGC2.Enabled = bTemp

            ' A column 1 area opens only for directions assigned to window 1.
            m_FltReplaceAreaN1.Enabled = (m_IntXAssignedToN1.Value > 0.5)
            m_FltReplaceAreaS1.Enabled = (m_IntXAssignedToS1.Value > 0.5)
            m_FltReplaceAreaE1.Enabled = (m_IntXAssignedToE1.Value > 0.5)
            m_FltReplaceAreaW1.Enabled = (m_IntXAssignedToW1.Value > 0.5)
            m_FltReplaceAreaT1.Enabled = (m_FltReplaceAreaT1.Value > 0.5)

            ' Column 2 uses the window 2 direction flags in the same pattern.
            m_FltReplaceAreaN2.Enabled = (m_IntXAssignedToN2.Value > 0.5)
            m_FltReplaceAreaS2.Enabled = (m_IntXAssignedToS2.Value > 0.5)
            m_FltReplaceAreaE2.Enabled = (m_IntXAssignedToE2.Value > 0.5)
            m_FltReplaceAreaW2.Enabled = (m_IntXAssignedToW2.Value > 0.5)
            m_FltReplaceAreaT2.Enabled = (m_FltReplaceAreaT2.Value > 0.5)

            ' Column 3 opens when either window covers that direction. For example, N1 = 0 and N2
            ' = 1 leave the N1 area off, the N2 area on and the N3 area on.
            m_FltReplaceAreaN3.Enabled = (m_IntXAssignedToN1.Value > 0.5 Or m_IntXAssignedToN2.Value > 0.5)
            m_FltReplaceAreaS3.Enabled = (m_IntXAssignedToS1.Value > 0.5 Or m_IntXAssignedToS2.Value > 0.5)
            m_FltReplaceAreaE3.Enabled = (m_IntXAssignedToE1.Value > 0.5 Or m_IntXAssignedToE2.Value > 0.5)
            m_FltReplaceAreaW3.Enabled = (m_IntXAssignedToW1.Value > 0.5 Or m_IntXAssignedToW2.Value > 0.5)
            m_FltReplaceAreaT3.Enabled = (m_FltReplaceAreaT1.Value > 0.5 Or m_FltReplaceAreaT2.Value > 0.5)
        End If
    End Sub

    ''' <summary>
    ''' Runs the base checks first, then throws at the first failing rule, so each call reports only
    ''' one message.
    ''' </summary>
    Public Overrides Sub Validate()
        MyBase.Validate()
        ' Above 0.5 runs window 1's four checks; 0 or below throws instead.
        If m_IntXGls_Have1.Value > 0.5 Then
            If Not (m_FltXUFactor1.Value >= 0.1 And m_FltXUFactor1.Value <= 1.28) Then
                Throw New DataValidationException("Glass Ufactor must be between 0.1 and 1.28")
            End If
            If Not (m_FltXSHGC1.Value > 0) Then
                Throw New DataValidationException("Existing window solar heat gain coefficient must be greater than 0.")
            End If
            ' Uses the same message text as the existing U-factor check above.
            If Not (m_FltRUFactor1.Value >= 0.1 And m_FltRUFactor1.Value <= 1.28) Then
                Throw New DataValidationException("Glass Ufactor must be between 0.1 and 1.28")
            End If
            ' The upper bound is the baseline SHGC, which is appended to the message. For example,
            ' CSHGC1 0.35 with RSHGC1 0.36 throws, while 0.35 passes.
            If Not (m_FltRSHGC1.Value > 0 And m_FltRSHGC1.Value <= m_FltCSHGC1.Value) Then
                Throw New DataValidationException("Proposed windows 1 solar heat gain coefficient must be greater than 0 and less than or equal to program baseline value. (" & m_FltCSHGC1.Value & ")")
            End If
        ElseIf m_IntXGls_Have1.Value <= 0 Then
            Throw New DataValidationException("If only replacing one type of window, please use Row 1 for description")
        End If
        ' Window 2 is optional: with Have2 at 0.5 or below, none of its checks run.
        If m_IntXGls_Have2.Value > 0.5 Then
            If Not (m_FltXUFactor2.Value >= 0.1 And m_FltXUFactor2.Value <= 1.28) Then
                Throw New DataValidationException("Glass Ufactor must be between 0.1 and 1.28")
            End If
            If m_FltXSHGC2.Value <= 0 Then
                Throw New DataValidationException("Existing window solar heat gain coefficient must be greater than 0.")
            End If
            If Not (m_FltRUFactor2.Value >= 0.1 And m_FltRUFactor2.Value <= 1.28) Then
                Throw New DataValidationException("Glass Ufactor must be between 0.1 and 1.28")
            End If
            ' Same bound as window 1, compared against the window 2 baseline.
            If Not (m_FltRSHGC2.Value > 0 And m_FltRSHGC2.Value <= m_FltCSHGC2.Value) Then
                Throw New DataValidationException("Please ensure proposed window 2 solar heat gain coefficient is greater than 0 and less than or equal to program baseline value. (" & m_FltCSHGC2.Value & ")")
            End If
        End If

        ' Percent mode (iValue 1): the input must be above 0 and its hundredth no more than 1. For
        ' example, 60 gives 0.6 and passes, while 120 gives 1.2 and throws.
        If (Me.LstSiteAreaType.SelectedItem.iValue = 1) And (m_FltSiteAreaInp.Value <= 0 Or m_FltSiteAreaInp.Value / 100 > 1) Then
            Throw New DataValidationException("Total window area is entered as a percent (%) of gross wall area (values ranging from 1-100), not as a fraction.")
        End If
        ' Area mode (iValue 3) only requires a positive value; other iValue selections skip both
        ' site-input checks.
        If (Me.LstSiteAreaType.SelectedItem.iValue = 3) And (m_FltSiteAreaInp.Value <= 0) Then
            Throw New DataValidationException("Total facility window area must be greater than 0.")
        End If
        ' Zero area is allowed; only negative values throw.
        If m_FltReplaceAreaN3.Value < 0 Then
            Throw New DataValidationException("North-facing replacement window area must be greater than or equal to 0.")
        End If
        If m_FltReplaceAreaS3.Value < 0 Then
            Throw New DataValidationException("South-facing replacement window area must be greater than or equal to 0.")
        End If
        If m_FltReplaceAreaE3.Value < 0 Then
            Throw New DataValidationException("East-facing replacement window area must be greater than or equal to 0.")
        End If
        If m_FltReplaceAreaW3.Value < 0 Then
            Throw New DataValidationException("West-facing replacement window area must be greater than or equal to 0.")
        End If
    End Sub

    ''' <summary>
    ''' Suspends change processing while the listed items load, so any RefreshEnabledStatus call
    ''' made during loading returns without acting. It then resumes and refreshes once.
    ''' </summary>
    Public Overrides Sub LoadDataSource()
        SuspendChangeProcessing()
        ' Loads only the building-section flag, the eight direction flags, both baseline data
        ' types and both proposed type lists, each with True.
        m_FltBldgSecShow.LoadDataSource(True)

        'A
        m_IntXAssignedToN1.LoadDataSource(True)
        m_IntXAssignedToS1.LoadDataSource(True)
        m_IntXAssignedToE1.LoadDataSource(True)
        m_IntXAssignedToW1.LoadDataSource(True)
        'A2
        m_IntXAssignedToN2.LoadDataSource(True)
        m_IntXAssignedToS2.LoadDataSource(True)
        m_IntXAssignedToE2.LoadDataSource(True)
        m_IntXAssignedToW2.LoadDataSource(True)

        'C
        m_StrCDataType1.LoadDataSource(True)
        'C2
        m_StrCDataType2.LoadDataSource(True)
        'R
        m_LstRDataType1.LoadDataSource(True)
        'R2
        m_LstRDataType2.LoadDataSource(True)
        ' Has to run before RefreshEnabledStatus, which does nothing while processing is
        ' suspended.
        ResumeChangeProcessing()

        ' Passes Nothing as the sender because the refresh recomputes every group regardless of
        ' which item changed.
        RefreshEnabledStatus(Nothing)
    End Sub

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Builds and registers every item with m_Rule, wires their dependencies, then loads them.
    ''' </summary>
    Public Sub New()
        ' Category and ID identify this measure to the Measure base class.
        MyBase.New(MeasureCategory.GlazingAndDaylighting, MeasureID.ID_GDL_LSHGCWindows)

        'Show Portion of Facility Information
        AddDataItem(m_FltBldgSecShow, New DataItemFlt("DEERProto:Gls_BldgSecShow", m_Rule))
        ' Built with the show flag as its constructor item; that same flag above 0.5 also enables
        ' it.
        AddDataItem(m_LstBldgSection, New DataItemList("DEERProto:Gls_BldgSection", m_Rule, m_FltBldgSecShow))

        'XGls Structure Vectors
        'A
        'A1, N-1, S-1, E-1, W-1, Numbers for ReplaceArea are 1 for Window A1 Area
        AddDataItem(m_IntXAssignedToN1, New DataItemInt("DEERProto:XGls_AssignedToN", m_Rule, , 0, 0))
        AddDataItem(m_IntXAssignedToS1, New DataItemInt("DEERProto:XGls_AssignedToS", m_Rule, , 0, 0))
        AddDataItem(m_IntXAssignedToE1, New DataItemInt("DEERProto:XGls_AssignedToE", m_Rule, , 0, 0))
        AddDataItem(m_IntXAssignedToW1, New DataItemInt("DEERProto:XGls_AssignedToW", m_Rule, , 0, 0))
        ' Have1 receives N1 through the constructor and S1, E1 and W1 through RegisterDependency,
        ' so all four direction flags feed it.
        AddDataItem(m_IntXGls_Have1, New DataItemInt("DEERProto:XGls_Have", m_Rule, m_IntXAssignedToN1))
        m_IntXGls_Have1.RegisterDependency(m_IntXAssignedToS1, m_IntXAssignedToE1, m_IntXAssignedToW1)
        'X
        AddDataItem(m_LstXDataType1, New DataItemList("DEERProto:XGls_DataType", m_Rule, m_IntXGls_Have1, 0, 0))
        AddDataItem(m_FltXUFactor1, New DataItemFlt("DEERProto:XGls_UFactor", m_Rule, m_IntXGls_Have1, 0, 0, 3))
        AddDataItem(m_FltXSHGC1, New DataItemFlt("DEERProto:XGls_SHGC", m_Rule, m_IntXGls_Have1, 0, 0, 3))
        ' The existing U-factor and SHGC hang off Have1 through the constructor and off the
        ' data-type list through RegisterDependency.
        m_FltXUFactor1.RegisterDependency(m_LstXDataType1)
        m_FltXSHGC1.RegisterDependency(m_LstXDataType1)
        ' Labels are plain static items created here and never registered with AddDataItem.
        m_LblXUFactor1 = New DataItemStatic("Ufactor:")
        m_LblXSHGC1 = New DataItemStatic("SHGC:")
        'A2
        'A2, N-2, S-2, E-2, W-2, Numbers for ReplaceArea are 2 for Window A2 Area
        AddDataItem(m_IntXAssignedToN2, New DataItemInt("DEERProto:XGls_AssignedToN", m_Rule, , 0, 1))
        AddDataItem(m_IntXAssignedToS2, New DataItemInt("DEERProto:XGls_AssignedToS", m_Rule, , 0, 1))
        AddDataItem(m_IntXAssignedToE2, New DataItemInt("DEERProto:XGls_AssignedToE", m_Rule, , 0, 1))
        AddDataItem(m_IntXAssignedToW2, New DataItemInt("DEERProto:XGls_AssignedToW", m_Rule, , 0, 1))
        ' Window 2 repeats window 1's keys with trailing 0, 1 instead of 0, 0.
        AddDataItem(m_IntXGls_Have2, New DataItemInt("DEERProto:XGls_Have", m_Rule, m_IntXAssignedToN2, 0, 1))
        m_IntXGls_Have2.RegisterDependency(m_IntXAssignedToS2, m_IntXAssignedToE2, m_IntXAssignedToW2)
        'X2
        AddDataItem(m_LstXDataType2, New DataItemList("DEERProto:XGls_DataType", m_Rule, m_IntXGls_Have2, 0, 1))
        AddDataItem(m_FltXUFactor2, New DataItemFlt("DEERProto:XGls_UFactor", m_Rule, m_IntXGls_Have2, 0, 1, 3))
        AddDataItem(m_FltXSHGC2, New DataItemFlt("DEERProto:XGls_SHGC", m_Rule, m_IntXGls_Have2, 0, 1, 3))
        m_FltXUFactor2.RegisterDependency(m_LstXDataType2)
        m_FltXSHGC2.RegisterDependency(m_LstXDataType2)
        m_LblXUFactor2 = New DataItemStatic("Ufactor:")
        m_LblXSHGC2 = New DataItemStatic("SHGC:")
        'CGls_DataType
        AddDataItem(m_StrCDataType1, New DataItemStr("DEERProto:CGls_DataType", m_Rule, m_LstXDataType1))
        AddDataItem(m_FltCUFactor1, New DataItemFlt("DEERProto:CGls_UFactor", m_Rule, m_IntXGls_Have1, 0, 0, 3))
        AddDataItem(m_FltCSHGC1, New DataItemFlt("DEERProto:CGls_SHGC", m_Rule, m_IntXGls_Have1, 0, 0, 3))
        m_FltCUFactor1.RegisterDependency(m_StrCDataType1)
        m_FltCSHGC1.RegisterDependency(m_FltCUFactor1)
        m_LblCUFactor1 = New DataItemStatic("Ufactor:")
        m_LblCSHGC1 = New DataItemStatic("SHGC:")
        'CGls_DataType
        AddDataItem(m_StrCDataType2, New DataItemStr("DEERProto:CGls_DataType", m_Rule, m_LstXDataType2, 0, 1))
        ' Window 2 reverses the roles used for window 1: the data type and the U-factor are the
        ' constructor items, and Have2 is registered afterwards.
        AddDataItem(m_FltCUFactor2, New DataItemFlt("DEERProto:CGls_UFactor", m_Rule, m_StrCDataType2, 0, 1, 3))
        AddDataItem(m_FltCSHGC2, New DataItemFlt("DEERProto:CGls_SHGC", m_Rule, m_FltCUFactor2, 0, 1, 3))
        m_FltCUFactor2.RegisterDependency(m_IntXGls_Have2)
        m_FltCSHGC2.RegisterDependency(m_IntXGls_Have2)
        m_LblCUFactor2 = New DataItemStatic("Ufactor:")
        m_LblCSHGC2 = New DataItemStatic("SHGC:")
        'R
        'RGls_DataType
        AddDataItem(m_LstRDataType1, New DataItemList("DEERProto:RGls_DataType", m_Rule))
        ' Proposed chain: the U-factor comes from the type list and the SHGC from the U-factor,
        ' each also registered against the window presence flag.
        AddDataItem(m_FltRUFactor1, New DataItemFlt("DEERProto:RGls_UFactor", m_Rule, m_LstRDataType1, 0, 0, 3))
        AddDataItem(m_FltRSHGC1, New DataItemFlt("DEERProto:RGls_SHGC", m_Rule, m_FltRUFactor1, 0, 0, 3))
        m_FltRUFactor1.RegisterDependency(m_IntXGls_Have1)
        m_FltRSHGC1.RegisterDependency(m_IntXGls_Have1)
        m_LblRUFactor1 = New DataItemStatic("Ufactor:")
        m_LblRSHGC1 = New DataItemStatic("SHGC:")
        'R2
        'RGls_DataType
        AddDataItem(m_LstRDataType2, New DataItemList("DEERProto:RGls_DataType", m_Rule, , 0, 1))
        AddDataItem(m_FltRUFactor2, New DataItemFlt("DEERProto:RGls_UFactor", m_Rule, m_LstRDataType2, 0, 1, 3))
        AddDataItem(m_FltRSHGC2, New DataItemFlt("DEERProto:RGls_SHGC", m_Rule, m_FltRUFactor2, 0, 1, 3))
        m_FltRUFactor2.RegisterDependency(m_IntXGls_Have2)
        m_FltRSHGC2.RegisterDependency(m_IntXGls_Have2)
        m_LblRUFactor2 = New DataItemStatic("Ufactor:")
        m_LblRSHGC2 = New DataItemStatic("SHGC:")
        'Site Area
        AddDataItem(m_LstSiteAreaType, New DataItemList("DEERProto:Gls_SiteAreaType", m_Rule, m_LstBldgSection))

        AddDataItem(m_StrSiteAreaLbls1, New DataItemStr("DEERProto:Gls_SiteAreaLbls", m_Rule, m_LstSiteAreaType))
        m_StrSiteAreaLbls1.DefaultValue = "Percent Glass"

        AddDataItem(m_FltSiteAreaInp, New DataItemFlt("DEERProto:Gls_SiteAreaInp", m_Rule, m_StrSiteAreaLbls1))

        'These Labels change depending on the user's input for SiteAreaType
        AddDataItem(m_StrSiteAreaLbls2, New DataItemStr("DEERProto:Gls_SiteAreaLbls", m_Rule, m_LstSiteAreaType, 0, 1))
        ' Both label items share one key; the first defaults to "Percent Glass" and the second,
        ' with trailing 0, 1, to "%".
        m_StrSiteAreaLbls2.DefaultValue = "%"

        'Column 1 - Replacement Collection
        AddDataItem(m_FltReplaceAreaN1, New DataItemFlt("DEERProto:Gls_ReplaceAreaN", m_Rule, m_FltSiteAreaInp))
        AddDataItem(m_FltReplaceAreaS1, New DataItemFlt("DEERProto:Gls_ReplaceAreaS", m_Rule, m_FltSiteAreaInp))
        AddDataItem(m_FltReplaceAreaE1, New DataItemFlt("DEERProto:Gls_ReplaceAreaE", m_Rule, m_FltSiteAreaInp))
        AddDataItem(m_FltReplaceAreaW1, New DataItemFlt("DEERProto:Gls_ReplaceAreaW", m_Rule, m_FltSiteAreaInp))
        'Total
        AddDataItem(m_FltReplaceAreaT1, New DataItemFlt("DEERProto:Gls_ReplaceAreaT", m_Rule))
        ' The total takes no constructor item and depends on the four column 1 directions.
        m_FltReplaceAreaT1.RegisterDependency(m_FltReplaceAreaN1, m_FltReplaceAreaS1, m_FltReplaceAreaE1, m_FltReplaceAreaW1)

        'Column 2 - Replacement Collection
        AddDataItem(m_FltReplaceAreaN2, New DataItemFlt("DEERProto:Gls_ReplaceAreaN", m_Rule, m_FltSiteAreaInp, 0, 1))
        AddDataItem(m_FltReplaceAreaS2, New DataItemFlt("DEERProto:Gls_ReplaceAreaS", m_Rule, m_FltSiteAreaInp, 0, 1))
        AddDataItem(m_FltReplaceAreaE2, New DataItemFlt("DEERProto:Gls_ReplaceAreaE", m_Rule, m_FltSiteAreaInp, 0, 1))
        AddDataItem(m_FltReplaceAreaW2, New DataItemFlt("DEERProto:Gls_ReplaceAreaW", m_Rule, m_FltSiteAreaInp, 0, 1))
        'Total
        AddDataItem(m_FltReplaceAreaT2, New DataItemFlt("DEERProto:Gls_ReplaceAreaT", m_Rule, , 0, 1))
        ' Column 2 total mirrors column 1 using the 0, 1 instances.
        m_FltReplaceAreaT2.RegisterDependency(m_FltReplaceAreaN2, m_FltReplaceAreaS2, m_FltReplaceAreaE2, m_FltReplaceAreaW2)

        'Column 3 Replacement Collection - totals column 1 and column 2
        AddDataItem(m_FltReplaceAreaN3, New DataItemFlt("DEERProto:Gls_ReplaceAreaN", m_Rule, m_FltSiteAreaInp, 0, 2))
        AddDataItem(m_FltReplaceAreaS3, New DataItemFlt("DEERProto:Gls_ReplaceAreaS", m_Rule, m_FltSiteAreaInp, 0, 2))
        AddDataItem(m_FltReplaceAreaE3, New DataItemFlt("DEERProto:Gls_ReplaceAreaE", m_Rule, m_FltSiteAreaInp, 0, 2))
        AddDataItem(m_FltReplaceAreaW3, New DataItemFlt("DEERProto:Gls_ReplaceAreaW", m_Rule, m_FltSiteAreaInp, 0, 2))
        'Total
        AddDataItem(m_FltReplaceAreaT3, New DataItemFlt("DEERProto:Gls_ReplaceAreaT", m_Rule, , 0, 2))
        ' Column 3 items use trailing 0, 2 and total their own four directions.
        m_FltReplaceAreaT3.RegisterDependency(m_FltReplaceAreaN3, m_FltReplaceAreaS3, m_FltReplaceAreaE3, m_FltReplaceAreaW3)

        'Windows 1
        m_FltReplaceAreaN1.RegisterDependency(m_IntXAssignedToN1, m_IntXAssignedToN2)
        ' In all three columns, each direction's area registers both windows' flags for that
        ' direction, so the N1, N2 and N3 areas all list N1 and N2.
        m_FltReplaceAreaS1.RegisterDependency(m_IntXAssignedToS1, m_IntXAssignedToS2)
        m_FltReplaceAreaE1.RegisterDependency(m_IntXAssignedToE1, m_IntXAssignedToE2)
        m_FltReplaceAreaW1.RegisterDependency(m_IntXAssignedToW1, m_IntXAssignedToW2)
        'Windows 2
        m_FltReplaceAreaN2.RegisterDependency(m_IntXAssignedToN1, m_IntXAssignedToN2)
        m_FltReplaceAreaS2.RegisterDependency(m_IntXAssignedToS1, m_IntXAssignedToS2)
        m_FltReplaceAreaE2.RegisterDependency(m_IntXAssignedToE1, m_IntXAssignedToE2)
        m_FltReplaceAreaW2.RegisterDependency(m_IntXAssignedToW1, m_IntXAssignedToW2)
        'Windows 3
        m_FltReplaceAreaN3.RegisterDependency(m_IntXAssignedToN1, m_IntXAssignedToN2)
        m_FltReplaceAreaS3.RegisterDependency(m_IntXAssignedToS1, m_IntXAssignedToS2)
        m_FltReplaceAreaE3.RegisterDependency(m_IntXAssignedToE1, m_IntXAssignedToE2)
        m_FltReplaceAreaW3.RegisterDependency(m_IntXAssignedToW1, m_IntXAssignedToW2)

        ' Must stay last: LoadDataSource and RefreshEnabledStatus read the fields assigned above
        ' and would hit Nothing if run earlier.
        LoadDataSource()
    End Sub
#End Region
End Class 'GDL_LSHGCWindows
End Namespace
