Imports Xunit
Imports CALRENEX

Public Class RequiredFieldTests
    ' The steam temperature is optional on the page (blank means saturated steam); the other empty inputs are named.
    <Fact>
    Public Sub SteamTrapDetailsLeaveTheOptionalTemperatureOut()
        Dim id As Short = ResultSheetTests.NewMeasure("Req Trap", "", GlobalVars.MeasureType.TYPE_STEAM_TRAP, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim f As SteamTrap2 = SteamTrap2.DefInstance
        f.Show()
        f.DoFormDisplay(0, 0, id, 1)
        Dim sMissing() As String = Utils.GetMissingFields(f).Split(","c)
        f.Close()
        Assert.Contains("Location", sMissing)
        Assert.DoesNotContain("Steam Temp. (DegF)", sMissing)
    End Sub
End Class
