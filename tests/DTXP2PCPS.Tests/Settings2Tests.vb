<Collection("App")>
Public Class H_Settings2Tests

    ''' <summary>The little-endian word at addr of the stand-in's RAM.</summary>
    Private Shared Function Word(addr As Integer) As Integer
        Dim m() As Byte = Ram()
        Return m(addr) + 256 * m(addr + 1)
    End Function

    ''' <summary>Power, PA gain and audio gains typed in the boxes go to every channel (*47/*17/*18/*43/*15/*10) and move the sliders.</summary>
    <Fact>
    Public Sub H1_PowerAndGainBoxes_WriteAllChannels()
        Ui(Sub() App.tcMain.SelectedTab = App.tpRXAlignment)
        Wait(Submit(App.rtbCOMNHIPWR, "5.5"))
        Wait(Submit(App.rtbCOMNLOPWR, "0.75"))
        Wait(Submit(App.rtbAudPAGN, "70"))
        Wait(Submit(App.rtbTXGN, "0.125"))
        Wait(Submit(App.rtbRXGN, "3.25"))
        Dim b As Integer = 136 + 80 * 7
        Assert.Equal({550, 75, 550, 75, 70, &H1000, 0, &H2000, 3}, {Word(1132), Word(1130), Word(b + 68), Word(b + 66), Ram()(b + 64), Word(b + 56), Ram()(b + 58), Word(b + 60), Ram()(b + 62)})
        Assert.Equal({550, 75, 70, 125, 325}, Ui(Function() {App.hsCOMNHIPWR.Value, App.hsCOMNLOPWR.Value, App.hsAudPAGN.Value, App.hsTXGN.Value, App.hsRXGN.Value}))
        Assert.Equal({"5.5", "0.125", "3.25"}, Ui(Function() {App.rtbPWRHCh8.Text, App.lblTXGN2.Text, App.lblRXGN2.Text}))
    End Sub

    ''' <summary>The TX gain and PA gain sliders, given the focus as a click gives it, then moved, update box, summary label and radio.</summary>
    <Fact>
    Public Sub H2_GainSliders_KeepBoxesAndLabelsInStep()
        Assert.Equal({True, True}, Ui(Function()
                                          App.hsTXGN.Focus()
                                          Dim f As Boolean = App.hsTXGN.Focused
                                          Raise(App.hsTXGN, "OnScroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, 125, 1500))
                                          App.hsAudPAGN.Focus()
                                          Raise(App.hsAudPAGN, "OnScroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, 70, 72))
                                          Return {f, App.rtbAudPAGN.Focused}
                                      End Function))
        Assert.Equal({"1.500", "1.500", "72", "72"}, Ui(Function() {App.rtbTXGN.Text, App.lblTXGN2.Text, App.rtbAudPAGN.Text, App.lblAudPAGN2.Text}))
        Assert.Equal({&H4000, 1, 72}, {Word(136 + 56), Ram()(136 + 58), Ram()(136 + 64)})
    End Sub

    ''' <summary>Squelch boxes send *11/*12; the TX and RX trims send *16 (TX keyed only for the write).</summary>
    <Fact>
    Public Sub H3_SquelchAndTrims_WriteAllChannels()
        Wait(Submit(App.rtbHiSq, "-75.5"))
        Wait(Submit(App.rtbLoSqSet, "-90"))
        Wait(Submit(App.rtbTXFreq, "20"))
        Wait(Submit(App.rtbRXFreq, "-10"))
        Dim b As Integer = 136 + 80 * 4
        Assert.Equal({&H10000 - 755, &H10000 - 900, 170 * 15, 140 * 15}, {Word(b + 74), Word(b + 76), Word(b + 48), Word(b + 50)})
        Assert.Equal({"-755", "-90.0", "20", "-10"}, Ui(Function() {CStr(App.hsHiSq.Value), App.rtbLoSqSet.Text, CStr(App.hsTXFreq.Value), CStr(App.hsRXFreq.Value)}))
        Ui(Sub() DTXP2_PCPS.Comm.SendChar("*96" & vbCr, 300))
        Assert.Equal(0, Convert.ToInt32(Mid(DTXP2_PCPS.Globals.Echo, 5, 2), 16) And 8)
    End Sub

    ''' <summary>Choosing a tuning channel puts the radio in temporary-channel mode on it (*21, *09); index 8 leaves it (*01).</summary>
    <Fact>
    Public Sub H4_TuningChannel_EntersAndLeavesTemporaryMode()
        Dim status As Func(Of Integer) = Function() Ui(Function()
                                                           DTXP2_PCPS.Comm.SendChar("*96" & vbCr, 300)
                                                           Return Convert.ToInt32(Mid(DTXP2_PCPS.Globals.Echo, 5, 2), 16)
                                                       End Function)
        Ui(Sub() App.cmbSelectChan.SelectedIndex = 2)
        Assert.Equal(16, status() And 16)
        Assert.True(Ui(Function() App.TableLayoutPanel4.Enabled))
        Ui(Sub() App.cmbSelectChan.SelectedIndex = 8)
        Assert.Equal(0, status() And 16)
    End Sub

End Class
