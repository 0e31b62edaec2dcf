'独自フォーム（Form2）の仕事: 記憶した位置とサイズで開き、[ × ] で閉じた位置とサイズを Form1 に返す
Public Class Form2Tests

    <Fact>
    Sub Own_form_opens_a_Form2_per_site_at_the_remembered_place_on_top()
        Dim f = NewForm1()
        ' Turning on CheckBox12 shows two message boxes, so it is only posted to the UI thread and
        ' the boxes are answered from here.
        Start(Sub() f.CheckBox12.Checked = True)
        Assert.True(Answer(DialogResult.OK))
        Assert.True(Answer(DialogResult.OK))
        Copied(f, "hello")
        Xdotool(CtrlCTwice)
        ' The double Ctrl+C searches the two sites checked by default, so one Form2 per site gives
        ' two windows.
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of VALNONIX.Form2)().Count() = 2))
        For Each opened In OpenForms(Of VALNONIX.Form2)()
            Run(Sub()
                    ' A fresh Form1 holds 5,5,760,630, and choosing own-form mode checks
                    ' CheckBox13, hence TopMost.
                    Assert.Equal(New Rectangle(5, 5, 760, 630), opened.Bounds)
                    Assert.True(opened.TopMost)
                End Sub)
        Next
    End Sub

    <Fact>
    Sub Closed_Form2_hands_its_place_and_size_to_Form1_and_the_next_Form2()
        Dim f = NewForm1()
        Run(Sub()
                CloseAt(New Rectangle(100, 80, 500, 400))
                Assert.Equal({"100", "80", "500", "400"}, {f.TextBox3.Text, f.TextBox4.Text, f.TextBox5.Text, f.TextBox6.Text})
                Dim second As New VALNONIX.Form2("about:blank")
                second.Show()
                Assert.Equal(New Rectangle(100, 80, 500, 400), second.Bounds)
                ' CheckBox13 is unchecked here because own-form mode was never turned on in this
                ' test.
                Assert.False(second.TopMost)
            End Sub)
    End Sub

    <Fact>
    Sub Form2_closed_off_the_screen_or_too_small_gives_back_the_default()
        Dim f = NewForm1()
        Run(Sub()
                ' x = -30 resets both x and y, and a width of 40 and a height of 30, both under
                ' 50, reset both sizes.
                CloseAt(New Rectangle(-30, 80, 40, 30))
                Assert.Equal({"5", "5", "760", "630"}, {f.TextBox3.Text, f.TextBox4.Text, f.TextBox5.Text, f.TextBox6.Text})
            End Sub)
    End Sub

    '//Form1 と同じく Form2 を開き、動かしてから閉じる
    Private Shared Sub CloseAt(bounds As Rectangle)
        Dim moved As New VALNONIX.Form2("about:blank")
        moved.Show()
        moved.Bounds = bounds
        ' Close called from code reports CloseReason.UserClosing, so the FormClosed handler stores
        ' these bounds.
        moved.Close()
    End Sub
End Class
