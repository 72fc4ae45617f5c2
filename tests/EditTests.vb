''' <summary>
''' Checks the editing modes of the main form: moving, hit testing, erasing with restore, taking
''' back and recolouring. Each test places items with the click helpers, turns on a mode check box,
''' and reads the outcome back. In intData, rows 1 and 2 hold the grid point, row 3 the state (0
''' shown, 1 taken back, 2 erased) and rows 4 to 6 the colour. Results are also read from strMoji,
''' intWaku, the cursor or canvas pixels. Mode boxes are mostly switched off at the end, so later
''' clicks place items again.
''' </summary>
Public Class EditTests

    <Fact>
    Public Sub MoveDragsAFigureOntoTheGridAndATextBySteps()
        Ui.Run(Sub()
                   Palette(1)
                   ClickGrid(10, 10)
                   ClickGrid(11, 10)
                   F.CheckBox11.Checked = True
                   ' With move mode on, hovering over item 2 shows SizeAll, and the empty spot at
                   ' (30,20) turns the cursor back to Default.
                   MoveTo(11 * Size_x, 10 * Size_y)
                   Assert.Equal(Cursors.SizeAll, F.Cursor)
                   Drag(11 * Size_x, 10 * Size_y, 16 * Size_x, 14 * Size_y)
                   ' Only item 2 moves. Its new x is a whole number, so it lands on a grid point.
                   Assert.Equal({10.0F, 10}, {intData(1, 1), intData(2, 1)})
                   Assert.True(intData(1, 2) > 11 AndAlso intData(2, 2) > 10)
                   Assert.Equal(Math.Round(intData(1, 2)), CDbl(intData(1, 2)))
                   MoveTo(30 * Size_x, 20 * Size_y)
                   Assert.Equal(Cursors.Default, F.Cursor)

                   F.CheckBox3.Checked = True
                   F.TextBox2.Text = "本人"
                   F.Button6.PerformClick()
                   ' Move mode is off while the text is clicked in, so the click places the text
                   ' instead of picking something up.
                   F.CheckBox11.Checked = False
                   ClickGrid(5, 20)
                   F.CheckBox11.Checked = True
                   ' Grabbing five pixels inside the cell hits the text. Its position is stored as
                   ' strings in strMoji rows 1 and 2 and is only checked to have grown.
                   Drag(5 * Size_x + 5, 20 * Size_y + 5, 10 * Size_x, 25 * Size_y)
                   Assert.True(Val(strMoji(1, 1)) > 5 AndAlso Val(strMoji(2, 1)) > 20)
                   F.CheckBox11.Checked = False
               End Sub)
    End Sub

    <Fact>
    Public Sub MoveModeSelectsAGroupThenDragsOnePointOrTheWholeGroup()
        Ui.Run(Sub()
                   F.CheckBox4.Checked = True
                   Points(5, 5, 10, 5, 10, 10, 5, 5)
                   F.CheckBox11.Checked = True
                   ClickGrid(8, 6)
                   MoveTo(10 * Size_x + 2, 10 * Size_y + 2)
                   ' Grabbing the corner at (10,10) moves that point alone. Record 3 and the
                   ' values intWaku(10,3) and intWaku(12,1) all become 12, while record 1 stays at
                   ' (5,5).
                   Drag(10 * Size_x + 2, 10 * Size_y + 2, 12 * Size_x, 12 * Size_y)
                   Assert.Equal({12.0F, 12, 12, 12}, {intWaku(1, 3), intWaku(2, 3), intWaku(10, 3), intWaku(12, 1)})
                   Assert.Equal({5.0F, 5}, {intWaku(1, 1), intWaku(2, 1)})
                   ' Grabbing inside the group moves all points together. Point 3 stays 7 cells
                   ' (12 minus 5) right of point 1, and intWaku(9,2) keeps matching point 1's x.
                   Drag(7 * Size_x, 7 * Size_y, 15 * Size_x, 15 * Size_y)
                   Assert.True(intWaku(1, 1) > 5 AndAlso intWaku(2, 1) > 5)
                   Assert.Equal(intWaku(1, 1) + 7, intWaku(1, 3), 3)
                   Assert.Equal(intWaku(1, 1), intWaku(9, 2), 3)
                   F.CheckBox11.Checked = False
                   F.CheckBox4.Checked = False
               End Sub)
    End Sub

    <Fact>
    Public Sub HitTestFindsTheNewestItemUnderThePointerAndNoneWhilePlacing()
        Ui.Run(Sub()
                   Palette(1)
                   ClickGrid(10, 10)
                   ClickGrid(11, 10)
                   ClickGrid(11, 10)
                   Assert.Equal(3, UBound(intData, 2))
                   Assert.Equal(Cursors.Default, F.Cursor)
                   F.CheckBox2.Checked = True
                   ' Half a cell right of (10,10) lies on items 2 and 3. The first eraser click
                   ' marks item 3, the newest, with state 2. The repeat click takes item 2, and
                   ' item 1 stays shown.
                   ClickAt(10 * Size_x + Size_x \ 2, 10 * Size_y)
                   Assert.Equal({0.0F, 0, 2}, {intData(3, 1), intData(3, 2), intData(3, 3)})
                   ClickAt(10 * Size_x + Size_x \ 2, 10 * Size_y)
                   Assert.Equal({0.0F, 2, 2}, {intData(3, 1), intData(3, 2), intData(3, 3)})
                   F.CheckBox2.Checked = False
               End Sub)
    End Sub

    <Fact>
    Public Sub EraserTakesTheClickedItemAndRestoreBringsBackTheNewestFirst()
        Ui.Run(Sub()
                   Palette(1)
                   ClickGrid(10, 10)
                   ClickGrid(20, 10)
                   ClickGrid(30, 10)
                   F.CheckBox2.Checked = True
                   ClickGrid(20, 10)
                   ClickGrid(10, 10)
                   MoveTo(25 * Size_x, 25 * Size_y)
                   ' A release over empty canvas erases nothing, so item 3 keeps state 0.
                   Raise(F.PictureBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 25 * Size_x, 25 * Size_y, 0))
                   Assert.Equal({2.0F, 2, 0}, {intData(3, 1), intData(3, 2), intData(3, 3)})
                   Assert.Equal(0, Count(Canvas(), Color.Black, 21 * Size_x, 10 * Size_y, 2))
                   ' Restore works backwards through the erasures. Item 1, erased last, returns
                   ' first; the second press brings item 2 back and draws it again.
                   F.Button2.PerformClick()
                   Assert.Equal({0.0F, 2}, {intData(3, 1), intData(3, 2)})
                   F.Button2.PerformClick()
                   Assert.Equal(0.0F, intData(3, 2))
                   Assert.True(Count(Canvas(), Color.Black, 21 * Size_x, 10 * Size_y, 2) > 0)

                   F.CheckBox2.Checked = False
                   F.CheckBox4.Checked = True
                   Points(5, 5, 10, 5, 10, 10, 5, 5)
                   F.CheckBox2.Checked = True
                   ClickGrid(7, 6)
                   Assert.True(Enumerable.Range(1, 4).All(Function(i) intWaku(3, i) = 2))
                   F.Button2.PerformClick()
                   Assert.True(Enumerable.Range(1, 4).All(Function(i) intWaku(3, i) = 0))
                   F.CheckBox2.Checked = False
                   F.CheckBox4.Checked = False
               End Sub)
    End Sub

    <Fact>
    Public Sub TakeBackHidesTheNewestItemAndRestoreBringsItBack()
        Ui.Run(Sub()
                   Palette(1)
                   ClickGrid(10, 10)
                   ClickGrid(20, 10)
                   ' Take back marks only the newest item, item 2, with state 1, which hides it
                   ' from the canvas.
                   F.Button1.PerformClick()
                   Assert.Equal({0.0F, 1}, {intData(3, 1), intData(3, 2)})
                   Assert.Equal(0, Count(Canvas(), Color.Black, 21 * Size_x, 10 * Size_y, 2))
                   Raise(F.Button2, "OnClick", EventArgs.Empty)
                   Assert.Equal(0.0F, intData(3, 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub RecolourGivesTheClickedItemTheCurrentColour()
        Ui.Run(Sub()
                   Palette(1)
                   ClickGrid(10, 10)
                   ClickGrid(20, 10)
                   F.CheckBox8.Checked = True
                   F.RadioButton3.Checked = True
                   ClickGrid(20, 10)
                   Assert.Equal({0.0F, 0, 0, 0, 0, 255}, {intData(4, 1), intData(5, 1), intData(6, 1), intData(4, 2), intData(5, 2), intData(6, 2)})
                   Assert.True(Count(Canvas(), Color.Blue, 21 * Size_x, 10 * Size_y, 2) > 0)
                   F.CheckBox8.Checked = False
               End Sub)
    End Sub

End Class
