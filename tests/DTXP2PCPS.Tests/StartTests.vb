<Collection("App")>
Public Class A_StartTests

    ''' <summary>J1: the program starts to its splash screen.</summary>
    <Fact>
    Public Sub Start_ShowsSplashWithWelcomeTitleAndCopyright()
        Dim s() As String = Ui(Function() New String() {App.Text, App.lblWelcome.Text, App.lblcpyrt.Text,
            CStr(App.panSplash.Visible), CStr(App.MenuStrip1.Visible), App.cmdProgRadio.Text, App.cmdProgCfg.Text})
        Assert.Equal("DTXP2-PCPS ver: 1.0.0", s(0))
        Assert.StartsWith("Welcome to the Ralredor DTXP2-PCPS", s(1))
        Assert.Contains("Ralredor, Inc.", s(2))
        Assert.Equal({"True", "False", "Program Config", "Programmer Configuration"}, s.Skip(3).ToArray())
    End Sub

End Class
