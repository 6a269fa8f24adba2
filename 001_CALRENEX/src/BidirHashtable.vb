' A bidirectional Hashtable.
' Implements an efficient 1-to-1 hashtable which guarantees uniqueness in both the keys and the values.
Public Class BidirHashtable
    Implements ICollection, IEnumerable, ICloneable

    Private m_htFwd As Hashtable = Nothing
    Private m_htBkwd As Hashtable = Nothing


    ' Name:        New()
    ' Action:      Default constructor.  Return an empty BidirHashtable.
    ' Parameters:  none
    ' Returns:     None
    Public Sub New()
        m_htFwd = New Hashtable
        m_htBkwd = New Hashtable
    End Sub


    ' Name:        New(object[,])
    ' Action:      Create a BidirHashtable from a two dimensional array of values.
    '              The array must be of dimensions X-by-2, so that every key has a value.
    ' Parameters:  KeysValues: A two dimensional array of objects.
    ' Returns:     None
    ' Throws:      An ArgumentException if dimension sizes wrong.
    Public Sub New(ByVal KeysValues(,) As Object)
        If KeysValues.GetLength(1) <> 2 Then
            Throw New ArgumentException("KeysValues must be an X-by-2 array.")
        End If
        m_htFwd = New Hashtable
        m_htBkwd = New Hashtable
        Dim x As Integer
        For x = 0 To KeysValues.GetLength(0) - 1
            Add(KeysValues(x, 0), KeysValues(x, 1))
        Next
    End Sub

    ' Name:        New(object, object)
    ' Action:      Create a BidirHashtable from an array of keys and values
    ' Parameters:  Keys:   An array of objects with which to create the table
    '              Values: an array of values to create the table.
    ' Returns:     None
    ' Throws:      ArgumentException if array lengths are not identical
    Public Sub New(ByVal Keys() As Object, ByVal Values() As Object)
        If Keys.Length <> Values.Length Then
            Throw New ArgumentException("Keys array and Values array must be same length.")
        End If  ' end of length test
        m_htFwd = New Hashtable
        m_htBkwd = New Hashtable
        Dim x As Integer
        For x = 0 To Keys.Length - 1
            Add(Keys(x), Values(x))
        Next
    End Sub

    ' Name:        Count
    ' Action:      Returns the number of key/value pairs in the table.
    ' Parameters:  None
    ' Returns:     None
    Public ReadOnly Property Count() As Integer _
    Implements System.Collections.ICollection.Count
        Get
            Return m_htFwd.Count
        End Get
    End Property
    ' End of Count implementation


    ' Name:        IsSynchronized
    ' Action:      Allows thread safety
    ' Parameters:  None
    ' Returns:     Boolean
    Public ReadOnly Property IsSynchronized() As Boolean _
    Implements System.Collections.ICollection.IsSynchronized
        Get
            Return m_htFwd.IsSynchronized
        End Get
    End Property
    ' End of IsSynchronized implementation


    ' Name:        SycnRoot
    ' Action:      Allows thread safety
    ' Parameters:  None
    ' Returns:     An object to synchronize on
    Public ReadOnly Property SyncRoot() As Object _
    Implements ICollection.SyncRoot
        Get
            Return m_htFwd.SyncRoot
        End Get
    End Property
    ' End of SyncRoot implementation


    ' Name:        CopyTo
    ' Action:      Copies the BidirHashtable into an array.
    ' Parameters:  index: index to begin copying
    ' Returns:     None
    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) _
    Implements ICollection.CopyTo
        m_htFwd.CopyTo(array, index)
    End Sub
    ' End of CopyTo implementation


    ' Name:        CopyValuesTo
    ' Action:      Copies the reverse table (values to keys) into an array.
    ' Parameters:  index: index to begin copying
    ' Returns:     None
    Public Sub CopyValuesTo(ByVal array As System.Array, ByVal index As Integer)
        m_htBkwd.CopyTo(array, index)
    End Sub
    ' End of CopyValuesTo implementation


    ' Name:        Add()
    ' Action:      Adds a key/value pair to the table.
    ' Parameters:  key: key to add
    '              val: value to add
    ' Returns:     None
    ' Throws:      ArgumentException if key is already there
    '              ArgumentException if value is already there
    Public Sub Add(ByVal key As Object, ByVal val As Object)
        If m_htBkwd.ContainsKey(val) Then
            Throw New ArgumentException("Value already exists in the table.")
        End If
        m_htFwd.Add(key, val)
        m_htBkwd.Add(val, key)
    End Sub
    ' End of Add implementation

    ' Name:        Remove
    ' Action:      Remove a key/value pair (searched for by key)
    '              from the table.
    ' Parameters:  key: Key to remove
    ' Returns:     None
    Public Sub Remove(ByVal key As Object)
        Dim val As Object
        val = m_htFwd(key)

        If m_htFwd.ContainsKey(key) Then
            m_htFwd.Remove(key)
            m_htBkwd.Remove(val)
        End If
    End Sub
    ' End of Remove implementation


    ' Name:        Clear
    ' Action:      Empties the table
    ' Parameters:  none
    ' Returns:     none
    Public Sub Clear()
        m_htFwd.Clear()
        m_htBkwd.Clear()
    End Sub
    ' End of Clear implementation

    ' Name:        Item[]
    ' Action:      Returns the item indexed by key.
    ' Parameters:  key: the key whose value to get.
    ' Returns:     The Item associated with key
    Overloads Default Public Property Item(ByVal key As Object) As Object
        Get
            Return m_htFwd(key)
        End Get
        Set(ByVal value As Object)
            ' If key exists, then delete the key/value pair in the bkwd hashtable.
            If m_htFwd.ContainsKey(key) Then
                m_htBkwd.Remove(m_htFwd(key))
            End If
            If m_htBkwd.ContainsKey(value) Then
                m_htFwd.Remove(m_htBkwd(value))
            End If
            m_htFwd(key) = value
            m_htBkwd(value) = key
        End Set
    End Property
    ' End of Item implementation

    ' Name:        ReverseLookup
    ' Action:      Given a value, find a key that maps to it.  Used
    '              when you know the value and you want to know the key.
    ' Parameters:  val, the value of which you want to find the key
    ' Returns:     The key (object) that maps to val, if val is in 
    '              the table, otherwise, Nothing.
    Public Function ReverseLookup(ByVal val As Object) As Object
        Return m_htBkwd(val)
    End Function
    ' End of ReverseLookup implementation


    ' Name:        IsFixedSize
    ' Action:      Is the table fixed in size or can entries be added?
    ' Returns:     Boolean.
    Public ReadOnly Property IsFixedSize() As Boolean
        Get
            Return CType(m_htFwd, IDictionary).IsFixedSize
        End Get
    End Property
    ' End of IsFixedSize implementation


    ' Name:        IsReadOnly
    ' Action:      Can entries be modified, added, deleted, etc.?
    ' Returns:     Boolean
    Public ReadOnly Property IsReadOnly() As Boolean
        Get
            Return CType(m_htFwd, IDictionary).IsReadOnly
        End Get
    End Property
    ' End of IsReadOnly implementation


    ' Name:        KeyList
    ' Action:      Get a list of the keys in the Bidirectional Hashtable.
    ' Returns:     ICollection collection of objects
    Public ReadOnly Property Keys() As System.Collections.ICollection
        Get
            Return CType(m_htFwd, IDictionary).Keys
        End Get
    End Property
    ' End of Keys implementation

    ' Name:        ValueList
    ' Action:      Get a list of the values in the Bidirectional Hashtable.
    ' Returns:     ICollection collection of objects
    Public ReadOnly Property Values() As System.Collections.ICollection
        Get
            Return CType(m_htFwd, IDictionary).Values
        End Get
    End Property
    ' End of Values implementation

    ' Name:        Contains
    ' Action:      Does the Bidirectional table contain a key/value pair
    '              (based on key)?
    ' Parameters:  key to search for
    ' Returns:     Boolean
    Public Function Contains(ByVal key As Object) As Boolean
        Return CType(m_htFwd, IDictionary).Contains(key)
    End Function
    ' End of Contains implementation

    ' Name:        ContainsValue
    ' Action:      Does the Bidirectional table contain a key/value pair
    '              (based on value)?
    ' Parameters:  val: value to search for
    ' Returns:     Boolean
    Public Function ContainsValue(ByVal val As Object) As Boolean
        Return CType(m_htBkwd, IDictionary).Contains(val)
    End Function
    ' End of ContainsValue implementation

    ' Name:        GetEnumerator
    ' Action:      Returns an IDictionaryEnumerator, which allows
    '              you to enumerate through the table.
    ' Parameters:  none
    ' Returns:     An IDictionaryEnumerator
    Public Function GetEnumerator() As System.Collections.IEnumerator _
    Implements System.Collections.IEnumerable.GetEnumerator
        Return CType(m_htFwd, IDictionary).GetEnumerator
    End Function
    ' End of GetEnumerator implementation

    ' Name:        Clone
    ' Action:      Copies the BidirHashtable into another BidirHashtable
    ' Parameters:  None
    ' Returns:     A BidirHashtable
    Public Function Clone() As Object _
    Implements System.ICloneable.Clone
        Dim h As New BidirHashtable
        h.m_htFwd = CType(m_htFwd.Clone, Hashtable)
        h.m_htBkwd = CType(m_htBkwd.Clone, Hashtable)
        Return h
    End Function
    ' End of Clone implementation


End Class
