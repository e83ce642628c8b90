Imports System.Reflection
Imports System.Runtime.InteropServices
Imports FVXCOMDISPLAYEXLib

''' <summary>
''' One test a job of frmMain and its libraries, behind the licence step, then the rules they rest on.
''' </summary>
Public Class Tests

    '-----------------------------------------------------
    '　ライセンス認証
    '-----------------------------------------------------
    Public Shared Sub Licence_EmptyKeyIsRefusedAndTheServerRefusesAKey()
        Dim licence As New frmLicence
        ' ShowDialog blocks until the dialog closes, so every answer is queued before it opens.
        ' The harness timer gives each visible form to the head of the queue only, so the four
        ' answers run strictly in order: the empty-key click, its message box, the second click
        ' and its message box.
        Answer(Of frmLicence)(Sub(f) f.btnAuth.PerformClick())
        AnswerMessage()
        Answer(Of frmLicence)(Sub(f)
                                  ' btnAuth_Click leaves by Exit Sub on an empty key without
                                  ' setting DialogResult, so the dialog must still be showing when
                                  ' this answer runs.
                                  Check(f.Visible, "the dialog closed on an empty key")
                                  f.txtLicenceKey.Text = "ABCD-1234"
                                  ' The server is expected to refuse this key, so the click shows
                                  ' the failure box and sets DialogResult.No, which ends
                                  ' ShowDialog.
                                  f.btnAuth.PerformClick()
                              End Sub)
        AnswerMessage()
        Dim result As DialogResult = licence.ShowDialog()
        ' Messages holds box texts in the order the boxes were closed, so index 0 is the empty-key
        ' box and index 1 is the refusal.
        CheckEqual("ライセンスキーを入力してください。", Messages(0), "empty key")
        CheckEqual("ライセンス認証に失敗しました。", Messages(1), "refused key")
        CheckEqual(DialogResult.No, result, "result")
    End Sub

    '-----------------------------------------------------
    '　ビデオ設定ファイル選択
    '-----------------------------------------------------
    Public Shared Sub VideoConfFile_BrowsingToTheAreaCameraFileOpensTheCamera()
        ' MainBehindLicence skips Load, so no licence dialog appears and no answer is needed for
        ' it.
        Dim main As MainBehindLicence = ShowMain()
        ' The three answers follow the nesting of the modal dialogs: browse in the settings
        ' dialog, fill in the file dialog it opens, then press OK back in the settings dialog.
        Answer(Of frmSelectVideoConfFile)(Sub(f) f.btnBrowse.PerformClick())
        AnswerFileDialog(SampleFile("AreaCamera.txt"), "Open")
        ' The ready check holds OK back until btnBrowse_Click has copied the chosen file name into
        ' the text box. Without it, OK could pass an empty path.
        Answer(Of frmSelectVideoConfFile)(Sub(f) f.btnOK.PerformClick(), Function(f) f.txtVideoConfFilePath.Text <> "")
        ' The click opens the settings dialog modally and the queued answers run inside it, so the
        ' camera is already open when PerformClick returns.
        main.btnResetVideoConfFile.PerformClick()
        Check(main.btnGrab.Enabled AndAlso main.btnFreerun.Enabled, "Grab and Freerun enabled")
        ' The list order sets the trigger value: index 0, the first item, is what GetTrigger
        ' reports below.
        CheckEqual("ノーマル,内部トリガ(SW),外部トリガ(Ext)", String.Join(",", main.cmbTrigger.Items.Cast(Of String)()), "trigger modes")
        Check(main.cmbTrigger.Enabled, "trigger list enabled")
        Dim trigger As Integer = -1
        main.AxFvxVideo_Zenlalia1.GetTrigger(trigger)
        CheckEqual(0, trigger, "trigger sent")
        ' The area camera file gives a 640 x 480 image, and the Full and Save tests below rely on
        ' the same size.
        CheckEqual(640, main.AxFvxImage1.ImageWidth, "image width")
        CheckEqual(480, main.AxFvxImage1.ImageHeight, "image height")
    End Sub

    ''' <summary>
    ''' The still image file still allows Grab but leaves the trigger list disabled, and its image
    ''' is 1024 wide.
    ''' </summary>
    Public Shared Sub VideoConfFile_TheStillImageFileDisablesTheTriggerList()
        Dim main As MainBehindLicence = ShowMain()
        AnswerVideoConfFile(SampleFile("StillCamera.txt"))
        main.btnResetVideoConfFile.PerformClick()
        Check(main.btnGrab.Enabled, "Grab enabled")
        Check(Not main.cmbTrigger.Enabled, "trigger list disabled")
        CheckEqual(1024, main.AxFvxImage1.ImageWidth, "image width")
    End Sub

    Public Shared Sub VideoConfFile_CancelKeepsTheOpenCamera()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        ' No message box is expected here, so none is queued. A box that did open would stay open
        ' and stop PerformClick from returning.
        Answer(Of frmSelectVideoConfFile)(Sub(f) f.btnCancel.PerformClick())
        main.btnResetVideoConfFile.PerformClick()
        main.btnGrab.PerformClick()
        CheckEqual(0, Messages.Count, "messages")
        Check(main.btnGrab.Enabled AndAlso main.btnFreerun.Enabled, "Grab and Freerun enabled")
    End Sub

    ' A failed open after a good one leaves the flag cleared, so grabbing stays disabled and closing
    ' the form does not close the device again.
    Public Shared Sub VideoConfFile_AMissingFileShowsTheTableMessageAndClearsTheCamera()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        ' frmSelectVideoConfFile does not check the path, so the missing file is reported through
        ' the error table when frmMain opens it.
        AnswerVideoConfFile(SampleFile("NoSuchFile.txt"))
        AnswerMessage()
        main.btnResetVideoConfFile.PerformClick()
        ' Single also fails if more than one box was shown.
        CheckEqual("パラメータファイルが見つかりません。", Messages.Single(), "message")
        Check(Not main.btnGrab.Enabled AndAlso Not main.btnFreerun.Enabled, "Grab and Freerun disabled")
        main.Close()
    End Sub

    ' A device that opens but whose image can't be sized still counts as open, so closing the form
    ' closes it.
    Public Shared Sub VideoConfFile_AFailedImageSizeKeepsTheDeviceClosable()
        ' A unique name in the temp folder keeps this file apart from any other file.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        ' The width and height are too large for the image to be allocated, which should give the
        ' allocation failure message checked below while the device itself opens.
        IO.File.WriteAllLines(path, {"Width=50000", "Height=50000", "CaptureType=1"})
        Dim main As MainBehindLicence = ShowMain()
        ' The control is taken before Close so it can still be probed after the form has closed.
        Dim video As AxTalvoRa.AxFvxVideo_Zenlalia = main.AxFvxVideo_Zenlalia1
        AnswerVideoConfFile(path)
        AnswerMessage()
        main.btnResetVideoConfFile.PerformClick()
        CheckEqual("メモリの確保に失敗しました。", Messages.Single(), "message")
        main.Close()
        ' CloseDeviceErr gives 10022 only if the device was already closed, which proves the form
        ' closed it.
        CheckEqual(10022, CloseDeviceErr(video), "the device was closed with the form")
        IO.File.Delete(path)
    End Sub

    '-----------------------------------------------------
    '　Grab
    '-----------------------------------------------------
    Public Shared Sub Grab_DrawsANewFrameAndShowsItsTime()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        ' SamePicture compares every 7th pixel in each direction. Before against first proves a
        ' frame was drawn, and first against second proves each grab brings a new frame.
        Dim before As Bitmap = Picture(main.AxFvxDisplayEx1)
        main.btnGrab.PerformClick()
        Dim first As Bitmap = Picture(main.AxFvxDisplayEx1)
        main.btnGrab.PerformClick()
        Dim second As Bitmap = Picture(main.AxFvxDisplayEx1)
        Check(Not SamePicture(before, first), "the first frame is drawn")
        Check(Not SamePicture(first, second), "the second frame differs")
        ' The time must be digits, a point, two decimals and "ms", for example "12.34ms".
        Check(Text.RegularExpressions.Regex.IsMatch(main.txtGrabTime.Text, "^\d+\.\d\dms$"), "time shown: " & main.txtGrabTime.Text)
        Check(main.btnGrab.Enabled, "Grab enabled again")
    End Sub

    Public Shared Sub Grab_AnErrorShowsItsMessage()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        ' Index 2 selects the external trigger. No trigger arrives, so the grab times out.
        main.cmbTrigger.SelectedIndex = 2
        AnswerMessage()
        main.btnGrab.PerformClick()
        CheckEqual("取込エラー発生 タイムアウトが発生しました。", Messages.Single(), "message")
        ' On an error the time field shows zero in the same format, "0.00ms".
        CheckEqual("0.00ms", main.txtGrabTime.Text, "time")
        Check(main.btnGrab.Enabled, "Grab enabled again")
    End Sub

    '-----------------------------------------------------
    '　Freerun
    '-----------------------------------------------------
    Public Shared Sub Freerun_StartsAndStops()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        main.btnFreerun.PerformClick()
        ' While freerun is on, the button reads Stop, Grab is disabled and Timer1 grabs every 100
        ' ms.
        CheckEqual("Stop", main.btnFreerun.Text, "button while running")
        Check(Not main.btnGrab.Enabled, "Grab disabled while running")
        CheckEqual(100, main.Timer1.Interval, "interval")
        ' Timer1 ticks only through the message loop, so WaitFor pumps messages until a frame
        ' arrives or five seconds pass.
        Check(WaitFor(Function() main.txtGrabTime.Text <> ""), "a frame grabbed")
        Dim first As Bitmap = Picture(main.AxFvxDisplayEx1)
        Check(WaitFor(Function() Not SamePicture(first, Picture(main.AxFvxDisplayEx1))), "frames keep coming")
        main.btnFreerun.PerformClick()
        CheckEqual("Freerun", main.btnFreerun.Text, "button after stop")
        Check(main.btnGrab.Enabled AndAlso Not main.Timer1.Enabled, "stopped")
    End Sub

    Public Shared Sub Freerun_AnExternalTriggerTimeoutStopsIt()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        main.cmbTrigger.SelectedIndex = 2
        AnswerMessage()
        main.btnFreerun.PerformClick()
        ' The timeout inside a timer tick must both show the message and put the button back to
        ' Freerun on its own.
        Check(WaitFor(Function() Messages.Count = 1 AndAlso main.btnFreerun.Text = "Freerun"), "freerun stopped")
        CheckEqual("取込エラー発生 タイムアウトが発生しました。", Messages(0), "message")
        Check(main.btnGrab.Enabled AndAlso Not main.Timer1.Enabled, "stopped")
        ' After the automatic stop, a single click starts freerun again, which shows the running
        ' state was fully reset.
        main.cmbTrigger.SelectedIndex = 0
        main.btnFreerun.PerformClick()
        CheckEqual("Stop", main.btnFreerun.Text, "starts again with one click")
    End Sub

    '-----------------------------------------------------
    '　トリガモード
    '-----------------------------------------------------
    Public Shared Sub Trigger_TheListIndexReachesTheVideoControl()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        Dim trigger As Integer
        ' The list index reaches the control unchanged: index 1 gives trigger 1 and index 2 gives
        ' trigger 2.
        main.cmbTrigger.SelectedIndex = 1
        main.AxFvxVideo_Zenlalia1.GetTrigger(trigger)
        CheckEqual(1, trigger, "internal trigger")
        main.cmbTrigger.SelectedIndex = 2
        main.AxFvxVideo_Zenlalia1.GetTrigger(trigger)
        CheckEqual(2, trigger, "external trigger")
    End Sub

    '-----------------------------------------------------
    '　表示サイズ
    '-----------------------------------------------------
    Public Shared Sub DisplaySize_ButtonsKeepTheirLimits()
        Dim main As MainBehindLicence = ShowMain()
        Dim display As AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx = main.AxFvxDisplayEx1
        ' With no camera open, Full sets an infinite magnification. The next line checks that
        ' drawing at that value does not throw.
        main.btnDispFull.PerformClick()
        Check(Double.IsInfinity(display.Magnification), "Full with no camera")
        Picture(display) ' drawing at that magnification must not fail
        AnswerVideoConfFile(SampleFile("AreaCamera.txt"))
        main.btnResetVideoConfFile.PerformClick()
        main.btnDisp1.PerformClick()
        CheckEqual(1.0, display.Magnification, "x1")
        ' The limit of 10 keeps the loop finite if + never becomes disabled.
        Do While main.btnDispPlus.Enabled AndAlso display.Magnification < 10
            main.btnDispPlus.PerformClick()
        Loop
        ' + is disabled only after a step has passed 4, so the last value lies just above 4, below
        ' 4.15.
        Check(display.Magnification > 4.0 AndAlso display.Magnification < 4.15, "+ stops just above 4: " & display.Magnification)
        Check(main.btnDispMinus.Enabled, "- enabled")
        Do While main.btnDispMinus.Enabled AndAlso display.Magnification > 0
            main.btnDispMinus.PerformClick()
        Loop
        ' - mirrors +: the last step goes just below 0.5 and then disables the button.
        Check(display.Magnification < 0.5 AndAlso display.Magnification > 0.35, "- stops just below 0.5: " & display.Magnification)
        Check(main.btnDispPlus.Enabled, "+ enabled")
        main.btnDispFull.PerformClick()
        ' Full fits the 640 x 480 frame inside the display. For example, an 800 x 600 display
        ' gives Min(1.25, 1.25) = 1.25.
        CheckEqual(Math.Min(display.Width / 640, display.Height / 480), display.Magnification, "Full")
        Check(main.btnDispPlus.Enabled AndAlso main.btnDispMinus.Enabled, "Full enables both")
    End Sub

    '-----------------------------------------------------
    '　AScope
    '-----------------------------------------------------
    Public Shared Sub AScope_TurnsOnAndOff()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        main.btnGrab.PerformClick()
        ' Pixels taken before AScope is turned on must change when the profile is drawn and match
        ' again when it is turned off.
        Dim plain As Bitmap = Picture(main.AxFvxDisplayEx1)
        main.chkAScope.Checked = True
        CheckEqual(DISPLAYEX_ASCOPE_MODE.ASCOPE_ON, main.AxFvxDisplayEx1.AScopeMode, "on")
        Check(Not SamePicture(plain, Picture(main.AxFvxDisplayEx1)), "profile drawn")
        main.chkAScope.Checked = False
        CheckEqual(DISPLAYEX_ASCOPE_MODE.ASCOPE_OFF, main.AxFvxDisplayEx1.AScopeMode, "off")
        Check(SamePicture(plain, Picture(main.AxFvxDisplayEx1)), "profile removed")
    End Sub

    '-----------------------------------------------------
    '　画像ファイル保存
    '-----------------------------------------------------
    Public Shared Sub Save_WritesABitmapOfTheFrameSize()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        main.btnGrab.PerformClick()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        ' Queued before the click because the save dialog opens inside btnSaveImage's handler.
        AnswerFileDialog(path, "Save")
        main.btnSaveImage.PerformClick()
        ' Using disposes the bitmap, which GDI+ keeps locked on its file, before the file is
        ' deleted.
        Using saved As New Bitmap(path)
            CheckEqual(New Size(640, 480), saved.Size, "size")
            Check(saved.RawFormat.Equals(Imaging.ImageFormat.Bmp), "a Windows bitmap")
        End Using
        IO.File.Delete(path)
    End Sub

    Public Shared Sub Save_AFailureShowsItsCode()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        main.btnGrab.PerformClick()
        ' The folder is a fresh GUID that does not exist, so saving into it fails and the code is
        ' shown in the message.
        AnswerFileDialog(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString(), "frame.bmp"), "Save")
        AnswerMessage()
        main.btnSaveImage.PerformClick()
        CheckEqual("保存に失敗しました。(ErrCode=10082)", Messages.Single(), "message")
    End Sub

    '-----------------------------------------------------
    '　終了
    '-----------------------------------------------------
    Public Shared Sub Close_ClosesTheDevice()
        Dim main As MainBehindLicence = ShowMainWithCamera()
        Dim video As AxTalvoRa.AxFvxVideo_Zenlalia = main.AxFvxVideo_Zenlalia1
        main.Close()
        CheckEqual(10022, CloseDeviceErr(video), "the device was already closed")
    End Sub

    '-----------------------------------------------------
    '　ライブラリ
    '-----------------------------------------------------
    Public Shared Sub AxFvxVideo_ForwardsToItsControlOnlyOnceInitialised()
        ' The wrapper throws InvalidActiveXStateException until BeginInit and EndInit have run.
        ' After that, calls reach the control.
        Dim video As New AxTalvoRa.AxFvxVideo_Zenlalia()
        Dim thrown As Boolean = False
        Try
            video.OpenDevice()
        Catch ex As AxTalvoRa.AxHost.InvalidActiveXStateException
            thrown = True
        End Try
        Check(thrown, "InvalidActiveXStateException before initialisation")
        video.BeginInit()
        video.EndInit()
        video.VideoConfFile = SampleFile("StillCamera.txt")
        video.OpenDevice()
        Dim captureType As Integer
        video.GetCaptureType(captureType)
        CheckEqual(12, captureType, "capture type from the control")
        video.Dispose()
    End Sub

    ''' <summary>
    ''' ComSourceInterfaces holds NUL-separated type names. The first is the event interface, which
    ''' is matched by its GUID.
    ''' </summary>
    Public Shared Sub TalvoRa_TheCoclassJoinsItsInterfacesAndEvents()
        Dim coclass As Type = GetType(TalvoRa.ZenlanoVideo_ZenlaliaClass)
        Check(GetType(TalvoRa.IFvxVideo_Zenlalia3).IsAssignableFrom(coclass), "implements IFvxVideo_Zenlalia3")
        CheckEqual(coclass, GetType(TalvoRa.ZenlanoVideo_Zenlalia).GetCustomAttribute(Of CoClassAttribute)().CoClass, "coclass interface")
        Dim source As String = coclass.GetCustomAttribute(Of ComSourceInterfacesAttribute)().Value.Split(ChrW(0))(0)
        CheckEqual(New Guid("AAA056CE-A00D-11D5-843A-0040B4117017"), coclass.Assembly.GetType(source).GUID, "event interface")
    End Sub

    '-----------------------------------------------------
    '　エラーメッセージ表
    '-----------------------------------------------------
    Public Shared Sub ErrMsg_EachCodeOfTheTableHasItsOwnMessage()
        ' The message table is a private instance method, so it is reached through reflection on a
        ' frmMain that is never shown, which means Load and the licence step never run.
        Dim errMsg As MethodInfo = GetType(frmMain).GetMethod("GetFvxVideo_ZenlaliaErrMsg", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using main As New frmMain
            Dim codes() As Integer = {10001, 10002, 10005, 10006, 10007, 10010, 10020, 10021, 10022, 10030, 10033, 10035,
                                      10037, 10040, 10041, 10042, 10043, 10050, 10070, 10072, 10074, 10080, 10081}
            Dim messages As List(Of String) = codes.Select(Function(c) CStr(errMsg.Invoke(main, New Object() {c}))).ToList()
            ' Each listed code must have its own message, not the "不明なエラー" fallback, and no two
            ' codes may share a message. An unlisted code such as 10003 must get the fallback.
            Check(Not messages.Contains("不明なエラー"), "every listed code is known")
            CheckEqual(codes.Length, messages.Distinct().Count(), "distinct messages")
            CheckEqual("不明なエラー", errMsg.Invoke(main, New Object() {10003}), "unlisted code")
        End Using
    End Sub
End Class
