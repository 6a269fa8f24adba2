Option Explicit On

Imports EngageAPI.Data

Namespace Stages
Partial Public Class BuildingOperations

    ''' <summary>
    ''' Builds the opening and closing hour lists of the selected building shell: per season the
    ''' keys ShellWiz:OpenSeas1..3 and ShellWiz:CloseSeas1..3, the shell's position in the shell
    ''' list as component and the day as instance. The list objects are kept across shells, so
    ''' controls bound to them stay bound.
    ''' </summary>
    Private Sub LoadShellData()
        Dim Shell As Integer = m_ListBuildingShell.SelectedIndex
        Dim IsNew As Boolean

        For Each Season As Integer In [Enum].GetValues(GetType(Seasons))
            For Each Day As Integer In [Enum].GetValues(GetType(Days))
                IsNew = m_RayListOpenSeason(Season, Day) Is Nothing
                DataItemList.CreateAndOrInitialize(m_RayListOpenSeason(Season, Day), "ShellWiz:OpenSeas" & (Season + 1).ToString, StageRule, Nothing, Shell, Day, False, False)
                DataItemList.CreateAndOrInitialize(m_RayListCloseSeason(Season, Day), "ShellWiz:CloseSeas" & (Season + 1).ToString, StageRule, Nothing, Shell, Day, False, False)
                If IsNew Then
                    AddDataItemHandler(m_RayListOpenSeason(Season, Day))
                    AddDataItemHandler(m_RayListCloseSeason(Season, Day))
                End If
                m_RayListOpenSeason(Season, Day).LoadDataSource(True)
                m_RayListCloseSeason(Season, Day).LoadDataSource(True)
            Next
        Next

        RefreshEnabledStatus(Nothing)
    End Sub

End Class
End Namespace
