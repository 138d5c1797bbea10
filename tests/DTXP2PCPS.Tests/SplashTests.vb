<Collection("App")>
Public Class A_StartTests

    ''' <summary>The program starts to its splash screen.</summary>
    <Fact>
    Public Sub A1_Start_ShowsSplashWithWelcomeTitleAndCopyright()
        Dim s() As String = Ui(Function() New String() {App.Text, App.lblWelcome.Text, App.lblcpyrt.Text,
            CStr(App.panSplash.Visible), CStr(App.MenuStrip1.Visible), App.cmdProgRadio.Text, App.cmdProgCfg.Text})
        Assert.Equal("DTXP2-PCPS ver: 1.0.0", s(0))
        Assert.StartsWith("Welcome to the Ralredor DTXP2-PCPS", s(1))
        Assert.Contains("Ralredor, Inc.", s(2))
        Assert.Equal({"True", "False", "Program Config", "Programmer Configuration"}, s.Skip(3).ToArray())
    End Sub

    ''' <summary>With no radio on any port, Programmer Configuration offers no port and no OK.</summary>
    <Fact>
    Public Sub A2_NoPortAnswers_NoComportAvailable()
        StopRadio()
        UiAsync(Sub() Click(App.cmdProgCfg))
        Dim dia As DTXP2_PCPS.diaProgCfg = Dialog(Of DTXP2_PCPS.diaProgCfg)()
        Assert.Equal({"No Comport Available", "False"}, Ui(Function() {dia.cbComPorts.Text, CStr(dia.OK_Button.Enabled)}))
        Ui(Sub() Click(dia.Cancel_Button))
        WaitFor(Function() Not Ui(Function() dia.Visible))
        StartRadio()
    End Sub

End Class

<Collection("App")>
Public Class B_SplashJobTests

    ''' <summary>Programmer Configuration lists the stand-in's port; OK saves it.</summary>
    <Fact>
    Public Sub B1_ProgrammerConfiguration_SavesPortAndEnablesProgramConfig()
        Assert.False(Ui(Function() App.cmdProgRadio.Enabled))
        UiAsync(Sub() Click(App.cmdProgCfg))
        Dim dia As DTXP2_PCPS.diaProgCfg = Dialog(Of DTXP2_PCPS.diaProgCfg)()
        Assert.Contains("COM 3", Ui(Function() dia.cbComPorts.Items.Cast(Of String)().ToArray()))
        Ui(Sub() Click(dia.OK_Button))
        WaitFor(Function() Ui(Function() App.cmdProgRadio.Enabled))
        Assert.Equal(3, BitConverter.ToInt32(File.ReadAllBytes(Path.Combine(Settings, "rcps.ini")), 0))
    End Sub

    ''' <summary>Program Config reads the model and writes the lock-detect delay.</summary>
    <Fact>
    Public Sub B2_ProgramConfig_WritesLockDetectDelay()
        Assert.NotEqual(&HF, Eeprom()(&H24))
        UiAsync(Sub() Click(App.cmdProgRadio))
        Assert.Contains("Config Change Programmed!", Answer())
        Assert.Equal(&HF, Eeprom()(&H24))
        Assert.Equal({"Model: DTX-460-GBN6D", "1.20"}, Ui(Function() {App.lblModel.Text, App.lblFirmware.Text}))
    End Sub

End Class

<Collection("App")>
Public Class Z_StartArgumentTests

    ''' <summary>
    ''' Started with a port argument, the program saves that port over the one in rcps.ini
    ''' (here COM 4) and programs the radio on it.
    ''' </summary>
    <Fact>
    Public Sub StartedWithPortArgument_ProgramsThatPort()
        StartRadio()
        StartRadio(port:=4)
        UiAsync(Sub() Click(App.cmdProgCfg))
        Dim dia As DTXP2_PCPS.diaProgCfg = Dialog(Of DTXP2_PCPS.diaProgCfg)()
        Ui(Sub()
               dia.cbComPorts.Text = "COM 4"
               Click(dia.OK_Button)
           End Sub)
        Dim ini As String = Path.Combine(Settings, "rcps.ini")
        WaitFor(Function() BitConverter.ToInt32(File.ReadAllBytes(ini), 0) = 4)
        Using program As Process = RunProgram("3")
            Try
                WaitFor(Function() Eeprom()(&H24) = &HF, 90)
            Finally
                program.Kill()
            End Try
        End Using
        Assert.Equal(3, BitConverter.ToInt32(File.ReadAllBytes(ini), 0))
        StopRadio(4)
    End Sub

End Class
