Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Public Class Form2

    Public Opener As Form1 '開いたメイン画面

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The canvas as it is shown: background colour, the grid bitmap of s_waku, then the
        ' diagram drawn by the same routine as the canvas, without the pointer overlays.
        With Opener.PictureBox1
            Dim bmp As New Bitmap(.Image.Width, .Image.Height)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.Clear(.BackColor)
            g.DrawImageUnscaled(.Image, 0, 0)
            s_Hyoji(g)
            g.Dispose()
            PictureBox1.Image = bmp
        End With
    End Sub

    '印刷
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The diagram is scaled to fit inside the page margins, keeping its proportions.
        Dim img As Image = PictureBox1.Image
        Dim r As Rectangle = e.MarginBounds
        Dim k As Single = Math.Min(r.Width / img.Width, r.Height / img.Height)
        e.Graphics.DrawImage(img, r.X, r.Y, img.Width * k, img.Height * k)
        e.HasMorePages = False
    End Sub

    '画像保存
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Select Case SaveFileDialog1.FilterIndex
            Case 2
                PictureBox1.Image.Save(SaveFileDialog1.FileName, ImageFormat.Jpeg)
            Case 3
                PictureBox1.Image.Save(SaveFileDialog1.FileName, ImageFormat.Bmp)
            Case Else
                PictureBox1.Image.Save(SaveFileDialog1.FileName, ImageFormat.Png)
        End Select
    End Sub

    Private Sub Form2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Opener.WindowState = FormWindowState.Normal
    End Sub

End Class
