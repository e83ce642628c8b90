''' <summary>
''' Licence dialog. Only the licence server's yes returns DialogResult.Yes; frmMain_Load ends the
''' program on any other result.
''' </summary>
Public Class frmLicence

#Region "ライセンス認証"
    '-----------------------------------------------------
    '　認証ボタン押下
    '-----------------------------------------------------
    Private Sub btnAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuth.Click
        'ライセンスキーが未入力ならダイアログを閉じずに入力を促す
        If txtLicenceKey.Text.Length = 0 Then
            MsgBox("ライセンスキーを入力してください。", MsgBoxStyle.Exclamation, "ライセンス認証")
            Exit Sub
        End If

        'ライセンスサーバーに問い合わせ
        If Licence.LicenceServer.Authenticate(txtLicenceKey.Text) Then
            Me.DialogResult = DialogResult.Yes
        Else
            MsgBox("ライセンス認証に失敗しました。", MsgBoxStyle.Exclamation, "ライセンス認証")
            Me.DialogResult = DialogResult.No
        End If
    End Sub
#End Region

End Class
