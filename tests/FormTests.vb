'Form1 の画面の仕事（起動・モード・拡張検索の選択・表示方法・開発者HP・最小化と終了）
Public Class FormTests

    <Fact>
    Sub Start_opens_Form1_with_its_defaults()
        Dim f = NewForm1()
        Run(Sub()
                Assert.True(f.CheckBox11.Checked)
                Assert.False(f.CheckBox12.Checked)
                Assert.Equal(2, f.ComboBox1.SelectedIndex)
                ' The counts fix the last usable index of each picker: 9, 5, 7 and 9, which
                ' Extended_search_pickers_write_their_operator relies on for ComboBox3 and
                ' ComboBox5.
                Assert.Equal({10, 6, 8, 10}, {f.ComboBox2.Items.Count, f.ComboBox3.Items.Count, f.ComboBox4.Items.Count, f.ComboBox5.Items.Count})
                Assert.Equal({"5", "5", "760", "630"}, {f.TextBox3.Text, f.TextBox4.Text, f.TextBox5.Text, f.TextBox6.Text})
                Assert.False(f.TextBox3.Visible Or f.TextBox4.Visible Or f.TextBox5.Visible Or f.TextBox6.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub Program_starts_Form1_設定完了_minimizes_it_and_完全終了_ends_it()
        ' Open forms are closed first, so the only window with this title belongs to the new
        ' process.
        CloseForms()
        Dim info As New Diagnostics.ProcessStartInfo("mono", "VALNONIX.exe") With {.UseShellExecute = False, .WorkingDirectory = IO.Path.GetDirectoryName(GetType(VALNONIX.Form1).Assembly.Location)}
        ' Without MONO_LOG_DEST the child does not write into the log file that Press and Log read
        ' for the in-process tests.
        info.EnvironmentVariables.Remove("MONO_LOG_DEST")
        '//最小化にはウィンドウマネージャが要る（LC_ALL=C: フォントの警告を出させない）
        Dim windowManagerInfo As New Diagnostics.ProcessStartInfo("twm") With {.UseShellExecute = False}
        windowManagerInfo.EnvironmentVariables("LC_ALL") = "C"
        ' The Finally block kills whichever process is still running, so a failed assertion leaves
        ' no stray program or window manager.
        Using windowManager = Diagnostics.Process.Start(windowManagerInfo), program = Diagnostics.Process.Start(info)
            Try
                ' The embedded quotes keep the title, which contains spaces, as one xdotool
                ' argument.
                Const Title = """VALNONIX   Ver"""
                '//設定完了（最小化）をクリック
                Assert.True(WaitFor(Function() Xdotool($"search --onlyvisible --name {Title}") = 0, 20))
                Xdotool($"search --name {Title} mousemove --window %1 980 540 click 1")
                ' Search returns 0 only when it finds a visible match, so a nonzero code means the
                ' minimized window is no longer visible.
                Assert.True(WaitFor(Function() Xdotool($"search --onlyvisible --name {Title}") <> 0))
                '//元に戻して 完全終了 をクリック
                Xdotool($"search --name {Title} windowmap --sync %1 mousemove --window %1 980 78 click 1")
                ' Exiting within 10 seconds is the only evidence that 完全終了 ended the program.
                Assert.True(program.WaitForExit(10000))
            Finally
                If Not program.HasExited Then program.Kill()
                windowManager.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub Mode_preset_sets_the_site_boxes()
        Dim f = NewForm1()
        Run(Sub()
                f.ComboBox1.SelectedIndex = 3
                Assert.Equal({False, True, False, True, False, True}, {f.CheckBox1.Checked, f.CheckBox2.Checked, f.CheckBox3.Checked, f.CheckBox4.Checked, f.CheckBox5.Checked, f.CheckBox6.Checked})
            End Sub)
    End Sub

    <Fact>
    Sub Site_box_changed_by_hand_shows_検索指定モード_and_its_option_box()
        Dim f = NewForm1()
        Run(Sub()
                f.ComboBox1.SelectedIndex = 0
                ' Any site box changed by hand switches ComboBox1's text. CheckBox15's visibility
                ' follows CheckBox4, and CheckBox14's follows CheckBox2.
                f.CheckBox4.Checked = True
                Assert.Equal("検索指定モード", f.ComboBox1.Text)
                Assert.True(f.CheckBox15.Visible)
                f.CheckBox2.Checked = False
                Assert.False(f.CheckBox14.Visible)
                f.CheckBox4.Checked = False
                Assert.False(f.CheckBox15.Visible)
                f.CheckBox2.Checked = True
                Assert.True(f.CheckBox14.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub Extended_search_pickers_write_their_operator()
        Dim f = NewForm1()
        Run(Sub()
                f.ComboBox2.SelectedIndex = 2
                f.ComboBox3.SelectedIndex = 5
                f.ComboBox4.SelectedIndex = 3
                f.ComboBox5.SelectedIndex = 9
                Assert.Equal({"site:www.fda.gov", "site:go.jp", "inurl:", "site:www.ncbi.nlm.nih.gov"}, {f.TextBox7.Text, f.TextBox8.Text, f.TextBox9.Text, f.TextBox10.Text})
            End Sub)
    End Sub

    <Fact>
    Sub Display_method_own_form_explains_itself_and_excludes_the_browser()
        Dim f = NewForm1()
        ' CheckBox6 is checked first to show that turning on own-form mode both clears and hides
        ' it.
        Run(Sub() f.CheckBox6.Checked = True)
        Start(Sub() f.CheckBox12.Checked = True)
        Assert.True(Answer(DialogResult.OK))
        Assert.True(Answer(DialogResult.OK))
        Run(Sub()
                Assert.False(f.CheckBox11.Checked)
                Assert.True(f.TextBox3.Visible And f.TextBox6.Visible And f.CheckBox13.Visible And f.CheckBox13.Checked)
                Assert.False(f.TextBox7.Visible Or f.ComboBox2.Visible)
                Assert.False(f.CheckBox6.Checked Or f.CheckBox6.Visible)
                ' Checking CheckBox11 undoes own-form mode: CheckBox12 clears, and the bounds
                ' boxes and CheckBox13 hide again.
                f.CheckBox11.Checked = True
                Assert.False(f.CheckBox12.Checked)
                Assert.False(f.TextBox3.Visible Or f.CheckBox13.Visible)
                Assert.True(f.TextBox7.Visible And f.ComboBox2.Visible And f.CheckBox6.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub Developer_page_answered_No_opens_nothing()
        Dim f = NewForm1()
        Dim mark = LogMark()
        Dim console As New IO.StringWriter()
        Dim original = System.Console.Out
        ' Form1 reports the cancellation on standard output, so Console.Out is captured, and it is
        ' restored in Finally even when the wait fails.
        System.Console.SetOut(console)
        Try
            ' Label2_Click is private, so it is reached by reflection, and it is posted because it
            ' blocks on the message box.
            Start(Sub() f.GetType().GetMethod("Label2_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.Label2, EventArgs.Empty}))
            Assert.True(Answer(DialogResult.No))
            Assert.True(WaitFor(Function() console.ToString().Contains("表示を中止しました")))
        Finally
            System.Console.SetOut(original)
        End Try
        ' The Mono log written since mark must show no attempt to open the developer page.
        Assert.DoesNotContain("author-site.example", Log(mark))
    End Sub
End Class
