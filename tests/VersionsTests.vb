''' <summary>
''' Checks the version strings reported by a component created from its ProgID with CreateObject and
''' called late-bound.
''' </summary>
Public Class VersionsTests
    <Fact>
    Public Sub VersionsOfTheThreeLibraries()
        Dim info As Object = CreateObject("BravoNor.VB56UtilsInfo")
        Assert.Equal("1.0.2.1", info.GetVersion())
        Assert.Equal("1.0.0.0", info.GetVersionVB56Webservice())
        ' This version is compared with what VB56UtilsDotNet itself reports, not with a fixed
        ' string.
        Assert.Equal((New VB56UtilsDotNet.VB56UtilsDotNet).GetVersion(), info.GetVersionVB56UtilsDotNet())
    End Sub
End Class
