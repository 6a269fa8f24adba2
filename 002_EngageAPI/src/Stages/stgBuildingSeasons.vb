' Defines two wizard stages, compiled only when BUILDING_MODULE is defined, and both built on the
' "Msr_BaselineInput" rule set. BuildingSeasons registers a chain of data items: each one after
' the first receives an earlier item as its third constructor argument, from the seasonality list
' down to the start and stop values of each date period of seasons two and three.
' RefreshEnabledStatus turns items and their static captions on or off from the season count and
' from each season's period count. LoadDataSource suspends change processing, loads the root list,
' resumes processing and then runs one refresh. BuildingSeasons_Holidays applies the same pattern
' to a holiday list and a checked value chained to it.
Imports EngageAPI.Data


Namespace Stages
#If BUILDING_MODULE Then

''' <summary>
''' Stage for seasonality input with up to three seasons; the second and third seasons each have up
''' to three start/stop period pairs.
''' </summary>
Public Class BuildingSeasons
    Inherits BuildingStage

    ''' <summary>
    ''' Static captions shown beside the inputs; RefreshEnabledStatus sets their Enabled flags so
    ''' that each caption matches the input it labels.
    ''' </summary>
    Private m_LabelFirSeason As New DataItemStatic("Season #1:")
    Private m_LabelSeasonality As New DataItemStatic("Seasonality:")
    Private m_LabelNumSeasons As New DataItemStatic("Number of Seasons:")

    Private m_LabelSecSeasonNumDatePeriods As New DataItemStatic("Number of Date Periods:")
    Private m_LabelSecSeason As New DataItemStatic("Season #2:")
    Private m_LabelTerSeason As New DataItemStatic("Season #3:")
    Private m_LabelSecSeasonPeriod1Thru As New DataItemStatic("thru")
    Private m_LabelSecSeasonPeriod2Thru As New DataItemStatic("thru")
    Private m_LabelSecSeasonPeriod3Thru As New DataItemStatic("thru")
    Private m_LabelTerSeasonPeriod3Thru As New DataItemStatic("thru")
    Private m_LabelTerSeasonPeriod2Thru As New DataItemStatic("thru")
    Private m_LabelTerSeasonPeriod1Thru As New DataItemStatic("thru")

    Private m_LabelTerSeasonNumDatePeriods As New DataItemStatic("Number of Date Periods:")


    ''' <summary>
    ''' Period-number captions; each one, together with its "thru" caption, takes the Enabled state
    ''' of the Start item for the same season and period.
    ''' </summary>
    Private m_LabelSecSeasonPeriod1 As New DataItemStatic("1")
    Private m_LabelTerSeasonPeriod1 As New DataItemStatic("1")
    Private m_LabelSecSeasonPeriod2 As New DataItemStatic("2")
    Private m_LabelTerSeasonPeriod2 As New DataItemStatic("2")
    Private m_LabelSecSeasonPeriod3 As New DataItemStatic("3")
    Private m_LabelTerSeasonPeriod3 As New DataItemStatic("3")


    ''' <summary>
    ''' Input items are declared without instances. The constructor's AddDataItem calls fill them,
    ''' and RefreshEnabledStatus reads their Value properties.
    ''' </summary>
    Private m_ListSeasonality As DataItemList
    Private m_IntNumSeasons As DataItemInt
    Private m_StrLabelFirSeason As DataItemStr

    Private m_StrLabelSecseason As DataItemStr
    Private m_IntNumSecSeasonDatePeriods As DataItemInt
    ''' <summary>
    ''' Start and stop values are integer items keyed "SecSeasStartMoDa" and "SecSeasEndMoDa"; the
    ''' three pairs share those keys and differ only in their trailing constructor arguments.
    ''' </summary>
    Private m_DateTimeSecSeasonStart1 As DataItemInt
    Private m_DateTimeSecSeasonStop1 As DataItemInt

    Private m_DateTimeSecSeasonStart2 As DataItemInt
    Private m_DateTimeSecSeasonStop2 As DataItemInt
    Private m_DateTimeSecSeasonStart3 As DataItemInt
    Private m_DateTimeSecSeasonStop3 As DataItemInt

    Private m_StrLabelTerSeason As DataItemStr
    Private m_IntNumTerSeasonDatePeriods As DataItemInt
    Private m_DateTimeTerSeasonStart1 As DataItemInt
    Private m_DateTimeTerSeasonStop1 As DataItemInt

    Private m_DateTimeTerSeasonStart2 As DataItemInt
    Private m_DateTimeTerSeasonStop2 As DataItemInt
    Private m_DateTimeTerSeasonStart3 As DataItemInt
    Private m_DateTimeTerSeasonStop3 As DataItemInt


    'Accessory Public Interface
    Public ReadOnly Property LabelFirSeason() As DataItemStatic
        Get
            Return m_LabelFirSeason
        End Get
    End Property

    Public ReadOnly Property LabelSeasonality() As DataItemStatic
        Get
            Return m_LabelSeasonality
        End Get
    End Property

    Public ReadOnly Property LabelNumSeasons() As DataItemStatic
        Get
            Return m_LabelNumSeasons
        End Get
    End Property

    Public ReadOnly Property LabelSecSeasonNumDatePeriods() As DataItemStatic
        Get
            Return m_LabelSecSeasonNumDatePeriods
        End Get
    End Property

    Public ReadOnly Property LabelSecSeason() As DataItemStatic
        Get
            Return m_LabelSecSeason
        End Get
    End Property

    Public ReadOnly Property LabelTerSeason() As DataItemStatic
        Get
            Return m_LabelTerSeason
        End Get
    End Property

    Public ReadOnly Property LabelSecSeasonPeriod1Thru() As DataItemStatic
        Get
            Return m_LabelSecSeasonPeriod1Thru
        End Get
    End Property

    Public ReadOnly Property LabelSecSeasonPeriod2Thru() As DataItemStatic
        Get
            Return m_LabelSecSeasonPeriod2Thru
        End Get
    End Property

    Public ReadOnly Property LabelSecSeasonPeriod3Thru() As DataItemStatic
        Get
            Return m_LabelSecSeasonPeriod3Thru
        End Get
    End Property

    Public ReadOnly Property LabelTerSeasonPeriod3Thru() As DataItemStatic
        Get
            Return m_LabelTerSeasonPeriod3Thru
        End Get
    End Property

    Public ReadOnly Property LabelTerSeasonPeriod2Thru() As DataItemStatic
        Get
            Return m_LabelTerSeasonPeriod2Thru
        End Get
    End Property

    Public ReadOnly Property LabelTerSeasonPeriod1Thru() As DataItemStatic
        Get
            Return m_LabelTerSeasonPeriod1Thru
        End Get
    End Property

    Public ReadOnly Property LabelTerSeasonNumDatePeriods() As DataItemStatic
        Get
            Return m_LabelTerSeasonNumDatePeriods
        End Get
    End Property

    Public ReadOnly Property LabelSecSeasonPeriod1() As DataItemStatic
        Get
            Return m_LabelSecSeasonPeriod1
        End Get
    End Property

    Public ReadOnly Property LabelTerSeasonPeriod1() As DataItemStatic
        Get
            Return m_LabelTerSeasonPeriod1
        End Get
    End Property

    Public ReadOnly Property LabelSecSeasonPeriod2() As DataItemStatic
        Get
            Return m_LabelSecSeasonPeriod2
        End Get
    End Property

    Public ReadOnly Property LabelTerSeasonPeriod2() As DataItemStatic
        Get
            Return m_LabelTerSeasonPeriod2
        End Get
    End Property

    Public ReadOnly Property LabelSecSeasonPeriod3() As DataItemStatic
        Get
            Return m_LabelSecSeasonPeriod3
        End Get
    End Property

    Public ReadOnly Property LabelTerSeasonPeriod3() As DataItemStatic
        Get
            Return m_LabelTerSeasonPeriod3
        End Get
    End Property

    'Public Interface


    Public ReadOnly Property ListSeasonality() As DataItemList
        Get
            Return m_ListSeasonality
        End Get
    End Property

    Public ReadOnly Property IntNumSeasons() As DataItemInt
        Get
            Return m_IntNumSeasons
        End Get
    End Property

    Public ReadOnly Property StrLabelFirSeason() As DataItemStr
        Get
            Return m_StrLabelFirSeason
        End Get
    End Property

    Public ReadOnly Property StrLabelSecSeason() As DataItemStr
        Get
            Return m_StrLabelSecseason
        End Get
    End Property

    Public ReadOnly Property IntNumSecSeasonDatePeriods() As DataItemInt
        Get
            Return m_IntNumSecSeasonDatePeriods
        End Get
    End Property

    Public ReadOnly Property DateTimeSecSeasonsStart1() As DataItemInt
        Get
            Return m_DateTimeSecSeasonStart1
        End Get
    End Property

    Public ReadOnly Property DateTimeSecSeasonsStop1() As DataItemInt
        Get
            Return m_DateTimeSecSeasonStop1
        End Get
    End Property

    Public ReadOnly Property DateTimeSecSeasonsStart2() As DataItemInt
        Get
            Return m_DateTimeSecSeasonStart2
        End Get
    End Property

    Public ReadOnly Property DateTimeSecSeasonsStop2() As DataItemInt
        Get
            Return m_DateTimeSecSeasonStop2
        End Get
    End Property

    Public ReadOnly Property DateTimeSecSeasonsStart3() As DataItemInt
        Get
            Return m_DateTimeSecSeasonStart3
        End Get
    End Property

    Public ReadOnly Property DateTimeSecSeasonsStop3() As DataItemInt
        Get
            Return m_DateTimeSecSeasonStop3
        End Get
    End Property

    Public ReadOnly Property StrLabelTerSeason() As DataItemStr
        Get
            Return m_StrLabelTerSeason
        End Get
    End Property

    Public ReadOnly Property IntNumTerSeasonDatePeriods() As DataItemInt
        Get
            Return m_IntNumTerSeasonDatePeriods
        End Get
    End Property

    Public ReadOnly Property DateTimeTerSeasonsStart1() As DataItemInt
        Get
            Return m_DateTimeTerSeasonStart1
        End Get
    End Property

    Public ReadOnly Property DateTimeTerSeasonsStop1() As DataItemInt
        Get
            Return m_DateTimeTerSeasonStop1
        End Get
    End Property

    Public ReadOnly Property DateTimeTerSeasonsStart2() As DataItemInt
        Get
            Return m_DateTimeTerSeasonStart2
        End Get
    End Property

    Public ReadOnly Property DateTimeTerSeasonsStop2() As DataItemInt
        Get
            Return m_DateTimeTerSeasonStop2
        End Get
    End Property

    Public ReadOnly Property DateTimeTerSeasonsStart3() As DataItemInt
        Get
            Return m_DateTimeTerSeasonStart3
        End Get
    End Property

    Public ReadOnly Property DateTimeTerSeasonsStop3() As DataItemInt
        Get
            Return m_DateTimeTerSeasonStop3
        End Get
    End Property



    ''' <summary>
    ''' Registration order matters: each item passed as a third argument must already be filled by
    ''' an earlier AddDataItem. The chain runs seasonality list, then season count, then season
    ''' labels, then each season's period count, then that season's start/stop pairs.
    ''' </summary>
    Public Sub New(ByRef Project As BuildingProject)
        MyBase.New("Msr_BaselineInput", Project)

        AddDataItem(m_ListSeasonality, New DataItemList("MainWiz:BldgSeasons", StageRule))
        AddDataItem(m_IntNumSeasons, New DataItemInt("MainWiz:NumSeasons", StageRule, m_ListSeasonality))
        ' The first season's label has no trailing arguments; it and the next two labels all use
        ' the "MainWiz:SeasonLabels" key.
        AddDataItem(m_StrLabelFirSeason, New DataItemStr("MainWiz:SeasonLabels", StageRule, m_IntNumSeasons))

        ' The second season label repeats the first label's key and adds trailing arguments 0, 1;
        ' the third label uses 0, 2.
        AddDataItem(m_StrLabelSecseason, New DataItemStr("MainWiz:SeasonLabels", StageRule, m_IntNumSeasons, 0, 1))
        ' The second season's period count is chained to the second season label, not directly to
        ' the season count.
        AddDataItem(m_IntNumSecSeasonDatePeriods, New DataItemInt("MainWiz:NumDatePeriods", StageRule, m_StrLabelSecseason))
        AddDataItem(m_DateTimeSecSeasonStart1, New DataItemInt("MainWiz:SecSeasStartMoDa", StageRule, m_IntNumSecSeasonDatePeriods))
        AddDataItem(m_DateTimeSecSeasonStop1, New DataItemInt("MainWiz:SecSeasEndMoDa", StageRule, m_IntNumSecSeasonDatePeriods))

        ' Periods two and three reuse the period-one keys and differ only by the trailing
        ' arguments 0, 1 and 0, 2.
        AddDataItem(m_DateTimeSecSeasonStart2, New DataItemInt("MainWiz:SecSeasStartMoDa", StageRule, m_IntNumSecSeasonDatePeriods, 0, 1))
        AddDataItem(m_DateTimeSecSeasonStop2, New DataItemInt("MainWiz:SecSeasEndMoDa", StageRule, m_IntNumSecSeasonDatePeriods, 0, 1))

        AddDataItem(m_DateTimeSecSeasonStart3, New DataItemInt("MainWiz:SecSeasStartMoDa", StageRule, m_IntNumSecSeasonDatePeriods, 0, 2))
        AddDataItem(m_DateTimeSecSeasonStop3, New DataItemInt("MainWiz:SecSeasEndMoDa", StageRule, m_IntNumSecSeasonDatePeriods, 0, 2))


        AddDataItem(m_StrLabelTerSeason, New DataItemStr("MainWiz:SeasonLabels", StageRule, m_IntNumSeasons, 0, 2))
        ' The third season's period count passes trailing arguments 0, 1, whereas the second
        ' season's count passes none.
        AddDataItem(m_IntNumTerSeasonDatePeriods, New DataItemInt("MainWiz:NumDatePeriods", StageRule, m_StrLabelTerSeason, 0, 1))
        ' Third-season start/stop items follow the same key and argument pattern as the second
        ' season's, using the "TerSeas" keys.
        AddDataItem(m_DateTimeTerSeasonStart1, New DataItemInt("MainWiz:TerSeasStartMoDa", StageRule, m_IntNumTerSeasonDatePeriods))
        AddDataItem(m_DateTimeTerSeasonStop1, New DataItemInt("MainWiz:TerSeasEndMoDa", StageRule, m_IntNumTerSeasonDatePeriods))

        AddDataItem(m_DateTimeTerSeasonStart2, New DataItemInt("MainWiz:TerSeasStartMoDa", StageRule, m_IntNumTerSeasonDatePeriods, 0, 1))
        AddDataItem(m_DateTimeTerSeasonStop2, New DataItemInt("MainWiz:TerSeasEndMoDa", StageRule, m_IntNumTerSeasonDatePeriods, 0, 1))

        AddDataItem(m_DateTimeTerSeasonStart3, New DataItemInt("MainWiz:TerSeasStartMoDa", StageRule, m_IntNumTerSeasonDatePeriods, 0, 2))
        AddDataItem(m_DateTimeTerSeasonStop3, New DataItemInt("MainWiz:TerSeasEndMoDa", StageRule, m_IntNumTerSeasonDatePeriods, 0, 2))

    End Sub

    ''' <summary>
    ''' Returns at once while change processing is suspended, so a bulk load triggers no refresh.
    ''' LoadDataSource therefore calls this method itself after resuming.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        If IsChangeProcessingSuspended Then Exit Sub


        ' Second-season inputs need a season count above 1. For example, with a season count of 2
        ' and a second-season period count of 1, the label, the period count and Start1/Stop1 are
        ' enabled, while Start2/Stop2, Start3/Stop3 and every third-season item are disabled.
        m_StrLabelSecseason.Enabled = (m_IntNumSeasons.Value > 1)
        m_IntNumSecSeasonDatePeriods.Enabled = (m_IntNumSeasons.Value > 1)
        m_DateTimeSecSeasonStart1.Enabled = (m_IntNumSeasons.Value > 1)
        m_DateTimeSecSeasonStop1.Enabled = (m_IntNumSeasons.Value > 1)

        ' Each If(cond, True, False) yields the same value as cond alone. Period two needs a
        ' period count above 1 and period three a count above 2, so a count of 0 or less leaves
        ' only period one enabled.
        m_DateTimeSecSeasonStart2.Enabled = If((m_IntNumSeasons.Value > 1) AndAlso (m_IntNumSecSeasonDatePeriods.Value > 1), True, False)
        m_DateTimeSecSeasonStop2.Enabled = If((m_IntNumSeasons.Value > 1) AndAlso (m_IntNumSecSeasonDatePeriods.Value > 1), True, False)
        m_DateTimeSecSeasonStart3.Enabled = If((m_IntNumSeasons.Value > 1) AndAlso (m_IntNumSecSeasonDatePeriods.Value > 2), True, False)
        m_DateTimeSecSeasonStop3.Enabled = If((m_IntNumSeasons.Value > 1) AndAlso (m_IntNumSecSeasonDatePeriods.Value > 2), True, False)


        ' Third-season inputs use the same rule with a season count above 2. For example, a season
        ' count of 3 with a third-season period count of 3 enables all eight third-season inputs.
        m_StrLabelTerSeason.Enabled = (m_IntNumSeasons.Value > 2)
        m_IntNumTerSeasonDatePeriods.Enabled = (m_IntNumSeasons.Value > 2)
        m_DateTimeTerSeasonStart1.Enabled = (m_IntNumSeasons.Value > 2)
        m_DateTimeTerSeasonStop1.Enabled = (m_IntNumSeasons.Value > 2)
        m_DateTimeTerSeasonStart2.Enabled = If((m_IntNumSeasons.Value > 2) AndAlso (m_IntNumTerSeasonDatePeriods.Value > 1), True, False)
        m_DateTimeTerSeasonStop2.Enabled = If((m_IntNumSeasons.Value > 2) AndAlso (m_IntNumTerSeasonDatePeriods.Value > 1), True, False)

        m_DateTimeTerSeasonStart3.Enabled = If((m_IntNumSeasons.Value > 2) AndAlso (m_IntNumTerSeasonDatePeriods.Value > 2), True, False)

        m_DateTimeTerSeasonStop3.Enabled = If((m_IntNumSeasons.Value > 2) AndAlso (m_IntNumTerSeasonDatePeriods.Value > 2), True, False)

        ' The seasonality, season-count and first-season captions are enabled in every case.
        m_LabelSeasonality.Enabled = True
        m_LabelNumSeasons.Enabled = True

        m_LabelFirSeason.Enabled = True

        ' Caption states are copied from items assigned above, so these lines must stay after
        ' those assignments. Each period caption follows only its Start item; Start and Stop use
        ' the same condition, so the caption also matches the Stop item.
        m_LabelSecSeason.Enabled = m_StrLabelSecseason.Enabled
        m_LabelSecSeasonNumDatePeriods.Enabled = m_IntNumSecSeasonDatePeriods.Enabled
        m_LabelSecSeasonPeriod1.Enabled = m_DateTimeSecSeasonStart1.Enabled
        m_LabelSecSeasonPeriod1Thru.Enabled = m_DateTimeSecSeasonStart1.Enabled
        m_LabelSecSeasonPeriod2.Enabled = m_DateTimeSecSeasonStart2.Enabled
        m_LabelSecSeasonPeriod2Thru.Enabled = m_DateTimeSecSeasonStart2.Enabled
        m_LabelSecSeasonPeriod3.Enabled = m_DateTimeSecSeasonStart3.Enabled
        m_LabelSecSeasonPeriod3Thru.Enabled = m_DateTimeSecSeasonStart3.Enabled


        ' Third-season captions mirror the third-season items the same way the second-season
        ' captions mirror theirs.
        m_LabelTerSeason.Enabled = m_StrLabelTerSeason.Enabled
        m_LabelTerSeasonNumDatePeriods.Enabled = m_IntNumTerSeasonDatePeriods.Enabled
        m_LabelTerSeasonPeriod1.Enabled = m_DateTimeTerSeasonStart1.Enabled
        m_LabelTerSeasonPeriod1Thru.Enabled = m_DateTimeTerSeasonStart1.Enabled
        m_LabelTerSeasonPeriod2.Enabled = m_DateTimeTerSeasonStart2.Enabled
        m_LabelTerSeasonPeriod2Thru.Enabled = m_DateTimeTerSeasonStart2.Enabled
        m_LabelTerSeasonPeriod3.Enabled = m_DateTimeTerSeasonStart3.Enabled
        m_LabelTerSeasonPeriod3Thru.Enabled = m_DateTimeTerSeasonStart3.Enabled

    End Sub

    ''' <summary>
    ''' Loads only the seasonality list while processing is suspended, so the load does not trigger
    ''' a refresh for each change. The explicit refresh after resuming is needed because any refresh
    ''' called during the suspension exited early.
    ''' </summary>
    Public Overrides Sub LoadDataSource()
        SuspendChangeProcessing()

        m_ListSeasonality.LoadDataSource(True)

        ResumeChangeProcessing()

        Me.RefreshEnabledStatus(Nothing)

    End Sub

End Class

''' <summary>
''' Stage holding the active-holiday list and a checked integer chained to it.
''' </summary>
Public Class BuildingSeasons_Holidays
    Inherits BuildingStage

    ''' <summary>
    ''' Both fields are filled by the constructor's AddDataItem calls.
    ''' </summary>
    Private WithEvents m_ListActiveHolidays As DataItemList
    Private WithEvents m_IntHolidayChecked As DataItemInt

    'Public Interface

    Public ReadOnly Property ListActiveHolidays() As DataItemList
        Get
            Return m_ListActiveHolidays
        End Get
    End Property

    Public ReadOnly Property IntHolidayChecked() As DataItemInt
        Get
            Return m_IntHolidayChecked
        End Get
    End Property

    Public Sub New(ByRef Project As BuildingProject)
        MyBase.New("Msr_BaselineInput", Project)


        ' The holiday list passes Nothing as its third argument, which makes it the first link of
        ' this stage's chain. The checked item is then chained to it, so the list must be
        ' registered first.
        AddDataItem(m_ListActiveHolidays, New DataItemList("MainWiz:ActiveHoliday", StageRule, Nothing))
        AddDataItem(m_IntHolidayChecked, New DataItemInt("MainWiz:HolidayChecked", StageRule, m_ListActiveHolidays))

        ' Unlike BuildingSeasons, this constructor loads its data source straight away, so the
        ' stage is populated as soon as it is built.
        LoadDataSource()

    End Sub

    ''' <summary>
    ''' No enabling rules apply here; the method only returns early while change processing is
    ''' suspended.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        If IsChangeProcessingSuspended Then Exit Sub

    End Sub

    ''' <summary>
    ''' Uses the same order as BuildingSeasons: suspend, load the root list, resume, then refresh
    ''' once.
    ''' </summary>
    Public Overrides Sub LoadDataSource()
        SuspendChangeProcessing()

        m_ListActiveHolidays.LoadDataSource(True)

        ResumeChangeProcessing()

        Me.RefreshEnabledStatus(Nothing)
    End Sub

End Class

#End If
End Namespace
