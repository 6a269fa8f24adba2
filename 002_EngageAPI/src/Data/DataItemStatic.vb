' Holds a fixed piece of text as a data item that never reads from or writes to the engine. Text
' and Value share one field, and LoadDataSource is empty, so a reload leaves that text untouched.
Imports EngageAPI.Base.Interop
Imports System.ComponentModel

Namespace Data
    Public Class DataItemStatic
        Inherits DataItem

        Private m_StaticText As String

#Region "Constructor(s)"

        Public Sub New(ByVal StaticText As String)

            ' The text doubles as the item's name, with stage rule "None" and no dependency,
            ' component or instance.
            MyBase.New(DataType.DataTypeStr, StaticText, "None", Nothing, 0, 0)
            m_StaticText = StaticText

        End Sub

#End Region

        ' Overrides
        Public Overrides Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal Value As Boolean)
                ' Only the Enabled setter raises a change notification; the Text and Value setters
                ' change the text silently.
                m_Enabled = Value
                ' Notify of change
                NotifyPropertyChanged(New PropertyChangedEventArgs("Enabled"))
            End Set
        End Property
        Public Overrides Property Text() As String
            Get
                Return m_StaticText
            End Get
            Set(ByVal Value As String)
                m_StaticText = Value
            End Set
        End Property
        Public Overrides Property Value() As Object
            Get
                Return m_StaticText
            End Get
            Set(ByVal Value As Object)
                m_StaticText = CStr(Value)
            End Set
        End Property

        ' Overrides
        Public Overrides Sub LoadDataSource(Optional ByVal DoNotify As Boolean = True)
            ' Nothing to do
        End Sub

    End Class
End Namespace
