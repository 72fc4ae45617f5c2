''' <summary>
''' Round-trips diagrams through files and checks the output screen. A snapshot of the shared arrays
''' taken before saving must match the one after reopening. Header text is written escaped, and
''' overwriting waits for confirmation. Older files load with missing rows filled in, while foreign
''' ones are refused. The output screen saves and prints the canvas.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' Writes each record of intData, strMoji and intWaku from record 1 up as one line. Record 0
    ''' and row 7 are left out, so they may differ after a reload without failing the comparison.
    ''' </summary>
    Private Shared Function Snapshot() As String
        Dim s As New Text.StringBuilder()
        For Each a As Array In New Array() {intData, strMoji, intWaku}
            For i As Integer = 1 To a.GetUpperBound(1)
                For r As Integer = 0 To a.GetUpperBound(0)
                    If r <> 7 Then s.Append(CStr(a.GetValue(r, i))).Append(",")
                Next
                s.AppendLine()
            Next
        Next
        Return s.ToString()
    End Function

    <Fact>
    Public Sub SaveOpenAndOverwriteKeepTheDiagram()
        Ui.Run(Sub()
                   Directory.CreateDirectory("Data")
                   ' A random name keeps runs from reading each other's files.
                   Dim name As String = "家族" & Guid.NewGuid().ToString("N") & ".txt"
                   Dim path As String = IO.Path.Combine(F.myPath, "Data", name)
                   ' The comma and the line break test escaping: on disk they become xxcama and
                   ' xxhcr, and on open both come back, the bare line feed as vbCrLf.
                   F.TextBox1.Text = "山田,家"
                   F.TextBox3.Text = "2026年" & vbLf & "12月"
                   Palette(2)
                   ClickGrid(10, 10)
                   F.CheckBox3.Checked = True
                   F.TextBox2.Text = "父,母" & vbCrLf & "長女"
                   F.Button6.PerformClick()
                   ClickGrid(5, 5)
                   F.CheckBox4.Checked = True
                   Points(20, 5, 25, 5, 25, 10, 20, 5)
                   F.CheckBox11.Checked = True
                   ClickGrid(22, 6)
                   Drag(22 * Size_x, 6 * Size_y, 25 * Size_x, 8 * Size_y)
                   F.CheckBox11.Checked = False
                   F.CheckBox4.Checked = False
                   Dim before As String = Snapshot()

                   Ui.Dialog = F.SaveFileDialog1
                   Ui.DialogFile = path
                   F.名前と付けて保存ToolStripMenuItem.PerformClick()
                   Assert.StartsWith("山田xxcama家,2026年xxhcr12月,45,30,100,jyenog3,255,255,255,", File.ReadAllLines(path, Text.Encoding.GetEncoding("shift_jis"))(0))
                   Assert.Contains(Boxes, Function(b) b.Contains("書き込みしました"))
                   Assert.Equal(0, dataSaveFlug)

                   ' Clearing first proves the later snapshot comes from the file, not from
                   ' leftover arrays.
                   F.新規作成ToolStripMenuItem.PerformClick()
                   Assert.Equal(0, UBound(intData, 2))
                   Ui.Dialog = F.OpenFileDialog1
                   Ui.DialogFile = path
                   F.開くToolStripMenuItem.PerformClick()
                   Assert.Equal(before, Snapshot())
                   Assert.Equal({"山田,家", "2026年" & vbCrLf & "12月"}, {F.TextBox1.Text, F.TextBox3.Text})
                   Assert.EndsWith(name, F.Text)

                   ClickGrid(30, 10)
                   ' Answering Cancel to the overwrite question leaves the single DATA line; OK
                   ' rewrites the file with both figures.
                   Answer = "Cancel"
                   F.上書保存ToolStripMenuItem.PerformClick()
                   Assert.Equal(1, File.ReadAllLines(path).Count(Function(l) l.StartsWith("DATA")))
                   Answer = "OK"
                   F.上書保存ToolStripMenuItem.PerformClick()
                   Assert.Equal(2, File.ReadAllLines(path).Count(Function(l) l.StartsWith("DATA")))
                   File.Delete(path)
               End Sub)
    End Sub

    <Fact>
    Public Sub OldFilesOpenAndForeignFilesAreRefused()
        Ui.Run(Sub()
                   Dim path As String = IO.Path.GetTempFileName()
                   ' An older layout: a header marker without the trailing 3, a Moji line joining
                   ' lines with $, and short DATA and WAKU lines. Opening fills data rows 9 to 11
                   ' with 0, 3 and 1 and intWaku rows 16 and 17 with 0. X_waku is taken as 40 from
                   ' the header and the background is white.
                   File.WriteAllLines(path, {"鈴木,,40,25,100,jyenog,", "Moji,父$母,3,4,0,255,0,0,0,12,MS UI Gothic,False,False,1,2",
                                             "DATA,1,10,10,0,0,0,0,0,2", "WAKU,1,5,5,0,0,0,0,0,2,5,5,5,5,99,1,0"}, Text.Encoding.GetEncoding("shift_jis"))
                   F.s_Fileopen(path)
                   Assert.Equal("父" & vbCrLf & "母", strMoji(0, 1))
                   Assert.Equal({0.0F, 3, 1}, {intData(9, 1), intData(10, 1), intData(11, 1)})
                   Assert.Equal({0.0F, 0}, {intWaku(16, 1), intWaku(17, 1)})
                   Assert.Equal(Color.White.ToArgb(), F.PictureBox1.BackColor.ToArgb())
                   Assert.Equal(40, X_waku)
                   ' Any other marker is refused with a message and loads no records.
                   File.WriteAllLines(path, {"x,,40,25,100,other,", "DATA,1,10,10,0,0,0,0,0,2"})
                   F.s_Fileopen(path)
                   Assert.Contains(Boxes, Function(b) b.Contains("適合してないファイルです"))
                   Assert.Equal(0, UBound(intData, 2))
                   File.Delete(path)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewAsksBeforeDroppingUnsavedWork()
        Ui.Run(Sub()
                   Palette(1)
                   ClickGrid(10, 10)
                   Answer = "Cancel"
                   F.新規作成ToolStripMenuItem.PerformClick()
                   Assert.Equal(1, UBound(intData, 2))
                   Answer = "OK"
                   F.新規作成ToolStripMenuItem.PerformClick()
                   Assert.Equal(0, UBound(intData, 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub OutputShowsSavesAndPrintsTheDiagramAndClosingRestoresTheWindow()
        Ui.Run(Sub()
                   F.RadioButton2.Checked = True
                   Palette(1)
                   ClickGrid(10, 10)
                   F.出力印刷画像ToolStripMenuItem.PerformClick()
                   Dim f2 As Form2 = Application.OpenForms.OfType(Of Form2)().Single()
                   Assert.Same(F, f2.Opener)
                   Dim png As String = IO.Path.GetTempFileName() & ".png"
                   Ui.Dialog = f2.SaveFileDialog1
                   Ui.DialogFile = png
                   f2.Button2.PerformClick()
                   Using img As New Bitmap(png)
                       Assert.Equal(F.PictureBox1.Image.Size, img.Size)
                       Assert.True(Count(img, Color.Red, 11 * Size_x, 10 * Size_y, 1) > 0)
                       ' White five pixels inside an empty cell shows the background under the
                       ' grid, away from its lines.
                       Assert.Equal(Color.White.ToArgb(), img.GetPixel(20 * Size_x + 5, 20 * Size_y + 5).ToArgb())
                   End Using
                   File.Delete(png)

                   Dim page As New Bitmap(850, 1100)
                   Dim g As Graphics = Graphics.FromImage(page)
                   ' Margins of 650 by 900 at (100,100): the scale is the smaller of 650/width and
                   ' 900/height. The test takes it to be the width ratio, so the red probe is
                   ' scaled by k and shifted by 100. Right of the margin the page stays
                   ' transparent.
                   Raise(f2.PrintDocument1, "OnPrintPage", New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing))
                   g.Dispose()
                   Dim k As Single = 650 / F.PictureBox1.Image.Width
                   Assert.True(Count(page, Color.Red, CInt(100 + 11 * Size_x * k), CInt(100 + 10 * Size_y * k), 2) > 0)
                   Assert.Equal(0, page.GetPixel(100 + 650 + 5, 300).A)
                   f2.Close()
                   Assert.Equal(FormWindowState.Normal, F.WindowState)
               End Sub)
    End Sub

End Class
