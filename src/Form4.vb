''' <summary>
''' Keeps the registered word list. Loading fills ListBox1 through tangoToroku_In. Each add or
''' delete changes ListBox1 first and then calls tango_write, so what is written follows the box in
''' its current order.
''' </summary>
Public Class Form4

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tangoToroku_In()
    End Sub

    '登録
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("登録する語を入力してください。", "注意")
            Exit Sub
        End If
        ListBox1.Items.Add(TextBox1.Text)
        TextBox1.Text = ""
        tango_write()
    End Sub

    '削除
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox1.SelectedIndex < 0 Then
            MessageBox.Show("削除する語を選んでください。", "注意")
            Exit Sub
        End If
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        tango_write()
    End Sub

End Class
