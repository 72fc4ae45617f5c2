Public Class Form3

    'パスワード設定
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("パスワードを入力してください。", "注意")
            TextBox1.Focus()
        ElseIf TextBox1.Text = "23401126" Then
            ' The same password that the ＰＷ menu item checks for; Form1_Load reads it back.
            pass_Word = TextBox1.Text
            My.Settings.p_Word = pass_Word
            MessageBox.Show("パスワードを設定しました。")
            Close()
        Else
            MessageBox.Show("パスワードが違います。", "注意")
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub

End Class
