' Wraps one ACProfileTable in a DataSet, with or without a given dataset name, so the profile grid
' can be bound.
Option Strict On
Option Explicit On

Public Class ACProfileDataset
    Inherits Data.DataSet
    Public Sub New()
        MyBase.New()
        Tables.Add(New ACProfileTable)
    End Sub
    Public Sub New(ByVal dataSetName As String)
        MyBase.New(dataSetName)
        Tables.Add(New ACProfileTable)
    End Sub
End Class
