''' <summary>
''' Lets an action go ahead only when the typed password equals StoredPW, which it then copies into
''' LastPW. Cancel closes the dialog with DialogResult.Cancel.
''' </summary>
Public Class diaPassword

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If txtPW.Text = StoredPW Then
            LastPW = txtPW.Text
            DialogResult = DialogResult.OK
        Else
            Beep()
            MsgBox("The Password is incorrect!", MsgBoxStyle.Critical, "Bad Password!")
            ' Leaving before Close keeps the dialog open for another attempt.
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Show()
        txtPW.Focus()
    End Sub

End Class
