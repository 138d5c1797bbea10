<Collection("App")>
Public Class G_Settings1Tests

    ''' <summary>
    ''' From Program Config and Alt+Shift+L with no Read Radio since: option buttons rebuild the
    ''' flag bytes and write them with *02 at 0000, 0001, 0002 and 04A0.
    ''' </summary>
    <Fact>
    Public Sub G1_OptionButtons_WriteFlagBytes()
        Ui(Sub()
               Click(App.rbTXPre)
               Click(App.rbSQwPwrSvr_En)
               Click(App.rbDiscCoupAC)
           End Sub)
        Dim m() As Byte = Ram()
        Assert.Equal({&HA0, &H2, &H1, 1, 0, 1}, {m(0), m(1), m(2), m(1184), m(1185), m(1186)})
        Assert.Equal({"True", "True", "Pre"}, Ui(Function() {CStr(App.gbHPF.Enabled), CStr(App.rbHPF250.Checked), App.lblTXPreEmph.Text}))
    End Sub

    ''' <summary>The LED buttons send *41/*42; green power-on turns the red LED off and locks its buttons.</summary>
    <Fact>
    Public Sub G2_LedButtons_SetLeds()
        Ui(Sub() Click(App.rbRXSynthLock))
        Assert.Equal(3, Ram()(6))
        Ui(Sub() Click(App.rbPowerOn))
        Assert.Equal({0, 1}, {Ram()(4), Ram()(6)})
        Assert.Equal({True, False}, Ui(Function() {App.rbRdOff.Checked, App.gbRedLed.Enabled}))
    End Sub

    ''' <summary>The TX timeout box writes byte 0016; out of range it warns and keeps the old value; Off writes 0.</summary>
    <Fact>
    Public Sub G3_TxTimeout_WritesSecondsOrOff()
        Wait(Submit(App.rtbTXTimeOut, "90"))
        Assert.Equal(90, Ram()(22))
        Dim r As IAsyncResult = Submit(App.rtbTXTimeOut, "300")
        Assert.Contains("Value must be between 1 and 255", Answer("OK"))
        Wait(r)
        Assert.Equal({"90", "90 sec"}, Ui(Function() {App.rtbTXTimeOut.Text, App.lblTXTimer.Text}))
        Ui(Sub() Click(App.rbTXTimerOff))
        Assert.Equal(0, Ram()(22))
        Assert.False(Ui(Function() App.rtbTXTimeOut.Enabled))
    End Sub

End Class
