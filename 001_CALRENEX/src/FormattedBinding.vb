' A WinForms binding that sends string display conversion through AirCompressorFormatter, using
' the format string given at construction. For example, "Enum" shows an enum's display text.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class FormattedBinding
  Inherits System.Windows.Forms.Binding
  Private m_Format As String = ""
  Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String)
    MyBase.New(propertyName, dataSource, dataMember)
  End Sub
  Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal fmt As String)
    MyBase.New(propertyName, dataSource, dataMember)
    m_Format = fmt
  End Sub
  ''' <summary>
  ''' Only string targets are converted. The base OnFormat is never called, so Format event handlers
  ''' attached to this binding do not run.
  ''' </summary>
  Protected Overrides Sub OnFormat(ByVal cevent As ConvertEventArgs)
    If cevent.DesiredType Is GetType(String) Then
      cevent.Value = New AirCompressorFormatter().Format(m_Format, cevent.Value, Nothing)
    End If
  End Sub

End Class
