<Collection("App")>
Public Class D_ReadRadioTests

    ''' <summary>J10: the Read button resets the radio, reads its model and image, and refills every tab.</summary>
    <Fact>
    Public Sub D1_ReadRadio_RefillsEveryTabFromTheRadio()
        Assert.Equal("453.125000", Ui(Function() App.rtbTXFreq_1.Text))
        Ui(Sub() Click(App.cmdReadRadio))
        Assert.Equal({"451.000000", "468.750000", "60", "1.250", "2.50", "64", "-80.0", "100", "121", "6", "100", "136",
                      "-120.0", "DTX-460-GBN6D", "24060460", "451.000000", "0"},
                     Ui(Function() {App.rtbTXFreq_1.Text, App.rtbRXFreq_8.Text, App.rtbTXTimeOut.Text, App.rtbTXGN.Text,
                                    App.rtbRXGN.Text, App.rtbAudPAGN.Text, App.rtbHiSq.Text, App.rtbDevCh1.Text, App.rtbMODBALCh1.Text,
                                    App.rtbPWRHCh1.Text, App.rtbADEVL.Text, App.rtbABALH.Text, App.rtbCD_CAL_LOW.Text,
                                    App.lblModel2.Text, App.lblSN2.Text, App.lblTXFreq_1.Text, CStr(DTXP2_PCPS.Globals.ChangesMade)}))
    End Sub

End Class
