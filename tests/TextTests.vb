''' <summary>
''' Places text on the canvas and checks the strMoji table and the pixels. A click before Button6
''' adds nothing, a click after it places the text, and Enter places it at the pointer.
''' </summary>
Public Class TextTests

    <Fact>
    Public Sub ArmedTextIsPlacedByClickOrEnterAndCClearsAndArms()
        Ui.Run(Sub()
                   F.CheckBox3.Checked = True
                   F.ComboBox3.Text = "20"
                   F.CheckBox6.Checked = True
                   F.TextBox2.Text = "父"
                   ClickGrid(5, 5)
                   ' An upper bound of 0 means no entry was made, so a click needs Button6 first.
                   Assert.Equal(0, UBound(strMoji, 2))
                   F.Button6.PerformClick()
                   ClickGrid(5, 5)
                   ' Rows 1 and 2 hold the grid point as text, row 8 holds the size from ComboBox3
                   ' and row 9 holds the font from ComboBox2.
                   Assert.Equal({"父", "5", "5", "0", "0", "0", "0", "0", "20", F.ComboBox2.Text, "True", "False", "1", "1"},
                                Enumerable.Range(0, 14).Select(Function(r) strMoji(r, 1)).ToArray())
                   Assert.True(Count(Canvas(), Color.Black, 5 * Size_x + 12, 5 * Size_y + 12, 10) > 0)

                   F.Button3.PerformClick()
                   Assert.Equal("", F.TextBox2.Text)
                   Assert.True(F.moji_FL)
                   'Mono の複数行ボックスは Enter を LF だけで渡す
                   F.TextBox2.Text = "母" & vbLf & "長女"
                   F.Button6.PerformClick()
                   F.CheckBox5.Checked = True
                   MoveTo(20 * Size_x, 5 * Size_y)
                   Raise(F, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   Assert.Equal({"20", "5", "True", "2", "2"}, {strMoji(1, 2), strMoji(2, 2), strMoji(11, 2), strMoji(12, 2), strMoji(13, 2)})
                   ' The bare LF from the box is stored as CR LF.
                   Assert.Equal("母" & vbCrLf & "長女", strMoji(0, 2))
                   '縦書き：2列が右から左へ、1列目の下に「女」はない
                   Dim bmp As Bitmap = Canvas()
                   Assert.True(Count(bmp, Color.Black, 20 * Size_x + 12, 5 * Size_y + 45, 12) > 0)
                   F.CheckBox5.Checked = False
                   F.CheckBox6.Checked = False
                   F.CheckBox3.Checked = False
               End Sub)
    End Sub

End Class
