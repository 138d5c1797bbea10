<Collection("App")>
Public Class Y_QuitTests

    ''' <summary>
    ''' File > Quit with unsaved changes asks first (ProgB4Exit); OK commits them with *04, then
    ''' frmNormExit's Cancel keeps the window.
    ''' </summary>
    <Fact>
    Public Sub Y1_QuitWithChanges_CommitsThenCancelKeepsWindow()
        Wait(Submit(App.rtbPWRHCh3, "4"))
        Assert.NotEqual(400, Eeprom()(136 + 160 + 68) + Eeprom()(136 + 160 + 69) * 256)
        UiAsync(Sub() Click(App.QuitToolStripMenuItem))
        Ui(Sub() Click(Dialog(Of DTXP2_PCPS.ProgB4Exit)().OK_Button))
        WaitFor(Function() Eeprom()(136 + 160 + 68) + Eeprom()(136 + 160 + 69) * 256 = 400)
        Ui(Sub() Click(Dialog(Of DTXP2_PCPS.frmNormExit)().Cancel_Button))
        WaitFor(Function() Not Application.OpenForms.OfType(Of DTXP2_PCPS.frmNormExit)().Any(Function(f) f.Visible))
        Assert.Equal({True, True}, Ui(Function() {App.Visible, App.SerialPort1.IsOpen}))
    End Sub

End Class
