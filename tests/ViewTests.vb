''' <summary>
''' Checks the view controls of the shared main window: palette colour presets, background colour,
''' the grid and canvas size, shifting the whole diagram, and the name and date heading. Each test
''' reads its result from the data tables, the palette image or the canvas bitmap. Each test also
''' restores the settings that later tests rely on.
''' </summary>
Public Class ViewTests

    <Fact>
    Public Sub ColourPresetColoursThePaletteAndIsEditedAndKeptInColorTxt()
        Ui.Run(Sub()
                   ' Closing rewrites Color.txt, so the file is kept here and put back in Finally,
                   ' then reloaded by color_In, even when an assertion fails.
                   Dim kept() As String = File.ReadAllLines("color/Color.txt")
                   Try
                       F.RadioButton2.Checked = True
                       Assert.True(Count(F.PictureBox2.Image, Color.Red, 20, 10, 1) > 0)
                       F.ColorDialog1.Color = Color.Teal
                       ' Setting Dialog makes the answer timer press OK on the colour dialog that
                       ' Button12 opens, so the dialog returns Teal.
                       Ui.Dialog = F.ColorDialog1
                       F.Button12.PerformClick()
                       Assert.Equal(Color.Teal.ToArgb(), F.RadioButton2.BackColor.ToArgb())
                       Assert.Equal({0, 128, 128}, {color_R, color_G, color_B})
                       Assert.True(Count(F.PictureBox2.Image, Color.Teal, 20, 10, 1) > 0)
                       ' Raising OnFormClosing saves the colours without closing the form, and the
                       ' second line of the file belongs to RadioButton2.
                       Raise(F, "OnFormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
                       Assert.Equal("0,128,128", File.ReadAllLines("color/Color.txt")(1))
                   Finally
                       File.WriteAllLines("color/Color.txt", kept)
                       color_In()
                       F.RadioButton2.BackColor = Color.Red
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundMenuColoursCanvasAndPalette()
        Ui.Run(Sub()
                   F.ToolStripMenuItem4.PerformClick()
                   ' A point 5 pixels inside cell (20, 20) shows the background, not a grid line.
                   Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), Canvas().GetPixel(20 * Size_x + 5, 20 * Size_y + 5).ToArgb())
                   Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), F.PictureBox2.BackColor.ToArgb())
                   F.ToolStripMenuItem1.PerformClick()
                   Assert.Equal(Color.White.ToArgb(), Canvas().GetPixel(20 * Size_x + 5, 20 * Size_y + 5).ToArgb())
               End Sub)
    End Sub

    <Fact>
    Public Sub GridCanBeHiddenAndTheCanvasTakesGridAndDisplaySize()
        Ui.Run(Sub()
                   F.マス目を消すToolStripMenuItem1.PerformClick()
                   ' x = 3 * Size_x lies on a grid line, and alpha 0 there means the grid image is
                   ' transparent while hidden.
                   Assert.Equal(0, CType(F.PictureBox1.Image, Bitmap).GetPixel(3 * Size_x, 5).A)
                   F.マス目を表示ToolStripMenuItem.PerformClick()
                   Assert.Equal(255, CType(F.PictureBox1.Image, Bitmap).GetPixel(3 * Size_x, 5).A)
                   F.ComboBox1.SelectedIndex = F.ComboBox1.Items.IndexOf(60)
                   F.ComboBox4.SelectedIndex = F.ComboBox4.Items.IndexOf(20)
                   F.ToolStripComboBox1.Text = "130%"
                   ' At 130% a cell is 21 pixels, so 60 by 20 cells plus one pixel gives an image
                   ' of 1261 by 421.
                   Assert.Equal(21, Size_x)
                   Assert.Equal(New Size(60 * 21 + 1, 20 * 21 + 1), F.PictureBox1.Image.Size)
                   Assert.Equal(F.PictureBox1.Image.Size, F.PictureBox1.Size)
                   ' Size_x is shared, so the zoom goes back to 100% for later tests.
                   F.ToolStripComboBox1.Text = "100%"
               End Sub)
    End Sub

    <Fact>
    Public Sub ArrowButtonsShiftTheWholeDiagram()
        Ui.Run(Sub()
                   Palette(1)
                   ClickGrid(10, 10)
                   F.CheckBox3.Checked = True
                   F.Button6.PerformClick()
                   ClickGrid(5, 5)
                   F.CheckBox3.Checked = False
                   F.Button10.PerformClick()
                   F.Button8.PerformClick()
                   F.Button8.PerformClick()
                   ' One press of Button10 moved x from 10 to 11 and two presses of Button8 moved
                   ' y from 10 to 12, and the text at (5, 5) moved the same way.
                   Assert.Equal({11.0F, 12}, {intData(1, 1), intData(2, 1)})
                   Assert.Equal({"6", "7"}, {strMoji(1, 1), strMoji(2, 1)})
                   Assert.True(Count(Canvas(), Color.Black, 12 * Size_x, 12 * Size_y, 1) > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub NameAndDateShowAtTheTopLeftAndCClearsThem()
        Ui.Run(Sub()
                   F.CheckBox3.Checked = True
                   F.CheckBox9.Checked = True
                   ' Checking CheckBox9 enables GroupBox6 and leaves CheckBox3 and CheckBox10
                   ' unchecked.
                   Assert.Equal({True, True, False, False}, {F.CheckBox9.Checked, F.GroupBox6.Enabled, F.CheckBox3.Checked, F.CheckBox10.Checked})
                   F.TextBox1.Text = "山田家"
                   F.TextBox3.Text = "2026年12月"
                   Dim bmp As Bitmap = Canvas()
                   Assert.True(Count(bmp, Color.Black, 30, 12, 10) > 0)
                   Assert.True(Count(bmp, Color.Black, 30, 30, 10) > 0)
                   F.Button4.PerformClick()
                   F.Button5.PerformClick()
                   F.CheckBox9.Checked = False
                   Assert.Equal("", F.TextBox1.Text & F.TextBox3.Text)
                   ' Button4 and Button5 emptied both boxes, so nothing black is drawn at the top
                   ' left.
                   Assert.Equal(0, Count(Canvas(), Color.Black, 30, 12, 10))
               End Sub)
    End Sub

End Class
