Imports System.ComponentModel
Imports EngageAPI.Base
Imports EngageAPI.Base.Interop

Namespace Data

    ''' <summary> Integer Value and String Symbol SetCheckList Data Item</summary>
    Public Class DataItemList
        Inherits DataItem
        Implements IBindingList

        ' Private data
        Private m_IndexTable As Hashtable
        ''' <summary>
        ''' m_IndexTable maps an engine integer value to its position in m_DataValuesList. Both are
        ''' filled together and must stay in step.
        ''' </summary>
        Private m_DataValuesList As DataValuesList
        Private m_AllowedDataValuesList As DataValuesList
        ''' <summary>
        ''' A locked list is fetched from the engine once and then kept on later loads while it has
        ''' entries.
        ''' </summary>
        Private m_IsLocked As Boolean
        ''' <summary>
        ''' A component list tracks its selection only in m_ComponentIndex and never writes it to
        ''' the engine.
        ''' </summary>
        Private m_IsComponent As Boolean
        Private m_ComponentIndex As Integer

#Region "Constructor(s)"

        ' Initialize Private Data
        Private Sub InitData(ByVal IsComponent As Boolean, ByVal IsLocked As Boolean)

            ' New collections each time, so a reinitialized item drops the entries from its
            ' previous name.
            m_IndexTable = New Hashtable
            m_DataValuesList = New DataValuesList
            m_AllowedDataValuesList = New DataValuesList
            m_IsLocked = IsLocked
            m_IsComponent = IsComponent
            m_ComponentIndex = 0

        End Sub

        ' Create a new data item lists list, or if one already exists, reinitialize it.
        Public Shared Sub CreateAndOrInitialize(ByRef diList As DataItemList, _
                                                ByVal Name As String, _
                                                ByVal StageRule As String, _
                                                ByVal Dependency As INotifyPropertyChanged, _
                                                ByVal Component As Integer, _
                                                ByVal Instance As Integer, _
                                                ByVal IsComponent As Boolean, _
                                                ByVal IsLocked As Boolean)

            ' ByRef lets callers keep one instance across reloads, so existing bindings to the
            ' object remain valid.
            If diList Is Nothing Then
                diList = New DataItemList(Name, StageRule, Dependency, Component, Instance, IsComponent, IsLocked)
            Else
                ' On reuse the Dependency argument is passed on to the existing item.
                diList.ReInitialize(Name, StageRule, Dependency, Component, Instance, IsComponent, IsLocked)
            End If

        End Sub

        ' Reinitialize an already created data item integer symbol items list object.
        Protected Overloads Sub ReInitialize(ByVal Name As String, _
                                             ByVal StageRule As String, _
                                             ByVal Dependency As INotifyPropertyChanged, _
                                             ByVal Component As Integer, _
                                             ByVal Instance As Integer, _
                                             ByVal IsComponent As Boolean, _
                                             ByVal IsLocked As Boolean)

            'Store the name, stage, dependency and component, instance values.
            MyBase.ReInitialize(DataType.DataTypeInt, Name, StageRule, Dependency, Component, Instance)

            ' Initialize the private data for this object
            Call Me.InitData(IsComponent, IsLocked)

        End Sub

        ' Sets the name, dependency, allowed stages and type for this data item.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       Optional ByVal Dependency As INotifyPropertyChanged = Nothing, _
                       Optional ByVal Component As Integer = 0, _
                       Optional ByVal Instance As Integer = 0, _
                       Optional ByVal IsComponent As Boolean = False, _
                       Optional ByVal IsLocked As Boolean = False)

            ' Lists use the integer data type, and the selection is the engine's integer value.
            MyBase.New(DataType.DataTypeInt, Name, StageRule, Dependency, Component, Instance)

            ' Initialize the private data for this object
            Call Me.InitData(IsComponent, IsLocked)

        End Sub

        ' If the locked status is not specified, assume not locked.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged, _
                       ByVal Component As Integer, _
                       ByVal Instance As Integer, _
                       ByVal IsComponent As Boolean)

            Me.New(Name, StageRule, Dependency, Component, Instance, IsComponent, False)

        End Sub

        ' If the component status is not specified, assume it is not a component.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged, _
                       ByVal Component As Integer, _
                       ByVal Instance As Integer)

            Me.New(Name, StageRule, Dependency, Component, Instance, False, False)

        End Sub

        ' If the instance is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged, _
                       ByVal Component As Integer)

            Me.New(Name, StageRule, Dependency, Component, 0, False, False)

        End Sub

        ' If the component is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged)

            Me.New(Name, StageRule, Dependency, 0, 0, False, False)

        End Sub

        ' If the dependency is not specified, assume none.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String)

            Me.New(Name, StageRule, Nothing, 0, 0, False, False)

        End Sub

#End Region

        ' Overrides
        Public Overrides Sub LoadDataSource(Optional ByVal DoNotify As Boolean = True)

            ' Component lists skip the base load and are always treated as enabled.
            If m_IsComponent = True Then

                ' Enable
                m_Enabled = True

            Else

                ' Get the base info and set the enable flag
                MyBase.LoadDataSource(False)

            End If

            ' If the list is not locked or yet does not contain any items...
            If (m_IsLocked = False) Or (m_DataValuesList.Count = 0) Then

                ' Reset the values list
                m_IndexTable.Clear()
                ' Runs when the list is unlocked or still empty. Both collections are cleared
                ' together so no stale value-to-position entries survive a refill.
                m_DataValuesList.Clear()

                ' Retrieve the list if enabled
                If m_IsComponent = True Then

                    ' Get Names and Values for the SetCheck component data list
                    API.GetBDBaseNameArray(m_BDBData, m_IndexTable, m_DataValuesList, m_AllowedDataValuesList)

                Else

                    ' Get Symbol names and values for the integer groups
                    API.GetBDBaseSymbolArray(m_BDBData, m_IndexTable, m_DataValuesList, m_AllowedDataValuesList)

                    ' Skipped when either list is empty. If the engine's current integer is not
                    ' among the symbols, the first entry is selected, which writes it back to the
                    ' engine. Equality compares only the integer, so an entry with a different
                    ' symbol text still counts as present.
                    If (m_DataValuesList.Count > 0) And (m_AllowedDataValuesList.Count > 0) Then
                        If m_DataValuesList.Contains(New DataValues(m_BDBData.lData, m_BDBData.sData)) = False Then
                            Me.SelectedItem = m_DataValuesList(0)
                        End If
                    End If

                End If

                ' Notify the list as changed so that any bound lists can update themselves.
                NotifyListChanged()

            End If

            ' Raised on every load while enabled, even when a locked list was kept, so bound
            ' selectors re-read the index.
            If m_Enabled = True Then

                ' Notify the selected index as changed so that any bound lists can select the new index
                NotifySelectedIndexChanged()

            End If

            ' If requested, notify the list as changed so that any bound lists can update themselves.
            If DoNotify = True Then
                ' Raised after the list and index notifications, so handlers see the refilled
                ' list.
                NotifyPropertyChanged(New PropertyChangedEventArgs("Value"))
            End If

        End Sub

        ' Non-API Interfaces

        ' This routine notifies any subscribed list consumers when a complete list of values has changed
        Protected Sub NotifyListChanged()

            ' Reset with index -1 tells bound controls to re-read the whole list rather than one
            ' row.
            Dim e As New System.ComponentModel.ListChangedEventArgs(ListChangedType.Reset, -1)
            ' While notifications are suspended the event is dropped, not queued.
            If Not m_SuspendChangeNotification Then
                RaiseEvent ListChanged(Me, e)
            End If

        End Sub

        ' Selected index changed
        Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

        ' This routine notifies any subscribed list consumers when the selected index has changed
        Protected Sub NotifySelectedIndexChanged()

            Dim e As New EventArgs
            If Not m_SuspendChangeNotification Then
                RaiseEvent SelectedIndexChanged(Me, e)
            End If

        End Sub

        ' Allowed Data Values List
        Public Property AllowedDataValuesList() As DataValuesList
            Get
                Return m_AllowedDataValuesList
            End Get
            Set(ByVal newAllowedDataLinkedList As DataValuesList)
                ' Replacing this list raises no notification. The next load hands the new list to
                ' the engine fetch without clearing it first.
                m_AllowedDataValuesList = newAllowedDataLinkedList
            End Set
        End Property

        ' Value
        Public Overrides Property Value() As Object
            Get
                Return Me.SelectedItem
            End Get
            Set(ByVal oDataValues As Object)
                ' CType throws InvalidCastException for anything but DataValues. Nothing passes
                ' through, and SelectedItem ignores it.
                Me.SelectedItem = CType(oDataValues, DataValues)
            End Set
        End Property

        ' Selected Index
        Public ReadOnly Property SelectedIndex() As Integer
            Get

                ' Default the return value to the component index...
                Dim iIndex As Integer = m_ComponentIndex

                ' ... then override the default if the list is not component based
                If m_IsComponent = False Then
                    ' Hashtable returns Nothing for a missing key and CInt(Nothing) is 0, so a
                    ' value not in the list reports index 0.
                    iIndex = CInt(m_IndexTable(m_BDBData.lData))
                End If

                ' Return the selected item...
                Return iIndex

            End Get
        End Property

        ' Selected Integer Value
        Public WriteOnly Property SelectedIValue() As Integer
            Set(ByVal value As Integer)
                ' The symbol is left empty, because only the integer is used to select.
                Me.SelectedItem = New DataValues(value)
            End Set
        End Property

        ' Selected Data Values
        Public Property SelectedItem() As DataValues
            Get

                ' Default the return value to the component index...
                Dim rvValue As DataValues
                If m_IsComponent = True Then
                    ' Throws ArgumentOutOfRangeException while the list is empty.
                    rvValue = m_DataValuesList(m_ComponentIndex)
                Else
                    ' An engine value missing from the table maps to position 0 and returns the
                    ' first entry.
                    rvValue = m_DataValuesList(CInt(m_IndexTable(m_BDBData.lData)))
                End If

                ' Return the result
                Return rvValue

            End Get
            Set(ByVal oDataValues As DataValues)

                ' Nothing is ignored, and no notification is raised.
                If oDataValues IsNot Nothing Then

                    If m_IsComponent = True Then
                        ' A component selection only moves the local index; the engine record is
                        ' not written. An unknown value maps to index 0.
                        m_ComponentIndex = CInt(m_IndexTable(oDataValues.iValue))
                    Else

                        ' Set the new value
                        m_BDBData.lData = oDataValues.iValue
                        API.SetBDBaseData(m_BDBData, PropertyStatus.Undefined, "")

                    End If

                    ' Raised whenever an item is set, even if it equals the current one.
                    NotifyPropertyChanged(New PropertyChangedEventArgs("SelectedItem"))
                    NotifyChangeMadeByClient(New PropertyChangedEventArgs("SelectedItem"))

                End If

            End Set
        End Property

        ' IBindingList Interface

        ' List changed event occurs when auto update is enabled and new components are added or removed from the list.
        Public Event ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Implements System.ComponentModel.IBindingList.ListChanged

        ' Methods
        Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
            ' The target must be a DataValues() array, or the cast throws InvalidCastException.
            m_DataValuesList.CopyTo(CType(array, DataValues()), index)
        End Sub

        ' Properties
        Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
            Get
                Return m_DataValuesList.Count
            End Get
        End Property
        Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
            Get
                Return Nothing
            End Get
        End Property

        ' Methods
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return CType(m_DataValuesList.GetEnumerator(), System.Collections.IEnumerator)
        End Function

        ' Methods
        Public Function Contains(ByVal value As Object) As Boolean Implements System.Collections.IList.Contains
            Return m_DataValuesList.Contains(CType(value, DataValues))
        End Function

        Public Function IndexOf(ByVal value As Object) As Integer Implements System.Collections.IList.IndexOf
            Return m_DataValuesList.IndexOf(CType(value, DataValues))
        End Function
        ''' <summary>
        ''' Bound controls see a fixed-size list. Its contents change only through LoadDataSource.
        ''' </summary>
        Public ReadOnly Property IsFixedSize() As Boolean Implements System.Collections.IList.IsFixedSize
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.IList.IsReadOnly
            Get
                Return True
            End Get
        End Property

        Default Public Property Item(ByVal index As Integer) As Object Implements System.Collections.IList.Item
            Get
                Return m_DataValuesList(index)
            End Get
            Set(ByVal value As Object)
                ' Items cannot be replaced through the list interface.
                Throw New NotSupportedException()
            End Set
        End Property

        ' Properties
        Public ReadOnly Property AllowEdit() As Boolean Implements System.ComponentModel.IBindingList.AllowEdit
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property AllowNew() As Boolean Implements System.ComponentModel.IBindingList.AllowNew
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property AllowRemove() As Boolean Implements System.ComponentModel.IBindingList.AllowRemove
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property SupportsChangeNotification() As Boolean Implements System.ComponentModel.IBindingList.SupportsChangeNotification
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property SupportsSearching() As Boolean Implements System.ComponentModel.IBindingList.SupportsSearching
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property SupportsSorting() As Boolean Implements System.ComponentModel.IBindingList.SupportsSorting
            Get
                Return False
            End Get
        End Property

        ' Methods
        Public Function Find(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal key As Object) As Integer Implements System.ComponentModel.IBindingList.Find
            Throw New NotSupportedException
        End Function

        ''' <summary>
        ''' Adding, removing, inserting and clearing all throw, which keeps the list in step with
        ''' the index table.
        ''' </summary>
        Public Function Add(ByVal value As Object) As Integer Implements System.Collections.IList.Add
            Throw New NotSupportedException
        End Function

        Public Sub Remove(ByVal value As Object) Implements System.Collections.IList.Remove
            Throw New NotSupportedException
        End Sub

        Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.IList.RemoveAt
            Throw New NotSupportedException
        End Sub

        Public Function AddNew() As Object Implements System.ComponentModel.IBindingList.AddNew
            Throw New NotSupportedException
        End Function

        Public Sub Clear() Implements System.Collections.IList.Clear
            Throw New NotSupportedException
        End Sub

        Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements System.Collections.IList.Insert
            Throw New NotSupportedException
        End Sub

        ' Unsupported Properties
        Public ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted
            Get
                Throw New NotSupportedException
            End Get
        End Property
        Public ReadOnly Property SortDirection() As System.ComponentModel.ListSortDirection Implements System.ComponentModel.IBindingList.SortDirection
            Get
                Throw New NotSupportedException
            End Get
        End Property
        Public ReadOnly Property SortProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.IBindingList.SortProperty
            Get
                Throw New NotSupportedException
            End Get
        End Property

        ' Unsupported Methods
        Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.AddIndex
            Throw New NotSupportedException
        End Sub
        Public Sub ApplySort(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal direction As System.ComponentModel.ListSortDirection) Implements System.ComponentModel.IBindingList.ApplySort
            Throw New NotSupportedException
        End Sub
        Public Sub RemoveIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.RemoveIndex
            Throw New NotSupportedException
        End Sub
        Public Sub RemoveSort() Implements System.ComponentModel.IBindingList.RemoveSort
            Throw New NotSupportedException
        End Sub

    End Class

End Namespace
