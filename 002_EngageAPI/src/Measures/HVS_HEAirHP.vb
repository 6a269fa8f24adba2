' Defines a measure that holds the data items behind a form for existing, replacement and
' code-baseline heat pump equipment, plus a few package-level inputs. The constructor creates each
' item from a "DEERProto:" key and the base class's m_Rule, registers most of them with
' AddDataItem, and finishes by calling LoadDataSource. LoadDataSource suspends change processing,
' loads every group, resumes, and only then recomputes which controls are enabled.
' RefreshEnabledStatus enables each label, value and units trio when its value is above zero.
' Validate rejects the measure unless both existing and replacement overall capacities are
' positive.
Imports EngageAPI.Data

Namespace Measures
Public Class HVS_HEAirHP
    Inherits Measure

    ''' <summary>
    ''' Sets the number of unit-count items created per side. The arrays below are declared with
    ''' this as their upper bound, but the constructor and LoadDataSource fill and load only indexes
    ''' 0 to MaxUnits - 1.
    ''' </summary>
    Public Const MaxUnits As Integer = 15
    ''' <summary>
    ''' Sets the upper bound of the message arrays. Only indexes 0 to 2 are created and loaded, and
    ''' RefreshEnabledStatus toggles only index 0.
    ''' </summary>
    Public Const MaxMessages As Integer = 3

#Region "Package Variables"
    Private m_LblPkg_MeasureArea As New DataItemStatic("Area Served:")
    Private WithEvents m_FltPkg_MeasureArea As DataItemFlt
    Private m_LblPkg_EffProgram As New DataItemStatic("Program:")
    Private WithEvents m_IntPkg_EffProgram As DataItemInt
#End Region

#Region "Combined Units Variables"
    Private m_LblCAllU_EconoReqd As New DataItemStatic("Economizer:")
    Private WithEvents m_LstCAllU_EconoReqd As DataItemList
#End Region

#Region "Existing Units Variables"
    'UI
    Private m_LblXALLU_Title As New DataItemStatic("Existing HP Equipment")
    Private m_LblXAllU_ClEff As New DataItemStatic("Avg Cool Efficiency:")
    Private WithEvents m_FltXAllU_ClEff As DataItemFlt
    Private WithEvents m_LblXAllU_ClEffUnits As DataItemStr
    Private m_LblXAllU_HtEff As New DataItemStatic("Avg Heat Efficiency:")
    Private WithEvents m_FltXAllU_HtEff As DataItemFlt
    Private WithEvents m_LblXAllU_HtEffUnits As DataItemStr
    Private m_LblXAllU_OverallCap As New DataItemStatic("Overall Capacity:")
    Private WithEvents m_FltXAllU_OverallCap As DataItemFlt
    Private m_LblXAllU_OverallCapUnits As New DataItemStatic("tons")
    ''' <summary>
    ''' Holds the message items for the existing side. Each one is built with the existing overall
    ''' capacity item as its third constructor argument and its own index as the last argument.
    ''' </summary>
    Private m_RayLblXAllU_Messages(MaxMessages) As DataItemStr
    Private m_LblXAllU_MessagesUnits As New DataItemStatic("sf/ton")

    'Code
    Private m_RayIntXUnit_Count(MaxUnits) As DataItemInt
#End Region

#Region "Replacement Units Variables"
    Private m_LblRALLU_Title As New DataItemStatic("Replacement HP Equipment")
    Private m_LblRALLU_ClEff As New DataItemStatic("Avg Cool Efficiency:")
    Private WithEvents m_FltRALLU_ClEff As DataItemFlt
    Private WithEvents m_LblRALLU_ClEffUnits As DataItemStr
    Private m_LblRAllU_HtEff As New DataItemStatic("Avg Heat Efficiency:")
    Private WithEvents m_FltRAllU_HtEff As DataItemFlt
    Private WithEvents m_LblRAllU_HtEffUnits As DataItemStr
    Private m_LblRALLU_OverallCap As New DataItemStatic("Overall Capacity:")
    Private WithEvents m_FltRALLU_OverallCap As DataItemFlt
    Private m_LblRALLU_OverallCapUnits As New DataItemStatic("tons")
    Private m_RayLblRALLU_Messages(MaxMessages) As DataItemStr
    Private m_LblRALLU_MessagesUnits As New DataItemStatic("sf/ton")

    'Code
    Private m_RayIntRUnit_Count(MaxUnits) As DataItemInt
#End Region

#Region "Code Baseline Unit Variables"
    'UI
    Private m_LblCALLU_Title As New DataItemStatic("Code Baseline HP Equipment")
    Private m_LblCALLU_ClEff As New DataItemStatic("Equip. Efficiency:")
    Private WithEvents m_FltCALLU_ClEff As DataItemFlt
    Private WithEvents m_LblCALLU_ClEffUnits As DataItemStr
    Private m_LblCALLU_Message As New DataItemStatic("(same capacity as replacement units)")
#End Region

#Region "Constructors"
    Public Sub New(ByRef Project As BuildingProject)
        ' Passes the measure's category and ID to the base class before any items are built, so
        ' m_Rule is available to every item constructor below.
        MyBase.New(MeasureCategory.HVACSplitPackage, MeasureID.ID_HVS_HEAirHP)

        'Pkg
        AddDataItem(m_FltPkg_MeasureArea, New DataItemFlt("DEERProto:Pkg_MeasureArea", m_Rule))
        AddDataItem(m_IntPkg_EffProgram, New DataItemInt("DEERProto:Pkg_EffProgram", m_Rule))
        AddDataItem(m_LstCAllU_EconoReqd, New DataItemList("DEERProto:CAllU_EconoReqd", m_Rule))

        'XALLU -- database
        AddDataItem(m_FltXAllU_ClEff, New DataItemFlt("DEERProto:XAllU_ClEff", m_Rule, Nothing, 0, 0, 2))
        AddDataItem(m_LblXAllU_ClEffUnits, New DataItemStr("DEERProto:XAllU_ClEffUnits", m_Rule))
        AddDataItem(m_FltXAllU_HtEff, New DataItemFlt("DEERProto:XAllU_HtEff", m_Rule, Nothing, 0, 0, 2))
        AddDataItem(m_LblXAllU_HtEffUnits, New DataItemStr("DEERProto:XAllU_HtEffUnits", m_Rule))
        ' Receives the package area item as its third argument. VB evaluates that argument at this
        ' point, so m_FltPkg_MeasureArea must already be set above this line or Nothing would be
        ' passed.
        AddDataItem(m_FltXAllU_OverallCap, New DataItemFlt("DEERProto:XAllU_OverallCap", m_Rule, m_FltPkg_MeasureArea, 0, 0, 0))
        For i As Integer = 0 To 2
            ' Builds three messages that share one key and differ only by the index i. Each takes
            ' the overall capacity item built on the previous line, so the messages must come
            ' after it.
            AddDataItem(m_RayLblXAllU_Messages(i), New DataItemStr("DEERProto:XAllU_Messages", m_Rule, m_FltXAllU_OverallCap, 0, i))
        Next

        For i As Integer = 0 To MaxUnits - 1
            ' Gives every count item the same key, told apart by index i. With MaxUnits = 15, this
            ' creates items 0 through 14.
            m_RayIntXUnit_Count(i) = New DataItemInt("DEERProto:XUnit_Count", m_Rule, Nothing, 0, i)
        Next

        'RALLU -- database
        AddDataItem(m_FltRALLU_ClEff, New DataItemFlt("DEERProto:RAllU_ClEff", m_Rule, Nothing, 0, 0, 2))
        AddDataItem(m_LblRALLU_ClEffUnits, New DataItemStr("DEERProto:RAllU_ClEffUnits", m_Rule))
        AddDataItem(m_FltRAllU_HtEff, New DataItemFlt("DEERProto:RAllU_HtEff", m_Rule, Nothing, 0, 0, 2))
        AddDataItem(m_LblRAllU_HtEffUnits, New DataItemStr("DEERProto:RAllU_HtEffUnits", m_Rule))
        ' Works like the existing overall capacity: it depends on the area item already being set
        ' when this argument is evaluated.
        AddDataItem(m_FltRALLU_OverallCap, New DataItemFlt("DEERProto:RAllU_OverallCap", m_Rule, m_FltPkg_MeasureArea, 0, 0, 0))
        For i As Integer = 0 To 2
            AddDataItem(m_RayLblRALLU_Messages(i), New DataItemStr("DEERProto:RAllU_Messages", m_Rule, m_FltRALLU_OverallCap, 0, i))
        Next

        For i As Integer = 0 To MaxUnits - 1
            m_RayIntRUnit_Count(i) = New DataItemInt("DEERProto:RUnit_Count", m_Rule, Nothing, 0, i)
        Next

        'CAllU -- database
        AddDataItem(m_FltCALLU_ClEff, New DataItemFlt("DEERProto:CAllU_ClEff", m_Rule, m_FltRALLU_ClEff, 0, 0, 2))
        ' Passes the replacement cooling units item in the same way. This keeps the baseline units
        ' tied to the same object that the replacement side uses.
        AddDataItem(m_LblCALLU_ClEffUnits, New DataItemStr("DEERProto:CAllU_ClEffUnits", m_Rule, m_LblRALLU_ClEffUnits))

        ' Calls LoadDataSource only after every item exists. That method, and the
        ' RefreshEnabledStatus call at its end, dereference all the fields, including the
        ' unit-count arrays.
        LoadDataSource()
    End Sub
#End Region

#Region "Pkg Properties"
    Public ReadOnly Property LblPkg_MeasureArea() As DataItemStatic
        Get
            Return m_LblPkg_MeasureArea
        End Get
    End Property

    ''' <summary>
    ''' Exposes the floating-point area item, despite the Int prefix in the property name.
    ''' </summary>
    Public ReadOnly Property IntPkg_MeasureArea() As DataItemFlt
        Get
            Return m_FltPkg_MeasureArea
        End Get
    End Property

    Public ReadOnly Property LblPkg_EffProgram() As DataItemStatic
        Get
            Return m_LblPkg_EffProgram
        End Get
    End Property

    Public ReadOnly Property IntPkg_EffProgram() As DataItemInt
        Get
            Return m_IntPkg_EffProgram
        End Get
    End Property
#End Region

#Region "Combined Units Properties"
    Public ReadOnly Property LblCAllU_EconoReqd() As DataItemStatic
        Get
            Return m_LblCAllU_EconoReqd
        End Get
    End Property

    Public ReadOnly Property LstCAllU_EconoReqd() As DataItemList
        Get
            Return m_LstCAllU_EconoReqd
        End Get
    End Property
#End Region

#Region "Existing Units Properties"
    'UI
    Public ReadOnly Property LblXALLU_Title() As DataItemStatic
        Get
            Return m_LblXALLU_Title
        End Get
    End Property

    Public ReadOnly Property LblXAllU_ClEff() As DataItemStatic
        Get
            Return m_LblXAllU_ClEff
        End Get
    End Property

    Public ReadOnly Property FltXAllU_ClEff() As DataItemFlt
        Get
            Return m_FltXAllU_ClEff
        End Get
    End Property

    Public ReadOnly Property LblXAllU_ClEffUnits() As DataItemStr
        Get
            Return m_LblXAllU_ClEffUnits
        End Get
    End Property

    Public ReadOnly Property LblXAllU_HtEff() As DataItemStatic
        Get
            Return m_LblXAllU_HtEff
        End Get
    End Property

    Public ReadOnly Property FltXAllU_HtEff() As DataItemFlt
        Get
            Return m_FltXAllU_HtEff
        End Get
    End Property

    Public ReadOnly Property LblXAllU_HtEffUnits() As DataItemStr
        Get
            Return m_LblXAllU_HtEffUnits
        End Get
    End Property

    Public ReadOnly Property LblXAllU_OverallCap() As DataItemStatic
        Get
            Return m_LblXAllU_OverallCap
        End Get
    End Property

    Public ReadOnly Property FltXAllU_OverallCap() As DataItemFlt
        Get
            Return m_FltXAllU_OverallCap
        End Get
    End Property

    Public ReadOnly Property LblXAllU_OverallCapUnits() As DataItemStatic
        Get
            Return m_LblXAllU_OverallCapUnits
        End Get
    End Property

    ''' <summary>
    ''' Marked Default, so an expression such as measure(0) returns existing message 0. Indexes
    ''' outside the range the constructor filled return Nothing or throw from the array access.
    ''' </summary>
    Default Public ReadOnly Property RayLblXAllU_Messages(ByVal Index As Integer) As DataItemStr
        Get
            Return m_RayLblXAllU_Messages(Index)
        End Get
    End Property

    Public ReadOnly Property LblXAllU_MessagesUnits() As DataItemStatic
        Get
            Return m_LblXAllU_MessagesUnits
        End Get
    End Property

    'Code
    Public ReadOnly Property RayIntXUnit_Count(ByVal Index As Integer) As DataItemInt
        Get
            Return m_RayIntXUnit_Count(Index)
        End Get
    End Property
#End Region

#Region "Replacement Units Properties"
    'UI
    Public ReadOnly Property LblRALLU_Title() As DataItemStatic
        Get
            Return m_LblRALLU_Title
        End Get
    End Property

    Public ReadOnly Property LblRALLU_ClEff() As DataItemStatic
        Get
            Return m_LblRALLU_ClEff
        End Get
    End Property

    Public ReadOnly Property FltRALLU_ClEff() As DataItemFlt
        Get
            Return m_FltRALLU_ClEff
        End Get
    End Property

    Public ReadOnly Property LblRALLU_ClEffUnits() As DataItemStr
        Get
            Return m_LblRALLU_ClEffUnits
        End Get
    End Property

    Public ReadOnly Property LblRALLU_HtEff() As DataItemStatic
        Get
            Return m_LblRAllU_HtEff
        End Get
    End Property

    Public ReadOnly Property FltRALLU_HtEff() As DataItemFlt
        Get
            Return m_FltRAllU_HtEff
        End Get
    End Property

    Public ReadOnly Property LblRALLU_HtEffUnits() As DataItemStr
        Get
            Return m_LblRAllU_HtEffUnits
        End Get
    End Property

    Public ReadOnly Property LblRALLU_OverallCap() As DataItemStatic
        Get
            Return m_LblRALLU_OverallCap
        End Get
    End Property

    Public ReadOnly Property FltRALLU_OverallCap() As DataItemFlt
        Get
            Return m_FltRALLU_OverallCap
        End Get
    End Property

    Public ReadOnly Property LblRALLU_OverallCapUnits() As DataItemStatic
        Get
            Return m_LblRALLU_OverallCapUnits
        End Get
    End Property

    Public ReadOnly Property RayLblRALLU_Messages(ByVal Index As Integer) As DataItemStr
        Get
            Return m_RayLblRALLU_Messages(Index)
        End Get
    End Property

    Public ReadOnly Property LblRALLU_MessagesUnits() As DataItemStatic
        Get
            Return m_LblRALLU_MessagesUnits
        End Get
    End Property

    'Code
    Public ReadOnly Property RayIntRUnit_Count(ByVal Index As Integer) As DataItemInt
        Get
            Return m_RayIntRUnit_Count(Index)
        End Get
    End Property
#End Region

#Region "Code Baseline Unit Properties "
    'UI
    Public ReadOnly Property LblCALLU_Title() As DataItemStatic
        Get
            Return m_LblCALLU_Title
        End Get
    End Property

    Public ReadOnly Property LblCALLU_ClEff() As DataItemStatic
        Get
            Return m_LblCALLU_ClEff
        End Get
    End Property

    Public ReadOnly Property FltCALLU_ClEff() As DataItemFlt
        Get
            Return m_FltCALLU_ClEff
        End Get
    End Property

    Public ReadOnly Property LblCALLU_ClEffUnits() As DataItemStr
        Get
            Return m_LblCALLU_ClEffUnits
        End Get
    End Property
    Public ReadOnly Property LblCALLU_Message() As DataItemStatic
        Get
            Return m_LblCALLU_Message
        End Get
    End Property
#End Region

#Region "Data Functions"
    ''' <summary>
    ''' The sender argument is not read, which is why LoadDataSource can pass Nothing. The whole
    ''' recomputation is skipped while change processing is suspended.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As EngageAPI.Data.DataItem)
        Dim NewEnabled As Boolean

        If Not IsChangeProcessingSuspended Then
            ' Enables a row only when its value is strictly positive. A zero or negative
            ' efficiency greys out the label, the value and the units together.
            NewEnabled = (m_FltXAllU_ClEff.Value > 0)
            m_LblXAllU_ClEff.Enabled = NewEnabled
            m_FltXAllU_ClEff.Enabled = NewEnabled
            m_LblXAllU_ClEffUnits.Enabled = NewEnabled

            NewEnabled = (m_FltXAllU_HtEff.Value > 0)
            m_LblXAllU_HtEff.Enabled = NewEnabled
            m_FltXAllU_HtEff.Enabled = NewEnabled
            m_LblXAllU_HtEffUnits.Enabled = NewEnabled

            NewEnabled = (m_FltXAllU_OverallCap.Value > 0)
            m_LblXAllU_OverallCap.Enabled = NewEnabled
            m_FltXAllU_OverallCap.Enabled = NewEnabled
            m_LblXAllU_OverallCapUnits.Enabled = NewEnabled

            ' Keeps the capacity result from the previous step and adds a second condition for the
            ' messages. For example, a capacity of 20 with an area of 0 enables the capacity row
            ' but disables the messages. An area of 5000 enables both.
            NewEnabled = NewEnabled And (m_FltPkg_MeasureArea.Value > 0)
            m_LblXAllU_MessagesUnits.Enabled = NewEnabled
            ' Only the first message item has its enabled state changed. Messages 1 and 2 keep
            ' whatever state they already had.
            m_RayLblXAllU_Messages(0).Enabled = NewEnabled

            NewEnabled = (m_FltRALLU_ClEff.Value > 0)
            m_LblRALLU_ClEff.Enabled = NewEnabled
            m_FltRALLU_ClEff.Enabled = NewEnabled
            m_LblRALLU_ClEffUnits.Enabled = NewEnabled

            NewEnabled = (m_FltRAllU_HtEff.Value > 0)
            m_LblRAllU_HtEff.Enabled = NewEnabled
            m_FltRAllU_HtEff.Enabled = NewEnabled
            m_LblRAllU_HtEffUnits.Enabled = NewEnabled

            NewEnabled = (m_FltRALLU_OverallCap.Value > 0)
            m_LblRALLU_OverallCap.Enabled = NewEnabled
            m_FltRALLU_OverallCap.Enabled = NewEnabled
            m_LblRALLU_OverallCapUnits.Enabled = NewEnabled

            ' Applies the same capacity-and-area rule to the replacement messages.
            NewEnabled = NewEnabled And (m_FltPkg_MeasureArea.Value > 0)
            m_LblRALLU_MessagesUnits.Enabled = NewEnabled
            m_RayLblRALLU_Messages(0).Enabled = NewEnabled

            ' The baseline title and note follow the baseline efficiency value. The existing and
            ' replacement titles are never toggled here.
            NewEnabled = (m_FltCALLU_ClEff.Value > 0)
            m_LblCALLU_Title.Enabled = NewEnabled
            m_LblCALLU_ClEff.Enabled = NewEnabled
            m_LblCALLU_Message.Enabled = NewEnabled
            m_FltCALLU_ClEff.Enabled = NewEnabled
            m_LblCALLU_ClEffUnits.Enabled = NewEnabled
        End If
    End Sub

    Public Overrides Sub Validate()
        ' Runs the base class checks first, so any exception they raise comes before these
        ' equipment checks.
        MyBase.Validate()
        ' Uses "Not ... > 0", so zero and negative capacities both fail. The existing side is
        ' checked first, which means only one missing side is reported even when both are missing.
        If (Not m_FltXAllU_OverallCap.Value > 0) Then
            Throw New DataValidationException("No Existing HVAC equipment has been defined.")
        ElseIf (Not m_FltRALLU_OverallCap.Value > 0) Then
            Throw New DataValidationException("No Replacement HVAC equipment has been defined.")
        End If
    End Sub

    ''' <summary>
    ''' Loads the package-level items. It can be called on its own, but it does not suspend change
    ''' processing itself.
    ''' </summary>
    Public Sub LoadGeneralDataSource()
        m_FltPkg_MeasureArea.LoadDataSource(True)
        m_IntPkg_EffProgram.LoadDataSource(True)
        ' Overwrites whatever value the previous load produced, so the program selection is always
        ' 1 right after a general load.
        m_IntPkg_EffProgram.Value = 1
        m_LstCAllU_EconoReqd.LoadDataSource(True)
    End Sub

    ''' <summary>
    ''' Reloads the existing-side efficiency, capacity and message items. The unit counts are
    ''' reloaded only through LoadDataSource.
    ''' </summary>
    Public Sub LoadExistingDataSource()
        m_FltXAllU_ClEff.LoadDataSource(True)
        m_LblXAllU_ClEffUnits.LoadDataSource(True)
        m_FltXAllU_HtEff.LoadDataSource(True)
        m_LblXAllU_HtEffUnits.LoadDataSource(True)
        m_FltXAllU_OverallCap.LoadDataSource(True)
        ' Loads only message indexes 0 to 2, matching the items the constructor created.
        For i As Integer = 0 To 2
            m_RayLblXAllU_Messages(i).LoadDataSource(True)
        Next
    End Sub

    ''' <summary>
    ''' Mirrors LoadExistingDataSource for the replacement items. Like the other partial loaders, it
    ''' leaves change processing as it found it.
    ''' </summary>
    Public Sub LoadReplacementDataSource()
        m_FltRALLU_ClEff.LoadDataSource(True)
        m_LblRALLU_ClEffUnits.LoadDataSource(True)
        m_FltRAllU_HtEff.LoadDataSource(True)
        m_LblRAllU_HtEffUnits.LoadDataSource(True)
        m_FltRALLU_OverallCap.LoadDataSource(True)
        For i As Integer = 0 To 2
            m_RayLblRALLU_Messages(i).LoadDataSource(True)
        Next
    End Sub

    Public Overrides Sub LoadDataSource()
        ' Suspends change processing so the many item loads below do not trigger enabled-state
        ' recalculation partway through. It must be paired with the ResumeChangeProcessing call
        ' below.
        SuspendChangeProcessing()

        ' Loads the existing and replacement count items for the same index together. Only indexes
        ' 0 to MaxUnits - 1 are touched.
        For i As Integer = 0 To MaxUnits - 1
            m_RayIntXUnit_Count(i).LoadDataSource(True)
            m_RayIntRUnit_Count(i).LoadDataSource(True)
        Next

        LoadGeneralDataSource()
        LoadExistingDataSource()
        LoadReplacementDataSource()
        ' Resumes change processing before the refresh. RefreshEnabledStatus does nothing while
        ' processing is suspended, so calling it earlier would leave stale enabled states.
        ResumeChangeProcessing()
        ' Recomputes every enabled state once, from the freshly loaded values. Nothing is passed
        ' because the sender is not used.
        RefreshEnabledStatus(Nothing)
    End Sub

#End Region
End Class
End Namespace
