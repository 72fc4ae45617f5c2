' Saves a drawing to a comma-separated Shift-JIS text file, loads it back, and switches the form
' between its editing modes. Both save menu items go through a guard first. Overwrite checks
' myPath\Data and falls back to the save-as dialog, and both paths end in s_Kakikomi. s_Kakikomi
' turns the header and the shared arrays intWaku, strMoji and intData into text. Opening clears
' those arrays, reads the header and then the tagged records, and redraws through s_waku. The mode
' checkboxes uncheck one another, and turning one off re-checks CheckBox10, so figure mode is the
' fallback.
Imports system.Drawing.Printing
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' f1_Start_FL gates the TextBox2 handlers, which return at once while it is False. moji_FL is
    ''' set True only by Button6; text edits and text-mode changes set it back to False.
    ''' </summary>
    Public f1_Start_FL, moji_FL As Boolean '初期メニュー開いた時･文字名入力中フラグ　
    ''' <summary>
    ''' openfilename holds a full path between a dialog and the write or read, and only the bare
    ''' file name after s_Kakikomi or s_Fileopen finishes.
    ''' </summary>
    Public myPath, openfilename As String

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox

    '保存処理
  
    Private Sub 上書保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上書保存ToolStripMenuItem.Click
        ' While waku_Write_on is set, saving is refused; the message asks the user to finish the
        ' enclosing line at its start point or undo it.
        If waku_Write_on Then  '線画ON  
            MessageBox.Show("線画が途中です。囲み線モードにして、開始点までクリックするか、全て戻し処理をしてください。")
            Exit Sub
        Else
            ' Overwrite path; it may still end in the save-as dialog if the file is not found.
            s_datahozon()
        End If
    End Sub
    Private Sub 名前と付けて保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 名前と付けて保存ToolStripMenuItem.Click
        If waku_Write_on Then  '線画ON  
            MessageBox.Show("線画が途中です。囲み線モードにして、開始点までクリックするか、全て戻し処理をしてください。")
            Exit Sub
        Else
            ' Save-as always shows the dialog, even when a file name is already known.
            s_sinkidatahozon()
        End If
    End Sub
    Private Sub s_sinkidatahozon()

        ' The dialog opens in the Data subfolder, and the suggested file name comes from the name
        ' in TextBox1.
        SaveFileDialog1.InitialDirectory = myPath & "\Data\"
        SaveFileDialog1.Filter = "テキスト形式(*.txt)|*.txt"

        '--初期のファイル名を指定する
        SaveFileDialog1.FileName = TextBox1.Text

        'ダイアログを表示する
        Dim result As DialogResult = SaveFileDialog1.ShowDialog()

        ' On Cancel nothing is written and openfilename keeps its previous value.
        If result = Windows.Forms.DialogResult.OK Then
            'OKボタンがクリックされたとき、
            '選択されたファイル名を取得できる
            openfilename = SaveFileDialog1.FileName
            s_Kakikomi()
        End If

    End Sub
    Private Sub s_datahozon()

        ' openfilename is expected to be a bare name here; for example "a.txt" is looked up as
        ' myPath\Data\a.txt.
        If System.IO.File.Exists(myPath & "\Data\" & openfilename) Then  'file存在してるか？
            If MessageBox.Show("上書きしますか？" & vbCrLf & "ﾌｧｲﾙ名称:" & openfilename, "保存", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' s_Kakikomi opens the writer with openfilename exactly as given, so the full path
            ' must be built before the call.
            openfilename = myPath & "\Data\" & openfilename
            s_Kakikomi()

        ElseIf Not System.IO.File.Exists(myPath & "\Data\" & openfilename) Then
            ' After confirmation, a missing file is handled as a save-as, so the user picks the
            ' location in the dialog.
            If MessageBox.Show("上書きファイルがありません。新規保存となりますがよろしいですか？", "保存", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Exit Sub
            s_sinkidatahozon()

        End If

    End Sub

    ''' <summary>
    ''' Builds the whole file in one string and writes it in a single call; the writer is opened
    ''' with append False, so any existing content is replaced.
    ''' </summary>
    Private Sub s_Kakikomi()

        '家族関係の書き込み処理 
        Dim strWriter As System.IO.StreamWriter = Nothing
        ' c, x and ii walk the frame, text and data arrays; each loop starts at column 1 because
        ' column 0 is never filled by s_Fileopen.
        Dim strText As String = ""
        Dim c, ii, x As Integer

        'name.txt
        strWriter = New System.IO.StreamWriter(openfilename, _
            False, System.Text.Encoding.GetEncoding("shift_jis"))

        ' Header record: name, TextBox3, canvas width and height, zoom in percent, format tag, and
        ' background RGB. For example, S = 1.25 is written as 125. Line breaks and commas in the
        ' name and TextBox3 take the same markers as texts below.
        strText = TextBox1.Text.Replace(vbCrLf, "xxhcr").Replace(vbLf, "xxhcr").Replace(",", "xxcama") & "," & TextBox3.Text.Replace(vbCrLf, "xxhcr").Replace(vbLf, "xxhcr").Replace(",", "xxcama") & "," & X_waku & "," & Y_waku & "," & CInt(S * 100) & ",jyenog3," & Ba_color_R & "," & ba_color_G & "," & ba_color_B & "," & vbCrLf
        For c = 1 To intWaku.GetUpperBound(1)
            ' Only columns whose slot 3 is 0 are written, so every saved record has 0 there. Slot
            ' 7 is written as a constant 0 whatever is stored in memory.
            If intWaku(3, c) = 0 Then
                strText = strText & "WAKU," & intWaku(0, c) & "," & intWaku(1, c) & "," & intWaku(2, c) & "," & intWaku(3, c) & "," & _
                 intWaku(4, c) & "," & intWaku(5, c) & "," & intWaku(6, c) & ",0," & intWaku(8, c) & "," & intWaku(9, c) & "," & intWaku(10, c) & "," & _
                  intWaku(11, c) & "," & intWaku(12, c) & "," & intWaku(13, c) & "," & intWaku(14, c) & "," & intWaku(15, c) & "," & intWaku(16, c) & "," & intWaku(17, c) & "," & intWaku(18, c) & vbCrLf
            End If
        Next
        ' Unlike the frame and data arrays, strMoji holds strings, and its text may contain line
        ' breaks and commas that would corrupt the line layout.
        For x = 1 To strMoji.GetUpperBound(1)
            If strMoji(3, x) = 0 Then
                ' The text is escaped in place inside the array, so the escaping must be undone
                ' after the record is appended.
                strMoji(0, x) = strMoji(0, x).Replace(vbCrLf, "xxhcr")
                strMoji(0, x) = strMoji(0, x).Replace(",", "xxcama")
                strText = strText & "Moji," & strMoji(0, x) & "," & strMoji(1, x) & "," & strMoji(2, x) & "," & strMoji(3, x) & "," & _
                  strMoji(4, x) & "," & strMoji(5, x) & "," & strMoji(6, x) & ",0," & strMoji(8, x) & "," & strMoji(9, x) & "," & strMoji(10, x) & "," & _
                  strMoji(11, x) & "," & strMoji(12, x) & "," & strMoji(13, x) & vbCrLf
                ' This restores the real CRLF and comma characters, so the on-screen text does not
                ' keep the markers after saving.
                strMoji(0, x) = strMoji(0, x).Replace("xxhcr", vbCrLf)
                strMoji(0, x) = strMoji(0, x).Replace("xxcama", ",")
            End If
        Next

        ' Each DATA line carries the tag plus 12 values (0 to 11), which gives UBound 12 when
        ' split. s_Fileopen needs exactly that to read slot 11 back.
        For ii = 1 To intData.GetUpperBound(1)
            If intData(3, ii) = 0 Then
                strText = strText & "DATA," & intData(0, ii) & "," & intData(1, ii) & "," & intData(2, ii) & "," & intData(3, ii) & "," & _
                   intData(4, ii) & "," & intData(5, ii) & "," & intData(6, ii) & ",0," & intData(8, ii) & "," & intData(9, ii) & "," & intData(10, ii) & "," & _
                     intData(11, ii) & vbCrLf
            End If
        Next

        strWriter.Write(strText)

        ' The writer is always non-null here because it was created above; if the constructor
        ' fails, this code is never reached.
        If Not strWriter Is Nothing Then
            'ストリームライターを閉じる
            strWriter.Close()
            strWriter.Dispose()
        End If

        ' A dataSaveFlug of 0 marks the drawing as saved; the open handler only warns about
        ' discarding data when the flag is -1.
        dataSaveFlug = 0

        ' Dir keeps only the file name. s_datahozon later rebuilds the full path from myPath\Data,
        ' so a file saved elsewhere is treated as missing there.
        openfilename = Dir(openfilename, FileAttribute.Normal)

        MessageBox.Show("書き込みしました")
        ' The title shows the bare name returned by Dir just above.
        Me.Text = "ジェノグラム教授： " & openfilename

    End Sub

    '開く処理　
    Private Sub 開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.Click

        ' -1 means there are unsaved changes, so the user must confirm before they are replaced.
        If dataSaveFlug = -1 Then
            If MessageBox.Show("作成データが破棄されますがよろしいでしょうか？ ", "注意", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        End If

        Dim result As DialogResult

        ' Like the save dialog, this dialog starts in myPath\Data and lists only .txt files.
        OpenFileDialog1.InitialDirectory = myPath & "\Data\"
        OpenFileDialog1.Filter = "テキスト形式(*.txt)|*.txt"
        '--初期のファイル名を指定する
        OpenFileDialog1.FileName = ""
        'ダイアログを表示する
        result = OpenFileDialog1.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            'OKボタンがクリックされたとき、
            '選択されたファイル名を取得できる
            openfilename = OpenFileDialog1.FileName
            ' Loading replaces the arrays and header values even when the file is rejected.
            s_Fileopen(openfilename)
        End If
        'タイトルバー表示
        Me.Text = "ジェノグラム教授：　" & openfilename
        ' This runs whether or not a file was opened. Checking CheckBox10 fires its handler, which
        ' unchecks the text, frame and name modes.
        CheckBox10.Checked = True
        CheckBox2.Checked = False
        CheckBox8.Checked = False
        CheckBox11.Checked = False
    End Sub

    Sub s_Fileopen(ByVal myFile As String)

        Dim dList() As String
        Dim strReader As System.IO.StreamReader = Nothing
        Dim strText As String
        Dim IntLines, i, ii, i2 As Integer
        Dim fileType As Short
        Try
            '初期化
            strReader = Nothing
            IntLines = 0
            strText = ""
            ' Each array is reset to a single empty column 0, so loaded records fill columns from
            ' 1, matching the save loops.
            ReDim intData(11, 0)
            ReDim strMoji(13, 0)
            ReDim intWaku(18, 0)
            strReader = New System.IO.StreamReader( _
               myFile, System.Text.Encoding.GetEncoding("shift_jis"))
            ' There are three independent counters: i for WAKU, ii for DATA and i2 for Moji, so
            ' record kinds may appear in any order.
            i = 1 : ii = 1 : i2 = 1
            Do While Not strReader.EndOfStream
                strText = strReader.ReadLine()
                'カンマ区切りで分割
                dList = strText.Split(",")

                If IntLines = 0 Then
                    ' A header with fewer than six fields makes dList(5) throw, and the Catch
                    ' below reports it.
                    If dList(5) <> "jyenog" And dList(5) <> "jyenog2" And dList(5) <> "jyenog3" Then
                        MessageBox.Show("適合してないファイルです。")
                        GoTo FileClose
                    End If
                    TextBox1.Text = dList(0).Replace("xxhcr", vbCrLf).Replace("xxcama", ",")
                    TextBox3.Text = dList(1).Replace("xxhcr", vbCrLf).Replace("xxcama", ",")
                    X_waku = CInt(dList(2))
                    ComboBox1.Text = X_waku
                    Y_waku = CInt(dList(3))
                    ComboBox4.Text = Y_waku
                    ' Zoom is stored in percent; for example 125 gives S = 1.25, Size_x = Size_y =
                    ' 20 and the combo text "125%".
                    S = CDbl(dList(4)) / 100
                    Size_x = S * 16
                    Size_y = S * 16
                    ToolStripComboBox1.Text = S * 100 & "%"
                    If dList(5) = "jyenog" Then fileType = 1
                    If dList(5) = "jyenog2" Then fileType = 2
                    If dList(5) = "jyenog3" Then fileType = 3
                    ' The colour is read only when the header has more than seven fields; the
                    ' header written by s_Kakikomi ends with a comma, which gives UBound 9.
                    ' Headers without it fall back to white.
                    If UBound(dList) > 6 Then
                        Ba_color_R = CInt(dList(6))
                        ba_color_G = CInt(dList(7))
                        ba_color_B = CInt(dList(8))
                    Else
                        Ba_color_R = 255
                        ba_color_G = 255
                        ba_color_B = 255
                    End If

                ElseIf IntLines >= 1 Then
                    If dList(0) = "WAKU" Then
                        ' ReDim Preserve can only grow the last dimension, which is why each
                        ' record is a column and not a row.
                        ReDim Preserve intWaku(18, i) '枠線書き込み
                        intWaku(0, i) = CInt(dList(1)) '通し番号
                        intWaku(1, i) = CSng(dList(2))  'ｎoX座標
                        intWaku(2, i) = CSng(dList(3)) 'ｎoY座標
                        intWaku(3, i) = CInt(dList(4)) '空き番号(1だと結合)
                        intWaku(4, i) = CInt(dList(5)) '始X座標
                        intWaku(5, i) = CInt(dList(6)) '始Y座標
                        intWaku(6, i) = CInt(dList(7)) '終了X座標
                        intWaku(7, i) = CInt(dList(8)) '終了Y座標
                        intWaku(8, i) = CInt(dList(9))  'jena3用空き番号情報
                        intWaku(9, i) = CSng(dList(10))  '線type
                        intWaku(10, i) = CSng(dList(11))  '線色R
                        intWaku(11, i) = CSng(dList(12))   '線色G
                        intWaku(12, i) = CSng(dList(13))    '線色B
                        intWaku(13, i) = CInt(dList(14)) '上点 t/f
                        intWaku(14, i) = CInt(dList(15)) '上点 X
                        intWaku(15, i) = CInt(dList(16)) '上点 Y
                        ' The file type decides the lower point: type 3 reads X and Y, type 2
                        ' reads only X with Y set to 0, and type 1 sets both to 0.
                        If fileType = 3 Then '点移動数値のバージョン違いと結び
                            intWaku(16, i) = CInt(dList(17)) '下点　X
                            intWaku(17, i) = CInt(dList(18)) '下点　Ｙ
                        ElseIf fileType = 2 Then
                            intWaku(16, i) = CInt(dList(17)) '下点　X
                            intWaku(17, i) = 0 '下点　Ｙ
                        Else
                            intWaku(16, i) = 0 '下点　X
                            intWaku(17, i) = 0 '下点　Ｙ
                        End If
                        ' Field 19 is optional; when it is absent, slot 18 is set to 0.
                        If UBound(dList) > 18 Then
                            intWaku(18, i) = CInt(dList(19))
                        Else
                            intWaku(18, i) = 0
                        End If
                        ' This is overwritten for each frame record, so it ends one past the
                        ' serial number of the last WAKU line read, not the largest.
                        intWaku_No = (intWaku(0, i) + 1) '書き込み通し番号
                        i = i + 1

                    ElseIf dList(0) = "Moji" Then
                        ReDim Preserve strMoji(13, i2) '文字書き込み
                        ' Type 2 and 3 files use the xxhcr and xxcama markers; type 1 files mark
                        ' line breaks with "$" and have no comma escape.
                        If fileType >= 2 Then '文字枠の変更に伴って再調整
                            dList(1) = dList(1).Replace("xxhcr", vbCrLf)
                            dList(1) = dList(1).Replace("xxcama", ",")
                        Else
                            dList(1) = dList(1).Replace("$", vbCrLf)
                        End If
                        ' The Moji fields are stored as strings without conversion, so a malformed
                        ' number is not caught here.
                        strMoji(0, i2) = dList(1) '文字
                        strMoji(1, i2) = dList(2) 'X座標
                        strMoji(2, i2) = dList(3)  'Y座標
                        strMoji(3, i2) = dList(4)  '空き番号(0だと有効 1だと無効)
                        strMoji(4, i2) = dList(5)  '始X座標
                        strMoji(5, i2) = dList(6)  '始Y座標
                        strMoji(6, i2) = dList(7)   '終X座標
                        strMoji(7, i2) = dList(8)  '終Y座標　スルー
                        strMoji(8, i2) = dList(9)  'jena3用空き番号情報
                        strMoji(9, i2) = dList(10)
                        strMoji(10, i2) = dList(11) '赤
                        strMoji(11, i2) = dList(12) 'green
                        strMoji(12, i2) = dList(13) 'blue
                        strMoji(13, i2) = dList(14)
                        i2 += 1

                    ElseIf dList(0) = "DATA" Then
                        ReDim Preserve intData(11, ii) 'データ書き込み
                        intData(0, ii) = CInt(dList(1))
                        intData(1, ii) = CInt(dList(2)) 'X座標
                        intData(2, ii) = CInt(dList(3))  'Y座標
                        intData(3, ii) = CInt(dList(4))  '空き番号(0だと有効 1だと無効)
                        intData(4, ii) = CInt(dList(5))  '始X座標
                        intData(5, ii) = CInt(dList(6))  '始Y座標
                        intData(6, ii) = CInt(dList(7))   '終X座標
                        intData(7, ii) = CInt(dList(8))  '終Y座標
                        intData(8, ii) = CInt(dList(9))
                        ' These trailing fields are optional: slot 9 defaults to 0, slot 10 to 3
                        ' and slot 11 to 1. Slot 11 is read only when UBound is exactly 12.
                        If UBound(dList) >= 10 Then
                            intData(9, ii) = CInt(dList(10))
                        Else
                            intData(9, ii) = 0
                        End If
                        If UBound(dList) >= 11 Then
                            intData(10, ii) = CInt(dList(11)) 'テキスト色
                        Else
                            intData(10, ii) = 3
                        End If
                        If UBound(dList) = 12 Then
                            intData(11, ii) = CInt(dList(12))
                        Else
                            intData(11, ii) = 1
                        End If
                        ii += 1
                    End If

                End If

                ' The header check above relies on this counter being 0 only for the first line.
                IntLines += 1
            Loop

            'オープンファイル名取り出し
            openfilename = Dir(myFile, FileAttribute.Normal)

' This label is reached both after the normal loop and from the header-rejection GoTo.
FileClose:
            'ファイルを閉じる
            If Not strReader Is Nothing Then
                strReader.Close()
                strReader.Dispose()
            End If

            ' Redraws from the freshly loaded arrays before the background colour below is
            ' applied.
            Call s_waku()

            PictureBox2.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)
            PictureBox1.BackColor = Color.FromArgb(Ba_color_R, ba_color_G, ba_color_B)

        Catch ex As Exception
            ' After an exception the arrays may be only partly filled and are kept as they are.
            If Not strReader Is Nothing Then strReader.Close()
            MessageBox.Show(ex.Message & "適用不可のファイルを開いてる。")
        End Try

    End Sub


    '直線の始点
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        ' Start-point mode excludes CheckBox2 and CheckBox11 and hides the colour-selection button
        ' while it is active.
        If CheckBox8.Checked Then
            CheckBox8.BackColor = Color.HotPink
            CheckBox2.Checked = False
            Button1.Visible = False '色選択
            CheckBox11.Checked = False
        Else
            CheckBox8.BackColor = Color.SaddleBrown
            Button1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Name-entry mode enables GroupBox6 and unchecks the other modes; turning it off re-checks
    ''' figure mode and redraws through s_waku.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If CheckBox9.Checked Then
            CheckBox9.Text = " 名前入力ON"
            CheckBox9.BackColor = Color.Lime
            GroupBox6.Enabled = True
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox10.Checked = False
            ' Setting the same value again raises no CheckedChanged, so this line does not
            ' recurse.
            CheckBox9.Checked = True
            GroupBox6.BackColor = Color.LightGreen
        Else
            CheckBox9.Text = " 名前入力OFF"
            CheckBox9.BackColor = Color.Snow
            GroupBox6.Enabled = False
            CheckBox10.Checked = True
            GroupBox6.BackColor = Color.LightGreen
            Call s_waku()
        End If
    End Sub

    ''' <summary>
    ''' Figure mode shows GroupBox5 and clears the text, frame and name modes; it is the mode the
    ''' others fall back to.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If CheckBox10.Checked Then
            CheckBox10.Text = "図形モード  ON"
            CheckBox10.BackColor = Color.Blue
            CheckBox10.ForeColor = Color.White
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = True
            GroupBox5.Visible = True
        Else
            CheckBox10.Text = "図形モード  OFF"
            CheckBox10.BackColor = Color.AliceBlue
            CheckBox10.ForeColor = Color.Black
            GroupBox5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' In both branches moji_FL is cleared and Button6 is reset, so a pending text placement is
    ''' cancelled by any text-mode change.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If (CheckBox3.Checked = True) Then
            CheckBox3.Text = " 文字モード  ON"
            CheckBox3.BackColor = Color.Gold
            GroupBox1.Visible = True
            ' GroupBox1 and GroupBox2 are placed at the same Top, so the text and frame panels
            ' share one slot.
            GroupBox1.Top = 287
            CheckBox4.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = False
            CheckBox3.Checked = True
            moji_FL = False
            Button6.BackColor = Color.DeepSkyBlue

        Else
            moji_FL = False
            Button6.BackColor = Color.DeepSkyBlue
            CheckBox3.Text = " 文字モード  OFF"
            CheckBox3.BackColor = Color.AliceBlue
            GroupBox1.Visible = False
            CheckBox10.Checked = True
            ' An index of -1 clears the selected text colour when leaving text mode.
            ListBox1.SelectedIndex = -1 '文字色選択index

        End If
        ' Repaints so that any preview tied to moji_FL disappears, then moves focus to the text
        ' box for typing.
        PictureBox1.Invalidate()
        TextBox2.Focus() '文字入力にフォーカスセット
    End Sub

    ''' <summary>
    ''' Frame mode shows GroupBox2 and clears the other modes; turning it off falls back to figure
    ''' mode.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If (CheckBox4.Checked = True) Then
            CheckBox4.Text = " 囲み線モード  ON"
            CheckBox4.BackColor = Color.Lime
            GroupBox2.Visible = True
            GroupBox2.Top = 287
            CheckBox3.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = False
            CheckBox4.Checked = True
        Else
            CheckBox4.Text = " 囲み線モード  OFF"
            CheckBox4.BackColor = Color.AliceBlue
            CheckBox10.Checked = True
            GroupBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Arms text placement: clears CheckBox2 and CheckBox8, sets moji_FL and turns the button pink
    ''' until a text edit or mode change disarms it.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        CheckBox2.Checked = False
        CheckBox8.Checked = False
        PictureBox1.Refresh()
        moji_FL = True
        Button6.BackColor = Color.LightPink
    End Sub

    Private Sub TextBox2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseUp
        ' The guard keeps these handlers inactive until f1_Start_FL has been set.
        If f1_Start_FL = False Then Exit Sub
        moji_FL = False
        Button6.BackColor = Color.DeepSkyBlue
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Any edit of the text cancels an armed placement, so the user must press Button6 again after
    ''' typing.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If f1_Start_FL = False Then Exit Sub
        CheckBox2.Checked = False
        CheckBox8.Checked = False
        moji_FL = False
        Button6.BackColor = Color.DeepSkyBlue
        PictureBox1.Invalidate()
    End Sub

  
    Private Sub 出力印刷画像ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 出力印刷画像ToolStripMenuItem.Click
        ' Minimises this form and opens Form2 on top; Opener lets Form2 refer back to this form.
        Me.WindowState = FormWindowState.Minimized
        Dim frm2 As New Form2 '新たな画面インスタンス作成
        frm2.Opener = Me
        frm2.Show()
        frm2.TopMost = True
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        ' Saves the checkbox state in the ftoji user setting and repaints with it.
        My.Settings.ftoji = CheckBox6.Checked
        PictureBox1.Invalidate()
    End Sub

    Private Sub ＨＰToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ＨＰToolStripMenuItem1.Click
        ' Opens the address in the system's default browser.
        System.Diagnostics.Process.Start( _
           "http://www.homepage.example/")
    End Sub

    Private Sub ＨＰToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ＨＰToolStripMenuItem.Click
        Dim ketsu As String
        ' When pass_Word equals the fixed value, the user is asked first; the result 7 is
        ' DialogResult.No and cancels. Otherwise Form3 opens directly.
        If pass_Word = "23401126" Then
            ketsu = MessageBox.Show("パスワードは設定済みです。パスワード画面を開きますか？ ", "注意", MessageBoxButtons.YesNo)
            If ketsu = 7 Then Exit Sub
        End If
        Form3.Show()


    End Sub
    
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Delegates to Color_Set.
        Color_Set()
    End Sub

End Class
