<Collection("App")>
Public Class P_ButtonTests

    ''' <summary>The stand-in's status byte (*96): bit 3 transmitting, bit 5 monitor.</summary>
    Private Shared Function Status() As Integer
        Return Ui(Function()
                      DTXP2_PCPS.Comm.SendChar("*96" & vbCr, 300)
                      Return Convert.ToInt32(Mid(DTXP2_PCPS.Globals.Echo, 5, 2), 16)
                  End Function)
    End Function

    ''' <summary>
    ''' TX/RX keys the radio, which then refuses an RX frequency from the slider; Monitor first
    ''' drops the transmitter, then opens and closes the squelch.
    ''' </summary>
    <Fact>
    Public Sub P1_TxRxAndMonitor_SwitchTheRadio()
        Ui(Sub() Click(App.cmdReadRadio))
        Ui(Sub() Click(App.cmdTX_RX))
        Assert.Equal({"Transmitting", "8"}, {Ui(Function() App.cmdTX_RX.Text), CStr(Status() And 8)})
        Dim rx As Integer = Ui(Function() App.hsRXFreq.Value)
        Dim started As IAsyncResult = UiAsync(Sub() Raise(App.hsRXFreq, "OnScroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, rx, rx + 1)))
        Assert.Contains("RX frequency can not be set while transmitting.", Answer())
        Wait(started)
        Assert.Equal({CStr(rx), CStr(rx), "0"}, Ui(Function() {App.rtbRXFreq.Text, CStr(App.hsRXFreq.Value), CStr(DTXP2_PCPS.Globals.ChangesMade And 1024)}))
        Ui(Sub() Click(App.cmdMonitor))
        Assert.Equal({"Receiving", "Open Squelch", "32"}, {Ui(Function() App.cmdTX_RX.Text), Ui(Function() App.cmdMonitor.Text), CStr(Status() And 40)})
        Ui(Sub() Click(App.cmdMonitor))
        Assert.Equal({"Monitor", "0"}, {Ui(Function() App.cmdMonitor.Text), CStr(Status() And 40)})
    End Sub

    ''' <summary>
    ''' An RX gain of 12.5 typed on Settings 2 goes to the radio's RAM; Update Radio commits it.
    ''' Read back, the screen then clones a fresh radio, which must get 12.5 too (not 2.5).
    ''' </summary>
    <Fact>
    Public Sub P2_UpdateRadioThenClone_ProgramsTheScreenIntoTheRadio()
        Ui(Sub() Click(App.cmdReadRadio))
        Wait(Submit(App.rtbRXGN, "12.50"))
        Assert.Equal(New Byte() {12, 2}, {Ram()(198), Eeprom()(198)})
        Ui(Sub() Click(App.cmdCommitROM))
        Assert.Equal(12, CInt(Eeprom()(198)))
        Ui(Sub() Click(App.cmdReadRadio))
        StartRadio()
        Ui(Sub() DTXP2_PCPS.Comm.SetSerialPort())
        Ui(Sub() Click(App.cmdClone))
        Dim image() As Byte = Eeprom()
        Assert.Equal(New Byte() {0, &H40, 12, 0, &H40, 12}, {image(196), image(197), image(198), image(756), image(757), image(758)})
    End Sub

End Class
