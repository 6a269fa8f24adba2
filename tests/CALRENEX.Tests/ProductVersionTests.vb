Imports System.Reflection
Imports Xunit

Public Class ProductVersionTests
    ' The start screen's update check reads Application.ProductVersion, CALRENEX.exe's informational version,
    ' as a System.Version: the build stamps it without the commit.
    <Fact>
    Public Sub BuildStampsAVersionTheUpdateCheckCanRead()
        Dim v As String = GetType(CALRENEX.frmStartScreen).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion
        Assert.Equal(New Version(12, 1, 0), New Version(v))
    End Sub
End Class
