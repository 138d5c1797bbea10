<Collection("App")>
Public Class F_FrequencyTests

    ''' <summary>The TX and RX digits of channel c (0-7) in the stand-in's RAM.</summary>
    Friend Shared Function Channel(c As Integer) As String
        Return System.Text.Encoding.ASCII.GetString(Ram(), 136 + 80 * c, 18)
    End Function

    ''' <summary>A frequency typed in a box is put on the nearest step, sent with *09 and shown in the summary.</summary>
    <Fact>
    Public Sub F1_EnterFrequency_RoundsToStepWritesChannelAndSummary()
        Wait(Submit(App.rtbTXFreq_2, "453.0062"))
        Assert.Equal("453006250457500000", Channel(1))
        Assert.Equal({"453.006250", "453.006250"}, Ui(Function() {App.rtbTXFreq_2.Text, App.lblTXFreq_2.Text}))
        Assert.Contains("TX:   453.006250 MHz", Ui(Function() CStr(App.cmbSelectChan.Items(1))))
    End Sub

    ''' <summary>Out of band the program warns; Cancel keeps the old frequency in the box and the radio.</summary>
    <Fact>
    Public Sub F2_OutOfBand_WarnsAndCancelKeepsOldFrequency()
        Dim r As IAsyncResult = Submit(App.rtbRXFreq_3, "480")
        Assert.Contains("out of band", Answer("Cancel"))
        Wait(r)
        Assert.Equal("455.006250", Ui(Function() App.rtbRXFreq_3.Text))
        Assert.Equal("455006250455006250", Channel(2))
    End Sub

    ''' <summary>Right-click Copy on one box and Paste on another writes that frequency to the other channel; Delete clears the box.</summary>
    <Fact>
    Public Sub F3_CopyPasteDelete_PasteWritesChannel()
        Ui(Sub()
               App.rtbTXFreq_1.Focus()
               Click(App.tsmFreqCopy)
               App.rtbRXFreq_4.Focus()
               Click(App.tmsFreqPaste)
           End Sub)
        Assert.Equal("457500000453125000", Channel(3))
        Ui(Sub()
               App.rtbTXFreq_5.Focus()
               Click(App.tmsFreqDelete)
           End Sub)
        Assert.Equal({"", "453.125000", "True"}, Ui(Function() {App.rtbTXFreq_5.Text, App.lblRXFreq_4.Text, CStr(App.rtbTXFreq_5.Focused)}))
        Ui(Sub() App.rtbRXFreq_5.Focus())
        Assert.Equal("460.000000", Ui(Function() App.rtbTXFreq_5.Text))
    End Sub

End Class
