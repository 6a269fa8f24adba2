Imports EngageAPI.Data
Imports System.ComponentModel

''' <summary>
''' Drop-down bound to a DataItemList. The selection follows the item's SelectedIndex, and the
''' user's pick becomes its SelectedItem.
''' </summary>
Public Class EngageComboBox
    Inherits ComboBox

    Friend WithEvents m_EngageData As EngageAPI.Data.DataItemList
    Private m_LoadingDataSource As Boolean
    Private m_EngageChanging As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' DropDownList allows only listed entries, so SelectedItem is a DataValues or Nothing.
        DropDownStyle = ComboBoxStyle.DropDownList
        MaxDropDownItems = 20
        m_LoadingDataSource = False
        m_EngageChanging = False
    End Sub

    Public Property EngageDataSource() As DataItemList
        Get
            Return m_EngageData
        End Get
        Set(ByVal Value As DataItemList)
            m_EngageData = Value
            If Not m_EngageData Is Nothing Then
                m_LoadingDataSource = True
                Me.DataSource = m_EngageData
                Me.Enabled = m_EngageData.Enabled
                If Me.Enabled Then
                    ' An index the bound list cannot take is ignored, and the list keeps
                    ' whatever selection binding gave it.
                    Try
                        Me.SelectedIndex = m_EngageData.SelectedIndex
                    Catch ex As Exception

                    End Try
                Else
                    ' A disabled list shows no selection.
                    Me.SelectedIndex = -1
                End If
                m_LoadingDataSource = False
            End If


        End Set
    End Property
    ''' <summary>
    ''' Disabling blanks the selection. Enabling restores the item's SelectedIndex. Neither is
    ''' written back to the item, so a form disabled under a message box keeps its selections.
    ''' </summary>
    Protected Sub OnEnableChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        m_EngageChanging = True
        If Me.Enabled Then
            ' As in EngageDataSource, no item yet or an index the bound list cannot take is ignored.
            Try
                Me.SelectedIndex = m_EngageData.SelectedIndex
            Catch ex As Exception

            End Try
        Else
            Me.SelectedIndex = -1
        End If
        m_EngageChanging = False
    End Sub

    Public Overridable Sub OnEngagePropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles m_EngageData.PropertyChanged
        ' This flag keeps selection changes made here from being written back to the item.
        m_EngageChanging = True
        If e.PropertyName = "Enabled" Then
            Me.Enabled = m_EngageData.Enabled
        End If

        ' This runs for every property change, not only Enabled, so each change refreshes the
        ' selection from the item.
        OnEnableChanged(sender, e)
        m_EngageChanging = False
    End Sub

    Private Sub OnEngageSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles m_EngageData.SelectedIndexChanged
        m_EngageChanging = True
        Me.SelectedIndex = m_EngageData.SelectedIndex
        m_EngageChanging = False
    End Sub

    ' On a reload the list's binding puts the box back at its old position, which is no pick of the user's
    ' (this handler runs first: it is hooked before DataSource is set). The item's SelectedIndexChanged that
    ' follows the reload sets the box from the item and lets picks be written again.
    Private Sub OnEngageListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles m_EngageData.ListChanged
        m_EngageChanging = True
    End Sub

    Private Sub OnControlSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SelectedIndexChanged
        If Not m_LoadingDataSource And Not m_EngageChanging Then
            ' With no selection, Nothing is written as the item's SelectedItem.
            m_EngageData.SelectedItem = DirectCast(Me.SelectedItem, DataValues)
        End If
    End Sub

End Class
