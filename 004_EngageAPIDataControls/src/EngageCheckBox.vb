' Mirrors an integer data item as a check box: a nonzero value shows checked, and a user click
' writes 1 or 0 back. Two flags cover loading a new item and showing the item's own change. While
' either is raised, CheckedChanged does not write back, so only the user's changes reach the item.
Imports EngageAPI.Data
Imports System.ComponentModel

Public Class EngageCheckBox
    Inherits CheckBox

    Friend WithEvents m_EngageData As EngageAPI.Data.DataItemInt
    Private m_LoadingDataSource As Boolean
    Private m_EngageChanging As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        m_LoadingDataSource = False
        m_EngageChanging = False

    End Sub

    Public Property EngageDataSource() As DataItemInt
        Get
            Return m_EngageData
        End Get
        Set(ByVal Value As DataItemInt)
            m_EngageData = Value
            If Not m_EngageData Is Nothing Then
                m_LoadingDataSource = True
                Me.Enabled = m_EngageData.Enabled
                Me.Checked = m_EngageData.Value <> 0
                m_LoadingDataSource = False
            Else
                Me.Enabled = False
                Checked = False
            End If
        End Set

    End Property
    ''' <summary>
    ''' With AutoCheck off, the base handler is skipped, so hover is neither shown nor raised;
    ''' OnMouseDown below does the same for presses.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(ByVal eventargs As EventArgs)
        If AutoCheck = True Then
            MyBase.OnMouseEnter(eventargs)
        End If
    End Sub
    Protected Overrides Sub OnMouseDown(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        If AutoCheck = True Then
            MyBase.OnMouseDown(mevent)
        End If
    End Sub

    Public Sub OnEngageDataChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles m_EngageData.PropertyChanged
        m_EngageChanging = True
        Me.Enabled = m_EngageData.Enabled
        ' A disabled item always shows unchecked, and the raised flag keeps that display from
        ' being stored as 0.
        Me.Checked = (m_EngageData.Value <> 0) And Me.Enabled
        m_EngageChanging = False
    End Sub

    Private Sub OnControlCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.CheckedChanged
        If Not m_EngageData Is Nothing And Not m_LoadingDataSource And Not m_EngageChanging Then
            If Checked Then
                m_EngageData.Value = 1
            Else
                m_EngageData.Value = 0
            End If
        End If

    End Sub

End Class
