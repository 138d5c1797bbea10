''' <summary>
''' Checks terminal mode in the shared running program: the menu item swaps the tab control for the
''' terminal box and starts the timer, each typed key goes out, and the radio's reply shows in the
''' box.
''' </summary>
<Collection("App")>
Public Class E_TerminalTests

    ''' <summary>Radio > Terminal Mode sends typed commands and shows the replies, then toggles back.</summary>
    <Fact>
    Public Sub E1_TerminalMode_SendsTypedCommandAndShowsReply()
        Ui(Sub() Click(App.TerminalModeToolStripMenuItem))
        Assert.Equal({True, False, True}, Ui(Function() {App.gbterminal.Visible, App.tcMain.Visible, App.Timer1.Enabled}))
        ' Each character, including the closing carriage return, is raised as its own key press,
        ' as typing would send it.
        For Each c As Char In "*05 004E" & vbCr
            Ui(Sub() Raise(App.rtbTerminal, "OnKeyPress", New KeyPressEventArgs(c)))
        Next
        ' The expected text has no space in the command, and the reply follows on a new line.
        Assert.Contains("*05004E" & vbCr & vbCrLf & "4734", Ui(Function() App.rtbTerminal.Text))
        Ui(Sub() Click(App.TerminalModeToolStripMenuItem))
        Assert.Equal({False, True, False}, Ui(Function() {App.gbterminal.Visible, App.tcMain.Visible, App.Timer1.Enabled}))
    End Sub

End Class
