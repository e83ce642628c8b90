' Drives a camera capture window built on ActiveX video, image, display, performance-counter and
' file-access controls. After a licence dialog, the user picks a video configuration file, the
' device is opened with it, and grabbed frames land in one shared image control that the display
' control draws. Single grabs come from the Grab button and continuous ones from a 100 ms timer
' loop. Both are timed by the counter and report failures through GetFvxVideo_ZenlaliaErrMsg. Grab
' and Freerun stay disabled until setVideoConfFile, the only caller of OpenDevice, has opened the
' device and sized the image. Zoom, A-scope mode and bitmap saving act only on the image and
' display controls.
Imports FVXCOMDISPLAYEXLib

''' <summary>
''' Main form. m_blnVideoOpened is True once OpenDevice succeeds, even if ChangeImageSize then fails,
''' and it gates CloseDevice, timer grabs and trigger changes.
''' </summary>
Public Class frmMain
    '-----------------------------------------------------
    '　カメラ取込用変数
    '-----------------------------------------------------
    Dim m_blnVideoOpened As Boolean '画像入力が行われたらTrue

    '-----------------------------------------------------
    '　ビデオ設定ファイル用変数
    '-----------------------------------------------------
    Dim m_strVideoConfFilePath As String '選択されたビデオ設定ファイル名保存用

#Region "初期処理"
    '-----------------------------------------------------
    '　Formロード
    '-----------------------------------------------------
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期設定
        m_blnVideoOpened = False
        ' Both capture buttons start disabled so nothing can call GrabSync before setVideoConfFile
        ' has opened the device and sized the image.
        btnGrab.Enabled = False
        btnFreerun.Enabled = False

        'ライセンス認証
        If frmLicence.ShowDialog() <> DialogResult.Yes Then
            'ライセンス認証できなければ終了
            End
        End If

        'ビデオ設定ファイルの設定→カメラ初期化処理呼び出し
        setVideoConfFile()
    End Sub

    '-----------------------------------------------------
    '　カメラの初期化
    '　ビデオ設定ファイル選択→カメラ初期化→ビデオ入力設定→画像初期化→表示初期化
    '-----------------------------------------------------
    Private Sub setVideoConfFile()
        'ビデオ設定ファイル選択フォームの表示(フォームはモーダルダイアログ表示なので、
        '閉じるとメイン(本フォーム)に戻ってくる)
        Dim frmSelectVideoConfFile As New frmSelectVideoConfFile
        ' The path is cleared before every dialog so that cancelling leaves it empty and skips
        ' re-initialisation; a device opened by an earlier selection then stays open with its old
        ' settings, buttons and trigger list.
        m_strVideoConfFilePath = "" 'ビデオ設定ファイルパス初期化
        If frmSelectVideoConfFile.ShowDialog() = DialogResult.OK Then
            'OKボタンでフォームを閉じた場合の処理
            '設定されたビデオ設定ファイルパスを保存
            m_strVideoConfFilePath = frmSelectVideoConfFile.strVideoConfFilePath
        End If

        'カメラの初期化設定処理
        Dim intErr As Integer
        ' Receives the capture type read back from the device after it is opened; it decides below
        ' whether the trigger combo is usable.
        Dim intCaptureType As Integer

        ' Any exception in this block is reported using the video control's last error code. The
        ' Finally part runs on success, failure and cancel alike, so the display is always
        ' recreated and redrawn with whatever the image control holds.
        Try
            'ビデオ設定ファイルパスが設定されていれば、カメラ初期化処理を行う
            If m_strVideoConfFilePath.Length <> 0 Then
                'OpenDevice実行済み(すでにカメラ初期化済み)の可能性があれば
                If m_blnVideoOpened Then
                    '入力デバイス(カメラ)をクローズする
                    AxFvxVideo_Zenlalia1.CloseDevice()
                End If
                '初期設定
                m_blnVideoOpened = False
                ' The buttons are disabled again before reopening and only re-enabled after
                ' ChangeImageSize returns, so if OpenDevice or ChangeImageSize throws they stay
                ' disabled.
                btnGrab.Enabled = False
                btnFreerun.Enabled = False
                'ビデオ設定ファイルファイル設定
                AxFvxVideo_Zenlalia1.VideoConfFile = m_strVideoConfFilePath
                '入力デバイス(カメラ)を初期化(オープン)
                AxFvxVideo_Zenlalia1.OpenDevice()
                'OpenDevice実行済みフラグをセット
                'OpenDeivce後にVideoConfFileを変更するとエラーになる
                m_blnVideoOpened = True
                'キャプチャーオブジェクトのサイズ設定
                AxFvxVideo_Zenlalia1.ChangeImageSize(AxFvxImage1.GetOcx())
                '画像入力ボタンを有効化
                btnGrab.Enabled = True
                btnFreerun.Enabled = True

                'comboboxTrigger Clear
                cmbTrigger.Items.Clear()

                '一時変数にトリガーモード格納
                cmbTrigger.Items.Add("ノーマル")
                ' Items are added in this order because cmbTrigger_SelectedIndexChanged passes
                ' SelectedIndex to SetTrigger unchanged: normal is 0, internal 1, external 2.
                cmbTrigger.Items.Add("内部トリガ(SW)")
                cmbTrigger.Items.Add("外部トリガ(Ext)")

                '初期値のインデックス(ノーマル)を設定
                cmbTrigger.SelectedIndex = 0

                ' Setting SelectedIndex to 0 above, from -1 after Clear, raises
                ' SelectedIndexChanged. Because the flag is already True, this calls
                ' SetTrigger(0), and an exception there lands in this method's Catch.
                AxFvxVideo_Zenlalia1.GetCaptureType(intCaptureType)
                ' When the device reports capture type 12, the combo is locked on the normal entry
                ' just selected; any other value lets the user choose a trigger.
                If intCaptureType = 12 Then
                    '静画像取込時は、トリガーは全てノーマル(Free Run)に設定するのため選択不可にて使用不可
                    cmbTrigger.Enabled = False
                Else
                    cmbTrigger.Enabled = True
                End If
            End If
        Catch
            ' The code shown is whatever the video control last recorded, so an exception raised
            ' elsewhere in the block is described by that code.
            AxFvxVideo_Zenlalia1.GetErrReport(intErr)
            MsgBox(GetFvxVideo_ZenlaliaErrMsg(intErr), MsgBoxStyle.Exclamation, "エラー")
        Finally
            'ディスプレイ初期化処理
            AxFvxDisplayEx1.CreateDisplay()
            '描画
            AxFvxDisplayEx1.DrawImage(AxFvxImage1.GetOcx())
        End Try
    End Sub

    '-----------------------------------------------------
    '　Form終了処理
    '-----------------------------------------------------
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a device opened through setVideoConfFile is closed; if nothing was ever opened,
        ' closing is skipped.
        If m_blnVideoOpened Then
            AxFvxVideo_Zenlalia1.CloseDevice()
        End If
    End Sub
#End Region

#Region "＊＊＊取り込み処理＊＊＊"
#Region "Grab"
    '-------------------------------------------------------------------------------
    '　Grabボタン押下
    '-------------------------------------------------------------------------------
    Private Sub btnGrab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrab.Click
        Dim intErr As Integer
        ' dblTime stays 0 when GrabSync throws before StopCount, so a failed grab shows 0.00ms.
        ' The format prints two decimals followed by a literal ms, e.g. 12.3456 becomes 12.35ms.
        Dim dblTime As Double

        'ボタン無効
        btnGrab.Enabled = False

        ' The button stays disabled while the synchronous GrabSync runs so a second click cannot
        ' start another grab. Finally re-enables it and redraws whatever the image control holds,
        ' on success or failure.
        Try
            'カウンタスタート
            AxFvxPerformanceCounter1.StartCount()
            '取り込み処理
            AxFvxVideo_Zenlalia1.GrabSync(AxFvxImage1.GetOcx())
            'カウンタ終了
            AxFvxPerformanceCounter1.StopCount(dblTime)
        Catch
            'エラーコード取得
            AxFvxVideo_Zenlalia1.GetErrReport(intErr)
            'エラーメッセージ表示
            MsgBox("取込エラー発生 " & GetFvxVideo_ZenlaliaErrMsg(intErr), MsgBoxStyle.Information, "エラー")
        Finally
            '描画
            AxFvxDisplayEx1.DrawImage(AxFvxImage1.GetOcx())
            '時間表示
            txtGrabTime.Text = dblTime.ToString("0.00ms")
            'ボタン有効
            btnGrab.Enabled = True
        End Try
    End Sub

    '-----------------------------------------------------
    '　ZenlaliaVideoのエラーコードから詳しいエラーメッセージを取得する
    '-----------------------------------------------------
    Private Function GetFvxVideo_ZenlaliaErrMsg(ByVal intErr As Integer) As String
        ' The case values are the hex forms of the codes in the trailing comments. The result is
        ' returned by assigning to the function name, and any code not listed yields 不明なエラー.
        Select Case intErr
            Case &H2711    '10001
                GetFvxVideo_ZenlaliaErrMsg = "エラーです。"
            Case &H2712    '10002
                GetFvxVideo_ZenlaliaErrMsg = "このメソットはサポートされていません。"
            Case &H2715    '10005
                GetFvxVideo_ZenlaliaErrMsg = "パラメータが不正です。"
            Case &H2716    '10006
                GetFvxVideo_ZenlaliaErrMsg = "インターフェイスが不正です。"
            Case &H2717    '10007
                GetFvxVideo_ZenlaliaErrMsg = "ボードのディップスイッチが間違っています。"
            Case &H271A    '10010
                GetFvxVideo_ZenlaliaErrMsg = "メモリの確保に失敗しました。"
            Case &H2724    '10020
                GetFvxVideo_ZenlaliaErrMsg = "デバイスのオープンに失敗しました。"
            Case &H2725    '10021
                GetFvxVideo_ZenlaliaErrMsg = "デバイスが既にオープンされています。"
            Case &H2726    '10022
                GetFvxVideo_ZenlaliaErrMsg = "デバイスがオープンされていません。"
            Case &H272E    '10030
                GetFvxVideo_ZenlaliaErrMsg = "キャプチャがオープンされていません。"
            Case &H2731    '10033
                GetFvxVideo_ZenlaliaErrMsg = "デバイスのクローズに失敗しました。"
            Case &H2733    '10035
                GetFvxVideo_ZenlaliaErrMsg = "自己補正に失敗しました。"
            Case &H2735    '10037
                GetFvxVideo_ZenlaliaErrMsg = "AccessLockが掛かっています。"
            Case &H2738    '10040
                GetFvxVideo_ZenlaliaErrMsg = "画像入力に失敗しました。"
            Case &H2739    '10041
                GetFvxVideo_ZenlaliaErrMsg = "タイムアウトが発生しました。"
            Case &H273A    '10042
                GetFvxVideo_ZenlaliaErrMsg = "画像情報がカメラと一致しません。"
            Case &H273B    '10043
                GetFvxVideo_ZenlaliaErrMsg = "画像入力中のため設定変更できません。"
            Case &H2742    '10050
                GetFvxVideo_ZenlaliaErrMsg = "ビデオ入力チャンネルの変更に失敗しました。"
            Case &H2756    '10070
                GetFvxVideo_ZenlaliaErrMsg = "カメラ同期信号の設定に失敗しました。"
            Case &H2758    '10072
                GetFvxVideo_ZenlaliaErrMsg = "カメラ入力モードの設定に失敗しました。"
            Case &H275A    '10074
                GetFvxVideo_ZenlaliaErrMsg = "トリガの設定に失敗しました。"
            Case &H2760    '10080
                GetFvxVideo_ZenlaliaErrMsg = "パラメータファイルが見つかりません。"
            Case &H2761    '10081
                GetFvxVideo_ZenlaliaErrMsg = "ファイルパスがセットされていないか、またはパスの文字数が長すぎます"
            Case Else
                GetFvxVideo_ZenlaliaErrMsg = "不明なエラー"
        End Select
    End Function
#End Region

#Region "Freerun"
    '-------------------------------------------------------------------------------
    '　フリーランモードフラグ (Freerun:Normal grab" Stop"stop)
    '-------------------------------------------------------------------------------
    Private m_bIsFreerun As Boolean


    '-------------------------------------------------------------------------------
    '　Freerunボタン押下
    '-------------------------------------------------------------------------------
    Private Sub btnFreerun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreerun.Click
        ' One button both starts and stops the loop. Stopping disables the timer and frees Grab;
        ' starting sets a 100 ms interval and locks Grab so single grabs cannot overlap timer
        ' grabs. The flag is flipped after either branch.
        If m_bIsFreerun Then
            'タイマを無効化
            Timer1.Enabled = False
            'ボタン有効化
            btnGrab.Enabled = True
            'ボタン文字列"stop"->"Freerun"
            btnFreerun.Text = "Freerun"
        Else
            'インタバル設定(100msec)
            Timer1.Interval = 100
            'タイマスタート
            Timer1.Start()
            'ボタン無効化
            btnGrab.Enabled = False
            'ボタン文字列変更"Freerun"->"stop"
            btnFreerun.Text = "Stop"
        End If
        'フリーラン中のフラグ (Freerun中:true Normal中:false)
        m_bIsFreerun = Not m_bIsFreerun
        ' Pending window messages are processed at once so the new button text and states take
        ' effect immediately.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    '-------------------------------------------------------------------------------
    'タイマメソッド
    '-------------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'タイマストップ
        Timer1.Stop()
        '取込処理
        Dim intErr As Integer
        Dim dblTime As Double
        ' The timer was stopped on entry so no tick can fire again while GrabSync blocks or the
        ' error box is open. It restarts only after a grab finishes, so frames come about every
        ' grab time plus 100 ms; a 30 ms grab gives roughly one frame per 130 ms.
        Try
            '入力デバイス(カメラ)が開かれていれば取込処理実施
            If m_blnVideoOpened Then
                'カウンタスタート
                AxFvxPerformanceCounter1.StartCount()
                '画像取り込み
                AxFvxVideo_Zenlalia1.GrabSync(AxFvxImage1.GetOcx())
                'カウンタ終了
                AxFvxPerformanceCounter1.StopCount(dblTime)
            End If
            ' The timer restarts even when no device is open, so the loop keeps ticking and
            ' redrawing. On an exception, the Catch instead resets the timer, buttons and flag
            ' exactly as the Stop button does, ending the loop.
            Timer1.Enabled = True
        Catch
            'エラーコード取得
            AxFvxVideo_Zenlalia1.GetErrReport(intErr)
            'エラーメッセージ表示
            MsgBox("取込エラー発生 " & GetFvxVideo_ZenlaliaErrMsg(intErr), MsgBoxStyle.Exclamation, "エラー")
            'タイマ無効
            Timer1.Enabled = False
            'ボタン有効化
            btnGrab.Enabled = True
            'ボタン文字列設定
            btnFreerun.Text = "Freerun"
            'フラグ設定
            m_bIsFreerun = False
        Finally
            '描画
            AxFvxDisplayEx1.DrawImage(AxFvxImage1.GetOcx())
            '時間表示
            txtGrabTime.Text = dblTime.ToString("0.00ms")
        End Try
    End Sub
#End Region
#End Region

#Region "＊＊＊該当カメラのモードに応じて設定を行う＊＊＊"
#Region "トリガー選択"
    '-----------------------------------------------------
    '　トリガ選択 → トリガ設定
    '-----------------------------------------------------
    Private Sub cmbTrigger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTrigger.SelectedIndexChanged
        ' After a failed reopen the combo keeps its old items but the flag is False, so selections
        ' then reach no device. When open, the index goes to SetTrigger unchanged, matching the
        ' item order built in setVideoConfFile.
        If m_blnVideoOpened Then
            AxFvxVideo_Zenlalia1.SetTrigger(cmbTrigger.SelectedIndex)
        End If
    End Sub
#End Region
#End Region

#Region "＊＊＊表示に関する機能＊＊＊"
#Region "表示サイズ変更"
    '-----------------------------------------------------
    '　表示サイズ変更　ボタン押下
    '-----------------------------------------------------
    Private Sub btnDispPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispPlus.Click
        ' Each click adds 0.1 and the button is disabled once the value passes 4.0, so the last
        ' step may land slightly above it, e.g. 3.95 becomes 4.05. Any step up leaves room to zoom
        ' out, hence minus is re-enabled.
        AxFvxDisplayEx1.Magnification = AxFvxDisplayEx1.Magnification + 0.1
        If AxFvxDisplayEx1.Magnification > 4.0 Then
            btnDispPlus.Enabled = False
        Else
            btnDispPlus.Enabled = True
        End If
        btnDispMinus.Enabled = True
    End Sub

    '-----------------------------------------------------
    '　表示サイズ変更　ボタン押下
    '-----------------------------------------------------
    Private Sub btnDispMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispMinus.Click
        ' Mirror of the plus button. Minus is disabled once the value drops below 0.5, e.g. 0.55
        ' becomes 0.45, and plus is re-enabled.
        AxFvxDisplayEx1.Magnification = AxFvxDisplayEx1.Magnification - 0.1
        If AxFvxDisplayEx1.Magnification < 0.5 Then
            btnDispMinus.Enabled = False
        Else
            btnDispMinus.Enabled = True
        End If
        btnDispPlus.Enabled = True
    End Sub

    '-----------------------------------------------------
    '　表示サイズ変更　ボタン押下
    '-----------------------------------------------------
    Private Sub btnDisp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisp1.Click
        ' 1.0 lies inside both limits, so both buttons are enabled.
        AxFvxDisplayEx1.Magnification = 1.0
        btnDispPlus.Enabled = True
        btnDispMinus.Enabled = True
    End Sub

    '-----------------------------------------------------
    '　表示サイズ自動　ボタン押下
    '-----------------------------------------------------
    Private Sub btnDispFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispFull.Click
        ' The smaller of the width and height ratios makes the whole image fit. For example, a
        ' 640x480 display and a 1280x720 image give 0.5 and 0.667, so 0.5 is used.
        Dim dblXmag As Double
        Dim dblYmag As Double
        '表示サイズ自動
        dblXmag = AxFvxDisplayEx1.Size.Width / AxFvxImage1.ImageWidth
        dblYmag = AxFvxDisplayEx1.Size.Height / AxFvxImage1.ImageHeight
        If dblXmag < dblYmag Then
            AxFvxDisplayEx1.Magnification = dblXmag
        Else
            AxFvxDisplayEx1.Magnification = dblYmag
        End If
        ' Both buttons are enabled even if the fitted value lies outside 0.5 to 4.0; the limits
        ' only apply after the next plus or minus click.
        btnDispPlus.Enabled = True
        btnDispMinus.Enabled = True
    End Sub
#End Region

#Region "Adjust Scope"
    '-------------------------------------------------------------------------------
    ' Adjust Scope　クリック
    '-------------------------------------------------------------------------------
    Private Sub chkAScope_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAScope.CheckedChanged
        ' The checkbox state maps directly onto ASCOPE_ON or ASCOPE_OFF on the display control.
        If chkAScope.Checked Then
            AxFvxDisplayEx1.AScopeMode = DISPLAYEX_ASCOPE_MODE.ASCOPE_ON
        Else
            AxFvxDisplayEx1.AScopeMode = DISPLAYEX_ASCOPE_MODE.ASCOPE_OFF
        End If
    End Sub
#End Region
#End Region

#Region "＊＊＊その他＊＊＊"
#Region "設定ファイル再選択"
    '-----------------------------------------------------
    '　設定ファイル再選択
    '-----------------------------------------------------
    Private Sub btnResetVideoConfFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetVideoConfFile.Click
        ' A running freerun loop is stopped first, with the same state reset as the Stop button,
        ' so no timer grab runs while setVideoConfFile closes and reopens the device.
        If m_bIsFreerun Then
            'タイマを無効化
            Timer1.Enabled = False
            'ボタン有効化
            btnGrab.Enabled = True
            'ボタン文字列"stop"->"Freerun"
            btnFreerun.Text = "Freerun"
            'フラグ初期化
            m_bIsFreerun = False
        End If

        ' The whole selection-and-open sequence runs again; cancelling it leaves the current
        ' device open and the display redrawn.
        setVideoConfFile()

    End Sub
#End Region

#Region "画像ファイル保存（ボタン押下）"
    '-------------------------------------------------------------------------------
    'ボタン押下時処理
    '-------------------------------------------------------------------------------
    Private Sub btnSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveImage.Click
        Dim intErr As Integer

        'ファイル保存ダイアログの生成
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' The dialog opens in the program's folder and lists only bitmap files.
        SaveFileDialog1.Filter = "bitmap file(*.bmp)|*.bmp"
        SaveFileDialog1.DefaultExt = "*.bmp"

        'キャンセルならメソッドを抜ける
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' An OK result with an empty file name is treated like a cancel, so SaveBitmap never
        ' receives an empty path.
        If SaveFileDialog1.FileName.Length <= 0 Then Exit Sub

        'FileAccessオブジェクトのプロパティにパスをセット
        AxFvxFileAccess1.FilePath = SaveFileDialog1.FileName

        'ビットマップファイルの保存
        Try
            ' The error code is read from the file-access control and shown as a number, because
            ' GetFvxVideo_ZenlaliaErrMsg maps only video-control codes.
            AxFvxFileAccess1.SaveBitmap(AxFvxImage1.GetOcx())
        Catch
            AxFvxFileAccess1.GetErrReport(intErr)
            MsgBox("保存に失敗しました。(ErrCode=" &
                    intErr.ToString & ")",
                    MsgBoxStyle.Exclamation, "保存失敗")
        End Try
    End Sub
#End Region
#End Region

End Class
