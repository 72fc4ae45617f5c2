''' <summary>
''' Checks how placed figures are stored and drawn: the record written into intData, pixels sampled
''' near the grid point, the shape switch on a right click, the age card, repeat counts and the
''' deceased mark. Pixel probes use Size_x as the cell size on both axes.
''' </summary>
Public Class FigureTests

    <Fact>
    Public Sub FigureStandsOnTheClickedGridPointAndRightClickSwapsTheRow()
        Ui.Run(Sub()
                   F.RadioButton2.Checked = True
                   F.RadioButton7.Checked = True
                   Palette(2)
                   ClickGrid(10, 10)
                   Dim n As Integer = UBound(intData, 2)
                   ' Rows 0 to 8 hold palette entry 2, the point (10,10), state 0 and red 255,0,0
                   ' in rows 4 to 6.
                   Assert.Equal({2.0F, 10, 10, 0, 255, 0, 0, 0, 3}, Enumerable.Range(0, 9).Select(Function(r) intData(r, n)).ToArray())
                   Dim bmp As Bitmap = Canvas()
                   ' Red shows a cell to the right but not within three pixels of the point, so
                   ' the figure is drawn beside its grid point.
                   Assert.True(Count(bmp, Color.Red, 11 * Size_x, 10 * Size_y, 2) > 0)
                   Assert.Equal(0, Count(bmp, Color.Red, 10 * Size_x, 10 * Size_y, 3))
                   ' A right click adds no record and only switches intShape: entry 2 becomes 22
                   ' and entry 16 becomes 36.
                   ClickGrid(20, 10, MouseButtons.Right)
                   Assert.Equal(22, intShape)
                   Palette(16)
                   ClickGrid(20, 10, MouseButtons.Right)
                   Assert.Equal(36, intShape)
                   Assert.Equal(n, UBound(intData, 2))
                   F.RadioButton1.Checked = True
               End Sub)
    End Sub

    <Fact>
    Public Sub AgeCardMakesTheAgeThatAPersonShowsAndPlacingClearsIt()
        Ui.Run(Sub()
                   Dim card As Control = F.PictureBox3
                   ' Each card key needs a move and then a release; the three keys build 133 in
                   ' Label13.
                   For Each p As Point In {New Point(60, 5), New Point(60, 25), New Point(240, 5)}
                       Raise(card, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, p.X, p.Y, 0))
                       Raise(card, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
                   Next
                   Assert.Equal("133", F.Label13.Text)
                   F.Button14.PerformClick()
                   Assert.Equal("", F.Label13.Text)
                   Raise(card, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 60, 5, 0))
                   Raise(card, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 60, 5, 0))
                   ' Placing a figure after one more key stores the pending age as 30 in row 9 and
                   ' clears both the label and suuTotal.
                   Palette(1)
                   ClickGrid(10, 10)
                   Assert.Equal(30.0F, intData(9, UBound(intData, 2)))
                   Assert.Equal("", F.Label13.Text)
                   Assert.Equal(0, F.suuTotal)
                   Assert.True(Count(Canvas(), Color.Black, 10 * Size_x, 10 * Size_y, Size_x \ 2) > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub RepeatCountsShapeTheFiguresPlacedNext()
        Ui.Run(Sub()
                   F.ComboBox5.Text = "3"
                   F.ComboBox6.Text = "3"
                   Palette(27)
                   ClickGrid(10, 10)
                   Palette(14)
                   ClickGrid(30, 20)
                   Assert.Equal(3.0F, intData(11, 1))
                   Assert.Equal(3.0F, intData(10, 2))
                   Dim bmp As Bitmap = Canvas()
                   Dim u As Integer = Size_x
                   ' For k = 0, 1 and 2 the sibling lines sit at 10, 14 and 18 cells. The bar
                   ' sample lands at 12, 16 and 18 cells, because Math.Sign(2 - k) is 0 for the
                   ' last sibling.
                   For k As Integer = 0 To 2
                       '兄弟の線と、下の横線
                       Assert.True(Count(bmp, Color.Black, 10 * u + 4 * u * k, 10 * u + 3 * u \ 2, 1) > 0)
                       Assert.True(Count(bmp, Color.Black, 10 * u + 4 * u * k + 2 * u * Math.Sign(2 - k), 12 * u, 1) > 0)
                       '多胎の3本の線の下端
                       Assert.True(Count(bmp, Color.Black, 26 * u + 4 * u * k, 19 * u, 1) > 0)
                   Next
                   ' The bar ends at the last sibling, so nothing is drawn at 22 cells.
                   Assert.Equal(0, Count(bmp, Color.Black, 22 * u, 12 * u, 2))
                   F.ComboBox5.Text = "1"
                   F.ComboBox6.Text = "2"
               End Sub)
    End Sub

    <Fact>
    Public Sub DeceasedMarkIsADiagonalCrossOrTheLongCross()
        Ui.Run(Sub()
                   Palette(21)
                   ClickGrid(10, 10)
                   Dim u As Integer = Size_x
                   Dim bmp As Bitmap = Canvas()
                   Assert.True(Count(bmp, Color.Black, 10 * u + u \ 2, 10 * u + u \ 2, 1) > 0)
                   Assert.Equal(0, Count(bmp, Color.Black, 10 * u, 10 * u + u \ 2, 1))
                   ' The canvas is captured before the box is cleared, since the drawing follows
                   ' the check state.
                   F.CheckBox7.Checked = True
                   bmp = Canvas()
                   F.CheckBox7.Checked = False
                   Assert.Equal(0, Count(bmp, Color.Black, 10 * u + u \ 2, 10 * u + u \ 2, 1))
                   Assert.True(Count(bmp, Color.Black, 10 * u, 10 * u + u \ 2, 1) > 0)
               End Sub)
    End Sub

End Class
