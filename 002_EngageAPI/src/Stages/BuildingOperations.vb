' Describes a building's operating schedule across up to three seasons and eight day types: the
' seven days of the week plus a holiday. The building shell list is added through AddDataItem with
' the season count as its third argument, and it reloads shell data whenever it raises
' PropertyChanged. LoadDataSource evaluates the prototype selection rules, rebuilds the per-season
' labels and loads the season count while change processing is suspended. RefreshEnabledStatus
' then turns each season's items and daily open/close lists on or off from that count. Indexed
' read-only properties hand the season and day items to the wizard page.
Option Explicit On 

Imports EngageAPI.Base

Imports EngageAPI.Data
Imports System.ComponentModel


Namespace Stages
Partial Public Class BuildingOperations
    Inherits BuildingStage

#Region "Class interface"

    ''' <summary>
    ''' The arrays below use these as upper bounds, so season slots run 0 to 3 and day slots 0 to 8;
    ''' the Seasons (0 to 2) and Days (0 to 7) enums use only part of that.
    ''' </summary>
    Enum MaxSeasons
        Max = 3
    End Enum
    Enum MaxDays
        Max = 8
    End Enum
    Enum Seasons
        SeasonI
        SeaonII
        SeasonIII
    End Enum
    Enum Days
        Monday
        Tuesday
        Wednesday
        Thursday
        Friday
        Saturday
        Sunday
        Holiday
    End Enum
#End Region

#Region "Class Data Members"
    ' BASIC RULE
    Private WithEvents m_ListBuildingShell As DataItemList

    ' OPER RULE
    Private m_IntNumSeasons As DataItemInt

    ' array lists, indexed by Season
    Private m_RayGroupSeason(MaxSeasons.Max) As DataItemStatic
    ''' <summary>
    ''' One slot per season. The items are created in LoadStaticShellData, so they are Nothing until
    ''' LoadDataSource has run.
    ''' </summary>
    Private m_RayStrLabelSeason(MaxSeasons.Max) As DataItemStr
    Private m_RayStrLabelDates(MaxSeasons.Max) As DataItemStr
    Private m_RayStaticLabelOpensAt(MaxSeasons.Max) As DataItemStatic
    Private m_RayStaticLabelClosesAt(MaxSeasons.Max) As DataItemStatic

    ' two-dimensional arrays,indexed by Days, Season
    Private m_RayListOpenSeason(MaxSeasons.Max, MaxDays.Max) As DataItemList
    ''' <summary>
    ''' Indexed first by season, then by day; RefreshEnabledStatus reads each open list's selected
    ''' item to decide whether the matching close list is enabled.
    ''' </summary>
    Private m_RayListCloseSeason(MaxSeasons.Max, MaxDays.Max) As DataItemList

#End Region

#Region "Engage Collections Provided to Wizpage "
    Public Sub New(ByRef Project As BuildingProject)
        MyBase.New("Msr_BaselineInput", Project)
        Dim ParentItem As DataItem
        m_IntNumSeasons = New DataItemInt("MainWiz:NumSeasons", StageRule, Nothing)
        ' Building Shell Data
        ParentItem = m_ListBuildingShell
        ' AddDataItem receives ParentItem, which still holds the field's current value. The field
        ' is then read back from ParentItem, and because it is declared WithEvents, that
        ' assignment attaches SelectedShellChanged.
        AddDataItem(ParentItem, _
            New DataItemList("ShellWiz", StageRule, m_IntNumSeasons, 0, 0, True, False))
        m_ListBuildingShell = CType(ParentItem, DataItemList)

    End Sub

    ''' <summary>
    ''' Evaluates the two rule lists in this fixed order before building the season items, then
    ''' loads each season's name and date labels, passing the season number as the last constructor
    ''' argument. Each call creates new objects, so references taken earlier from the season
    ''' properties no longer match the ones held here.
    ''' </summary>
    Private Sub LoadStaticShellData()
        Dim Season As Integer

        Dim ProtoKey As String = "DEER_ProtoSelectionInput"
        API.RuleProcEvalList(ProtoKey)

        ProtoKey = "Msr_ProtoSelectionPostInput"
        API.RuleProcEvalList(ProtoKey)

		For Each Season In [Enum].GetValues(GetType(Seasons))
			' Display numbers start at 1: season 0 is labelled "Season 1".
			m_RayGroupSeason(Season) = New DataItemStatic("Season " & (Season + 1).ToString)
			m_RayStrLabelSeason(Season) = _
				New DataItemStr("MainWiz:SeasonLabels", StageRule, Nothing, 0, Season)
			m_RayStrLabelSeason(Season).DefaultValue = ""
			m_RayStrLabelDates(Season) = _
				New DataItemStr("MainWiz:SeasDateLabels", StageRule, Nothing, 0, Season)
			m_RayStaticLabelOpensAt(Season) = New DataItemStatic("Opens At")
			m_RayStaticLabelClosesAt(Season) = New DataItemStatic("Closes At")

		Next

		For Each Season In [Enum].GetValues(GetType(Seasons))
            m_RayStrLabelSeason(Season).LoadDataSource(True)
            m_RayStrLabelDates(Season).LoadDataSource(True)
        Next
    End Sub

	'Purpose of this function is to load shell data based upon selection of building shell
	Public Sub SelectedShellChanged(ByVal sender As Object, _
								   ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles m_ListBuildingShell.PropertyChanged

		' Runs on any PropertyChanged from the shell list, not only on a change of selection.
		LoadShellData()

	End Sub

	Public ReadOnly Property ListBuildingShell() As DataItemList
		Get
			Return m_ListBuildingShell
		End Get
	End Property

    Public ReadOnly Property IntNumSeasons() As DataItemInt
        Get
            Return m_IntNumSeasons
        End Get
    End Property
    ''' <summary>
    ''' Default property, so indexing the stage with Seasons.SeaonII returns that season's group
    ''' item.
    ''' </summary>
    Default Public ReadOnly Property RayStrGroupSeason(ByVal season As Seasons) As DataItemStatic
        Get
            Return m_RayGroupSeason(season)
        End Get
    End Property
    Public ReadOnly Property RayStrLabelSeason(ByVal season As Seasons) As DataItemStr
        Get
            Return m_RayStrLabelSeason(season)
        End Get
    End Property
    Public ReadOnly Property RayStrLabelDates(ByVal season As Seasons) As DataItemStr
        Get
            Return m_RayStrLabelDates(season)
        End Get
    End Property
    Public ReadOnly Property RayStaticLabelOpensAt(ByVal season As Seasons) As DataItemStatic
        Get
            Return m_RayStaticLabelOpensAt(season)
        End Get
    End Property
    Public ReadOnly Property RayStaticLabelClosesAt(ByVal season As Seasons) As DataItemStatic
        Get
            Return m_RayStaticLabelClosesAt(season)
        End Get
    End Property
    Public ReadOnly Property RayListOpenSeason(ByVal season As Seasons, ByVal day As Days) As DataItemList
        Get
            Return m_RayListOpenSeason(season, day)
        End Get
    End Property
    Public ReadOnly Property RayListCloseSeason(ByVal season As Seasons, ByVal day As Days) As DataItemList
        Get
            Return m_RayListCloseSeason(season, day)
        End Get
    End Property

#End Region

    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        If IsChangeProcessingSuspended Then Exit Sub

        Dim bEnabled As Boolean
        Dim season As Seasons
        Dim day As Days
        Dim t As Object

		For Each season In [Enum].GetValues(GetType(Seasons))
            ' With NumSeasons 2, seasons SeasonI (0) and SeaonII (1) are enabled and SeasonIII (2) is disabled.
            bEnabled = CBool(m_IntNumSeasons.Value > season)
            m_RayGroupSeason(season).Enabled = bEnabled
            m_RayStrLabelSeason(season).Enabled = bEnabled
            m_RayStrLabelDates(season).Enabled = bEnabled
            m_RayStaticLabelOpensAt(season).Enabled = bEnabled
            m_RayStaticLabelClosesAt(season).Enabled = bEnabled

			For Each day In [Enum].GetValues(GetType(Days))
                m_RayListOpenSeason(season,  day).Enabled = bEnabled
                ' t is the open list's selected iValue. The close list is enabled only for values
                ' 1 to 24, so 0 or 25 disables it even in an active season.
                t = m_RayListOpenSeason(season,  day).SelectedItem.iValue
                m_RayListCloseSeason(season,  day).Enabled = _
                    CBool(bEnabled AndAlso t > 0 AndAlso t < 25)
            Next
        Next
    End Sub

    Public Overrides Sub Validate()
        MyBase.Validate()
    End Sub

    Public Overrides Sub LoadDataSource()

        ' Order matters: the season items must exist before RefreshEnabledStatus reads them. The
        ' refresh must also come after ResumeChangeProcessing, because it exits at once while
        ' processing is suspended.
        SuspendChangeProcessing()

        LoadStaticShellData()
        m_IntNumSeasons.LoadDataSource(True)

        ResumeChangeProcessing()

        RefreshEnabledStatus(Nothing)
    End Sub

End Class

End Namespace
