' Holds the main form's event handlers for startup, shutdown, display options and editing commands
' on three shared record tables. Form1_Load restores settings into module-level fields and
' controls, fills the option lists, then sets f1_Start_FL so that handlers which redraw or write
' settings begin to act. During editing, Button1 and Button2 walk the tables intData, strMoji and
' intWaku from the highest column down and change the status held in row 3 of a column. Most edits
' then call s_waku to redraw. Form1_FormClosing writes the chosen line colour and background
' colour back to My.Settings.
Option Strict On
Imports System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every close attempt, including the one started by the exit menu item. When
    ''' dataSaveFlug is -1 the user must confirm that unsaved work will be discarded.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If dataSaveFlug = -1 Then
            ' Only Cancel keeps the form open.
            If MessageBox.Show("作成データが破棄されますがよろしいでしょうか？ ", "注意", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                ' Setting Cancel keeps the form open. The settings writes below still run in that
                ' case.
                e.Cancel = True
            End If
        End If
        ' color_write runs before the settings writes on each close attempt.
        color_write()
        ' Label11 holds the 1-based number of the selected line colour, set in color_Change.
        ' Form1_Load maps this stored value back to RadioButton1 to RadioButton12. Val of a
        ' non-numeric label gives 0, which then checks no button on the next load.
        My.Settings.wcolor = CShort(Val(Label11.Text))
        My.Settings.bacolor_R = CShort(Ba_color_R)
        My.Settings.bacolor_G = CShort(ba_color_G)
        My.Settings.bacolor_B = CShort(ba_color_B)

    End Sub

    ''' <summary>
    ''' Enter commits the current input through s_Nyuroku, but only when both mouse_Ichi_FL and
    ''' moji_FL are True.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If mouse_Ichi_FL And moji_FL And e.KeyCode = Keys.Enter Then
            If CheckBox3.Checked And moji_FL = False Then
                Exit Sub
            End If
            s_Nyuroku()
        End If
    End Sub

    ''' <summary>
    ''' Load order matters. f1_Start_FL stays False until every control is set, so the
    ''' CheckedChanged and TextChanged handlers that fire while settings are applied skip their
    ''' redraw and settings work.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        f1_Start_FL = False
        myPath = Directory.GetCurrentDirectory() '----------カレントディレクトリ取得
        pass_Word = My.Settings.p_Word           '---------パスワード
        ' Each table starts with one column at index 0. Button1 and Button2 stop their loops at L
        ' >= 1, so column 0 is never treated as an entry. The same reset is done by the new-file
        ' menu item.
        ReDim intData(11, 0)
        ReDim strMoji(13, 0)
        ReDim intWaku(18, 0)
        X_waku = 45
        Y_waku = 30
        ' The trackbar value is shown at ten times its size as a percentage, so a value of 5 reads
        ' as "50%". It is also copied to cArb, as TrackBar2_Scroll does.
        TrackBar2.Value = My.Settings.Mage
        Label9.Text = CStr(TrackBar2.Value * 10) & "%"
        cArb = TrackBar2.Value    'arbには200％％の時に５がはいるのでよわい
        S = My.Settings.Shuku                    '図表の縮小
        ' Cell size is the stored scale times 16, rounded by CInt. A scale of 0.85 gives 13.6,
        ' which rounds to 14.
        Size_x = CInt(S * 16)                    '正方形マスの大きさ
        Size_y = CInt(S * 16)                    '正方形マスの大きさ
        ' Setting this text raises ToolStripComboBox1_TextChanged. It returns at once because
        ' f1_Start_FL is still False here.
        ToolStripComboBox1.Text = CStr(My.Settings.Shuku * 100) & "%"
        intSen_Ftosa = My.Settings.sen_ftosa                'センが、ふとさタイプ
        If intSen_Ftosa = 1 Then
            RadioButton5.Checked = True
        End If
        If intSen_Ftosa = 2 Then
            RadioButton6.Checked = True
        End If
        If intSen_Ftosa = 3 Then
            RadioButton7.Checked = True
        End If

        ' color_Data is indexed as (channel 0 to 2 for R, G and B, colour slot). Slots 0 to 5 tint
        ' the six colour radio buttons below.
        color_In()                              '８色データパソコンから読み込み
        tango_In()                              '用語データの検索
        RadioButton1.BackColor = System.Drawing.Color.FromArgb(color_Data(0, 0), color_Data(1, 0), color_Data(2, 0))
        RadioButton2.BackColor = System.Drawing.Color.FromArgb(color_Data(0, 1), color_Data(1, 1), color_Data(2, 1))
        RadioButton3.BackColor = System.Drawing.Color.FromArgb(color_Data(0, 2), color_Data(1, 2), color_Data(2, 2))
        RadioButton4.BackColor = System.Drawing.Color.FromArgb(color_Data(0, 3), color_Data(1, 3), color_Data(2, 3))
        RadioButton11.BackColor = System.Drawing.Color.FromArgb(color_Data(0, 4), color_Data(1, 4), color_Data(2, 4))
        RadioButton12.BackColor = System.Drawing.Color.FromArgb(color_Data(0, 5), color_Data(1, 5), color_Data(2, 5))

        ' These are the font sizes offered. ComboBox3_SelectedIndexChanged converts the chosen
        ' text with CInt into My.Settings.Mojisize.
        ComboBox3.Items.Add(9)                  '文字の大きさ
        ComboBox3.Items.Add(10)                 '文字の大きさ
        ComboBox3.Items.Add(11)                 '文字の大きさ
        ComboBox3.Items.Add(12)                 '文字の大きさ
        ComboBox3.Items.Add(14)                 '文字の大きさ
        ComboBox3.Items.Add(16)                 '文字の大きさ
        ComboBox3.Items.Add(18)                 '文字の大きさ
        ComboBox3.Items.Add(20)                 '文字の大きさ
        ComboBox3.Items.Add(24)                 '文字の大きさ
        ComboBox3.Items.Add(28)                 '文字の大きさ
        ComboBox3.Items.Add(32)                 '文字の大きさ
        ' --------フォントのComboBoxです
        'このプロパティを OwnerDrawFixed にすることで、明示的にデザインする事ができます。
        CheckBox6.Checked = My.Settings.ftoji                       'フォントの太字
        ' Owner drawing hands item painting to ComboBox2_DrawItem, so each font name is shown in
        ' its own typeface.
        ComboBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        '使用できるテキストのフォントファミＬを取得
        Dim font_Families As System.Drawing.FontFamily()
        Dim ifont As New System.Drawing.Text.InstalledFontCollection()
        font_Families = ifont.Families
        '取得したフォントの情報をコンボボックスに追加
        For Each font As System.Drawing.FontFamily In font_Families
            ' Only families that support the Regular style are listed, because the draw handler
            ' builds each preview font with the default style.
            If font.IsStyleAvailable(System.Drawing.FontStyle.Regular) Then
                Me.ComboBox2.Items.Add(font.Name)
            End If
        Next font
        ' The saved font and size are applied only after the lists are filled. If the saved font
        ' is not listed, only the text is set.
        ComboBox2.Text = My.Settings.Mojifont                           'フォント
        ComboBox3.Text = CStr(My.Settings.Mojisize)                     'サイズ
        ' ComboBox1 and ComboBox4 offer frame widths and heights from 20 to 60 in steps of 5.
        ' Their handlers store the choice in X_waku and Y_waku.
        ComboBox1.Items.Add(20)
        ComboBox1.Items.Add(25)
        ComboBox1.Items.Add(30)
        ComboBox1.Items.Add(35)
        ComboBox1.Items.Add(40)
        ComboBox1.Items.Add(45)
        ComboBox1.Items.Add(50)
        ComboBox1.Items.Add(55)
        ComboBox1.Items.Add(60)
        ComboBox4.Items.Add(20)
        ComboBox4.Items.Add(25)
        ComboBox4.Items.Add(30)
        ComboBox4.Items.Add(35)
        ComboBox4.Items.Add(40)
        ComboBox4.Items.Add(45)
        ComboBox4.Items.Add(50)
        ComboBox4.Items.Add(55)
        ComboBox4.Items.Add(60)
        ' The saved fill setting is 1 for filled and any other value for not filled. It is
        ' normalised into waku_Nuri as 1 or 0.
        If My.Settings.waku_nuri = 1 Then     '枠の塗りつぶし設定読み出し
            CheckBox1.Checked = True
            waku_Nuri = 1
        Else
            CheckBox1.Checked = False
            waku_Nuri = 0
        End If
        ComboBox5.Text = CStr(My.Settings.zuN)           '兄弟姉妹　関係の図の入力をやさしくする
        zu_Renn = My.Settings.zuN
        CheckBox12.Checked = My.Settings.autoueshita     '上下関係も関係に入る
        ComboBox6.Text = CStr(My.Settings.katachi_N)     'フェースの形４色の１番目かを示す
        katachi_ren = My.Settings.katachi_N
        ' Maps the saved colour number 1 to 6 back to a radio button. Checking a button runs
        ' color_Change, which loads color_R, color_G and color_B. The line sample is not drawn yet
        ' because f1_Start_FL is still False.
        If My.Settings.wcolor = 1 Then                   '関係線の色
            RadioButton1.Checked = True
        End If
        If My.Settings.wcolor = 2 Then                   '関係線の色
            RadioButton2.Checked = True
        End If
        If My.Settings.wcolor = 3 Then                   '関係線の色
            RadioButton3.Checked = True
        End If
        If My.Settings.wcolor = 4 Then                   '関係線の色
            RadioButton4.Checked = True
        End If
        If My.Settings.wcolor = 5 Then                   '関係線の色
            RadioButton11.Checked = True
        End If
        If My.Settings.wcolor = 6 Then                   '関係線の色
            RadioButton12.Checked = True
        End If
        ' The background RGB values are read here but applied to the picture boxes only at the end
        ' of Load.
        Ba_color_R = My.Settings.bacolor_R               '背景色イロ
        ba_color_G = My.Settings.bacolor_G               '背景色ミドリ
        ba_color_B = My.Settings.bacolor_B               '背景色アオ

        ' The first redraw of frame, line sample and numbers happens here explicitly, because the
        ' handlers above skipped it.
        Call s_waku()                                    '枠自体を表示
        Call s_Sample()                                  '線見本
        Call s_suuji()                                   '数字
        ' From this point color_Change redraws the sample and ToolStripComboBox1_TextChanged
        ' responds to scale changes.
        f1_Start_FL = True                               'フォーム１の設定読み込み終了  
        PictureBox2.BackColor = System.Drawing.Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)    '色サンプル
        PictureBox1.BackColor = System.Drawing.Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)    '背景色
    End Sub
    '--------------------フォント
    Private Sub ComboBox2_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox2.DrawItem
        '背景を描画
        e.DrawBackground()

        'イベントの発生源のコンボボックスを取得
        Dim ComboBox2 As System.Windows.Forms.ComboBox
        ' The local ComboBox2 shadows the form field, so this handler draws whichever combo box
        ' raised the event.
        ComboBox2 = CType(sender, System.Windows.Forms.ComboBox)

        'フォント名の文字列・フォント・ブラシを作成
        Dim strItem As String
        ' An index of -1 means there is no list item to draw, such as the edit area with nothing
        ' selected. The box's current text is drawn instead.
        If e.Index > -1 Then
            '項目のフォント名を格納
            strItem = ComboBox2.Items(e.Index).ToString
        Else
            '未選択時はコンボボックスのテキストを格納する
            strItem = ComboBox2.Text
        End If

        'フォントは対象の項目のフォントを利用する
        Dim myFont As System.Drawing.Font
        ' A Font and a brush are created for every item drawn and disposed before returning. A
        ' name that is not a real family falls back to the default family.
        myFont = New Font(strItem, ComboBox2.Font.Size)
        Dim myBrush As New System.Drawing.SolidBrush(e.ForeColor)

        '項目のフォント名をフォント指定して描画
        Dim vpos As Single
        'Yは文字を中央寄せにするための調整(雰囲気で)
        vpos = (e.Bounds.Height - e.Graphics.MeasureString(strItem, myFont).Height) / 2.0F

        ' Text starts at the item's left edge. vpos centres it vertically: a 20-pixel-high item
        ' with 14-pixel text gives vpos 3.
        e.Graphics.DrawString( _
            strItem, _
            myFont, _
            myBrush, _
            e.Bounds.X, _
            e.Bounds.Y + vpos _
        )

        'フォントとブラシの解放
        myFont.Dispose()
        myBrush.Dispose()

        '対象項目にフォーカスがある場合は枠線を描画する
        e.DrawFocusRectangle()
    End Sub
    '----------------------------------------矢印用タイマー
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' GetAsyncKeyState returns a negative value while a key is held down. Each tick moves the
        ' cursor one pixel toward the held arrow, and only the first held arrow in the order
        ' right, left, up, down counts.
        If GetAsyncKeyState(Keys.Right) < 0 Then                    '右ページへ
            Dim x As Integer = Cursor.Position.X
            Dim y As Integer = Cursor.Position.Y
            Dim pt As Point
            ' With Ctrl held, the step becomes Size_x pixels, one cell at the current scale.
            ' Size_x is used for the vertical directions too.
            If GetAsyncKeyState(Keys.ControlKey) < 0 Then
                pt = New Point(x + Size_x, y)
            Else
                pt = New Point(x + 1, y)
            End If
            Cursor.Position = pt
        ElseIf GetAsyncKeyState(Keys.Left) < 0 Then                '左ページへ
            Dim x As Integer = Cursor.Position.X
            Dim y As Integer = Cursor.Position.Y
            Dim pt As Point
            If GetAsyncKeyState(Keys.ControlKey) < 0 Then
                pt = New Point(x - Size_x, y)
            Else
                pt = New Point(x - 1, y)
            End If
            Cursor.Position = pt
        ElseIf GetAsyncKeyState(Keys.Up) < 0 Then                  '上ページへ
            Dim x As Integer = Cursor.Position.X
            Dim y As Integer = Cursor.Position.Y
            Dim pt As Point
            If GetAsyncKeyState(Keys.ControlKey) < 0 Then
                pt = New Point(x, y - Size_x)
            Else
                pt = New Point(x, y - 1)
            End If
            Cursor.Position = pt
        ElseIf GetAsyncKeyState(Keys.Down) < 0 Then                '下ページへ
            Dim x As Integer = Cursor.Position.X
            Dim y As Integer = Cursor.Position.Y
            Dim pt As Point
            If GetAsyncKeyState(Keys.ControlKey) < 0 Then
                pt = New Point(x, y + Size_x)
            Else
                pt = New Point(x, y + 1)
            End If
            Cursor.Position = pt
        End If
        ' Throttles repainting. PictureBox1 is refreshed only when the tracked mouse position has
        ' changed since the last repaint and more than two ticks have passed since TimeCount was
        ' last reset.
        If (maeIchiX <> mouseIchiX Or maeichiY <> mouseIchiY) And TimeCount > 2 Then
            PictureBox1.Refresh()
            TimeCount = 0
            maeIchiX = mouseIchiX
            maeichiY = mouseIchiY
        End If

        TimeCount = TimeCount + 1
        ' Once TimeCount passes 1200 ticks, the timer stops and the picture is repainted once.
        ' Code elsewhere must start Timer1 again.
        If TimeCount > 1200 Then                                        '２分以上なやんでいると一度ぜんぶけす
            Timer1.Stop()
            TimeCount = 0
            PictureBox1.Refresh()
        End If
    End Sub
    ' ------------------------------------------関係の高度作成のチェックボックス
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Checking this box switches to a delete-only mode: Button1 is hidden, Button2 is shown,
        ' and CheckBox8 and CheckBox11 are cleared. Unchecking brings Button1 back and hides
        ' Button2.
        If CheckBox2.Checked = True Then
            CheckBox2.BackColor = System.Drawing.Color.HotPink
            Button1.Visible = False
            CheckBox8.Checked = False                                 '写す へのチェックボックス
            CheckBox11.Checked = False                                '関係図を書く
            Button2.Visible = True
        Else
            CheckBox2.BackColor = System.Drawing.Color.Green
            Button1.Visible = True
            Button2.Visible = False
        End If
    End Sub
    '------------------------------貼り付け
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' L walks a table's columns from UBound down to 1, so the newest entries are seen first.
        Dim L As Integer
        ' Does nothing in the mode selected by CheckBox2, where Button1 is hidden anyway.
        If CheckBox2.Checked = True Then
            Exit Sub
        End If

        ' Row 3 of a column is its status. Status 0 is promoted to 1 for the highest-indexed
        ' column that has it. Example: with strMoji statuses 1, 0, 0 at columns 1 to 3, the first
        ' click marks column 3 and the next click marks column 2.
        If CheckBox3.Checked = True Then            '文字を選択している
            L = UBound(strMoji, 2)
            While L >= 1
                If CDbl(strMoji(3, L)) = 0 Then
                    strMoji(3, L) = "1"
                    Exit While
                End If
                L = L - 1
            End While
        ElseIf CheckBox4.Checked = True Then        '線を選択している
            L = UBound(intWaku, 2)
            While L >= 1
                ' For line records, the column must also belong to the current group number
                ' intWaku_No, held in row 0.
                If intWaku(3, L) = 0 And intWaku(0, L) = intWaku_No Then
                    intWaku(3, L) = 1
                    ' A value of 99 in row 13 closes the group. intWaku_No advances so later
                    ' records start a new group, and CheckBox2 and Button2 are made visible.
                    If intWaku(13, L) = 99 Then
                        intWaku_No = intWaku_No + 1
                        moDoshi_Fufa_Fl = True
                        waku_Write_on = False
                        CheckBox2.Visible = True
                        Button2.Visible = True
                    End If
                    Exit While
                End If
                L = L - 1
            End While
        Else                                         '図表を線引きをしている
            ' The same status promotion runs on intData when neither text (CheckBox3) nor lines
            ' (CheckBox4) are selected.
            L = UBound(intData, 2)
            While L >= 1
                If intData(3, L) = 0 Then
                    intData(3, L) = 1
                    Exit While
                End If
                L = L - 1
            End While
        End If
        Call s_waku()                                 '枠自体を表示

    End Sub
    '------------------------------------削除
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim L As Integer
        ' With CheckBox2 checked, this undoes status-2 entries in reverse order. Row 7 holds a
        ' sequence number, and only the entry equal to the current counter (intKeshi_Moji,
        ' intKeshi_Sen or intKeshi) is reset to 0. The counter then drops by one, so the next
        ' click matches the previous entry.
        If CheckBox2.Checked = True Then                   '表の時
            If CheckBox3.Checked = True Then
                L = UBound(strMoji, 2)
                While L >= 1
                    ' Only the first match from the top is reset for text; the loop then exits.
                    If CDbl(strMoji(7, L)) = intKeshi_Moji And CDbl(strMoji(3, L)) = 2 Then
                        strMoji(3, L) = "0"
                        strMoji(7, L) = "0"
                        intKeshi_Moji = intKeshi_Moji - 1
                        Exit While
                    End If
                    L = L - 1
                End While
            ElseIf CheckBox4.Checked = True Then        '線を選択している
                ' Lines differ. Every column carrying the current sequence number is reset, and
                ' flug makes the counter drop only once per click, even when several columns
                ' matched.
                Dim flug As Boolean = False
                L = UBound(intWaku, 2)
                While L >= 1
                    If intWaku(7, L) = intKeshi_Sen And intWaku(3, L) = 2 Then
                        intWaku(3, L) = 0
                        intWaku(7, L) = 0
                        flug = True
                    End If
                    L = L - 1
                End While
                If flug = True Then
                    intKeshi_Sen = intKeshi_Sen - 1
                End If

            Else
                L = UBound(intData, 2)          '図表の時
                While L >= 1
                    If intData(7, L) = intKeshi And intData(3, L) = 2 Then
                        intData(3, L) = 0
                        intData(7, L) = 0
                        intKeshi = intKeshi - 1
                        Exit While
                    End If
                    L = L - 1

                End While
            End If
        Else
            ' Outside CheckBox2 mode, this reverses Button1: the highest-indexed column with
            ' status 1 goes back to 0. Lines have no action here.
            If CheckBox3.Checked = True Then            '文字を選択している
                L = UBound(strMoji, 2)
                While L >= 1
                    If CDbl(strMoji(3, L)) = 1 Then
                        strMoji(3, L) = "0"
                        Exit While
                    End If
                    L = L - 1
                End While
            ElseIf CheckBox4.Checked = True Then        '線を選択している

            Else                                        '図表を線引きをしている
                L = UBound(intData, 2)
                While L >= 1
                    If intData(3, L) = 1 Then
                        intData(3, L) = 0
                        Exit While
                    End If
                    L = L - 1
                End While
            End If
        End If
        Call s_waku()                                 '枠自体を表示
    End Sub
    ' -------------色の選択色を表示
    Private Sub color_Change(ByVal N As Short)
        ' Copies slot N of color_Data into the current drawing colour. PictureBox2 is repainted at
        ' once, while the line sample waits until Load has finished.
        color_R = color_Data(0, N)
        color_G = color_Data(1, N)
        color_B = color_Data(2, N)
        PictureBox2.Refresh()
        ' The label stores N + 1, so slots 0 to 5 appear as 1 to 6. This is the number
        ' Form1_FormClosing saves.
        Label11.Text = CStr(N + 1)          'もう何番目かわかるLabelに数値を
        If f1_Start_FL = True Then
            Call s_Sample()                             '線の見本
        End If
    End Sub
    ''' <summary>
    ''' Each colour button passes its slot index. CheckedChanged fires on both checking and
    ''' unchecking, so switching buttons calls color_Change twice, and the newly checked one runs
    ''' last.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        color_Change(0)
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        color_Change(1)
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        color_Change(2)
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        color_Change(3)
    End Sub
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        color_Change(4)
    End Sub
    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        color_Change(5)
    End Sub

    ' ---------------------------------すべてけす

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears CheckBox2 and CheckBox8 and empties the term entry box so new text can be typed.
        ' Setting moji_FL to True is one of the conditions for Enter in Form1_KeyUp to commit
        ' input.
        CheckBox2.Checked = False                               '表の作成TORIKESU
        CheckBox8.Checked = False                               'トナリへの複写
        TextBox2.Text = ""
        TextBox2.Focus()
        ListBox1.SelectedIndex = -1
        moji_FL = True                                          '他の用語からも挿入できるようにする
        Button6.BackColor = System.Drawing.Color.DeepSkyBlue
    End Sub

    ''' <summary>
    ''' The three thickness buttons store 1, 2 or 3 in intSen_Ftosa and write it to settings
    ''' straight away, so the choice survives even if closing is cancelled. Form1_Load reads this
    ''' value to check the matching button.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True Then
            RadioButton6.BackColor = System.Drawing.Color.HotPink
            intSen_Ftosa = 2
            My.Settings.sen_ftosa = CShort(intSen_Ftosa)
        Else
            RadioButton6.BackColor = System.Drawing.Color.AliceBlue
        End If
    End Sub
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then
            RadioButton5.BackColor = System.Drawing.Color.HotPink
            intSen_Ftosa = 1
            My.Settings.sen_ftosa = CShort(intSen_Ftosa)
        Else
            RadioButton5.BackColor = System.Drawing.Color.AliceBlue
        End If
    End Sub
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked = True Then
            RadioButton7.BackColor = System.Drawing.Color.HotPink
            intSen_Ftosa = 3
            My.Settings.sen_ftosa = CShort(intSen_Ftosa)
        Else
            RadioButton7.BackColor = System.Drawing.Color.AliceBlue
        End If
    End Sub

    ''' <summary>
    ''' The frame line type 1 to 3 is kept only in wakusen_Type and is not written to settings.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton9.Checked = True Then
            RadioButton9.BackColor = System.Drawing.Color.HotPink
            wakusen_Type = 2
        Else
            RadioButton9.BackColor = System.Drawing.Color.AliceBlue
        End If
    End Sub
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked = True Then
            RadioButton8.BackColor = System.Drawing.Color.HotPink
            wakusen_Type = 1
        Else
            RadioButton8.BackColor = System.Drawing.Color.AliceBlue
        End If
    End Sub
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton10.Checked = True Then
            RadioButton10.BackColor = System.Drawing.Color.HotPink
            wakusen_Type = 3
        Else
            RadioButton10.BackColor = System.Drawing.Color.AliceBlue
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox3.Text = ""
        TextBox3.Focus()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' CInt takes the selected list text, which is always one of the numbers 20 to 60. The
        ' frame is then redrawn at the new width; ComboBox4 does the same for height.
        X_waku = CInt(ComboBox1.Text)
        s_waku()                                                                          '枠自体を表示
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        Y_waku = CInt(ComboBox4.Text)
        s_waku()                                                                          '枠自体を表示
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Maps each listed percentage to the scale S and cell size. Text that matches no case leaves S
    ''' unchanged but still redraws.
    ''' </summary>
    Private Sub ToolStripComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.TextChanged
        Dim texT As String
        If f1_Start_FL = False Then
            Exit Sub
        End If
        texT = ToolStripComboBox1.Text
        ' Example cell sizes from CInt(S * 16): 130% gives 20.8, rounded to 21; 95% gives 15.2,
        ' rounded to 15; 75% gives exactly 12.
        If texT = "130%" Then
            S = 1.3
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "120%" Then
            S = 1.2
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "110%" Then
            S = 1.1
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "100%" Then
            S = 1
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "95%" Then
            S = 0.95
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "90%" Then
            S = 0.9
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "85%" Then
            S = 0.85
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "80%" Then
            S = 0.8
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "75%" Then
            S = 0.75
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        ElseIf texT = "70%" Then
            S = 0.7
            Size_x = CInt(S * 16)                    '正方形マスの大きさ
            Size_y = CInt(S * 16)
            My.Settings.Shuku = S
        End If
        Call s_waku()

    End Sub

    ''' <summary>
    ''' Starts a new drawing. If unsaved work exists, Cancel on the prompt leaves everything
    ''' untouched. Otherwise each table shrinks back to its single placeholder column and the
    ''' counters and modes are reset.
    ''' </summary>
    Private Sub 新規作成ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新規作成ToolStripMenuItem.Click
        If dataSaveFlug = -1 Then
            If MessageBox.Show("作成データが破棄されますがよろしいでしょうか？ ", "注意", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        ReDim intData(11, 0)        '処理データの数
        ReDim strMoji(13, 0)        '処理文字データ
        ReDim intWaku(18, 0)
        TextBox1.Text = ""
        TextBox3.Text = ""
        Call s_waku()
        ' Resetting dataSaveFlug to 0 and clearing openfilename keep the next close or new-file
        ' action from prompting.
        dataSaveFlug = 0
        openfilename = ""
        ComboBox1.Text = "45"
        ComboBox4.Text = "30"
        CheckBox10.Checked = True
        CheckBox2.Checked = False
        CheckBox8.Checked = False
        CheckBox11.Checked = False
        ' The title ends with ChrW(12288), the ideographic space.
        Me.Text = ("ジェノグラム教授： 新規作成" & ChrW(12288))

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' The font choice is saved at once. Invalidate queues a repaint of the drawing rather than
        ' painting immediately.
        My.Settings.Mojifont = ComboBox2.Text
        PictureBox1.Invalidate()


    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' CInt is safe here only because the selection comes from the fixed numeric list filled in
        ' Form1_Load.
        My.Settings.Mojisize = CInt(ComboBox3.Text)
        PictureBox1.Invalidate()
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        ' Keeps cArb, the percentage label and the saved setting in step with the trackbar, as
        ' Form1_Load does at startup.
        cArb = TrackBar2.Value
        Label9.Text = CStr(TrackBar2.Value * 10) & "%"
        My.Settings.Mage = TrackBar2.Value
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    ''' <summary>
    ''' Closing through the menu runs Form1_FormClosing, so the discard prompt and settings writes
    ''' apply here too.
    ''' </summary>
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Close()
    End Sub


End Class
