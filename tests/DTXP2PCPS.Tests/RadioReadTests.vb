<Collection("App")>
Public Class N_ReadRadioTests

    ''' <summary>
    ''' The Read button resets the radio, reads its model and image, and refills every tab; the
    ''' radio holds only its first power level, and the level list ends on its placeholder.
    ''' </summary>
    <Fact>
    Public Sub N1_ReadRadio_RefillsEveryTabFromTheRadio()
        Assert.Equal("453.125000", Ui(Function() App.rtbTXFreq_1.Text))
        Dim levels As Integer = Ui(Function() App.cmbPwrTblPwrLvl.Items.Count) - 1
        For Each command As String In {"*00", "*02" & (1018 + 2).ToString("X4") & New String("0"c, 4 * (levels - 1)), "*04"}
            Ui(Sub() DTXP2_PCPS.Comm.SendCmd(command & vbCr, 3))
        Next
        Ui(Sub() Click(App.cmdReadRadio))
        Assert.Equal({2, 1}, Ui(Function() {App.cmbPwrTblPwrLvl.Items.Count, App.cmbPwrTblPwrLvl.SelectedIndex}))
        Assert.Equal({"451.000000", "468.750000", "60", "1.250", "2.50", "64", "-80.0", "100", "121", "6", "100", "136",
                      "-120.0", "DTX-460-GBN6D", "24060460", "451.000000", "0"},
                     Ui(Function() {App.rtbTXFreq_1.Text, App.rtbRXFreq_8.Text, App.rtbTXTimeOut.Text, App.rtbTXGN.Text,
                                    App.rtbRXGN.Text, App.rtbAudPAGN.Text, App.rtbHiSq.Text, App.rtbDevCh1.Text, App.rtbMODBALCh1.Text,
                                    App.rtbPWRHCh1.Text, App.rtbADEVL.Text, App.rtbABALH.Text, App.rtbCD_CAL_LOW.Text,
                                    App.lblModel2.Text, App.lblSN2.Text, App.lblTXFreq_1.Text, CStr(DTXP2_PCPS.Globals.ChangesMade)}))
    End Sub

    ''' <summary>A VHF radio, once read, takes the 3.125/2.5 kHz steps (150.0031 goes to 150.003125, not to 150.000000).</summary>
    <Fact>
    Public Sub N2_ReadVhfRadio_RoundsToVhfStep()
        StartRadio(vhf:=True)
        Ui(Sub()
               DTXP2_PCPS.Comm.SetSerialPort()
               Click(App.cmdReadRadio)
           End Sub)
        Wait(Submit(App.rtbTXFreq_1, "150.0031"))
        Assert.Equal("150.003125", Ui(Function() App.rtbTXFreq_1.Text))
        Assert.Equal("150003125155500000", F_FrequencyTests.Channel(0))
        StartRadio()
        Ui(Sub()
               DTXP2_PCPS.Comm.SetSerialPort()
               Click(App.cmdReadRadio)
           End Sub)
    End Sub

End Class
