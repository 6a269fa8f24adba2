''' <summary>
''' A drop-down list of consecutive integers that stays in two-way sync with a data item. SetRange
''' or EngageDataSource fills the list from Min to Max. Picking an entry writes it to the item's
''' Value, and the item's PropertyChanged events push its Enabled and Value back into the box.
''' Turning the box on selects the entry whose text matches the item's Text, and turning it off
''' clears the selection. SetRange only fills the list; syncing starts only after EngageDataSource
''' is given an item.
''' </summary>
Public Class EngageIntSelectBox

#Region "Variables"
    Private m_Min As Integer
    Private m_Max As Integer
#End Region

#Region "Constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.DropDownStyle = ComboBoxStyle.DropDownList
        MaxDropDownItems = 20
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' The Min and Max setters only store the bound and do not rebuild the list; SetRange does
    ''' both.
    ''' </summary>
    Public Property Min() As Integer
        Get
            Return Me.m_Min
        End Get
        Set(ByVal value As Integer)
            m_Min = value
        End Set
    End Property

    Public Property Max() As Integer
        Get
            Return Me.m_Max
        End Get
        Set(ByVal value As Integer)
            m_Max = value
        End Set
    End Property
#End Region

#Region "Event Handlers"
    Protected Sub OnEnableChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Enabled And Not (m_EngageData Is Nothing) Then
            ' FindStringExact returns the first item whose text equals the data's text, or -1,
            ' which leaves nothing selected.
            SelectedIndex = Me.FindStringExact(m_EngageData.Text)
        Else
            ' When the box is disabled or has no item, nothing is shown selected.
            SelectedIndex = -1
        End If
    End Sub

    Public Overridable Sub OnEngagePropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles m_EngageData.PropertyChanged
        If e.PropertyName = "Enabled" Then
            ' Comparing first keeps repeated events from setting the same value again.
            If Me.Enabled <> m_EngageData.Enabled Then
                Me.Enabled = m_EngageData.Enabled
            End If
        ElseIf e.PropertyName = "Value" Then
            ' Setting SelectedItem raises SelectedIndexChanged, and the handler there writes back
            ' only if the values differ, so this guard together with that one stops an endless
            ' loop.
            If SelectedItem <> m_EngageData.Value Then
                SelectedItem = m_EngageData.Value
            End If
        End If
    End Sub

    Private Sub OnControlSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SelectedIndexChanged
        ' Skipping index -1 keeps a cleared selection, for example after Items.Clear or disabling,
        ' from writing into the item's Value.
        If Not SelectedIndex = -1 And Not (m_EngageData Is Nothing) Then
            If m_EngageData.Value <> SelectedItem Then
                m_EngageData.Value = SelectedItem
            End If
        End If
    End Sub
#End Region

#Region "Engage Data Methods"
    Public Sub SetRange(ByVal Min As Integer, ByVal Max As Integer)
        m_Min = Min
        m_Max = Max
        Items.Clear()
        ' The bounds are inclusive, so SetRange(1, 3) lists 1, 2, 3, and Min greater than Max
        ' leaves the list empty.
        For i = Min To Max
            Items.Add(i)
        Next
    End Sub
    Public Sub EngageDataSource(ByVal value As Data.DataItem, ByVal Min As Integer, ByVal Max As Integer)
        m_EngageData = value
        ' Given Nothing, the list and Enabled are left as they were.
        If Not (m_EngageData Is Nothing) Then
            Enabled = m_EngageData.Enabled
            m_Min = Min
            m_Max = Max
            Items.Clear()
            For i = Min To Max
                Items.Add(i)
            Next
            ' The entry is matched by text, so the item's Text must read like Integer.ToString,
            ' for example "5", or nothing is selected.
            SelectedIndex = Me.FindStringExact(m_EngageData.Text)
        End If
    End Sub
#End Region

End Class
