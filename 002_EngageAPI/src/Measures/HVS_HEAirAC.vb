' Defines a split or packaged air-conditioning measure whose inputs and results are data items
' keyed to "DEERProto:" names, grouped as general package values, existing equipment, replacement
' equipment and a code baseline. The constructor creates each item and feeds some items to others
' as arguments: floor area goes into overall capacity, capacity into the sf/ton messages, and
' replacement efficiency into baseline efficiency. It then loads everything. LoadDataSource
' suspends change processing while the group loaders run, then resumes and calls
' RefreshEnabledStatus, which disables each row whose value is not positive. Validate rejects the
' measure unless both the existing and the replacement overall capacities are positive.
Imports EngageAPI.Data

Namespace Measures
Public Class HVS_HEAirAC
    Inherits Measure

    Public Const MaxUnits As Integer = 15 'This is the same as MaxHVACUnits in the DEER Prototype
    ''' <summary>
    ''' Sizes both message arrays, the existing one and the replacement one.
    ''' </summary>
    Public Const MaxMessages As Integer = 3

    Public Sub New(ByRef Project As BuildingProject)
        ' Creation order matters here. An item passed to a later constructor as an argument, such
        ' as m_FltPkg_MeasureArea, m_FltXAllU_OverallCap or m_FltRALLU_ClEff, must already be
        ' assigned by an earlier AddDataItem call. The closing LoadDataSource call then fills
        ' every loaded item.
        MyBase.New(MeasureCategory.HVACSplitPackage, MeasureID.ID_HVS_HEAirAC)

        'Package Variables
        m_LblPkg_MeasureArea = New DataItemStatic("Area Served:")
        m_LblPkg_EffProgram = New DataItemStatic("Program:")

        'compliance variables
        m_LblCAllU_EconoReqd = New DataItemStatic("Economizer:")

        ' Each AddDataItem call gets the field and a new item bound to a DEERProto key and the
        ' shared m_Rule. The DataItemStatic labels are built directly and are not registered this
        ' way.
        AddDataItem(m_FltPkg_MeasureArea, New DataItemFlt("DEERProto:Pkg_MeasureArea", m_Rule))
        AddDataItem(m_IntPkg_EffProgram, New DataItemInt("DEERProto:Pkg_EffProgram", m_Rule))
        AddDataItem(m_LstCAllU_EconoReqd, New DataItemList("DEERProto:CAllU_EconoReqd", m_Rule))

        'existing
        m_LblXALLU_Title = New DataItemStatic("Existing A/C Equipment")
        m_LblXAllU_ClEff = New DataItemStatic("Average Efficiency:")
        m_LblXAllU_OverallCap = New DataItemStatic("Overall Capacity:")
        m_LblXAllU_OverallCapUnits = New DataItemStatic("tons")
        m_LblXAllU_MessagesUnits = New DataItemStatic("sf/ton")
        AddDataItem(m_FltXAllU_ClEff, New DataItemFlt("DEERProto:XAllU_ClEff", m_Rule, , , , 2))
        AddDataItem(m_LblXAllU_ClEffUnits, New DataItemStr("DEERProto:XAllU_ClEffUnits", m_Rule))
        ' Overall capacity receives the measure-area item as its extra argument.
        ' RefreshEnabledStatus later gates the sf/ton messages on that same area.
        AddDataItem(m_FltXAllU_OverallCap, New DataItemFlt("DEERProto:XAllU_OverallCap", m_Rule, m_FltPkg_MeasureArea))

        For intCtr As Integer = 0 To 2
            ' The three message items share one key and are told apart by intCtr, passed as their
            ' index. Each is linked to the overall-capacity item, and its units label reads
            ' sf/ton.
            AddDataItem(m_RayLblXAllU_Messages(intCtr), New DataItemStr("DEERProto:XAllU_Messages", m_Rule, m_FltXAllU_OverallCap, , intCtr))
        Next

        'Previous layout included a GRID to enable user to adjust these values
        'Although I don't see this being useful, I'm giving the user access to these data.
        For intCtr As Integer = 0 To MaxUnits - 1
            ' Unit-count items go straight into the array without AddDataItem. They are reached
            ' only through RayIntXUnit_Count and are loaded by the loop in LoadDataSource.
            m_RayIntXUnit_Count(intCtr) = New DataItemInt("DEERProto:XUnit_Count", m_Rule, , , intCtr)
        Next

        'Replacement
        m_LblRALLU_Title = New DataItemStatic("Replacement A/C Equipment")
        m_LblRALLU_ClEff = New DataItemStatic("Average Efficiency:")
        m_LblRALLU_OverallCap = New DataItemStatic("Overall Capacity:")
        m_LblRALLU_OverallCapUnits = New DataItemStatic("tons")
        m_LblRALLU_MessagesUnits = New DataItemStatic("sf/ton")
        AddDataItem(m_FltRALLU_ClEff, New DataItemFlt("DEERProto:RAllU_ClEff", m_Rule, , , , 2))
        AddDataItem(m_LblRALLU_ClEffUnits, New DataItemStr("DEERProto:RAllU_ClEffUnits", m_Rule))
        AddDataItem(m_FltRALLU_OverallCap, New DataItemFlt("DEERProto:RAllU_OverallCap", m_Rule, m_FltPkg_MeasureArea))

        For intCtr As Integer = 0 To 2
            ' The replacement messages mirror the existing ones, linked to the replacement overall
            ' capacity instead.
            AddDataItem(m_RayLblRALLU_Messages(intCtr), New DataItemStr("DEERProto:RAllU_Messages", m_Rule, m_FltRALLU_OverallCap, , intCtr))
        Next

        For intCtr As Integer = 0 To MaxUnits - 1
            ' The replacement unit counts are built the same way: kept out of AddDataItem and
            ' loaded only from LoadDataSource.
            m_RayIntRUnit_Count(intCtr) = New DataItemInt("DEERProto:RUnit_Count", m_Rule, , , intCtr)
        Next

        'Base
        m_LblCALLU_Title = New DataItemStatic("Code Baseline A/C Equipment")
        m_LblCALLU_ClEff = New DataItemStatic("Equip. Efficiency:")
        m_LblCALLU_Message = New DataItemStatic("(same capacity as replacement units)")

        ' The baseline efficiency and its units take the matching replacement items as their extra
        ' argument. This fits the label stating that the baseline has the same capacity as the
        ' replacement units.
        AddDataItem(m_FltCALLU_ClEff, New DataItemFlt("DEERProto:CAllU_ClEff", m_Rule, m_FltRALLU_ClEff, , , 2))
        AddDataItem(m_LblCALLU_ClEffUnits, New DataItemStr("DEERProto:CAllU_ClEffUnits", m_Rule, m_LblRALLU_ClEffUnits))

        LoadDataSource()
    End Sub

#Region "  EnergyPro Data Variables "

    Private m_LblPkg_MeasureArea As DataItemStatic
    Public ReadOnly Property LblPkg_MeasureArea() As DataItemStatic
        Get
            Return m_LblPkg_MeasureArea
        End Get
    End Property
    Private WithEvents m_FltPkg_MeasureArea As DataItemFlt
    Public ReadOnly Property IntPkg_MeasureArea() As DataItemFlt
        Get
            Return m_FltPkg_MeasureArea
        End Get
    End Property

    Private m_LblPkg_EffProgram As DataItemStatic
    Public ReadOnly Property LblPkg_EffProgram() As DataItemStatic
        Get
            Return m_LblPkg_EffProgram
        End Get
    End Property
    Private WithEvents m_IntPkg_EffProgram As DataItemInt
    Public ReadOnly Property IntPkg_EffProgram() As DataItemInt
        Get
            Return m_IntPkg_EffProgram
        End Get
    End Property

    Private m_LblCAllU_EconoReqd As DataItemStatic
    Public ReadOnly Property LblCAllU_EconoReqd() As DataItemStatic
        Get
            Return m_LblCAllU_EconoReqd
        End Get
    End Property
    Private WithEvents m_LstCAllU_EconoReqd As DataItemList
    Public ReadOnly Property LstCAllU_EconoReqd() As DataItemList
        Get
            Return m_LstCAllU_EconoReqd
        End Get
    End Property

    'EXSITING
    Private m_LblXALLU_Title As DataItemStatic
    Public ReadOnly Property LblXALLU_Title() As DataItemStatic
        Get
            Return m_LblXALLU_Title
        End Get
    End Property
    Private m_LblXAllU_ClEff As DataItemStatic
    Public ReadOnly Property LblXAllU_ClEff() As DataItemStatic
        Get
            Return m_LblXAllU_ClEff
        End Get
    End Property
    Private WithEvents m_FltXAllU_ClEff As DataItemFlt
    Public ReadOnly Property FltXAllU_ClEff() As DataItemFlt
        Get
            Return m_FltXAllU_ClEff
        End Get
    End Property
    Private WithEvents m_LblXAllU_ClEffUnits As DataItemStr
    Public ReadOnly Property LblXAllU_ClEffUnits() As DataItemStr
        Get
            Return m_LblXAllU_ClEffUnits
        End Get
    End Property
    Private m_LblXAllU_OverallCap As DataItemStatic
    Public ReadOnly Property LblXAllU_OverallCap() As DataItemStatic
        Get
            Return m_LblXAllU_OverallCap
        End Get
    End Property
    Private WithEvents m_FltXAllU_OverallCap As DataItemFlt
    Public ReadOnly Property FltXAllU_OverallCap() As DataItemFlt
        Get
            Return m_FltXAllU_OverallCap
        End Get
    End Property
    Private m_LblXAllU_OverallCapUnits As DataItemStatic
    Public ReadOnly Property LblXAllU_OverallCapUnits() As DataItemStatic
        Get
            Return m_LblXAllU_OverallCapUnits
        End Get
    End Property
    Private m_RayLblXAllU_Messages(MaxMessages) As DataItemStr
    ''' <summary>
    ''' Because this is the class's Default property, indexing the measure itself, as in measure(0),
    ''' returns an existing-equipment message item, never a replacement one.
    ''' </summary>
    Default Public ReadOnly Property RayLblXAllU_Messages(ByVal Index As Integer) As DataItemStr
        Get
            Return m_RayLblXAllU_Messages(Index)
        End Get
    End Property
    Private m_LblXAllU_MessagesUnits As DataItemStatic
    Public ReadOnly Property LblXAllU_MessagesUnits() As DataItemStatic
        Get
            Return m_LblXAllU_MessagesUnits
        End Get
    End Property

    'I think the purpose of this grid was to allow a user to set the number of units of each size.
    'this brings up issues because the layout will renove or show speed options based on the number of units.
    Private m_RayIntXUnit_Count(HVS_HEAirAC.MaxUnits) As DataItemInt
    Public ReadOnly Property RayIntXUnit_Count(ByVal Index As Integer) As DataItemInt
        Get
            Return m_RayIntXUnit_Count(Index)
        End Get
    End Property

    'REPLACEMENT
    Private m_LblRALLU_Title As DataItemStatic
    Public ReadOnly Property LblRALLU_Title() As DataItemStatic
        Get
            Return m_LblRALLU_Title
        End Get
    End Property
    Private m_LblRALLU_ClEff As DataItemStatic
    Public ReadOnly Property LblRALLU_ClEff() As DataItemStatic
        Get
            Return m_LblRALLU_ClEff
        End Get
    End Property
    Private WithEvents m_FltRALLU_ClEff As DataItemFlt
    Public ReadOnly Property FltRALLU_ClEff() As DataItemFlt
        Get
            Return m_FltRALLU_ClEff
        End Get
    End Property
    Private WithEvents m_LblRALLU_ClEffUnits As DataItemStr
    Public ReadOnly Property LblRALLU_ClEffUnits() As DataItemStr
        Get
            Return m_LblRALLU_ClEffUnits
        End Get
    End Property
    Private m_LblRALLU_OverallCap As DataItemStatic
    Public ReadOnly Property LblRALLU_OverallCap() As DataItemStatic
        Get
            Return m_LblRALLU_OverallCap
        End Get
    End Property
    Private WithEvents m_FltRALLU_OverallCap As DataItemFlt
    Public ReadOnly Property FltRALLU_OverallCap() As DataItemFlt
        Get
            Return m_FltRALLU_OverallCap
        End Get
    End Property
    Private m_LblRALLU_OverallCapUnits As DataItemStatic
    Public ReadOnly Property LblRALLU_OverallCapUnits() As DataItemStatic
        Get
            Return m_LblRALLU_OverallCapUnits
        End Get
    End Property
    Private m_RayLblRALLU_Messages(MaxMessages) As DataItemStr
    Public ReadOnly Property RayLblRALLU_Messages(ByVal Index As Integer) As DataItemStr
        Get
            Return m_RayLblRALLU_Messages(Index)
        End Get
    End Property
    Private m_LblRALLU_MessagesUnits As DataItemStatic
    Public ReadOnly Property LblRALLU_MessagesUnits() As DataItemStatic
        Get
            Return m_LblRALLU_MessagesUnits
        End Get
    End Property

    'I think the purpose of this grid was to allow a user to set the number of units of each size.
    'this brings up issues because the layout will renove or show speed options based on the number of units.
    Private m_RayIntRUnit_Count(HVS_HEAirAC.MaxUnits) As DataItemInt
    Public ReadOnly Property RayIntRUnit_Count(ByVal Index As Integer) As DataItemInt
        Get
            Return m_RayIntRUnit_Count(Index)
        End Get
    End Property

    'CODE BASELINE
    Private m_LblCALLU_Title As DataItemStatic
    Public ReadOnly Property LblCALLU_Title() As DataItemStatic
        Get
            Return m_LblCALLU_Title
        End Get
    End Property
    Private m_LblCALLU_ClEff As DataItemStatic
    Public ReadOnly Property LblCALLU_ClEff() As DataItemStatic
        Get
            Return m_LblCALLU_ClEff
        End Get
    End Property
    Private WithEvents m_FltCALLU_ClEff As DataItemFlt
    Public ReadOnly Property FltCALLU_ClEff() As DataItemFlt
        Get
            Return m_FltCALLU_ClEff
        End Get
    End Property
    Private WithEvents m_LblCALLU_ClEffUnits As DataItemStr
    Public ReadOnly Property LblCALLU_ClEffUnits() As DataItemStr
        Get
            Return m_LblCALLU_ClEffUnits
        End Get
    End Property
    Private m_LblCALLU_Message As DataItemStatic
    Public ReadOnly Property LblCALLU_Message() As DataItemStatic
        Get
            Return m_LblCALLU_Message
        End Get
    End Property

#End Region

    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        ' While change processing is suspended, as it is throughout LoadDataSource, this returns
        ' at once. That is why LoadDataSource calls it again after resuming. The sender argument
        ' is not read.
        If IsChangeProcessingSuspended Then Exit Sub
        'existing
        Dim bEnable As Boolean = m_FltXAllU_ClEff.Value > 0
        m_LblXAllU_ClEff.Enabled = bEnable
        m_FltXAllU_ClEff.Enabled = bEnable
        m_LblXAllU_ClEffUnits.Enabled = bEnable
        bEnable = m_FltXAllU_OverallCap.Value > 0
        m_LblXAllU_OverallCap.Enabled = bEnable
        m_FltXAllU_OverallCap.Enabled = bEnable
        m_LblXAllU_OverallCapUnits.Enabled = bEnable
        ' The sf/ton message needs both a capacity and a floor area. For example, with area 0 and
        ' capacity 5 tons, the capacity row stays enabled but the message row is disabled. Only
        ' message 0 is toggled here.
        bEnable = bEnable And m_FltPkg_MeasureArea.Value > 0
        m_LblXAllU_MessagesUnits.Enabled = bEnable
        m_RayLblXAllU_Messages(0).Enabled = bEnable

        'replacement
        bEnable = m_FltRALLU_ClEff.Value > 0
        m_LblRALLU_ClEff.Enabled = bEnable
        m_FltRALLU_ClEff.Enabled = bEnable
        m_LblRALLU_ClEffUnits.Enabled = bEnable
        bEnable = m_FltRALLU_OverallCap.Value > 0
        m_LblRALLU_OverallCap.Enabled = bEnable
        m_FltRALLU_OverallCap.Enabled = bEnable
        m_LblRALLU_OverallCapUnits.Enabled = bEnable
        ' The replacement message follows the same rule, using the shared measure area with the
        ' replacement capacity.
        bEnable = bEnable And m_FltPkg_MeasureArea.Value > 0
        m_LblRALLU_MessagesUnits.Enabled = bEnable
        m_RayLblRALLU_Messages(0).Enabled = bEnable

        'code baseline
        bEnable = m_FltCALLU_ClEff.Value > 0
        m_LblCALLU_Title.Enabled = bEnable
        m_LblCALLU_ClEff.Enabled = bEnable
        m_LblCALLU_Message.Enabled = bEnable
        m_FltCALLU_ClEff.Enabled = bEnable
        m_LblCALLU_ClEffUnits.Enabled = bEnable
    End Sub

    Public Overrides Sub Validate()
        ' Base checks run first. Existing capacity is then checked before replacement, so when
        ' both are zero the caller sees the existing-equipment message. Not (x > 0) rejects zero
        ' and negative capacity alike.
        MyBase.Validate()
        If Not (m_FltXAllU_OverallCap.Value > 0) Then Throw New DataValidationException("No Existing HVAC equipment has been defined.")
        If Not (m_FltRALLU_OverallCap.Value > 0) Then Throw New DataValidationException("No Replacement HVAC equipment has been defined.")
    End Sub

    ''' <summary>
    ''' Called on their own, these group loaders do not suspend change processing; LoadDataSource
    ''' does that around all three.
    ''' </summary>
    Public Sub LoadGeneralDataSource()
        m_FltPkg_MeasureArea.LoadDataSource(True)
        m_IntPkg_EffProgram.LoadDataSource(True)
        ' The program value is set to 1 after its load, so whatever the load gave it is replaced
        ' every time this runs.
        m_IntPkg_EffProgram.Value = 1
        m_LstCAllU_EconoReqd.LoadDataSource(True)
    End Sub
    Public Sub LoadExistingDataSource()
        m_FltXAllU_ClEff.LoadDataSource(True)
        m_LblXAllU_ClEffUnits.LoadDataSource(True)
        m_FltXAllU_OverallCap.LoadDataSource(True)
        ' Reloads the three message items the constructor created, after the capacity they are
        ' linked to has loaded.
        For intCtr As Integer = 0 To 2
            m_RayLblXAllU_Messages(intCtr).LoadDataSource(True)
        Next
    End Sub
    Public Sub LoadReplacementDataSource()
        m_FltRALLU_ClEff.LoadDataSource(True)
        m_LblRALLU_ClEffUnits.LoadDataSource(True)
        m_FltRALLU_OverallCap.LoadDataSource(True)
        For intCtr As Integer = 0 To 2
            m_RayLblRALLU_Messages(intCtr).LoadDataSource(True)
        Next
    End Sub
    Public Overrides Sub LoadDataSource()
        ' Suspension keeps RefreshEnabledStatus from acting on half-loaded values. The unit counts
        ' load first, then the general, existing and replacement groups, so area and capacity are
        ' in place before their messages load.
        SuspendChangeProcessing()
        For intCtr As Integer = 0 To MaxUnits - 1
            m_RayIntXUnit_Count(intCtr).LoadDataSource(True)
            m_RayIntRUnit_Count(intCtr).LoadDataSource(True)
        Next

        LoadGeneralDataSource()
        LoadExistingDataSource()
        LoadReplacementDataSource()
        ResumeChangeProcessing()
        ' One explicit refresh sets every enabled flag from the fully loaded values, since any
        ' refresh triggered during loading returned early.
        RefreshEnabledStatus(Nothing)
    End Sub
End Class
End Namespace
