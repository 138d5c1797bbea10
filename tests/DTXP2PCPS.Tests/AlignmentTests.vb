<Collection("App")>
Public Class K_AlignmentTests

    ''' <summary>A little-endian word of the stand-in's RAM.</summary>
    Private Shared Function Word(address As Integer) As Integer
        Dim r() As Byte = Ram()
        Return r(address) + r(address + 1) * 256
    End Function

    ''' <summary>
    ''' At the lower band edge, the deviation edge (*27, *20) and the balance edge (*24, *19)
    ''' reach the radio, and the per-channel table follows the radio's new values.
    ''' </summary>
    <Fact>
    Public Sub K1_LowerEdge_SetsDeviationAndBalance()
        Ui(Sub() App.cmbSelectChan2.SelectedIndex = 9)
        Wait(Submit(App.rtbADEVL, "105"))
        Wait(Submit(App.rtbABALL, "110"))
        Assert.Equal({315, 110}, {Word(60) And &H3FF, CInt(Ram()(54))})
        Assert.Equal(CStr(CInt((Word(136 + 54) And &H3FF) / 3)), Ui(Function() App.rtbDevCh1.Text))
        Assert.Equal(CStr(Ram()(136 + 52)), Ui(Function() App.rtbMODBALCh1.Text))
        Ui(Sub() App.cmbSelectChan2.SelectedIndex = 8)
    End Sub

    ''' <summary>The power table takes a new frequency and level, and drops them again.</summary>
    <Fact>
    Public Sub K2_PowerTable_AddsAndDeletesFrequencyAndLevel()
        Dim lastFreq As Integer = Ui(Function() App.cmbPwrTblFreq.Items.Count) - 2
        Ui(Sub() App.cmbPwrTblFreq.SelectedIndex = lastFreq)
        Wait(Submit(App.cmbPwrTblFreq, "0"))
        Assert.Equal(0, Word(1110 + 4 * lastFreq))
        Ui(Sub() App.cmbPwrTblFreq.SelectedIndex = lastFreq)
        Wait(Submit(App.cmbPwrTblFreq, "469000000"))
        Assert.Equal(469000000, BitConverter.ToInt32(Ram(), 1110 + 4 * lastFreq))
        ' The radio is tuned to the table's first frequency, so the table's entries stay selectable.
        Dim sent() As String = Received.ToArray()
        Dim tuned As Integer = Array.LastIndexOf(sent, "*998<0D>")
        Assert.Equal({"*09450000000t<0D>", "*09450000000r<0D>"}, {sent(tuned - 2), sent(tuned - 1)})
        Dim newLevel As Integer = Ui(Function() App.cmbPwrTblPwrLvl.Items.Count) - 1
        Ui(Sub() App.cmbPwrTblPwrLvl.SelectedIndex = newLevel)
        Wait(Submit(App.cmbPwrTblPwrLvl, "7.5"))
        Assert.Equal(750, Word(1018 + 2 * newLevel))
        Ui(Sub() App.cmbPwrTblPwrLvl.SelectedIndex = newLevel)
        Wait(Submit(App.cmbPwrTblPwrLvl, "0"))
        Assert.Equal({0, newLevel + 1}, {Word(1018 + 2 * newLevel), Ui(Function() App.cmbPwrTblPwrLvl.Items.Count)})
    End Sub

    ''' <summary>
    ''' A level below the lowest goes in first, and one typed with a second point is taken up
    ''' to it; a level of 0 deletes each again.
    ''' </summary>
    <Fact>
    Public Sub K2b_PowerTable_InsertsLevelBelowLowest()
        Dim add As Integer = Ui(Function() App.cmbPwrTblPwrLvl.Items.Count) - 1
        Ui(Sub() App.cmbPwrTblPwrLvl.SelectedIndex = add)
        Wait(Submit(App.cmbPwrTblPwrLvl, "0.25"))
        Assert.Equal({25, 50}, {Word(1018), Word(1020)})
        Ui(Sub() App.cmbPwrTblPwrLvl.SelectedIndex = add + 1)
        Wait(Submit(App.cmbPwrTblPwrLvl, "1.5.0"))
        Assert.Equal({100, 150, 200}, {Word(1022), Word(1024), Word(1026)})
        For Each level As Integer In {3, 0}
            Ui(Sub() App.cmbPwrTblPwrLvl.SelectedIndex = level)
            Wait(Submit(App.cmbPwrTblPwrLvl, "0"))
        Next
        Assert.Equal({50, 100, 200, add + 1}, {Word(1018), Word(1020), Word(1022), Ui(Function() App.cmbPwrTblPwrLvl.Items.Count)})
    End Sub

    ''' <summary>The carrier detect calibration low point goes to the radio (*45).</summary>
    <Fact>
    Public Sub K3_CarrierDetectCalibration_SetsLowPoint()
        Wait(Submit(App.rtbCD_CAL_LOW, "-110.5"))
        Assert.Equal(&H10000 - 1105, Word(1166))
    End Sub

    ''' <summary>
    ''' A per-channel deviation (*20 with the value times 3) is set in the radio as custom (bit 7 at
    ''' the channel's flag address), and the program's data and table follow.
    ''' </summary>
    <Fact>
    Public Sub K4_PerChannelDeviation_IsSetAsCustom()
        Ui(Sub() App.cmbSelectChan2.SelectedIndex = 1)
        Wait(Submit(App.rtbDevCh2, "107"))
        Assert.Equal(&H80, Ram()(136 + 80 + 55) And &H80)
        Assert.Equal(321, Word(136 + 80 + 54) And &H3FF)
        Assert.Equal({"107", "128", "107"}, Ui(Function() {CStr(DTXP2_PCPS.Structures.currAlignmentData.DEVIATION(1, 0)),
            CStr(DTXP2_PCPS.Structures.currAlignmentData.CustDEV(1)), App.lblDevCh2.Text}))
    End Sub

    ''' <summary>A per-channel value outside the box's Tag range is refused and the radio is left alone.</summary>
    <Fact>
    Public Sub K5_PerChannelValueOutOfRange_IsRefused()
        Dim started As IAsyncResult = Submit(App.rtbDevCh2, "400")
        Assert.Contains("Value must be between 0 and 333", Answer())
        Wait(started)
        Assert.Equal(321, Word(136 + 80 + 54) And &H3FF)
        Assert.Equal("107", Ui(Function() App.rtbDevCh2.Text))
    End Sub

    ''' <summary>
    ''' A per-channel high power goes to the radio with *17, watts times 100 and the channel digit.
    ''' </summary>
    <Fact>
    Public Sub K6_PerChannelHighPower_IsSent()
        Wait(Submit(App.rtbPWRHCh2, "5.5"))
        Assert.Equal(550, Word(136 + 80 + 68))
        Assert.Equal({"38", "2"}, Ui(Function() {CStr(DTXP2_PCPS.Structures.currAlignmentData.PWRH(1, 0)), CStr(DTXP2_PCPS.Structures.currAlignmentData.PWRH(1, 1))}))
    End Sub

    ''' <summary>
    ''' Moving to a band edge lists the custom channel (diaIsCustAutoAlign); OK keeps it, so a new
    ''' edge value leaves that channel's deviation alone.
    ''' </summary>
    <Fact>
    Public Sub K7_EdgeAfterCustomChannel_KeepsCustomDeviation()
        Ui(Sub() App.cmbSelectChan2.SelectedIndex = 8)
        UiAsync(Sub() App.cmbSelectChan2.SelectedIndex = 10)
        Dim dia As DTXP2_PCPS.diaIsCustAutoAlign = Dialog(Of DTXP2_PCPS.diaIsCustAutoAlign)()
        Assert.Equal({"Channel 2 Deviation"}, Ui(Function() dia.clbChannels.Items.Cast(Of String)().ToArray()))
        Ui(Sub() Click(dia.OK_Button))
        WaitFor(Function() Ui(Function() App.cmbSelectChan2.SelectedIndex) = 10)
        Wait(Submit(App.rtbADEVH, "115"))
        Assert.Equal(321, Word(136 + 80 + 54) And &H3FF)
        Assert.Equal("107", Ui(Function() App.rtbDevCh2.Text))
        Ui(Sub() App.cmbSelectChan2.SelectedIndex = 8)
    End Sub

    ''' <summary>
    ''' A per-channel balance (*19) is set in the radio as custom (bit 7 at offset 53), and File >
    ''' Save File keeps that flag.
    ''' </summary>
    <Fact>
    Public Sub K8_PerChannelBalance_IsSetAsCustomAndSaved()
        Wait(Submit(App.rtbMODBALCh3, "120"))
        Assert.Equal({120, &H80}, {CInt(Ram()(136 + 160 + 52)), Ram()(136 + 160 + 53) And &H80})
        Dim lines() As String = SaveFile(Path.Combine(Work, "custom.cfg"))
        Assert.Equal(&H80, Convert.ToByte(lines(2).Substring((136 + 160 + 53) * 2, 2), 16) And &H80)
    End Sub

End Class
