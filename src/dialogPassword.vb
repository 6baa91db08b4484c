Public Class dialogPassword

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        frmMain.strPassword = txtPassword.Text
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cleared so a password from an earlier confirmed prompt is not reused after cancelling.
        frmMain.strPassword = ""
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
