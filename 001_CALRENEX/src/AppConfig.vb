' Reads typed application settings, falling back to a caller-supplied default, and removes one
' keyed "add" entry from the entry assembly's ".exe.config" XML file. removeElement loads the file
' through loadConfigDoc, which also records the file name in docName, then hands that name to
' saveConfigDoc for the write-back, so loadConfigDoc must run before any save. A missing or
' unreadable file is replaced in memory by an empty configuration skeleton.
Option Explicit On 
Imports System.Configuration
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Reflection

Public Class AppConfig
    Inherits System.Configuration.AppSettingsReader

    Private docName As String = ""
    Private node As XmlNode

    Private Const NEW_APP_CONFIG As String = "<?xml version=""1.0"" encoding=""utf-8"" ?>" & _
     "<configuration><applicationSettings>" & _
     "</applicationSettings></configuration>"

    ''' <summary>
    ''' Any exception from the base lookup, such as a missing key or a value that cannot be
    ''' converted to the requested type, yields defaultValue.
    ''' </summary>
    Public Function GetValue(ByVal key As String, ByVal type As System.Type, ByVal defaultValue As Object) As Object
        Try
            Return MyBase.GetValue(key, type)
        Catch e As Exception
            Return defaultValue
        End Try
    End Function

    Public Function removeElement(ByVal elementKey As String) As Boolean

        Try
            Dim doc As New XmlDocument()
            loadConfigDoc(doc)

            node = doc.SelectSingleNode("//applicationSettings")

            If (node Is Nothing) Then
                Throw New InvalidOperationException("applicationSettings section not found")
            End If

            node.RemoveChild(node.SelectSingleNode("//add[@key='" & elementKey & "']"))
            ' Save errors propagate from saveConfigDoc, so False is returned if the write
            ' fails.
            saveConfigDoc(doc, docName)
            ' Any failure, including a missing applicationSettings node, ends in the empty Catch,
            ' so the function returns its default False.
            Return True
        Catch e As Exception
        End Try


    End Function


    Private Function loadConfigDoc(ByVal cfgDoc As XmlDocument) As XmlDocument


        ' The path is relative, so it resolves against the current working directory rather than
        ' the executable's folder.
        docName = Assembly.GetEntryAssembly.GetName().Name()
        docName &= ".exe.config"

        Try
            cfgDoc.Load(docName)
        Catch e As Exception

            ' The fallback gives callers a document with an applicationSettings node, so a later
            ' save can create the file.
            cfgDoc.Load(New StringReader(NEW_APP_CONFIG))
        End Try

        Return cfgDoc

    End Function

    Private Sub saveConfigDoc(ByVal cfgDoc As XmlDocument, ByVal cfgDocPath As String)
        Try
            Using writer As New XmlTextWriter(cfgDocPath, Nothing)
                writer.Formatting = Formatting.Indented
                cfgDoc.WriteTo(writer)
                writer.Flush()
                writer.Close()
            End Using
        Catch e As Exception
            ' Rethrowing lets removeElement see the failure and skip its Return True.
            Throw
        End Try

    End Sub
End Class
