' Lists the entries of a list item as check boxes and keeps each box's state in a second,
' instance-indexed integer item. Loading fills the list and sets each check from the integer item.
' After that, each user check points Instance at that entry and writes the new state. A change to
' the list item's Enabled is copied to the control.
Imports EngageAPI.Data
Imports System.ComponentModel

Public Class EngageCheckedListBox
    Inherits CheckedListBox

    Friend WithEvents m_EngageDataList As EngageAPI.Data.DataItemList
    Friend WithEvents m_EngageDataChecks As EngageAPI.Data.DataItemInt
    Private m_LoadingDataSource As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        m_LoadingDataSource = False
    End Sub

    Public Overridable Sub OnEngagePropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles m_EngageDataList.PropertyChanged
        If e.PropertyName = "Enabled" Then
            Me.Enabled = m_EngageDataList.Enabled
        End If
    End Sub

    Private Sub OnControlItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles Me.ItemCheck
        If Not e Is Nothing And Not m_LoadingDataSource Then
            ' ItemCheck fires before the state changes, so CurrentValue is the old state and
            ' NewValue is the state being stored.
            m_EngageDataChecks.Instance = CType(Me.Items(e.Index), DataValues).iValue - 1
            ' The CheckState is stored as its number, so checked stores 1 and unchecked 0.
            m_EngageDataChecks.Value = e.NewValue
        End If
    End Sub
    Public Sub EngageDataSource(ByVal DataList As DataItemList, ByVal Checks As DataItemInt)
        Dim idx As Object
        Dim itm As DataValues
        If Not DataList Is Nothing And Not Checks Is Nothing Then
            m_EngageDataList = DataList
            m_EngageDataChecks = Checks

            Me.SuspendLayout()
            m_LoadingDataSource = True
            Me.Items.Clear()
            For Each itm In m_EngageDataList
                idx = Me.Items.Add(itm)
                ' Entries carry a one-based iValue, so iValue 3 reads instance 2.
                ' SetItemCheckState raises ItemCheck, and the raised flag stops that from writing
                ' back.
                m_EngageDataChecks.Instance = itm.iValue - 1
                Me.SetItemCheckState(idx, m_EngageDataChecks.Value)
            Next
            m_LoadingDataSource = False
            Me.ResumeLayout()
        End If
    End Sub

End Class
