' Stand-in for the ADODB COM library: Command with positional (?) parameters, run through SQLite.

Public Class Command
    Friend Conn As Connection
    Friend Text As String = ""
    Private ReadOnly m_Params As New Parameters

    Public WriteOnly Property ActiveConnection As Connection
        Set(ByVal value As Connection)
            Conn = value
        End Set
    End Property

    Public WriteOnly Property CommandText As String
        Set(ByVal value As String)
            Text = value
        End Set
    End Property

    Public ReadOnly Property Parameters As Parameters
        Get
            Return m_Params
        End Get
    End Property

    ''' <summary>
    ''' Direction and Size are dropped in this stub, unlike ADODB, which keeps them on the
    ''' Parameter.
    ''' </summary>
    Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
        Return New Parameter With {.Name = Name, .Type = Type, .Value = Value}
    End Function

    ''' <summary>Runs the command; a query returns an open read-only Recordset.</summary>
    Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Params As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
        ' Params and Options are ignored in this stub, unlike ADODB, where Params supplies the
        ' parameter values for this run.
        Dim rs As New Recordset
        RecordsAffected = rs.Load(Conn, Text, Values(), False)
        Return rs
    End Function

    ' The parameter values in order, each converted to its declared type.
    Friend Function Values() As Object()
        Return m_Params.List.ConvertAll(Function(p) Jet.Coerce(p.Value, p.Type)).ToArray()
    End Function
End Class

Public Class Parameters
    Friend ReadOnly List As New List(Of Parameter)

    Public Sub Append(ByVal [Object] As Object)
        List.Add(DirectCast([Object], Parameter))
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property
End Class

Public Class Parameter
    Friend Name As String
    Friend Type As DataTypeEnum
    Friend Value As Object
End Class
