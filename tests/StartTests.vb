''' <summary>
''' Opens the main window in a fresh diagram and checks what it loaded at start: palette colours,
''' the word list, the font list and the canvas width.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowLoadsColoursWordsAndSettings()
        Ui.Run(Sub()
                   Dim lines() As String = File.ReadAllLines("color/Color.txt")
                   Dim buttons() As RadioButton = {F.RadioButton1, F.RadioButton2, F.RadioButton3, F.RadioButton4, F.RadioButton11, F.RadioButton12}
                   For i As Integer = 0 To 5
                       Dim c As Color = buttons(i).BackColor
                       ' Each of the six buttons must match its own line of color/Color.txt,
                       ' written as R,G,B.
                       Assert.Equal(lines(i), c.R & "," & c.G & "," & c.B)
                   Next
                   Assert.Equal(File.ReadAllLines("color/tango.txt"), F.ListBox1.Items.Cast(Of String).ToArray())
                   Assert.True(F.f1_Start_FL)
                   Assert.Equal(New Text.InstalledFontCollection().Families.Count(Function(x) x.IsStyleAvailable(FontStyle.Regular)), F.ComboBox2.Items.Count)
                   ' The extra pixel past 45 cells leaves room for the last grid line.
                   Assert.Equal(45 * Size_x + 1, F.PictureBox1.Image.Width)
               End Sub)
    End Sub

End Class
