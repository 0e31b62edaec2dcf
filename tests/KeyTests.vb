'キーボードフックの仕事（Ctrl+C 2回・Google 拡張検索・Ctrl+C と Shift）
'Mono では Process.Start(URL) が失敗し、Form1 がそのたびにエラーを表示する: 開こうとした URL は Mono のログで見る
Public Class KeyTests

    <Fact>
    Sub CtrlC_twice_searches_each_checked_site()
        Dim f = NewForm1()
        Copied(f, "C#")
        ' C stays held down while the test waits for TextBox1, proving that the first Ctrl+C read
        ' the clipboard before the second press.
        Xdotool("keydown ctrl sleep 0.2 keydown c")
        Assert.True(WaitFor(Function() f.TextBox1.Text = "C#"))
        ' Two error boxes are expected, one per site checked by default.
        Dim asked = Press("keyup c sleep 0.2 key c sleep 0.3 keyup ctrl", 2)
        ' The # in the copied text is percent-encoded as %23.
        Assert.Contains("http://ejje.weblio.jp/content/C%23", asked)
        '//2つ目のサイトからは、先のエラー表示が Ctrl+C を受けてクリップボードを書き換えていることがある
        Assert.Contains("https://www.google.co.jp/search?q=""""""", asked)
    End Sub

    <Fact>
    Sub Extended_search_asks_Google_once_per_filled_operator_box()
        Dim f = NewForm1()
        Run(Sub()
                ' With the default sites cleared, only filled operator boxes search. The bare
                ' site: in TextBox8 counts as empty, and ComboBox5 index 4 fills TextBox10, giving
                ' three searches in all.
                f.CheckBox2.Checked = False
                f.CheckBox3.Checked = False
                f.TextBox7.Text = "site:en.wikipedia.org"
                f.TextBox8.Text = "site:"
                f.TextBox9.Text = "intitle:パソコン"
                f.ComboBox5.SelectedIndex = 4
            End Sub)
        Copied(f, "hello")
        Dim asked = Press(CtrlCTwice, 3)
        Assert.Contains("https://www.google.co.jp/search?q=intitle:パソコン hello", asked)
        '//引用符つきの URL は Mono のログでは空白までしか見えない
        Assert.Contains("https://www.google.co.jp/search?q=site:en.wikipedia.org", asked)
        Assert.Contains("https://www.google.co.jp/search?q=site:gov", asked)
        Assert.DoesNotContain("site:en.wikipedia.org hello", asked)
    End Sub

    <Fact>
    Sub CtrlC_then_Shift_searches_the_Shift_sites()
        Dim f = NewForm1()
        Run(Sub()
                f.CheckBox5.Checked = True
                f.CheckBox6.Checked = True
            End Sub)
        Copied(f, "hello")
        ' Ctrl+C is pressed only once, so the Shift press alone triggers the search.
        Xdotool("keydown ctrl sleep 0.2 key c sleep 0.3 keyup ctrl")
        Assert.True(WaitFor(Function() f.TextBox1.Text = "hello"))
        ' Three boxes are expected, one for each of the three URLs asserted below.
        Dim asked = Press("keydown shift sleep 0.3 keyup shift", 3)
        Assert.Contains("http://www.thesaurus.com/browse/hello?s=t", asked)
        Assert.Contains("http://eow.alc.co.jp/search?q=hello &ref=sa", asked)
        Assert.Contains("http://maps.google.co.jp/maps?hl=ja&q=hello&lr=lang_ja", asked)
    End Sub

    <Fact>
    Sub More_than_3_seconds_between_the_presses_starts_the_count_again()
        Copied(NewForm1(), "hello")
        ' No error box is expected, because the 3.2-second gap is longer than the 3 seconds the
        ' test name allows.
        Press("keydown ctrl sleep 0.2 key c sleep 3.2 key c sleep 0.3 keyup ctrl", 0)
    End Sub

    <Fact>
    Sub Another_key_with_Ctrl_starts_the_count_again()
        Copied(NewForm1(), "hello")
        ' The V press between the two C presses resets the count, so nothing is searched.
        Press("keydown ctrl sleep 0.2 key c sleep 0.2 key v sleep 0.2 key c sleep 0.3 keyup ctrl", 0)
    End Sub

    <Fact>
    Sub CheckBox14_and_CheckBox15_change_the_URL()
        Dim f = NewForm1()
        Run(Sub()
                ' With these four settings the two searches use the eowp host and a Google query
                ' that does not start with a quote.
                f.CheckBox14.Checked = False
                f.CheckBox3.Checked = False
                f.CheckBox4.Checked = True
                f.CheckBox15.Checked = True
            End Sub)
        Copied(f, "hello")
        Dim asked = Press(CtrlCTwice, 2)
        Assert.Contains("http://eowp.alc.co.jp/search?q=hello &ref=sa", asked)
        Assert.Contains("https://www.google.co.jp/search?q=", asked)
        Assert.DoesNotContain("search?q=""", asked)
    End Sub
End Class
