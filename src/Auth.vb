''' <summary>
''' Dialog for a PIN-based OAuth sign-in through Main.tw: one button opens the authorization link in
''' the default browser, registration checks the typed PIN and copies the token pair into Main
''' before fileSave, and cancel closes only when a token is present.
''' </summary>
Public Class Auth

    Private Sub btnOAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOAuth.Click
        Call System.Diagnostics.Process.Start(Main.tw.GetAuthorizationLink("YOUR_CONSUMER_KEY", "YOUR_CONSUMER_SECRET"))
    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        If Main.tw.ValidatePIN(txtPIN.Text) = True Then
            Main.twOAuthToken = My.Forms.Main.tw.OAuth_Token
            Main.twOAuthTokenSecret = My.Forms.Main.tw.OAuth_TokenSecret
            MessageBox.Show("暗証番号の認証に成功")
            My.Forms.Main.fileSave()
            Me.Close()
        Else
            MessageBox.Show("暗証番号の認証に失敗")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Reloading first lets cancel close if a token was already saved; an empty token keeps the
        ' dialog open.
        My.Forms.Main.fileLoad()
        If My.Forms.Main.twOAuthToken = "" Then
            MsgBox("OAuth認証を完了させてください。", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Me.Close()
    End Sub
End Class
