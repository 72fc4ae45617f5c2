''' <summary>
''' Covers the word list screen, the password screen, the arrow key timer and settings that persist
''' across restarts. Tests that change a file, held keys or settings restore them in Finally, so a
''' failed assert does not leak into the next test.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub WordRegistrationAddsAndDeletesWordsInTangoTxtAndTheMainList()
        Ui.Run(Sub()
                   ' The word file is written back in Finally and reloaded with tango_In, so the
                   ' main list returns to its old words.
                   Dim kept() As String = File.ReadAllLines("color/tango.txt")
                   Try
                       F.CheckBox3.Checked = True
                       F.Button15.PerformClick()
                       Dim f4 As Form4 = Application.OpenForms.OfType(Of Form4)().Single()
                       Assert.Equal(kept, f4.ListBox1.Items.Cast(Of String).ToArray())
                       f4.Button1.PerformClick()
                       Assert.Contains(Boxes, Function(b) b.Contains("登録する語"))
                       f4.TextBox1.Text = "叔父"
                       f4.Button1.PerformClick()
                       ' Adding appends the word to color/tango.txt and to the main ListBox1.
                       ' Deleting entry 0 removes it from both, and the new word stays last.
                       Assert.Equal(kept.Concat({"叔父"}), File.ReadAllLines("color/tango.txt"))
                       Assert.Contains("叔父", F.ListBox1.Items.Cast(Of String))
                       f4.ListBox1.SelectedIndex = 0
                       f4.Button2.PerformClick()
                       Assert.Equal(kept.Skip(1).Concat({"叔父"}), File.ReadAllLines("color/tango.txt"))
                       Assert.DoesNotContain(kept(0), F.ListBox1.Items.Cast(Of String))
                       f4.ListBox1.SelectedIndex = -1
                       f4.Button2.PerformClick()
                       Assert.Contains(Boxes, Function(b) b.Contains("削除する語"))
                       f4.Close()
                   Finally
                       File.WriteAllLines("color/tango.txt", kept)
                       tango_In()
                       F.CheckBox3.Checked = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub PasswordScreenRefusesEmptyAndWrongPasswords()
        Ui.Run(Sub()
                   F.ＨＰToolStripMenuItem.PerformClick()
                   Dim f3 As Form3 = Application.OpenForms.OfType(Of Form3)().Single()
                   f3.Button1.PerformClick()
                   Assert.Contains(Boxes, Function(b) b.Contains("パスワードを入力"))
                   ' A wrong password keeps the screen open and leaves pass_Word and the stored
                   ' setting empty.
                   f3.TextBox1.Text = "12345678"
                   f3.Button1.PerformClick()
                   Assert.Contains(Boxes, Function(b) b.Contains("違います"))
                   Assert.True(f3.Visible)
                   Assert.Equal("", pass_Word)
                   Assert.Equal("", Global.genogram.My.MySettings.Default.p_Word)
                   f3.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ArrowKeysMoveThePointerOverTheCanvasAndCtrlByACell()
        Ui.Run(Sub()
                   MoveTo(100, 100)
                   ' A held Right key moves the pointer one pixel per Timer1 tick; holding Control
                   ' too moves it one cell, Size_x pixels.
                   Cursor.Position = New Point(300, 300)
                   Try
                       Process.Start("xdotool", "keydown Right").WaitForExit()
                       Raise(F.Timer1, "OnTick", EventArgs.Empty)
                       Assert.Equal(New Point(301, 300), Cursor.Position)
                       Process.Start("xdotool", "keydown Control_L").WaitForExit()
                       Raise(F.Timer1, "OnTick", EventArgs.Empty)
                       Assert.Equal(New Point(301 + Size_x, 300), Cursor.Position)
                   Finally
                       ' Keys are released even on failure, since a held key would keep moving the
                       ' pointer in later tests; afterwards a tick leaves the pointer in place.
                       Process.Start("xdotool", "keyup Right Control_L").WaitForExit()
                   End Try
                   Raise(F.Timer1, "OnTick", EventArgs.Empty)
                   Assert.Equal(New Point(301 + Size_x, 300), Cursor.Position)
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsPersistAcrossStarts()
        Ui.Run(Sub()
                   Try
                       F.CheckBox6.Checked = True
                       F.RadioButton5.Checked = True
                       ' Setting Value does not raise Scroll, so it is raised by hand. Slider 7
                       ' should come back as 70% and a cell size of 14.
                       F.TrackBar2.Value = 7
                       Raise(F.TrackBar2, "OnScroll", EventArgs.Empty)
                       F.ToolStripComboBox1.Text = "90%"
                       F.ComboBox3.SelectedIndex = F.ComboBox3.Items.IndexOf(16)
                       F.CheckBox1.Checked = True
                       F.ComboBox5.SelectedIndex = 3
                       F.ComboBox6.SelectedIndex = 2
                       F.RadioButton3.Checked = True
                       F.ToolStripMenuItem5.PerformClick()
                       F.Close()
                       ' Saving and reloading means the reopened form shows only what came back
                       ' from stored settings.
                       Global.genogram.My.MySettings.Default.Save()
                       Global.genogram.My.MySettings.Default.Reload()
                       F.Show()
                       Assert.Equal({True, True, True, True}, {F.CheckBox6.Checked, F.RadioButton5.Checked, F.CheckBox1.Checked, F.RadioButton3.Checked})
                       Assert.Equal({"70%", "90%", "16", "4", "4"}, {F.Label9.Text, F.ToolStripComboBox1.Text, F.ComboBox3.Text, F.ComboBox5.Text, F.ComboBox6.Text})
                       Assert.Equal({7, 14}, {F.TrackBar2.Value, Size_x})
                       Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb(), F.PictureBox1.BackColor.ToArgb())
                   Finally
                       F.Close()
                       ' Reset puts the stored settings back to their defaults before the form is
                       ' shown again.
                       Global.genogram.My.MySettings.Default.Reset()
                       F.Show()
                   End Try
               End Sub)
    End Sub

End Class
