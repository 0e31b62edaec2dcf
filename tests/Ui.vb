'テスト用: プログラムと同じく UI スレッドでフォームを動かし、キーは xdotool で X に送る
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    ''' <summary>
    ''' Initialized on first use of the module, starting one UI thread shared by every test, which
    ''' is why test parallelization is disabled above.
    ''' </summary>
    Private ReadOnly context As Threading.SynchronizationContext = StartUiThread()
    Private form As VALNONIX.Form1
    Private ReadOnly closedHookers As New List(Of Object)

    Private Function StartUiThread() As Threading.SynchronizationContext
        ' ready blocks the caller until the new thread has published its context.
        Dim ready As New Threading.ManualResetEvent(False)
        Dim uiContext As Threading.SynchronizationContext = Nothing
        Dim thread As New Threading.Thread(Sub()
                                               '//Control を作ると、このスレッドに WindowsFormsSynchronizationContext が入る
                                               Dim marshal As New Control()
                                               uiContext = Threading.SynchronizationContext.Current
                                               ready.Set()
                                               ' Application.Run without a form pumps messages for
                                               ' as long as the background thread lives, which ends
                                               ' with the test process.
                                               Application.Run()
                                           End Sub) With {.IsBackground = True}
        ' The clipboard and WinForms controls need a single-threaded apartment.
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
        Return uiContext
    End Function

    '//UI スレッドで実行して待つ
    Function Run(Of T)(work As Func(Of T)) As T
        Dim result As T
        Dim failure As Exception = Nothing
        ' Send blocks until work has run on the UI thread. An exception is caught there and
        ' rethrown here with its original stack, so the assertion fails in the test thread.
        context.Send(Sub(state)
                         Try
                             result = work()
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub, Nothing)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return result
    End Function

    Sub Run(work As Action)
        Run(Function()
                work()
                Return True
            End Function)
    End Sub

    '//UI スレッドで始めるだけ（メッセージボックスで止まる操作）
    Sub Start(work As Action)
        ' Post returns immediately, so the caller can go on to wait for and answer a modal box
        ' that would block Send.
        context.Post(Sub(state) work(), Nothing)
    End Sub

    '//開いているフォームを閉じ、プログラムの起動と同じく既定インスタンスの Form1 を開く
    Function NewForm1() As VALNONIX.Form1
        ' Closing Form1 disposes the default instance, so My.Forms.Form1 below creates a fresh
        ' one.
        CloseForms()
        Return Run(Function()
                       If form IsNot Nothing Then
                           '//閉じた Form1 のキーフックは外す（プログラムでは Form1 は一つ）。フック自体は生かしておく
                           Dim hooker = GetType(VALNONIX.Form1).GetProperty("KeyboardHooker1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                           closedHookers.Add(hooker.GetValue(form))
                           ' Setting the WithEvents property to Nothing removes the closed form's
                           ' handlers from that hooker.
                           hooker.SetValue(form, Nothing)
                       End If
                       form = VALNONIX.My.MyProject.Forms.Form1
                       form.Show()
                       form.Activate()
                       Return form
                   End Function)
    End Function

    '//コピーした文字を用意し、Form1 に X のフォーカスを置く（コピーしない Button1 の上）
    Sub Copied(f As VALNONIX.Form1, text As String)
        Dim window = Run(Function()
                             Clipboard.SetText(text)
                             f.Activate()
                             f.Button1.Select()
                             ' The handle lets xdotool give this X window focus and wait with
                             ' --sync until it has it.
                             Return f.Handle
                         End Function)
        Xdotool($"windowfocus --sync {window}")
    End Sub

    Sub CloseForms()
        Run(Sub()
                ' ToList copies the collection first, because closing a form removes it from
                ' OpenForms during the loop.
                For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                    open.Close()
                Next
            End Sub)
    End Sub

    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        ' The condition is checked at least once, then every 50 ms on the UI thread; False comes
        ' back only after the limit has passed.
        Do
            If Run(condition) Then Return True
            Threading.Thread.Sleep(50)
        Loop While DateTime.Now < limit
        Return False
    End Function

    Function OpenForms(Of T As Form)() As List(Of T)
        Return Run(Function() Application.OpenForms.OfType(Of T)().ToList())
    End Function

    '//メッセージボックスを待って、そのボタンで答える。来なければ False
    Function Answer(result As DialogResult, Optional seconds As Double = 5) As Boolean
        Dim box As Form = Nothing
        If Not WaitFor(Function()
                           ' Mono's message box is a Form whose type is named MessageBoxForm, so
                           ' it shows up in OpenForms.
                           box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open.GetType().Name = "MessageBoxForm")
                           Return box IsNot Nothing
                       End Function, seconds) Then Return False
        '//Mono のメッセージボックスのボタンは DialogResult を持たないので文字で探す
        Run(Sub() box.Controls.OfType(Of Button)().Single(Function(button) button.Text.Replace("&", "") = result.ToString()).PerformClick())
        Return True
    End Function

    '//来なくなるまでメッセージボックスに OK で答え、その数を返す
    Function AnswerAll() As Integer
        Dim count = 0
        ' A box must appear within 1.5 seconds of the last one, so each call takes at least that
        ' long after the final box.
        While Answer(DialogResult.OK, 1.5)
            count += 1
        End While
        Return count
    End Function

    Function Xdotool(arguments As String) As Integer
        Using process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False})
            process.WaitForExit()
            ' The exit code lets callers tell a search that found a window (0) from one that did
            ' not.
            Return process.ExitCode
        End Using
    End Function

    '//Ctrl を押したまま C を2回
    Public Const CtrlCTwice = "keydown ctrl sleep 0.2 key c sleep 0.2 key c sleep 0.3 keyup ctrl"

    '//キーを押し、出たエラー表示（Mono では Process.Start が失敗する）の数を確かめて、その間の Mono のログを返す
    Function Press(keys As String, errorBoxes As Integer) As String
        Dim mark = LogMark()
        Xdotool(keys)
        ' Each OK answer lets Form1 continue to its next URL, so all attempts are in the log
        ' before it is read.
        Assert.Equal(errorBoxes, AnswerAll())
        Return Log(mark)
    End Function

    '//Mono のログ（MONO_LOG_DEST）のうち、mark 以降に書かれたもの
    Function Log(mark As Long) As String
        Using stream As New IO.FileStream(Environment.GetEnvironmentVariable("MONO_LOG_DEST"), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            ' ReadWrite sharing allows reading while Mono keeps the file open for writing. Reading
            ' starts at the length recorded by LogMark.
            stream.Position = mark
            Return New IO.StreamReader(stream).ReadToEnd()
        End Using
    End Function

    Function LogMark() As Long
        Return New IO.FileInfo(Environment.GetEnvironmentVariable("MONO_LOG_DEST")).Length
    End Function
End Module
