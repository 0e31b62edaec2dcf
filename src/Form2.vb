''' <summary>
''' Shows a page in an embedded browser at the position, size and always-on-top setting held in
''' Form1's text boxes and check box. When the user closes it, it writes its own bounds back into
''' those boxes, so the next window opens at the same place.
''' </summary>
Public Class Form2

    Public Sub New(ByVal url As String)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' 記憶した位置とサイズ（Form1 の TextBox3～6）で表示
        Me.Location = New Point(Form1.TextBox3.Text, Form1.TextBox4.Text)
        Me.Size = New Size(Form1.TextBox5.Text, Form1.TextBox6.Text)
        Me.TopMost = Form1.CheckBox13.Checked
        WebBrowser1.Navigate(url)
    End Sub

    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        '//[ × ] で閉じたときだけ位置とサイズを記憶（マイナス座標・50未満は既定値に戻す）
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        ' Each pair is reset together: a window left at (-30, 80) stores 5,5, not 5,80.
        If Me.Left < 0 Or Me.Top < 0 Then
            Form1.TextBox3.Text = 5
            Form1.TextBox4.Text = 5
        Else
            Form1.TextBox3.Text = Me.Left
            Form1.TextBox4.Text = Me.Top
        End If
        If Me.Width < 50 Or Me.Height < 50 Then
            Form1.TextBox5.Text = 760
            Form1.TextBox6.Text = 630
        Else
            Form1.TextBox5.Text = Me.Width
            Form1.TextBox6.Text = Me.Height
        End If
    End Sub
End Class
