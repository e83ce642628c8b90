Imports System.Reflection

''' <summary>
''' frmMain behind its licence step: the Load event, whose handler asks for the licence, is not raised.
''' </summary>
Friend Class MainBehindLicence
    Inherits frmMain

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs that a job opens: a Windows Forms timer finds the open form and hands
''' it to the next answer, which runs once the timer's tick has returned.
''' </summary>
Friend Module Harness
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private WithEvents dialogTimer As New Timer With {.Interval = 50}

    Public ReadOnly Property SampleFile(ByVal name As String) As String
        Get
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
        End Get
    End Property

    ''' <summary>The next dialog of type T that is ready gets the answer.</summary>
    Sub Answer(Of T As Form)(ByVal act As Action(Of T), Optional ByVal ready As Func(Of T, Boolean) = Nothing)
        Enqueue(Function(f) TypeOf f Is T AndAlso (ready Is Nothing OrElse ready(DirectCast(f, T))), Sub(f) act(DirectCast(f, T)))
    End Sub

    ''' <summary>
    ''' The next message box is closed and its text kept in Messages (Mono's message box form holds
    ''' its text in the field msgbox_text).
    ''' </summary>
    Sub AnswerMessage()
        Enqueue(Function(f) f.GetType().Name = "MessageBoxForm",
                Sub(f)
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    f.Close()
                End Sub)
    End Sub

    ''' <summary>
    ''' The next file dialog (Mono's DialogForm) gets the path typed into its name box and its button
    ''' pressed.
    ''' </summary>
    Sub AnswerFileDialog(ByVal path As String, ByVal button As String)
        Enqueue(Function(f) f.GetType().Name = "DialogForm",
                Sub(f)
                    f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                End Sub)
    End Sub

    Private Sub Enqueue(ByVal matches As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        answers.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(matches, act))
        dialogTimer.Start()
    End Sub

    Private Sub dialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dialogTimer.Tick
        If answers.Count = 0 Then Return
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Visible AndAlso answers.Peek().Key(f) Then
                f.BeginInvoke(answers.Dequeue().Value, f)
                Return
            End If
        Next
    End Sub

    ''' <summary>Pumps messages until the condition holds or the seconds pass.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    Function ShowMain() As MainBehindLicence
        Dim main As New MainBehindLicence
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>The next video settings file dialog gets the path typed in and OK pressed.</summary>
    Sub AnswerVideoConfFile(ByVal path As String)
        Answer(Of frmSelectVideoConfFile)(Sub(f)
                                              f.txtVideoConfFilePath.Text = path
                                              f.btnOK.PerformClick()
                                          End Sub)
    End Sub

    ''' <summary>frmMain with the area camera chosen through ビデオ設定ファイル再選択.</summary>
    Function ShowMainWithCamera() As MainBehindLicence
        Dim main As MainBehindLicence = ShowMain()
        AnswerVideoConfFile(SampleFile("AreaCamera.txt"))
        main.btnResetVideoConfFile.PerformClick()
        Return main
    End Function

    ''' <summary>The code that CloseDevice reports: 10022 when the device is already closed.</summary>
    Function CloseDeviceErr(ByVal video As AxTalvoRa.AxFvxVideo_Zenlalia) As Integer
        Dim code As Integer
        Try
            video.CloseDevice()
        Catch ex As Runtime.InteropServices.COMException
            video.GetErrReport(code)
        End Try
        Return code
    End Function

    Function Picture(ByVal control As Control) As Bitmap
        Dim result As New Bitmap(control.Width, control.Height)
        control.DrawToBitmap(result, New Rectangle(Point.Empty, control.Size))
        Return result
    End Function

    Function SamePicture(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        For y As Integer = 0 To a.Height - 1 Step 7
            For x As Integer = 0 To a.Width - 1 Step 7
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    Sub CheckEqual(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        If Not Object.Equals(expected, actual) Then Throw New Exception(what & ": expected " & CStr(expected) & ", got " & CStr(actual))
    End Sub

    ''' <summary>Runs every test of Tests and prints 'N passed, N failed'.</summary>
    <STAThread()>
    Function Main() As Integer
        Dim passed, failed As Integer
        For Each test As MethodInfo In GetType(Tests).GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly)
            Try
                test.Invoke(Nothing, Nothing)
                Check(answers.Count = 0, "a dialog that the test expected did not open")
                passed += 1
                Console.WriteLine("PASS " & test.Name)
            Catch ex As Exception
                failed += 1
                Console.WriteLine("FAIL " & test.Name & ": " & If(ex.InnerException, ex).ToString())
            Finally
                answers.Clear()
                Messages.Clear()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    f.Dispose()
                Next
            End Try
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function
End Module
