''' <summary>
''' Dialog that closes itself and reports the button pressed through DialogResult: OK for the
''' save-configuration button, Yes for the exit button and Cancel for the cancel button.
''' </summary>
Public Class frmNormExit

    Private Sub cmdSaveCfg_Click(sender As System.Object, e As System.EventArgs) Handles cmdSaveCfg.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        DialogResult = Windows.Forms.DialogResult.Yes
        Close()

    End Sub
End Class
