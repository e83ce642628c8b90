''' <summary>
''' Video settings file dialog. strVideoConfFilePath is set only by OK; the path is not checked
''' here, because the video control reports a missing file or a bad path when frmMain opens it.
''' </summary>
Public Class frmSelectVideoConfFile
    '-----------------------------------------------------
    '　選択されたビデオ設定ファイルパス(OKで閉じた時に設定)
    '-----------------------------------------------------
    Public strVideoConfFilePath As String = ""

#Region "ファイル選択"
    '-----------------------------------------------------
    '　参照ボタン押下
    '-----------------------------------------------------
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        'ファイル選択ダイアログの設定
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "video setting file(*.txt)|*.txt|all files(*.*)|*.*"

        '選択されたファイルのパスを表示
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtVideoConfFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    '-----------------------------------------------------
    '　OKボタン押下
    '-----------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        strVideoConfFilePath = txtVideoConfFilePath.Text
        Me.DialogResult = DialogResult.OK
    End Sub
#End Region

End Class
