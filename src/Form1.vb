' Drives an editing canvas in PictureBox1 where text items (strMoji), figures (intData) and
' outline point groups (intWaku) are placed, dragged, erased and recolored in grid units, plus a
' shape palette in PictureBox2. PictureBox1_Paint clears and recomputes the hovered item indexes
' whenever no drag is running. MouseDown turns that hover result into a drag flag, MouseMove
' shifts the dragged data, and MouseUp ends the drag, rounding figure and outline coordinates,
' before calling s_waku. Releases that end no drag go to s_Nyuroku, which calls a set routine for
' the active mode or, with CheckBox2 or CheckBox8 on, marks hits erased with a stamp or gives them
' the current color. In all three tables rows 1 and 2 hold x and y, row 3 is 0 for live and 2 for
' erased, rows 4 to 6 hold color and row 7 the erase stamp.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports Microsoft.VisualBasic


Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Menu Control"
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox10 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox8 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox9 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
#End Region

    '移動開始時処理
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        ' The sentaku, Zen_sentaku, moji_sentakuNo and zu_sentakuNo indexes come from the last
        ' PictureBox1_Paint, so the press acts on whatever was under the cursor then. A single
        ' point is tested before its whole group, so a point hit wins.
        If kakomi_sentaku AndAlso sentaku > 0 Then
            '領域処理
            drag_FL = True
        ElseIf kakomi_sentaku AndAlso Zen_sentaku > 0 Then
            '共通領域選択処理
            Zen_drag_FL = True
            ' The press position is where incremental moves start; zen_drag_x and zen_drag_y are
            ' shared by group, text and figure drags, since only one drag flag is set per press.
            zen_drag_x = mouseIchiX
            zen_drag_y = mouseIchiY
        ElseIf moji_sentakuNo > 0 Then
            '文字選択処理
            moji_drag_FL = True
            zen_drag_x = mouseIchiX
            zen_drag_y = mouseIchiY
        ElseIf zu_sentakuNo > 0 Then
            '図選択処理
            zu_drag_Fl = True
            zen_drag_x = mouseIchiX
            zen_drag_y = mouseIchiY
        Else
            ' Nothing is selected, so no drag starts and s_waku is not called.
            Exit Sub
        End If
        Call s_waku()

    End Sub
    'ダブルクリック処理
    Private Sub PictureBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick

        ' Sets double_Fl so the MouseUp after the second press only clears it, instead of treating
        ' that release as another click.
        If CheckBox4.Checked And CheckBox2.Checked = False And CheckBox8.Checked = False Then
            Dclic = True
            double_Fl = True
            Call s_Nyuroku()
        End If

    End Sub
    '移動終了時処理
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp

        '文字移動処理
        If CheckBox3.Checked AndAlso (CheckBox2.Checked OrElse CheckBox8.Checked) AndAlso Me.Cursor = Cursors.SizeAll AndAlso moji_sentakuNo > 0 Then
            ' A release over a hovered text item with CheckBox2 or CheckBox8 on erases or recolors
            ' it through s_Nyuroku. SizeAll is the cursor Paint sets when something is under the
            ' mouse.
            Call s_Nyuroku()
        End If
        '図移動処理
        If CheckBox10.Checked AndAlso (CheckBox2.Checked OrElse CheckBox8.Checked) AndAlso Me.Cursor = Cursors.SizeAll AndAlso zu_sentakuNo > 0 Then
            Call s_Nyuroku()
        End If
        ' Drag ends are tested before click handling and only one branch runs, so releasing a drag
        ' is not also treated as a click.
        If moji_drag_FL Then
            '文字領域処理終了時
            moji_drag_FL = False
            ' Clearing the index lets the next paint pick the hovered item afresh.
            moji_sentakuNo = 0
            Call s_waku()
        ElseIf zu_drag_Fl Then
            ' Figure drags add fractional steps, so the final anchor is snapped to whole cells,
            ' e.g. 12.5 becomes 13 and -2.5 becomes -3.
            intData(1, zu_sentakuNo) = Math.Round(intData(1, zu_sentakuNo), 0, MidpointRounding.AwayFromZero)
            intData(2, zu_sentakuNo) = Math.Round(intData(2, zu_sentakuNo), 0, MidpointRounding.AwayFromZero)
            zu_drag_Fl = False
            zu_sentakuNo = 0
            Call s_waku()

        ElseIf drag_FL OrElse Zen_drag_FL Then
            '領域処理終了時
            If drag_FL Then
                ' The dragged point takes the release position in grid units to one decimal, e.g.
                ' 245 px with Size_x 20 gives 12.25, stored as 12.3.
                intWaku(1, sentakuNO) = Math.Round((mouseIchiX / Size_x), 1, MidpointRounding.AwayFromZero)
                intWaku(2, sentakuNO) = Math.Round((mouseIchiY / Size_y), 1, MidpointRounding.AwayFromZero)

                ' The bounding box starts from 60 and 0, so it follows the points only while their
                ' coordinates lie between 0 and 60.
                Dim MnX As Single = 60
                Dim MnY As Single = 60
                Dim MxX As Single = 0
                Dim MxY As Single = 0
                Dim i As Integer

                '選択領域に限定した場合サイズを再設定する
                For i = 1 To UBound(intWaku, 2)
                    ' Gathers every point of the dragged point's group, plus any point of the
                    ' group in Zen_sentaku. It then writes their common box into rows 9 to 12 (min
                    ' x, max x, min y, max y) of each of those points.
                    If intWaku(0, sentakuNO) = intWaku(0, i) OrElse Zen_sentaku = intWaku(0, i) Then
                        If MnX > intWaku(1, i) Then MnX = intWaku(1, i)
                        If MnY > intWaku(2, i) Then MnY = intWaku(2, i)
                        If MxX < intWaku(1, i) Then MxX = intWaku(1, i)
                        If MxY < intWaku(2, i) Then MxY = intWaku(2, i)
                    End If
                Next i
                For i = 1 To UBound(intWaku, 2)
                    If intWaku(0, sentakuNO) = intWaku(0, i) OrElse Zen_sentaku = intWaku(0, i) Then
                        intWaku(9, i) = MnX
                        intWaku(10, i) = MxX
                        intWaku(11, i) = MnY
                        intWaku(12, i) = MxY
                    End If
                Next i
            Else
                ' A group move adds unrounded steps in MouseMove, so here every point of the group
                ' and its box corners are rounded to one decimal.
                For i As Integer = 1 To UBound(intWaku, 2)
                    If Zen_sentaku = intWaku(0, i) Then
                        intWaku(1, i) = Math.Round((intWaku(1, i)), 1, MidpointRounding.AwayFromZero)
                        intWaku(2, i) = Math.Round((intWaku(2, i)), 1, MidpointRounding.AwayFromZero)
                        intWaku(9, i) = Math.Round((intWaku(9, i)), 1, MidpointRounding.AwayFromZero)
                        intWaku(10, i) = Math.Round((intWaku(10, i)), 1, MidpointRounding.AwayFromZero)
                        intWaku(11, i) = Math.Round((intWaku(11, i)), 1, MidpointRounding.AwayFromZero)
                        intWaku(12, i) = Math.Round((intWaku(12, i)), 1, MidpointRounding.AwayFromZero)
                    End If
                Next i
            End If
            Call s_waku()
            drag_FL = False
            Zen_drag_FL = False
        ElseIf double_Fl Then
            double_Fl = False
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            '左クリック
            If CheckBox3.Checked AndAlso Not moji_FL AndAlso Not CheckBox2.Checked AndAlso Not CheckBox8.Checked Then
                ' In text mode with nothing set to place (moji_FL off) and neither CheckBox2 nor
                ' CheckBox8 on, a left click does nothing.
                Exit Sub
            End If
            If CheckBox13.Checked = True And CheckBox4.Checked And CheckBox2.Checked = False And CheckBox8.Checked = False Then
                If hoNe_on = True Then
                    Dclic = True
                    hoNe_on = True
                End If
            End If
            Call s_Nyuroku()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            '右クリック
            If CheckBox4.Checked And CheckBox2.Checked = False And CheckBox8.Checked = False Then
                ' In CheckBox4 mode a right click sets Dclic before calling s_Nyuroku, the same as
                ' a double click does.
                Dclic = True
                Call s_Nyuroku()
            End If
            If CheckBox10.Checked And CheckBox2.Checked = False And CheckBox8.Checked = False Then
                '図形変更
                If intShape > 20 Then
                    intShape -= 20
                Else
                    intShape += 20
                End If
                PictureBox1.Refresh()
            End If
        End If

    End Sub

    '	# クリック時処理　選択領域取得処理　　一時的
    Private Sub s_Nyuroku()

        ' With CheckBox2, CheckBox8 and CheckBox11 all off, a click hands off to s_Moji_Set,
        ' s_Waku_Set or s_Data_Set for the active mode. Otherwise existing items are edited in
        ' place. s_waku runs at the end unless CheckBox11 picks a group.
        Dim H, i, k, m As Integer
        If CheckBox2.Checked = False And CheckBox8.Checked = False And CheckBox11.Checked = False Then
            '画面クリア
            If CheckBox3.Checked Then
                Call s_Moji_Set()
            ElseIf CheckBox4.Checked Then
                'CheckBox4のときは領域の設定モード
                Call s_Waku_Set()
            Else
                Call s_Data_Set()
                ' After s_Data_Set the counters are zeroed, so the number PictureBox2 draws for
                ' suuTotal disappears on its refresh.
                suuHyaku = 0
                suuTen = 0
                suu = 0
                suuTotal = 0
                Me.Label13.Text = ""
                PictureBox2.Refresh()
                PictureBox3.Refresh()
            End If

        Else
            H = 0

            If CheckBox3.Checked Then
                ' Walks from the newest text back. The item changed is the hovered moji_sentakuNo:
                ' erasing gives it status 2 and the next intKeshi_Moji stamp, and the first change
                ' ends the loop.
                For i = UBound(strMoji, 2) To 1 Step -1
                    '		文字変更
                    If strMoji(11, i) Then
                        If CheckBox2.Checked = True And strMoji(3, i) = 0 And moji_sentakuNo > 0 Then
                            strMoji(3, moji_sentakuNo) = 2
                            intKeshi_Moji += 1
                            strMoji(7, moji_sentakuNo) = intKeshi_Moji
                            Exit For
                        ElseIf CheckBox8.Checked Then
                            strMoji(4, moji_sentakuNo) = color_R
                            strMoji(5, moji_sentakuNo) = color_G
                            strMoji(6, moji_sentakuNo) = color_B
                            Exit For
                        End If
                    Else
                        If CheckBox2.Checked = True And strMoji(3, i) = 0 And moji_sentakuNo > 0 Then
                            strMoji(3, moji_sentakuNo) = 2
                            intKeshi_Moji += 1
                            strMoji(7, moji_sentakuNo) = intKeshi_Moji
                            Exit For
                        ElseIf CheckBox8.Checked Then
                            strMoji(4, moji_sentakuNo) = color_R
                            strMoji(5, moji_sentakuNo) = color_G
                            strMoji(6, moji_sentakuNo) = color_B
                            Exit For
                        End If
                    End If
                Next
            ElseIf CheckBox4.Checked = True Then
                H = 0
                '   領域処理
                If CheckBox2.Checked = True Then
                    ' The stamp increases on every delete click; a click that hits nothing gives it
                    ' back below, so restore still finds the newest erased group.
                    intKeshi_Sen += 1
                End If
                ' Newest points first. A point is hit when the cursor lies inside its group box
                ' widened by 8*S pixels on each side.
                For i = UBound(intWaku, 2) To 1 Step -1
                    If ((intWaku(9, i) * Size_x <= mouseIchiX + 8 * S And intWaku(10, i) * Size_x >= mouseIchiX - 8 * S) And (intWaku(11, i) * Size_y <= mouseIchiY + 8 * S And intWaku(12, i) * Size_y >= mouseIchiY - 8 * S)) Then
                        ' H keeps the group id of the first erased point, so one click erases
                        ' points of a single group only, all sharing the same stamp in row 7.
                        If CheckBox2.Checked = True And intWaku(3, i) = 0 And (H = 0 Or intWaku(0, i) = H) Then
                            intWaku(3, i) = 2
                            intWaku(7, i) = intKeshi_Sen
                            H = intWaku(0, i)
                        ElseIf CheckBox8.Checked = True Then
                            intWaku(4, i) = color_R
                            intWaku(5, i) = color_G
                            intWaku(6, i) = color_B
                        ElseIf CheckBox11.Checked = True Then
                            ' CheckBox11 picks the hit point's group for moving. Paint then
                            ' highlights it and offers its points and box for dragging.
                            kakomi_sentaku = True
                            ksentaku_No = intWaku(0, i)
                            PictureBox1.Invalidate()
                            Exit Sub
                        End If
                    End If
                Next
                If CheckBox2.Checked = True And H = 0 Then intKeshi_Sen -= 1

            Else

                H = 0

                For k = UBound(intData, 2) To 1 Step -1
                    ' Only the hovered figure zu_sentakuNo is changed. Erasing gives it the next
                    ' intKeshi stamp and ends the loop.
                    If CheckBox2.Checked = True And intData(3, k) = 0 And H = 0 And zu_sentakuNo > 0 Then
                        intData(3, zu_sentakuNo) = 2
                        intKeshi += 1
                        intData(7, zu_sentakuNo) = intKeshi
                        H = intData(0, zu_sentakuNo)
                        Exit For
                    ElseIf CheckBox8.Checked Then
                        intData(4, zu_sentakuNo) = color_R
                        intData(5, zu_sentakuNo) = color_G
                        intData(6, zu_sentakuNo) = color_B
                        Exit For
                    End If
                Next
            End If
        End If
        Call s_waku()

    End Sub
    '# マウスカーソル移動時処理
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        ' The position is stored on every event, but the drag work runs only on every fourth one,
        ' which limits how often the canvas is invalidated.
        mouseIchiX = e.X
        mouseIchiY = e.Y
        mycount += 1
        If mycount < 4 Then
            Exit Sub
        End If
        mycount = 0

        If (Zen_drag_FL OrElse moji_drag_FL OrElse zu_drag_Fl) AndAlso Not CheckBox8.Checked Then
            ' Pixel movement since the last handled event becomes grid units scaled by S and 0.9,
            ' e.g. 40 px right with Size_x 20 and S 1 gives 1.8.
            Dim dx As Single = (mouseIchiX - zen_drag_x) / Size_x * S * 0.9
            Dim dy As Single = (mouseIchiY - zen_drag_y) / Size_y * S * 0.9
            ' A group drag moves every point with the group id in Zen_sentaku, then recomputes
            ' their shared box the same way MouseUp does after a point drag.
            If Zen_drag_FL Then
                For i As Integer = 1 To UBound(intWaku, 2)
                    If Zen_sentaku = intWaku(0, i) Then
                        intWaku(1, i) = intWaku(1, i) + dx
                        intWaku(2, i) = intWaku(2, i) + dy
                    End If
                Next i

                '移動後の領域サイズを再設定する
                Dim MnX As Single = 60
                Dim MnY As Single = 60
                Dim MxX As Single = 0
                Dim MxY As Single = 0
                For i As Integer = 1 To UBound(intWaku, 2)
                    If Zen_sentaku = intWaku(0, i) Then
                        If MnX > intWaku(1, i) Then MnX = intWaku(1, i)
                        If MnY > intWaku(2, i) Then MnY = intWaku(2, i)
                        If MxX < intWaku(1, i) Then MxX = intWaku(1, i)
                        If MxY < intWaku(2, i) Then MxY = intWaku(2, i)
                    End If
                Next i
                For i As Integer = 1 To UBound(intWaku, 2)
                    If Zen_sentaku = intWaku(0, i) Then
                        intWaku(9, i) = MnX
                        intWaku(10, i) = MxX
                        intWaku(11, i) = MnY
                        intWaku(12, i) = MxY
                    End If
                Next i
            Else
                If moji_drag_FL Then
                    ' Text coordinates are stored as strings, hence Val before adding. Each step
                    ' is rounded to one decimal.
                    strMoji(1, moji_sentakuNo) = Val(strMoji(1, moji_sentakuNo)) + Math.Round(dx, 1, MidpointRounding.AwayFromZero)
                    strMoji(2, moji_sentakuNo) = Val(strMoji(2, moji_sentakuNo)) + Math.Round(dy, 1, MidpointRounding.AwayFromZero)

                Else
                    intData(1, zu_sentakuNo) = intData(1, zu_sentakuNo) + Math.Round(dx, 1, MidpointRounding.AwayFromZero)
                    intData(2, zu_sentakuNo) = intData(2, zu_sentakuNo) + Math.Round(dy, 1, MidpointRounding.AwayFromZero)
                End If
            End If

            ' The reference moves to the current position so the next step adds only new movement.
            zen_drag_x = mouseIchiX
            zen_drag_y = mouseIchiY
            PictureBox1.Invalidate()

            Exit Sub
        End If

    End Sub

    '#キャンバス描画　図表の上にセット点、プレビュー、選択を重ねる
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim g As Graphics = e.Graphics
        s_Hyoji(g)
        ' set_X and set_Y are the cursor snapped to the nearest cell, e.g. 247 px with Size_x 20
        ' gives 12.35, so 12. Previews are drawn at that point.
        set_X = Math.Round(mouseIchiX / Size_x, MidpointRounding.AwayFromZero)
        set_Y = Math.Round(mouseIchiY / Size_y, MidpointRounding.AwayFromZero)
        ' Outside the canvas only the drawing done by s_Hyoji remains.
        If Not mouse_Ichi_FL Then Exit Sub

        Dim i As Integer
        Dim iro As Color = Color.FromArgb(120, color_R, color_G, color_B)
        ' Hover selection is cleared and recomputed on each paint unless a drag is active, which
        ' keeps the dragged index fixed while it moves.
        If Not (drag_FL OrElse Zen_drag_FL OrElse moji_drag_FL OrElse zu_drag_Fl) Then
            zu_sentakuNo = 0
            moji_sentakuNo = 0
            sentaku = 0
            sentakuNO = 0
            Zen_sentaku = 0
            If Not (CheckBox2.Checked OrElse CheckBox8.Checked OrElse CheckBox11.Checked) Then
                '入力モードのプレビュー
                If CheckBox3.Checked Then
                    ' Line breaks from the text box are normalized to CR LF before the preview is
                    ' drawn at the snapped point.
                    If moji_FL Then s_Moji(g, Replace(Replace(TextBox2.Text, vbCrLf, vbLf), vbLf, vbCrLf), set_X * Size_x, set_Y * Size_y, ComboBox2.Text, Val(ComboBox3.Text), CheckBox6.Checked, CheckBox5.Checked, iro)
                ElseIf CheckBox4.Checked Then
                    If waku_Write_on Then
                        Dim L As Integer = UBound(intWaku, 2)
                        Dim p As New Pen(iro, intSen_Ftosa * S)
                        ' Previews the next segment, from the last stored point to the snapped
                        ' cursor.
                        g.DrawLine(p, intWaku(1, L) * Size_x, intWaku(2, L) * Size_y, set_X * Size_x, set_Y * Size_y)
                        p.Dispose()
                    End If
                ElseIf CheckBox10.Checked Then
                    s_Zukei(g, intShape, set_X * Size_x, set_Y * Size_y, Size_x, iro, intSen_Ftosa * S, suuTotal, katachi_ren, zu_Renn)
                End If
            ElseIf CheckBox3.Checked Then
                '一番新しい文字で、枠にマウスがあるもの
                For i = UBound(strMoji, 2) To 1 Step -1
                    ' A text item's hit box is rows 12 and 13 times row 8 times S, with width and
                    ' height swapped when row 11 is true.
                    Dim w As Single = Val(strMoji(12, i)) * Val(strMoji(8, i)) * S
                    Dim h As Single = Val(strMoji(13, i)) * Val(strMoji(8, i)) * S
                    If CBool(strMoji(11, i)) Then
                        Dim t As Single = w
                        w = h
                        h = t
                    End If
                    Dim x As Single = Val(strMoji(1, i)) * Size_x
                    Dim y As Single = Val(strMoji(2, i)) * Size_y
                    If Val(strMoji(3, i)) = 0 AndAlso mouseIchiX >= x AndAlso mouseIchiX <= x + w AndAlso mouseIchiY >= y AndAlso mouseIchiY <= y + h Then
                        moji_sentakuNo = i
                        Exit For
                    End If
                Next
            ElseIf Not CheckBox4.Checked Then
                '一番新しい図形で、基準点がマウスから1マス以内のもの
                For i = UBound(intData, 2) To 1 Step -1
                    ' A figure is picked when its anchor lies within one cell of the cursor on
                    ' both axes.
                    If intData(3, i) = 0 AndAlso Math.Abs(intData(1, i) * Size_x - mouseIchiX) <= Size_x AndAlso Math.Abs(intData(2, i) * Size_y - mouseIchiY) <= Size_y Then
                        zu_sentakuNo = i
                        Exit For
                    End If
                Next
            End If
            ' SizeAll marks a hover hit. MouseUp checks for it before erasing or recoloring text
            ' or figures.
            If zu_sentakuNo > 0 OrElse moji_sentakuNo > 0 Then
                Me.Cursor = Cursors.SizeAll
            Else
                Me.Cursor = Cursors.Default
            End If
        End If

        '移動モードで選んだ囲み線：枠と点を強調し、マウスの下の点か枠全体を選ぶ
        If CheckBox4.Checked AndAlso kakomi_sentaku Then
            ' Draws the group chosen through CheckBox11: a handle on each live point, and a dashed
            ' box for points whose row 13 is 99.
            Dim p As New Pen(Color.HotPink, 2)
            p.DashStyle = Drawing2D.DashStyle.Dash
            For i = 1 To UBound(intWaku, 2)
                If intWaku(0, i) = ksentaku_No AndAlso intWaku(3, i) = 0 Then
                    Dim px As Single = intWaku(1, i) * Size_x
                    Dim py As Single = intWaku(2, i) * Size_y
                    If intWaku(13, i) = 99 Then
                        g.DrawRectangle(p, intWaku(9, i) * Size_x, intWaku(11, i) * Size_y, (intWaku(10, i) - intWaku(9, i)) * Size_x, (intWaku(12, i) - intWaku(11, i)) * Size_y)
                    End If
                    g.FillRectangle(Brushes.HotPink, px - 3, py - 3, 6, 6)
                    ' A point within half a cell of the cursor becomes the drag target in
                    ' sentakuNO. Otherwise a cursor inside the box selects the whole group.
                    If Not drag_FL AndAlso Not Zen_drag_FL AndAlso sentaku = 0 AndAlso Math.Abs(px - mouseIchiX) <= Size_x / 2 AndAlso Math.Abs(py - mouseIchiY) <= Size_y / 2 Then
                        sentaku = 1
                        sentakuNO = i
                    End If
                    If Not drag_FL AndAlso Not Zen_drag_FL AndAlso sentaku = 0 AndAlso mouseIchiX >= intWaku(9, i) * Size_x AndAlso mouseIchiX <= intWaku(10, i) * Size_x AndAlso
                        mouseIchiY >= intWaku(11, i) * Size_y AndAlso mouseIchiY <= intWaku(12, i) * Size_y Then
                        Zen_sentaku = ksentaku_No
                    End If
                End If
            Next
            ' A point hit overrides a group hit, so MouseDown drags the single point.
            If sentaku = 1 Then Zen_sentaku = 0
            p.Dispose()
        End If
    End Sub

    '#マウスエンター時
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter

        mouse_Ichi_FL = True

        Dim gX As Integer = Me.Panel1.AutoScrollPosition.X
        Dim gY As Integer = Me.Panel1.AutoScrollPosition.Y
        '  現在の表示位置（スクロールバーの位置）を取得する
        If CheckBox3.Checked AndAlso Not (moji_FL AndAlso TextBox2.Text <> "" OrElse CheckBox2.Checked OrElse CheckBox8.Checked OrElse CheckBox11.Checked) Then
            ' In text mode with nothing entered yet, a prompt is drawn straight onto the control.
            ' It is not part of Paint, so the next repaint removes it.
            Dim gra As Graphics = PictureBox1.CreateGraphics()
            Dim font As Font = New Font("MS UI Gothic", 12 * S, FontStyle.Underline Or FontStyle.Bold)
            gra.DrawString("文字入力して「入力文字セット」のボタンを押してください", font, Brushes.HotPink, 20, 100 * S)
            font.Dispose()
            gra.Dispose()
        Else
            If CheckBox9.Checked Then

                Exit Sub
            End If
            ' Focusing the canvas can scroll Panel1, so the saved position is restored afterwards.
            ' It is negated because AutoScrollPosition reads as negative values but is set with
            ' positive ones.
            PictureBox1.Select()
            Timer1.Interval = 60
            Timer1.Start()

            If CheckBox3.Checked Then
                PictureBox1.Cursor = Cursors.Cross
            Else
                PictureBox1.Cursor = Cursors.Default
            End If
            Me.Panel1.AutoScrollPosition = New Point(-gX, -gY)
            '  元の表示位置にスクロールする
        End If
    End Sub
    '#マウスリーブ時
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave

        ' With mouse_Ichi_FL cleared, Paint skips hover selection and previews, and Refresh
        ' removes the last preview.
        mouse_Ichi_FL = False
        Timer1.Stop()
        PictureBox1.Refresh()
        Me.Cursor = Cursors.Default()

    End Sub
    '#図形選択移動処理
    Private Sub PictureBox2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove

        ' Kept for the Click handler, whose arguments carry no coordinates.
        m_IchiX = e.X
        m_IchiY = e.Y

    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim mX As Integer
        Dim mY As Integer
        ' Palette cells are 40 px square with 20 per row, e.g. x 130, y 50 gives column 4, row 1,
        ' shape 24. Shapes 15 and 35 map back to 14 and 34, whose highlight is two cells wide.
        mX = (m_IchiX \ 40) + 1
        mY = m_IchiY \ 40
        intShape = mX + mY * 20
        Select Case intShape
            Case 15
                intShape = 14
            Case 35
                intShape = 34
        End Select

        PictureBox2.Refresh()
        ' Choosing a shape switches to figure mode and turns the other mode boxes off.
        CheckBox10.Checked = True
        CheckBox10.Text = "図形モード  ON"
        CheckBox10.BackColor = Color.Blue

        CheckBox2.Checked = False
        CheckBox8.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox9.Checked = False
        CheckBox11.Checked = False
        moji_FL = False


    End Sub
    Private Sub PictureBox2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox2.Paint
        Dim myB As New SolidBrush(Color.FromArgb(100, color_R, color_G, color_B))

        '図形表示
        If intShape > 20 Then
            If intShape = 34 Then
                e.Graphics.FillRectangle(myB, (intShape - 21) * 40, 40, 80, 40)
            Else
                e.Graphics.FillRectangle(myB, (intShape - 21) * 40, 40, 40, 40)
            End If
        Else
            If intShape = 14 Then
                e.Graphics.FillRectangle(myB, (intShape - 1) * 40, 0, 80, 40)
            Else
                e.Graphics.FillRectangle(myB, (intShape - 1) * 40, 0, 40, 40)
            End If
        End If
        myB.Dispose()
        'ページ数　スコアー表示
        If suuTotal > 0 Then
            Dim myfont As New Font("MS UI Gothic", 10)
            Dim mysolidbrush As New SolidBrush(Color.FromArgb(color_R, color_G, color_B))
            If suuTotal >= 100 Then
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 8, 14)
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 8, 54)
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 48, 14)
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 48, 54)
            Else
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 12, 14)
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 12, 54)
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 52, 14)
                e.Graphics.DrawString(suuTotal, myfont, mysolidbrush, 52, 54)
            End If
            myfont.Dispose()
            mysolidbrush.Dispose()
        End If
        Dim mypen As New Pen(Color.Sienna, 2)

        e.Graphics.DrawRectangle(mypen, 242, 42, 118, 36)
        mypen.Dispose()
    End Sub

End Class
