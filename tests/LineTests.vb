''' <summary>
''' Drives the line tool of the shared main window by clicking grid points, then checks the point
''' table intWaku and the pixels of the drawn canvas. Each test sets the tool's controls, clicks out
''' groups of points, ends each group by clicking its start or by a right click, and unchecks what
''' it set.
''' </summary>
Public Class LineTests

    <Fact>
    Public Sub ClickBackAtTheStartClosesTheEnclosureAndRightClickEndsAnOpenLine()
        Ui.Run(Sub()
                   F.CheckBox4.Checked = True
                   F.RadioButton3.Checked = True
                   F.RadioButton8.Checked = True
                   F.TrackBar2.Value = 0
                   ' Setting Value does not fire Scroll, so OnScroll is raised by hand for the
                   ' form to read the new value.
                   Raise(F.TrackBar2, "OnScroll", EventArgs.Empty)
                   Points(5, 5, 10, 5, 10, 10)
                   Assert.True(waku_Write_on)
                   ' This is ten pixels off grid point (5, 5), near enough to count as clicking
                   ' the start again.
                   ClickAt(5 * Size_x + 10, 5 * Size_y - 10)
                   Assert.False(waku_Write_on)
                   Assert.Equal({5.0F, 5}, {intWaku(1, 4), intWaku(2, 4)})
                   Assert.Equal({5.0F, 10, 5, 10}, {intWaku(9, 1), intWaku(10, 1), intWaku(11, 1), intWaku(12, 1)})
                   Points(15, 5, 20, 5)
                   ClickGrid(20, 10, MouseButtons.Right)
                   Assert.False(waku_Write_on)
                   ' Three columns from 5 on share column 5's row 0 value, so the right click at
                   ' (20, 10) was kept as the group's third point.
                   Assert.Equal(3, Enumerable.Range(5, UBound(intWaku, 2) - 4).Count(Function(i) intWaku(0, i) = intWaku(0, 5)))
                   Dim u As Integer = Size_x
                   Dim bmp As Bitmap = Canvas()
                   ' Grid point (7.5, 7.5) lies on the closing segment back to (5, 5), and (20,
                   ' 7.5) lies on the segment to the right-click point.
                   Assert.True(Count(bmp, Color.Blue, 15 * u \ 2, 15 * u \ 2, 1) > 0)
                   Assert.True(Count(bmp, Color.Blue, 20 * u, 15 * u \ 2, 1) > 0)
                   ' A closing segment from (20, 10) to (15, 5) would cross (17.5, 7.5), so
                   ' finding none there shows the line stayed open.
                   Assert.Equal(0, Count(bmp, Color.Blue, 35 * u \ 2, 15 * u \ 2, 2))
                   F.CheckBox4.Checked = False
                   F.RadioButton1.Checked = True
               End Sub)
    End Sub

    <Fact>
    Public Sub FillCurvatureLineTypeArrowsAndConflictAreKeptPerGroup()
        Ui.Run(Sub()
                   F.CheckBox4.Checked = True
                   F.RadioButton3.Checked = True
                   F.CheckBox1.Checked = True
                   F.TrackBar2.Value = 5
                   Raise(F.TrackBar2, "OnScroll", EventArgs.Empty)
                   F.RadioButton9.Checked = True
                   Points(5, 5, 15, 5, 15, 15, 5, 5)
                   F.CheckBox1.Checked = False
                   F.TrackBar2.Value = 0
                   Raise(F.TrackBar2, "OnScroll", EventArgs.Empty)
                   F.RadioButton8.Checked = True
                   F.RadioButton15.Checked = True
                   F.CheckBox13.Checked = True
                   F.RadioButton1.Checked = True
                   Points(20, 5, 30, 5)
                   ClickGrid(30, 15, MouseButtons.Right)
                   F.CheckBox13.Checked = False
                   F.TrackBar2.Value = 3
                   Raise(F.TrackBar2, "OnScroll", EventArgs.Empty)
                   F.RadioButton9.Checked = True
                   F.RadioButton14.Checked = True
                   Points(35, 5, 40, 5)
                   ClickGrid(40, 10, MouseButtons.Right)
                   F.RadioButton13.Checked = True
                   ' The first group used columns 1 to 4, so column 5 is the second group's first
                   ' point; row 15 follows TrackBar2 (5, then 0) and row 16 follows CheckBox1 (1,
                   ' then 0).
                   Assert.Equal({1.0F, 2, 5, 0, 0}, {intWaku(16, 1), intWaku(14, 1), intWaku(15, 1), intWaku(17, 1), intWaku(18, 1)})
                   Assert.Equal({0.0F, 1, 0, 2, 1}, {intWaku(16, 5), intWaku(14, 5), intWaku(15, 5), intWaku(17, 5), intWaku(18, 5)})
                   Dim u As Integer = Size_x
                   Dim bmp As Bitmap = Canvas()
                   '塗り潰しは薄い青、曲線は点の間で直線から外れる
                   Dim inner As Color = bmp.GetPixel(12 * u + 5, 7 * u + 5)
                   Assert.True(inner.R < 230 AndAlso inner.B > 240, inner.ToString())
                   ' (10, 5) is the midpoint of the straight path from (5, 5) to (15, 5).
                   Assert.Equal(0, Count(bmp, Color.Blue, 10 * u, 5 * u, 1))
                   '対立関係線はジグザグ：直線の上下に線がある
                   Assert.True(Count(bmp, Color.Black, 25 * u, 5 * u - u \ 4, 2) + Count(bmp, Color.Black, 25 * u, 5 * u + u \ 4, 2) > 0)
                   '曲線率 30 % の点線でも終点に矢印(塗られた三角)
                   Assert.True(Count(bmp, Color.Black, 40 * u, 10 * u - 4, 2) > 12)
                   F.CheckBox4.Checked = False
               End Sub)
    End Sub

End Class
