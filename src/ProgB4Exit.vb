''' <summary>
''' Dialog whose two buttons close it and report OK or Cancel through DialogResult, so the caller
''' can decide how to proceed.
''' </summary>
Public Class ProgB4Exit

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

End Class
