' Side-panel handlers of the main form: editing the palette colors, toggling the grid, shifting
' the offset, choosing the frame fill and arrow style, picking a number on the card image in
' PictureBox3, entering enclose-line selection mode, reading the shape combo values, and setting
' the canvas background. The number card works as a three-step cycle: MouseMove records the
' pointer, MouseUp turns that position into the hundreds, tens and units parts, and Paint
' highlights the chosen cells from those same fields. Several choices are mirrored into
' My.Settings so they persist. The combo and background handlers skip their work until f1_Start_FL
' is True.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "DEFINE"

    ''' <summary>
    ''' Last pointer position over PictureBox3, stored by MouseMove; the MouseUp handler reads these
    ''' fields rather than its own event arguments.
    ''' </summary>
    Dim suuIchiX As Single
    Dim suuIchiY As Single
    ''' <summary>
    ''' Parts of the card number: suuHyaku is 0 or 100, suuTen is a multiple of 10, and suu is a
    ''' single digit or 0. Their sum is kept in suuTotal.
    ''' </summary>
    Dim suuTen, suu, suuHyaku As Short
    Public suuTotal As Short


    ''' <summary>
    ''' False means the grid is shown and True means it is hidden; each grid menu item sets this
    ''' before calling s_waku.
    ''' </summary>
    Public masme_Fl As Boolean
    ''' <summary>
    ''' Both are reset to False and 0 when CheckBox11 is unchecked.
    ''' </summary>
    Dim kakomi_sentaku As Boolean
    Dim ksentaku_No As Integer
    ''' <summary>
    ''' These follow the text of ComboBox5 and ComboBox6 on every edit.
    ''' </summary>
    Public zu_Renn, katachi_ren As Short

    Dim mouseIchiX, mouseIchiY, maeIchiX, maeichiY, zen_drag_x, zen_drag_y As Single
    Dim m_IchiX, m_IchiY, mycount, TimeCount As Integer
    Dim drag_FL, Zen_drag_FL, moji_drag_FL, zu_drag_Fl, mouse_Ichi_FL As Boolean
    Dim sentaku, sentakuNO, Zen_sentaku, moji_sentakuNo, zu_sentakuNo As Integer
    Dim intKeshi, intKeshi_Moji, intKeshi_Sen As Integer
    Public Dclic, double_Fl As Boolean
    '矢印キーの状態(user32、Monoではstubs/user32.cのlibuser32.so)
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short


#End Region

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents マス目を表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マス目を消すToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox


#Region "カラー設定"
    Private Sub Color_Set() 'カラー設定
        ' Label11 shows a 1-based palette number, so subtracting 1 gives the color_Data column and
        ' the case below; for example "3" gives 2, which selects RadioButton3.
        Dim cno As Integer = CInt(Label11.Text) - 1

        Dim dr As DialogResult = ColorDialog1.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            color_Data(0, cno) = ColorDialog1.Color.R
            color_Data(1, cno) = ColorDialog1.Color.G
            color_Data(2, cno) = ColorDialog1.Color.B

        Else
            ' On cancel, color_Data, the buttons and color_Change are all left untouched.
            Exit Sub
        End If

        ' Indexes 0–3 map to RadioButton1–4, and 4 and 5 map to RadioButton11 and 12. Any other
        ' index recolors no button, but color_Data and color_Change still receive it.
        Select Case cno
            Case 0
                RadioButton1.BackColor = Color.FromArgb(ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
            Case 1
                RadioButton2.BackColor = Color.FromArgb(ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
            Case 2
                RadioButton3.BackColor = Color.FromArgb(ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
            Case 3
                RadioButton4.BackColor = Color.FromArgb(ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
            Case 4
                RadioButton11.BackColor = Color.FromArgb(ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
            Case 5
                RadioButton12.BackColor = Color.FromArgb(ColorDialog1.Color.R, ColorDialog1.Color.G, ColorDialog1.Color.B)
        End Select
        ' Runs after the swatch is recolored, with the same index that was used for color_Data.
        color_Change(CShort(cno))

    End Sub

#End Region

#Region "マス目表示_制御関数"
    Private Sub マス目を表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マス目を表示ToolStripMenuItem.Click
        マス目を表示ToolStripMenuItem.Checked = True
        ' The flag is inverted: False shows the grid. It is set before s_waku so the redraw sees
        ' the new state.
        masme_Fl = False
        マス目を消すToolStripMenuItem1.Checked = False
        s_waku()
    End Sub

    Private Sub マス目を消すToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マス目を消すToolStripMenuItem1.Click
        マス目を消すToolStripMenuItem1.Checked = True
        masme_Fl = True
        マス目を表示ToolStripMenuItem.Checked = False
        s_waku()
    End Sub
#End Region

#Region "メニューバー_カラー関数設定"

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Color_Set()
    End Sub
#End Region

#Region "オフセット設定"

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Each offset button passes a unit step: Button9 and Button10 move x by -1 and +1, and
        ' Button7 and Button8 move y by -1 and +1. Each one then sets dataSaveFlug to -1.
        s_Off_set(-1, 0)
        dataSaveFlug = -1
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        s_Off_set(1, 0)
        dataSaveFlug = -1
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        s_Off_set(0, -1)
        dataSaveFlug = -1
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        s_Off_set(0, 1)
        dataSaveFlug = -1
    End Sub

#End Region

#Region "図形_枠線"
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' waku_Nuri and the setting are always written together, 1 when checked and 0 otherwise,
        ' so the choice survives a restart.
        If CheckBox1.Checked = True Then
            waku_Nuri = 1
            My.Settings.waku_nuri = 1
        Else
            waku_Nuri = 0
            My.Settings.waku_nuri = 0
        End If

    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

        ' Only forces PictureBox1 to repaint.
        PictureBox1.Invalidate()
    End Sub

    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        ' waku_Arrow becomes 0, 1 or 2 for RadioButton13, 14 and 15. On uncheck, a handler only
        ' restores AliceBlue and leaves waku_Arrow to the newly checked button.
        If RadioButton13.Checked = True Then
            RadioButton13.BackColor = Color.HotPink
            waku_Arrow = 0
        Else
            RadioButton13.BackColor = Color.AliceBlue
        End If

    End Sub

    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        If RadioButton14.Checked = True Then
            RadioButton14.BackColor = Color.HotPink
            waku_Arrow = 1
        Else
            RadioButton14.BackColor = Color.AliceBlue
        End If
    End Sub

    Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        If RadioButton15.Checked = True Then
            RadioButton15.BackColor = Color.HotPink
            waku_Arrow = 2
        Else
            RadioButton15.BackColor = Color.AliceBlue
        End If
    End Sub


#End Region


#Region "番号カード"
    Private Sub PictureBox3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseMove
        ' Kept for PictureBox3_MouseUp, which has no other source for the position.
        suuIchiX = e.X
        suuIchiY = e.Y
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Clears all three parts and the total, then refreshes both picture boxes in the same way
        ' a card click does.
        suuHyaku = 0
        suuTen = 0
        suu = 0
        suuTotal = 0
        Label13.Text = ""
        PictureBox2.Refresh()
        PictureBox3.Refresh()
    End Sub

    Private Sub PictureBox3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp

        ' The area right of x=226 is the hundreds column: the upper part (y<18) sets 100, and the
        ' lower part (y>18) clears it to 0. At exactly y=18 the hundreds are unchanged.
        If suuIchiX > 226 And suuIchiY < 18 Then '百の位
            suuHyaku = 100

        End If
        If suuIchiX > 226 And suuIchiY > 18 Then
            suuHyaku = 0


        End If

        ' Left of 226, the top row picks tens in 25-pixel columns from x=0. For example x=60 gives
        ' 60\25=2, and (2+1)*10=30.
        If suuIchiY < 18 And suuIchiX < 226 Then '10の位
            suuTen = CShort((CLng(suuIchiX) \ 25 + 1) * 10)

        Else
            ' The lower row (y of 18 or more) picks units with the same columns, so x=60 gives 3.
            ' A click right of 226 in the lower row changes only the hundreds.
            If suuIchiX < 226 Then '１の位
                suu = CShort((CLng(suuIchiX) \ 25 + 1))

            End If
        End If

        ' One part changes per click and the others keep their earlier values. For example, 100,
        ' then 30, then 3 gives 133.
        suuTotal = CShort(suuHyaku + suuTen) + suu
        Label13.Text = CStr(suuTotal)

        PictureBox2.Refresh()
        PictureBox3.Refresh()
    End Sub

    Private Sub PictureBox3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox3.Paint
        ' Both brushes have alpha 100, so they tint the card image without covering it.
        Dim sbC As New SolidBrush(Color.FromArgb(100, 255, 0, 255))
        Dim sbC2 As New SolidBrush(Color.FromArgb(100, 0, 0, 100))

        ' Darkens the lower-right area, where a click clears the hundreds.
        e.Graphics.FillRectangle(sbC2, 226, 19, 252, 36) '１の位からスペース部分をクリック指示

        Dim suuTenX, suuX As Short
        If suuHyaku = 100 Then e.Graphics.FillRectangle(sbC, 226, 0, 252, 18)

        If suuTen > 0 Then
            ' This inverts the click mapping: suuTen=30 gives (3-1)*25=50, which highlights the x
            ' 50–74 column that produced it.
            suuTenX = CShort((suuTen / 10 - 1) * 25)
            e.Graphics.FillRectangle(sbC, suuTenX, 0, 25, 18)

        End If

        If suu > 0 Then
            ' Units use the same formula on the lower row: suu=3 gives x=50.
            suuX = CShort((suu - 1) * 25)
            e.Graphics.FillRectangle(sbC, suuX, 18, 25, 36)
        End If

        ' The brushes are created on every paint, so they are disposed here each time.
        sbC.Dispose()
        sbC2.Dispose()

    End Sub

    Private Sub ListBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseUp


        ' A mouse-up with no selected item does nothing.
        If ListBox1.SelectedItem IsNot Nothing Then
            TextBox2.Text = ListBox1.SelectedItem.ToString()


            ' Runs Button6's Click handler as if it were clicked, after TextBox2 already holds the
            ' chosen item.
            Button6.PerformClick()
        End If

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Form4.Show()
    End Sub
#End Region

#Region "囲み線選択"
    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        ' While selection mode is on, Button1 is hidden and CheckBox8 and CheckBox2 are unchecked,
        ' so these modes exclude each other.
        If CheckBox11.Checked = True Then '選択状態
            CheckBox11.BackColor = Color.HotPink
            Button1.Visible = False
            CheckBox8.Checked = False
            CheckBox2.Checked = False
        Else
            CheckBox11.BackColor = Color.Indigo
            Button1.Visible = True
            ' Turning the mode off clears the selection state and invalidates PictureBox1 so it
            ' repaints without that selection.
            kakomi_sentaku = False
            ksentaku_No = 0
            PictureBox1.Invalidate() '再表示

        End If
    End Sub
#End Region

#Region "図形制御値"

    Private Sub ComboBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.TextChanged
        ' Val reads a leading number, and text with no number gives 0. This runs on every text
        ' change.
        zu_Renn = CShort(Val(ComboBox5.Text))
    End Sub

    Private Sub ComboBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.TextChanged
        katachi_ren = CShort(Val(ComboBox6.Text))

    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If f1_Start_FL = False Then Exit Sub '読み込み処理中は書き込みしない
        ' Only a list selection is persisted; typed text updates zu_Renn but not My.Settings.zuN.
        My.Settings.zuN = CShort(Val(ComboBox5.Text))

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        If f1_Start_FL = False Then Exit Sub '読み込み処理中は書き込みしない
        My.Settings.katachi_N = CShort(Val(ComboBox6.Text))

    End Sub
#End Region

#Region "autoueshita"
    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        ' The setting follows the check state directly, and the back color shows the current
        ' choice.
        If CheckBox12.Checked = True Then
            CheckBox12.BackColor = Color.HotPink
            My.Settings.autoueshita = True

        Else
            CheckBox12.BackColor = Color.Aquamarine
            My.Settings.autoueshita = False
        End If
    End Sub
#End Region

#Region "自由図形"
    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        ' Only the highlight color changes here.
        If CheckBox13.Checked = True Then
            CheckBox13.BackColor = Color.HotPink
        Else
            CheckBox13.BackColor = Color.AliceBlue
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Opens the same palette editor, driven by Label11.
        Color_Set()
    End Sub

#End Region

#Region "メニューカラー"
    Private Sub ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Each background preset writes Ba_color_R, ba_color_G and ba_color_B, then gives
        ' PictureBox1 and PictureBox2 the same color. This one is white.
        If f1_Start_FL = False Then Exit Sub
        Ba_color_R = 255
        ba_color_G = 255
        ba_color_B = 255
        PictureBox2.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
        PictureBox1.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If f1_Start_FL = False Then Exit Sub
        Ba_color_R = 0
        ba_color_G = 255
        ba_color_B = 0
        PictureBox2.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
        PictureBox1.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If f1_Start_FL = False Then Exit Sub
        Ba_color_R = 0
        ba_color_G = 0
        ba_color_B = 255
        PictureBox2.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
        PictureBox1.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        If f1_Start_FL = False Then Exit Sub
        Dim dg As DialogResult = ColorDialog1.ShowDialog()
        ' Cancel leaves the background and the stored components unchanged.
        If dg = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Ba_color_R = ColorDialog1.Color.R
        ba_color_G = ColorDialog1.Color.G
        ba_color_B = ColorDialog1.Color.B

        PictureBox2.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
        PictureBox1.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)

    End Sub


#End Region

#Region "使わない"
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub


#End Region

End Class
