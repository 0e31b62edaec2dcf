Imports VALNONIX.KeyboardHooker

''' <summary>
''' Main window. A keyboard hook's KeyDown events count Ctrl+C presses. When Ctrl+C is pressed twice
''' within 3000 ms, or a Shift key follows one Ctrl+C within that window, the clipboard text is sent
''' to each search or dictionary URL whose check box is on. Results open either through
''' Process.Start in the default browser (CheckBox11) or in a new Form2 given the URL (CheckBox12);
''' the handlers of these two boxes keep them opposite. ComboBox1 applies preset check-box
''' combinations, and ComboBox2 to ComboBox5 fill TextBox7 to TextBox10 with search-operator
''' prefixes.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Number of Ctrl+C presses in the current timing window. It is reset to 0 on timeout, after
    ''' each launched page, and when Control is held with any other key. A value of 1 arms the Shift
    ''' searches; 2 or more arms the Ctrl+C searches.
    ''' </summary>
    Dim copy_count As Integer
    Dim copy2_count As Integer
    Dim copy3_count As Integer
    Dim copy_alt_count As Integer
    Dim W_URL As String
    Dim FORM2_X As Integer
    Dim FORM2_Y As Integer
    Dim FORM2_SIZE_H As Integer
    Dim FORM2_SIZE_W As Integer
    ''' <summary>
    ''' Time of the press that set copy_count to 1. Every later elapsed-time check measures from
    ''' here, not from the previous press, so the whole sequence must fit within 3000 ms of the
    ''' first press.
    ''' </summary>
    Dim startDt As DateTime
    ''' <summary>
    ''' endDt and ts hold the latest press time and its distance from startDt. They are recomputed
    ''' right before each comparison, so their stored values carry nothing between presses.
    ''' </summary>
    Dim endDt As DateTime
    Dim ts As TimeSpan
    Dim startDt_Alt As DateTime
    Dim endDt_Alt As DateTime
    Dim ts_Alt As TimeSpan
    Private FORM1_k_js As String
    'モード選択でチェックを変えている間は 検索指定モード にしない
    Dim mode_preset As Boolean

    ''' <summary>
    ''' Builds the starting UI state: clears the clipboard, hides the Form2 geometry fields and
    ''' binds ComboBox2 to ComboBox5 to their own tables of operator prefixes. The controls' Handles
    ''' clauses are live once InitializeComponent has assigned the WithEvents fields, so the
    ''' Checked, SelectedIndex and DataSource assignments below already run the event handlers
    ''' during construction.
    ''' </summary>
    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Clipboard.Clear()
        copy_count = 0
        copy2_count = 0
        copy3_count = 0
        copy_alt_count = 0
        W_URL = ""

        '//独自フォームの位置とサイズを記憶(アプリ終了時この位置とサイズは保存されません)
        FORM2_X = 5
        FORM2_Y = 5
        ' form2のサイズ初期値宣言
        FORM2_SIZE_W = 760
        FORM2_SIZE_H = 630

        ' Browser mode at start. Setting CheckBox11 runs its handler, which sets CheckBox12 to the
        ' opposite value, and CheckBox12's handler mirrors back.
        CheckBox11.Checked = True
        CheckBox13.Checked = False
        ' With CheckBox14 on, plain searches and "site:" prefix searches wrap the term in triple
        ' double quotes (see the key handler).
        CheckBox14.Checked = True
        CheckBox12.Checked = False
        Label11.Visible = False
        Label19.Visible = False
        Label21.Visible = False
        Label23.Visible = False
        Label24.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        TextBox5.Visible = False
        TextBox6.Visible = False
        TextBox7.Visible = True
        TextBox8.Visible = True
        TextBox9.Visible = True
        TextBox10.Visible = True
        CheckBox13.Visible = False
        CheckBox15.Visible = False
        ComboBox2.Visible = True
        ComboBox3.Visible = True
        ComboBox4.Visible = True
        ' If this changes the selection, SelectedValueChanged is raised and
        ' ComboBox1_SelectedValueChanged applies the preset whose display text is at index 2.
        ComboBox1.SelectedIndex = 2
        TextBox3.ReadOnly = True
        TextBox4.ReadOnly = True
        TextBox5.ReadOnly = True
        TextBox6.ReadOnly = True
        ' The Integer values are converted to text by VB's implicit conversion; these read-only
        ' boxes only display the Form2 position and size values.
        TextBox3.Text = FORM2_X
        TextBox4.Text = FORM2_Y
        TextBox5.Text = FORM2_SIZE_W
        TextBox6.Text = FORM2_SIZE_H

        ' One table per combo box. Two list controls bound to the same DataTable on one form share
        ' a currency position, so separate tables keep each combo's selection independent.
        Dim dt As DataTable = New DataTable()
        Dim dt_2 As DataTable = New DataTable()
        Dim dt_3 As DataTable = New DataTable()
        Dim dt_4 As DataTable = New DataTable()


        ' URL holds the operator prefix that is copied into a text box; NAME is the label shown in
        ' the list.
        dt.Columns.Add("URL", GetType(String))
        dt.Columns.Add("NAME", GetType(String))
        dt_2.Columns.Add("URL", GetType(String))
        dt_2.Columns.Add("NAME", GetType(String))
        dt_3.Columns.Add("URL", GetType(String))
        dt_3.Columns.Add("NAME", GetType(String))
        dt_4.Columns.Add("URL", GetType(String))
        dt_4.Columns.Add("NAME", GetType(String))

        ' Rows are {prefix, label}. Row 0 is the empty prefix, and row 1 is the bare operator for
        ' typing a value by hand. A bare "site:" is 5 characters, which the key handler's
        ' TextLength > 5 test skips, so the prefix search only runs once something has been typed
        ' after it.
        Dim ary_k As String(,) = New String(,) {{"", "使わない"},
                                                {"site:", "site:手入力"},
                                                {"site:www.fda.gov", "US FDA(英語)"},
                                                {"site:en.wikipedia.org", "ウィキペディア(英語)"},
                                                {"site:gov", "アメリカ政府関係機関"},
                                                {"site:www.motorera.com/dictionary/", "自動車の辞書(英語)"},
                                                {"site:cnn.com", "CNN"},
                                                {"site:www.ieee.org", "電気電子学会(英語)"},
                                                {"site:www.merriam-webster.com", "Webster"},
                                                {"site:www.ncbi.nlm.nih.gov", "NCBI提供医学文献DB(英語)"}}
        Dim ary_j As String(,) = New String(,) {{"", "使わない"},
                                                {"site:", "site:手入力"},
                                             {"site:pmda.go.jp", "PMDA(日本語，英語)"},
                                             {"site:wikipedia.org", "ウィキペディア(全言語)"},
                                                {"site:ja.wikipedia.org", "ウィキペディア(日本語)"},
                                                {"site:go.jp", "日本政府関係機関"}}
        ' Title and URL operators for TextBox9. The handler requires TextBox9 to exceed 8
        ' characters. A bare "intitle:" (8) is therefore ignored, while "inurl:faq" (9) is used; a
        ' bare "inurl:" (6) needs at least 3 more typed characters.
        Dim ary_3 As String(,) = New String(,) {{"", "使わない"},
                                                {"intitle:", "intitle:手入力"},
                                                {"intitle:パソコン", "パソコンをタイトルに含むサイト"},
                                                {"inurl:", "inurl:手入力"},
                                                {"inurl:dictionary", "辞書サイト"},
                                                {"inurl:glossary", "用語集サイト"},
                                                {"inurl:faq", "よくある質問サイト"},
                                                {"inurl:help", "ヘルプサイト"}}
        ' Same rows as ary_k, but kept as its own array and table for ComboBox5, so its selection
        ' stays independent of ComboBox2.
        Dim ary_K2 As String(,) = New String(,) {{"", "使わない"},
                                                {"site:", "site:手入力"},
                                                {"site:www.fda.gov", "US FDA(英語)"},
                                                {"site:en.wikipedia.org", "ウィキペディア(英語)"},
                                                {"site:gov", "アメリカ政府関係機関"},
                                                {"site:www.motorera.com/dictionary/", "自動車の辞書(英語)"},
                                                {"site:cnn.com", "CNN"},
                                                {"site:www.ieee.org", "電気電子学会(英語)"},
                                                {"site:www.merriam-webster.com", "Webster"},
                                                {"site:www.ncbi.nlm.nih.gov", "NCBI提供医学文献DB(英語)"}}


        ' GetLength(0) is the row count of the two-dimensional array. Column 0 goes to URL and
        ' column 1 to NAME, so list order follows array order.
        For i As Integer = 0 To ary_k.GetLength(0) - 1
            Dim drow As DataRow = dt.NewRow()
            drow("URL") = ary_k(i, 0)
            drow("NAME") = ary_k(i, 1)
            dt.Rows.Add(drow)
        Next
        ' AcceptChanges marks the added rows Unchanged; afterwards the table is only read through
        ' the binding.
        dt.AcceptChanges()
        ' Assigning DataSource before ValueMember can raise SelectedIndexChanged while
        ' SelectedValue is still the whole row object, so ComboBox2_SelectedIndexChanged may write
        ' that object's text into TextBox7. The explicit index 0 and the clearing of TextBox7
        ' below leave it empty.
        ComboBox2.DataSource = dt
        ComboBox2.DisplayMember = "NAME"
        ComboBox2.ValueMember = "URL"
        ComboBox2.SelectedIndex = 0
        TextBox7.Text = ""

        For i As Integer = 0 To ary_j.GetLength(0) - 1
            Dim drow_2 As DataRow = dt_2.NewRow()
            drow_2("URL") = ary_j(i, 0)
            drow_2("NAME") = ary_j(i, 1)
            dt_2.Rows.Add(drow_2)
        Next
        dt_2.AcceptChanges()
        ' Same binding order as ComboBox2; TextBox8 is cleared afterwards for the same reason.
        ComboBox3.DataSource = dt_2
        ComboBox3.DisplayMember = "NAME"
        ComboBox3.ValueMember = "URL"
        ComboBox3.SelectedIndex = 0
        TextBox8.Text = ""

        For i As Integer = 0 To ary_3.GetLength(0) - 1
            Dim drow_3 As DataRow = dt_3.NewRow()
            drow_3("URL") = ary_3(i, 0)
            drow_3("NAME") = ary_3(i, 1)
            dt_3.Rows.Add(drow_3)
        Next
        dt_3.AcceptChanges()
        ' Same binding order; TextBox9 receives the title and URL operators instead of site
        ' prefixes.
        ComboBox4.DataSource = dt_3
        ComboBox4.DisplayMember = "NAME"
        ComboBox4.ValueMember = "URL"
        ComboBox4.SelectedIndex = 0
        TextBox9.Text = ""

        For i As Integer = 0 To ary_K2.GetLength(0) - 1
            Dim drow_4 As DataRow = dt_4.NewRow()
            drow_4("URL") = ary_K2(i, 0)
            drow_4("NAME") = ary_K2(i, 1)
            dt_4.Rows.Add(drow_4)
        Next
        dt_4.AcceptChanges()
        ' Same binding order; TextBox10 is the fourth prefix box and is cleared for the same
        ' reason.
        ComboBox5.DataSource = dt_4
        ComboBox5.DisplayMember = "NAME"
        ComboBox5.ValueMember = "URL"
        ComboBox5.SelectedIndex = 0
        TextBox10.Text = ""


    End Sub

    ''' <summary>
    ''' Created together with the form. Its KeyDown event is the only trigger for the clipboard
    ''' searches.
    ''' </summary>
    Private WithEvents KeyboardHooker1 As New KeyboardHooker

    ''' <summary>
    ''' Each KeyDown is classified by Control.ModifierKeys, which must equal exactly Control or
    ''' exactly Shift. Combinations such as Ctrl+Shift, and keys with no modifier, fall through and
    ''' only update Label1.
    ''' </summary>
    Public Sub KeyboardHooker1_KeyDown(ByVal sender As Object, ByVal e As KeyboardHookerEventArgs) Handles KeyboardHooker1.KeyDown

        ' Shows the raw virtual-key code; the text is overwritten below when the Control or Shift
        ' case applies.
        Label1.Text = e.vkCode


        Select Case Control.ModifierKeys

            Case Keys.Control
                Select Case e.vkCode
                    Case Keys.C
                        ' Count first, then time. The press that makes the count 1 records
                        ' startDt; later presses are compared against it. Example: Ctrl+C at 0 ms
                        ' and again at 1200 ms gives ts 1200, so the count stays 2 and the
                        ' searches run.
                        copy_count += 1
                        Label1.Text = "Copy"

                        If copy_count = 1 Then
                            startDt = DateTime.Now
                        End If
                        ' Only presses after the first are timed. Example: if the second press
                        ' comes at 3500 ms, the count drops to 0 and this press is discarded
                        ' rather than starting a new window; the next Ctrl+C begins again at count
                        ' 1.
                        If copy_count > 1 Then
                            endDt = DateTime.Now
                            ts = endDt - startDt
                            If ts.TotalMilliseconds > 3000 Then
                                copy_count = 0
                            End If
                        End If

                        ' The clipboard is read when the key-down is reported, so the text is
                        ' whatever is on the clipboard at that moment. TextBox1 shows it even on
                        ' the first press.
                        If Clipboard.ContainsText Then
                            TextBox1.Text = Clipboard.GetText
                            ' Only this entry check tests copy_count. The blocks below never
                            ' re-test it, so every enabled prefix, dictionary and plain search
                            ' fires on the same double press, even after an earlier block has
                            ' reset the count. Each one opens its own page.
                            If copy_count > 1 Then
                                ' Prefix searches from TextBox7 to TextBox10 run only in browser
                                ' mode; turning on CheckBox12 also clears and hides those boxes.
                                If CheckBox11.Checked = True Then
                                    ' The term is built the same way in every search. "&" and "+"
                                    ' become the fullwidth "＆" and "＋", surrounding whitespace is
                                    ' trimmed, and EscapeDataString then percent-encodes the UTF-8
                                    ' bytes. Example: " A&B " becomes "A＆B", then "A%EF%BC%86B".
                                    ' The prefix is appended after "q=" without encoding.
                                    If TextBox9.TextLength > 8 Then
                                        Try
                                            System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + TextBox9.Text + " " + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))

                                            copy_count = 0
                                            TextBox1.Text = ""
                                            ' Blocks this handler for 500 ms after each launch, so
                                            ' N pages from one press add N×500 ms before the
                                            ' handler returns.
                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    End If
                                    ' More than 5 characters excludes the bare "site:" (5);
                                    ' "site:gov" (8) qualifies.
                                    If TextBox8.TextLength > 5 Then
                                        Try
                                            ' With CheckBox14 on and a "site:" prefix, the query
                                            ' is the prefix, a space, three double quotes, the
                                            ' term, and three double quotes. Each """" literal is
                                            ' one quote character, and " """ is a space plus one
                                            ' quote. Substring(0, 5) cannot run past the end
                                            ' because the length test guarantees at least 6
                                            ' characters.
                                            If TextBox8.Text.Substring(0, 5) = "site:" And CheckBox14.Checked = True Then
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + TextBox8.Text + " """ + """" + """" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + """" + """" + """")

                                            Else
                                                ' Any prefix not starting with "site:", or any
                                                ' prefix when CheckBox14 is off, is joined to the
                                                ' term with a single space and no quotes.
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + TextBox8.Text + " " + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))
                                            End If

                                            copy_count = 0
                                            TextBox1.Text = ""
                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try

                                    End If
                                    ' Same pattern as TextBox8, for the prefix chosen from
                                    ' ComboBox2.
                                    If TextBox7.TextLength > 5 Then
                                        Try
                                            If TextBox7.Text.Substring(0, 5) = "site:" And CheckBox14.Checked = True Then
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + TextBox7.Text + " """ + """" + """" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + """" + """" + """")

                                            Else
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + TextBox7.Text + " " + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))
                                            End If

                                            copy_count = 0
                                            TextBox1.Text = ""
                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    End If
                                    ' Same pattern again, for the prefix chosen from ComboBox5.
                                    If TextBox10.TextLength > 5 Then
                                        Try
                                            If TextBox10.Text.Substring(0, 5) = "site:" And CheckBox14.Checked = True Then
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + TextBox10.Text + " """ + """" + """" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + """" + """" + """")

                                            Else
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + TextBox10.Text + " " + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))
                                            End If

                                            copy_count = 0
                                            TextBox1.Text = ""
                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    End If
                                End If
                                ' Dictionary lookup: the encoded term is appended to the fixed
                                ' path. With CheckBox11 off, a new Form2 is created for every
                                ' lookup, and the local reference is dropped once Show returns.
                                If CheckBox3.Checked = True Then
                                    If CheckBox11.Checked = True Then
                                        Try
                                            System.Diagnostics.Process.Start("http://ejje.weblio.jp/content/" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))
                                            copy_count = 0
                                            TextBox1.Text = ""

                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    Else
                                        Try
                                            Dim secondForm2 As New Form2("http://ejje.weblio.jp/content/" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))
                                            secondForm2.Show()
                                            copy_count = 0
                                            TextBox1.Text = ""

                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    End If
                                End If

                                ' CheckBox15 picks between the two host names in the URL (the
                                ' first when on, the second when off). " &ref=sa" follows the
                                ' encoded term, with its leading space left unencoded.
                                If CheckBox4.Checked = True Then
                                    If CheckBox11.Checked = True Then
                                        Try
                                            If CheckBox15.Checked = True Then
                                                System.Diagnostics.Process.Start("http://eowp.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                            Else
                                                System.Diagnostics.Process.Start("http://eow.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                            End If

                                            copy_count = 0
                                            TextBox1.Text = ""

                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    Else
                                        Try
                                            If CheckBox15.Checked = True Then
                                                Dim secondForm2 As New Form2("http://eowp.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                                secondForm2.Show()
                                            Else
                                                Dim secondForm2 As New Form2("http://eow.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                                secondForm2.Show()
                                            End If

                                            copy_count = 0
                                            TextBox1.Text = ""

                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    End If
                                End If

                                ' Plain search. With CheckBox14 on, the query is three double
                                ' quotes, the term, and three double quotes; otherwise it is the
                                ' bare encoded term.
                                If CheckBox2.Checked = True Then
                                    If CheckBox11.Checked = True Then
                                        Try
                                            If CheckBox14.Checked = True Then
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + """" + """" + """" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + """" + """" + """")
                                            Else
                                                System.Diagnostics.Process.Start("https://www.google.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))
                                            End If

                                            copy_count = 0
                                            TextBox1.Text = ""

                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    Else
                                        Try
                                            If CheckBox14.Checked = True Then
                                                Dim secondForm2 As New Form2("https://www.google.co.jp/search?q=" + """" + """" + """" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + """" + """" + """")
                                                secondForm2.Show()
                                            Else
                                                Dim secondForm2 As New Form2("https://www.google.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()))
                                                secondForm2.Show()
                                            End If

                                            copy_count = 0
                                            TextBox1.Text = ""

                                            System.Threading.Thread.Sleep(500)
                                        Catch
                                            MessageBox.Show("エラーが発生しました！")
                                        End Try
                                    End If
                                End If
                            End If
                        End If
                    ' Any other key while Control alone is held cancels a pending double press and
                    ' clears the preview box.
                    Case Else
                        copy_count = 0
                        TextBox1.Text = ""
                End Select

            ' The Shift path needs copy_count > 0, so a single Ctrl+C followed by a key with Shift
            ' held runs these searches. Example: Ctrl+C at 0 ms, then Shift at 2500 ms runs them;
            ' Shift at 3100 ms resets the count and nothing runs.
            Case Keys.Shift
                If copy_count > 0 Then
                    endDt = DateTime.Now
                    ts = endDt - startDt
                    If ts.TotalMilliseconds > 3000 Then
                        copy_count = 0
                    End If
                End If
                Label1.Text = "Shift"
                ' Re-tested after the timeout reset above. CheckBox1, CheckBox5 and CheckBox6
                ' choose the pages. All enabled ones run on the same key, because the count is not
                ' re-tested between them.
                If copy_count > 0 Then

                    ' The URL here carries "?s=t" after the encoded term, so the term sits in the
                    ' path rather than in a query parameter.
                    If CheckBox1.Checked Then

                        If CheckBox11.Checked = True Then
                            Try
                                System.Diagnostics.Process.Start("http://www.thesaurus.com/browse/" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + "?s=t")

                                copy_count = 0
                                TextBox1.Text = ""

                                System.Threading.Thread.Sleep(500)
                            Catch
                                MessageBox.Show("エラーが発生しました！")
                            End Try
                        Else
                            Try
                                Dim secondForm2 As New Form2("http://www.thesaurus.com/browse/" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + "?s=t")
                                secondForm2.Show()
                                copy_count = 0
                                TextBox1.Text = ""

                                System.Threading.Thread.Sleep(500)
                            Catch
                                MessageBox.Show("エラーが発生しました！")
                            End Try
                        End If
                    End If
                    ' CheckBox15 selects the host here too, even though it is only visible while
                    ' CheckBox4 is checked.
                    If CheckBox5.Checked Then
                        If CheckBox11.Checked = True Then
                            Try
                                '英辞郎
                                If CheckBox15.Checked = True Then
                                    System.Diagnostics.Process.Start("http://eowp.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                Else
                                    System.Diagnostics.Process.Start("http://eow.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                End If

                                copy_count = 0
                                TextBox1.Text = ""

                                System.Threading.Thread.Sleep(500)
                            Catch
                                MessageBox.Show("エラーが発生しました！")
                            End Try
                        Else
                            Try
                                '英辞郎
                                If CheckBox15.Checked = True Then
                                    Dim secondForm2 As New Form2("http://eowp.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                    secondForm2.Show()
                                Else
                                    Dim secondForm2 As New Form2("http://eow.alc.co.jp/search?q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + " &ref=sa")
                                    secondForm2.Show()
                                End If

                                copy_count = 0
                                TextBox1.Text = ""

                                System.Threading.Thread.Sleep(500)
                            Catch
                                MessageBox.Show("エラーが発生しました！")
                            End Try
                        End If
                    End If
                    ' Unchecking CheckBox11 or checking CheckBox12 unchecks and hides CheckBox6,
                    ' so this block is normally reached only in browser mode.
                    If CheckBox6.Checked Then
                        If CheckBox11.Checked = True Then
                            Try
                                'マップ検索（βテスト）
                                System.Diagnostics.Process.Start("http://maps.google.co.jp/maps?hl=ja&q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + "&lr=lang_ja&um=1&ie=UTF-8&sa=N&tab=wl&z=15")
                                copy_count = 0
                                TextBox1.Text = ""

                                System.Threading.Thread.Sleep(500)
                            Catch
                                MessageBox.Show("エラーが発生しました！")
                            End Try
                        Else
                            Try
                                'マップ検索（βテスト）
                                Dim secondForm2 As New Form2("http://maps.google.co.jp/maps?hl=ja&q=" + Uri.EscapeDataString(Clipboard.GetText.Replace("&", "＆").Replace("+", "＋").Trim()) + "&lr=lang_ja&um=1&ie=UTF-8&sa=N&tab=wl&z=15")
                                secondForm2.Show()
                                copy_count = 0
                                TextBox1.Text = ""

                                System.Threading.Thread.Sleep(500)
                            Catch
                                MessageBox.Show("エラーが発生しました！")
                            End Try
                        End If
                    End If
                End If

        End Select

    End Sub

    Private WithEvents m_clsMouseHook As New MouseHook

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub


    ''' <summary>
    ''' Applies a preset chosen by its exact display text. It first resets to browser mode and hides
    ''' the Form2 fields, then sets CheckBox1 to CheckBox6. Any text without a matching Case, such
    ''' as "検索指定モード", keeps only this reset.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged

        '基本は既定のブラウザ
        CheckBox11.Checked = True

        '独自フォームは OFF（既定のブラウザは 輪 フ＝OFFとし連動）
        CheckBox12.Checked = False
        ' Unchecking CheckBox12 above already ran its handler, which also restores the prefix
        ' boxes and combos; these lines repeat the hiding of the Form2 fields.
        Label11.Visible = False
        Label19.Visible = False
        Label21.Visible = False
        Label23.Visible = False
        Label24.Visible = False
        Label25.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        TextBox5.Visible = False
        TextBox6.Visible = False
        CheckBox13.Visible = False
        CheckBox6.Visible = True

        ' While True, the CheckBox2 to CheckBox6 handlers leave ComboBox1.Text alone. Setting it
        ' False after the Select makes any later manual change switch the text to "検索指定モード".
        mode_preset = True
        Select Case ComboBox1.Text
            Case "【キーボード】「Google」「weblio英和」【Shift】「英辞郎」"
                Label11.Visible = False
                Label19.Visible = False
                Label21.Visible = False
                Label23.Visible = False
                Label24.Visible = False
                Label25.Visible = False
                TextBox3.Visible = False
                TextBox4.Visible = False
                TextBox5.Visible = False
                TextBox6.Visible = False
                CheckBox13.Visible = False
                CheckBox6.Visible = True
                CheckBox1.Checked = False
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = False
                CheckBox5.Checked = True
                CheckBox6.Checked = False
            Case "【キーボード】「Google」「weblio英和」【Shift】「Googleマップ」"
                Label11.Visible = False
                Label19.Visible = False
                Label21.Visible = False
                Label23.Visible = False
                Label24.Visible = False
                Label25.Visible = False
                TextBox3.Visible = False
                TextBox4.Visible = False
                TextBox5.Visible = False
                TextBox6.Visible = False
                CheckBox13.Visible = False
                CheckBox6.Visible = True
                CheckBox1.Checked = False
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = True
            Case "【キーボード】「Google」「weblio英和」【Shift】「英語類義語辞典」"
                Label11.Visible = False
                Label19.Visible = False
                Label21.Visible = False
                Label23.Visible = False
                Label24.Visible = False
                Label25.Visible = False
                TextBox3.Visible = False
                TextBox4.Visible = False
                TextBox5.Visible = False
                TextBox6.Visible = False
                CheckBox13.Visible = False
                CheckBox6.Visible = True
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = False
            Case "【キーボード】「Google」「英辞郎」【Shift】「Googleマップ」"
                CheckBox12.Checked = False
                Label11.Visible = False
                Label19.Visible = False
                Label21.Visible = False
                Label23.Visible = False
                Label24.Visible = False
                Label25.Visible = False
                TextBox3.Visible = False
                TextBox4.Visible = False
                TextBox5.Visible = False
                TextBox6.Visible = False
                CheckBox13.Visible = False
                CheckBox6.Visible = True
                CheckBox1.Checked = False
                CheckBox2.Checked = True
                CheckBox3.Checked = False
                CheckBox4.Checked = True
                CheckBox5.Checked = False
                CheckBox6.Checked = True
            Case "【キーボード】「Google」【Shift】「Googleマップ」"
                Label11.Visible = False
                Label19.Visible = False
                Label21.Visible = False
                Label23.Visible = False
                Label24.Visible = False
                Label25.Visible = False
                TextBox3.Visible = False
                TextBox4.Visible = False
                TextBox5.Visible = False
                TextBox6.Visible = False
                CheckBox13.Visible = False
                CheckBox6.Visible = True
                CheckBox1.Checked = False
                CheckBox2.Checked = True
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = True
        End Select
        mode_preset = False
    End Sub

    ''' <summary>
    ''' A manual change switches ComboBox1 to the custom-mode text unless a preset is being applied.
    ''' CheckBox14 is shown only with CheckBox2 checked, but its Checked value still governs the
    ''' "site:" prefix searches while it is hidden.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If Not mode_preset Then ComboBox1.Text = "検索指定モード"
        If CheckBox2.Checked = False Then
            CheckBox14.Visible = False
        Else
            CheckBox14.Visible = True
        End If

    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If Not mode_preset Then ComboBox1.Text = "検索指定モード"
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        If Not mode_preset Then ComboBox1.Text = "検索指定モード"
        ' CheckBox15 is shown only with CheckBox4 checked, yet the Shift-path lookup under
        ' CheckBox5 also reads it.
        If CheckBox4.Checked = False Then
            CheckBox15.Visible = False
        Else
            CheckBox15.Visible = True
        End If

    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        If Not mode_preset Then ComboBox1.Text = "検索指定モード"
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        If Not mode_preset Then ComboBox1.Text = "検索指定モード"
    End Sub

    ''' <summary>
    ''' CheckBox11 and CheckBox12 mirror each other. Changing one makes its handler set the other to
    ''' the opposite value; that handler sets the first box to the value it already has, which
    ''' raises no further CheckedChanged, so the recursion stops after one round. This branch does
    ''' not re-show the prefix boxes; CheckBox12's unchecked branch does that.
    ''' </summary>
    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged

        If CheckBox11.Checked = True Then
            CheckBox12.Checked = False
            Label11.Visible = False
            Label19.Visible = False
            Label21.Visible = False
            Label23.Visible = False
            Label24.Visible = False
            Label25.Visible = False
            TextBox3.Visible = False
            TextBox4.Visible = False
            TextBox5.Visible = False
            TextBox6.Visible = False
            CheckBox13.Visible = False
            CheckBox6.Visible = True
        Else
            ' Unchecked means Form2 mode: the Form2 position and size fields and CheckBox13
            ' appear, and the map option is turned off and hidden.
            CheckBox12.Checked = True
            Label11.Visible = True
            Label19.Visible = True
            Label21.Visible = True
            Label23.Visible = True
            Label24.Visible = True
            Label25.Visible = True
            TextBox3.Visible = True
            TextBox4.Visible = True
            TextBox5.Visible = True
            TextBox6.Visible = True
            CheckBox13.Visible = True
            CheckBox6.Checked = False
            CheckBox6.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Checked switches to Form2 mode and shows two message boxes every time. Unchecked restores
    ''' browser mode and the prefix controls, but the prefix boxes stay empty, and each combo keeps
    ''' its old selection. Choosing that same entry again raises no SelectedIndexChanged, so the box
    ''' is not refilled until another entry is picked.
    ''' </summary>
    Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged

        If CheckBox12.Checked = True Then
            CheckBox11.Checked = False
            Label11.Visible = True
            Label19.Visible = True
            Label21.Visible = True
            Label23.Visible = True
            Label24.Visible = True
            Label25.Visible = True
            TextBox3.Visible = True
            TextBox4.Visible = True
            TextBox5.Visible = True
            TextBox6.Visible = True
            ' Clearing the prefix boxes here means a later return to browser mode starts with no
            ' prefix searches active.
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox7.Visible = False
            TextBox8.Visible = False
            TextBox9.Visible = False
            TextBox10.Visible = False
            CheckBox13.Visible = True
            ComboBox2.Visible = False
            ComboBox3.Visible = False
            ComboBox4.Visible = False
            ComboBox5.Visible = False

            MsgBox("独自フォームはメイン画面と右側拡張画面を想定してます" & vbCrLf & "画面の終了位置によっては既定位置に戻します！" & vbCrLf &
               "独自フォーム右上 [ × ] で閉じる → 位置とサイズを自動記憶（アプリ終了時この位置とサイズは保存されません）" & vbCrLf & vbCrLf &
               "「Googleマップ」検索は独自フォームで使えないので自動でチェックをOFFにします！")

            ' Map search is forced off and hidden here, as the message above states.
            CheckBox6.Checked = False
            CheckBox6.Visible = False

            ' Checked after the first message; the second message reports this change.
            CheckBox13.Checked = True
            MsgBox("【独自フォームは常に最前面表示】をONにしました！" & vbCrLf & vbCrLf & "独自フォームが最前面表示になります" & vbCrLf & vbCrLf & "チェックを外せば最前面表示はOFFになります")
        Else
            CheckBox11.Checked = True
            Label11.Visible = False
            Label19.Visible = False
            Label21.Visible = False
            Label23.Visible = False
            Label24.Visible = False
            Label25.Visible = False
            TextBox3.Visible = False
            TextBox4.Visible = False
            TextBox5.Visible = False
            TextBox6.Visible = False
            TextBox7.Visible = True
            TextBox8.Visible = True
            TextBox9.Visible = True
            TextBox10.Visible = True
            CheckBox13.Visible = False
            CheckBox6.Visible = True
            ComboBox2.Visible = True
            ComboBox3.Visible = True
            ComboBox4.Visible = True
            ComboBox5.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser only when Yes is chosen in the Yes/No dialog. The
    ''' Console lines go to standard output, which this form does not display.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Dim dr As DialogResult = MessageBox.Show("開発者のHP　http://author-site.example/ndb　を既定のブラウザーで開きますか？", "接続確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If dr = System.Windows.Forms.DialogResult.Yes Then
            Console.WriteLine("ホームページが開いたら【 K-Cc（Windows検索ツール）】をご覧ください")
            System.Diagnostics.Process.Start("http://author-site.example/ndb")
        ElseIf dr = System.Windows.Forms.DialogResult.No Then
            Console.WriteLine("「いいえ」が選択されましたので表示を中止しました")
        End If

    End Sub

    ''' <summary>
    ''' Copies the chosen prefix into TextBox7, focuses the box and sends one Right-arrow keystroke,
    ''' so typing can continue after a bare operator such as "site:". SendWait returns only after
    ''' the keystroke has been processed.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        TextBox7.Text = ComboBox2.SelectedValue.ToString
        TextBox7.Focus()
        SendKeys.SendWait("{Right}")
    End Sub

    ''' <summary>
    ''' Same as ComboBox2, for TextBox8 and the second site list.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        TextBox8.Text = ComboBox3.SelectedValue.ToString
        TextBox8.Focus()
        SendKeys.SendWait("{Right}")
    End Sub

    ''' <summary>
    ''' Same as ComboBox2, for TextBox9 and the title and URL operators; TextBox9 has the stricter
    ''' more-than-8-characters test in the key handler.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        TextBox9.Text = ComboBox4.SelectedValue.ToString
        TextBox9.Focus()
        SendKeys.SendWait("{Right}")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Label26_Click(sender As Object, e As EventArgs)
        Dim dr As DialogResult = MessageBox.Show("【K-DIC】の説明HP　http://author-pages.example/bumi_list.htm　を既定のブラウザーで開きますか？", "接続確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If dr = System.Windows.Forms.DialogResult.Yes Then
            Console.WriteLine("今から【K-DIC】の説明HPを開をます")
            System.Diagnostics.Process.Start("http://author-pages.example/bumi_list.htm")
        ElseIf dr = System.Windows.Forms.DialogResult.No Then
            Console.WriteLine("「いいえ」が選択されましたので表示を中止しました")
        End If

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox9_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox10_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox7_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Same as ComboBox2, for TextBox10, the last prefix box that the key handler reads.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        TextBox10.Text = ComboBox5.SelectedValue.ToString
        TextBox10.Focus()
        SendKeys.SendWait("{Right}")
    End Sub
End Class
