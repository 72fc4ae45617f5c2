Partial Module Module1

    ''' <summary>
    ''' Stored in row 0 of each new intData column and later passed to s_Zukei as the shape code,
    ''' where values above 20 reuse the drawing of the code minus 20 with extra marks.
    ''' </summary>
    Public intShape As Integer = 1

    ''' <summary>
    ''' The clicked point in grid units, not pixels; s_Hyoji multiplies it by Size_x and Size_y, so
    ''' (3, 2) with 16-pixel cells is drawn at (48, 32).
    ''' </summary>
    Public set_X As Single
    Public set_Y As Single

    Public color_R As Integer = 0
    Public color_G As Integer = 0
    Public color_B As Integer = 0
    Public Ba_color_R As Integer = 0
    Public ba_color_G As Integer = 0
    Public ba_color_B As Integer = 0
    ''' <summary>
    ''' Line width copied into row 8 of new frame points and shapes; drawing multiplies it by S, so
    ''' 3 at S = 1.5 gives a 4.5-pixel pen.
    ''' </summary>
    Public intSen_Ftosa As Integer = 3
    ''' <summary>
    ''' Each column is one shape with 12 rows. Loops in this module start at column 1, so column 0
    ''' is neither drawn nor shifted. The array must be dimensioned before the first append, since
    ''' UBound fails on an unallocated array.
    ''' </summary>
    Public intData(,) As Single
    ''' <summary>
    ''' Each column is one text item with 14 rows, all held as strings and parsed back with Val or
    ''' CBool when drawn.
    ''' </summary>
    Public strMoji(,) As String
    ''' <summary>
    ''' Frame number written into row 0 of each point; consecutive columns sharing it form one
    ''' outline.
    ''' </summary>
    Public intWaku_No As Integer = 1
    Public wakusen_Type As Integer = 1
    '0 午前 1 午後  2 丸 3 四角 4 細丸 5 細四角 6 ひし形
    '7 細いひし形 8 鉛筆←新規を追加するときはvoid_Keiの修正も必要 
    '見出し　点線枠　四角　白抜き四角　点線白抜き四角　
    '9 2等辺三角形 10 二等辺三角形 11 二等辺三角形 12 二等辺三角形
    Public cArb As Integer = 0
    ''' <summary>
    ''' Set to -1 by every routine that changes the stored drawing.
    ''' </summary>
    Public dataSaveFlug As Integer = 0
    ''' <summary>
    ''' Each column is one point of a frame outline with 19 rows; row 0 groups points into frames
    ''' and the style rows of a frame's first visible point decide how the whole frame is drawn.
    ''' </summary>
    Public intWaku(,) As Single
    ''' <summary>
    ''' True from a frame's first point until the frame is closed.
    ''' </summary>
    Public waku_Write_on As Boolean
    ''' <summary>
    ''' Start point of the open frame, compared against each later click to decide whether the frame
    ''' closes.
    ''' </summary>
    Public sTart_X As Single
    Public start_Y As Single
    ''' <summary>
    ''' Scale applied to pen widths and font sizes only; positions are scaled by Size_x and Size_y
    ''' instead.
    ''' </summary>
    Public S As Single = 1.0
    ''' <summary>
    ''' Pixel size of one grid cell; also used as the unit length u for shapes.
    ''' </summary>
    Public Size_x As Integer = 16
    Public Size_y As Integer = 16
    ''' <summary>
    ''' Cell counts of the grid; with 16-pixel cells the canvas bitmap is 641 by 401 pixels.
    ''' </summary>
    Public X_waku As Integer = 40
    Public Y_waku As Integer = 25
    Public Samle_Hyoji_FL As Boolean = False
    ''' <summary>
    ''' False while a frame is being drawn and True once it is closed; it changes together with the
    ''' visibility of CheckBox2 and Button2.
    ''' </summary>
    Public moDoshi_Fufa_Fl As Boolean
    Public hoNe_on As Boolean = False
    Public pass_Word As String = ""
    ''' <summary>
    ''' Copied to row 16; a value of 1 makes s_Sen fill a closed outline.
    ''' </summary>
    Public waku_Nuri As Short = 0
    ''' <summary>
    ''' Copied to row 17; s_Sen puts an arrow at the end for 1 or more and at both ends for 2, on
    ''' open lines only.
    ''' </summary>
    Public waku_Arrow As Short = 0


    ''' <summary>
    ''' Each click either appends a point to the current frame or, when the close test passes, ends
    ''' the frame, computes its bounding box and advances the frame number. When double_Fl is True
    ''' no column is added, yet the close test still runs and can rewrite the last stored column.
    ''' </summary>
    Public Sub s_Waku_Set()

        '=====座標セット系(座標を追加する)========================================
        If Form1.double_Fl = False Then '複数枠をセットしたときは枠を追加しない。

            ' ReDim Preserve can only grow the last dimension, so each point is a new column of
            ' rows 0 to 18 and all rows 0 to 18 must be kept.
            ReDim Preserve intWaku(18, UBound(intWaku, 2) + 1)
            'intWaku(種類,X,Y,A,Ｂ_Ｒ,Ｂ_Ｇ,Ｂ_Ｂ,,太さ,X_min,X_max,Y_min,Y_max,新規枠,枠の種類,斜線色,塗りつぶし,矢印,太い実線)
            intWaku(0, UBound(intWaku, 2)) = intWaku_No
            intWaku(1, UBound(intWaku, 2)) = set_X
            intWaku(2, UBound(intWaku, 2)) = set_Y
            ' Row 3 at 0 keeps the point visible, since s_Hyoji skips points with any other value
            ' there.
            intWaku(3, UBound(intWaku, 2)) = 0.0
            intWaku(4, UBound(intWaku, 2)) = color_R
            intWaku(5, UBound(intWaku, 2)) = color_G
            intWaku(6, UBound(intWaku, 2)) = color_B
            intWaku(7, UBound(intWaku, 2)) = 0.0
            intWaku(8, UBound(intWaku, 2)) = intSen_Ftosa

            intWaku(9, UBound(intWaku, 2)) = 0.0 '0x_s
            intWaku(10, UBound(intWaku, 2)) = 0.0 '0x_e
            intWaku(11, UBound(intWaku, 2)) = 0.0 '0y_s
            intWaku(12, UBound(intWaku, 2)) = 0.0 '0y_e

            ' s_Sen draws type 2 dotted and type 3 dash-dot; any other value gives a solid line.
            intWaku(14, UBound(intWaku, 2)) = wakusen_Type
            ' Divided by 10 in s_Sen to give the curve tension, e.g. 5 becomes 0.5; 0 draws
            ' straight segments.
            intWaku(15, UBound(intWaku, 2)) = cArb
            intWaku(16, UBound(intWaku, 2)) = waku_Nuri
            intWaku(17, UBound(intWaku, 2)) = waku_Arrow

            ' Row 18 at 1 makes s_Sen draw the outline as a zigzag, which takes precedence over
            ' fill, closing and arrows.
            If Form1.CheckBox13.Checked = True Then
                intWaku(18, UBound(intWaku, 2)) = 1.0
            Else
                intWaku(18, UBound(intWaku, 2)) = 0.0
            End If

            '================================

            If intWaku(0, UBound(intWaku, 2) - 1) <> intWaku_No Then
                ' Row 13 = 99 marks the first point of a frame, found because the previous column
                ' has a different frame number. It is kept as the start point and the frame stays
                ' open.
                intWaku(13, UBound(intWaku, 2)) = 99.0

                ' The GoTo skips the close test, so the click that starts a frame can never close
                ' it at once.
                sTart_X = set_X
                start_Y = set_Y
                waku_Write_on = True
                GoTo Shuryo
            Else
                ' Any later point of the same frame gets 0 in row 13.
                intWaku(13, UBound(intWaku, 2)) = 0.0
                ' Hiding these controls while the frame is open pairs with showing them again when
                ' it closes.
                moDoshi_Fufa_Fl = False
                Form1.CheckBox2.Visible = False
                Form1.Button2.Visible = False
            End If

            '==================================
        End If

        ' The frame closes when a click lands within 1 unit of the start point on both axes, or on
        ' a double click away from the start point, or when hoNe_on is set. Example: start (10,
        ' 5), click (10.8, 4.2) closes it.
        If (set_X >= sTart_X - 1.0 AndAlso set_X <= sTart_X + 1.0 AndAlso
             set_Y >= start_Y - 1.0 AndAlso set_Y <= start_Y + 1.0) OrElse
            (Form1.Dclic = True And (set_X <> sTart_X Or set_Y <> start_Y)) OrElse
        hoNe_on = True Then
            ' With a double click the final point stays where it was clicked, so the first and
            ' last points differ and s_Sen draws an open line; the snapped case makes them equal,
            ' which s_Sen treats as a closed outline.
            If Form1.Dclic = False Then
                ' Without a double click, the closing point is set exactly onto the start point so
                ' the outline meets itself.
                intWaku(1, UBound(intWaku, 2)) = sTart_X
                intWaku(2, UBound(intWaku, 2)) = start_Y
            End If

            ' Clearing this marks the frame as finished before its box is computed.
            waku_Write_on = False

            ' The minimums start at 60 and the maximums at 0, so the box is only right for
            ' coordinates from 0 to 60. Assigning a Single to an Integer rounds, e.g. 2.5 to 2 and
            ' 3.5 to 4.
            Dim x_S_min As Integer = 60
            Dim y_s_min As Integer = 60
            Dim x_e_max As Integer = 0
            Dim y_e_max As Integer = 0

            ' The box covers every column with the current frame number, including the start
            ' point. Example: points (3, 4), (10, 2), (3, 4) give x 3 to 10 and y 2 to 4.
            For i As Integer = 1 To UBound(intWaku, 2)

                If intWaku_No = intWaku(0, i) Then
                    If x_S_min > intWaku(1, i) Then x_S_min = intWaku(1, i)
                    If y_s_min > intWaku(2, i) Then y_s_min = intWaku(2, i)
                    If x_e_max < intWaku(1, i) Then x_e_max = intWaku(1, i)
                    If y_e_max < intWaku(2, i) Then y_e_max = intWaku(2, i)
                End If
            Next

            ' Every point of the frame stores the same box in rows 9 to 12, which s_Off_set shifts
            ' along with the points.
            For i As Integer = 1 To UBound(intWaku, 2)

                If intWaku_No = intWaku(0, i) Then
                    intWaku(9, i) = x_S_min
                    intWaku(10, i) = x_e_max
                    intWaku(11, i) = y_s_min
                    intWaku(12, i) = y_e_max
                End If
            Next

            ' The next click starts a new frame because its number differs from the last column.
            intWaku_No += 1
            ' Showing these controls again mirrors the hide step taken while points were being
            ' added.
            moDoshi_Fufa_Fl = True
            Form1.CheckBox2.Visible = True '連動運動チェックボックス表示
            Form1.Button2.Visible = True
        End If
        ' hoNe_on forces only one close and is cleared on every pass that gets here.
        hoNe_on = False

Shuryo:
        ' Runs on the early exit too, so a double click never carries over to the next call.
        Form1.Dclic = False
        ' Set on every click, including the first point of a frame that returned early.
        dataSaveFlug = -1

    End Sub

    ''' <summary>
    ''' Appends one text item from the form's controls at the clicked point. Rows 8 to 11 hold the
    ''' size, font name, bold flag and vertical flag that s_Hyoji passes on to s_Moji.
    ''' </summary>
    Public Sub s_Moji_Set()

        Dim i As Integer

        '====文字列描画======================
        With Form1
            ReDim Preserve strMoji(13, UBound(strMoji, 2) + 1)
            ' A line break typed in the box (LF alone under Mono) is stored as one CRLF.
            strMoji(0, UBound(strMoji, 2)) = Replace(Replace(.TextBox2.Text, vbCrLf, vbLf), vbLf, vbCrLf)
            ' Coordinates are stored as text here and read back with Val in s_Off_set.
            strMoji(1, UBound(strMoji, 2)) = set_X
            strMoji(2, UBound(strMoji, 2)) = set_Y
            strMoji(3, UBound(strMoji, 2)) = 0
            strMoji(4, UBound(strMoji, 2)) = color_R
            strMoji(5, UBound(strMoji, 2)) = color_G
            strMoji(6, UBound(strMoji, 2)) = color_B
            strMoji(7, UBound(strMoji, 2)) = 0
            ' The size is kept as typed; Val gives 0 for text that is not a number, and s_Moji
            ' then uses 12.
            strMoji(8, UBound(strMoji, 2)) = .ComboBox3.Text
            strMoji(9, UBound(strMoji, 2)) = .ComboBox2.Text
            ' Booleans are stored as their text form and read back with CBool in s_Hyoji.
            strMoji(10, UBound(strMoji, 2)) = .CheckBox6.Checked
            strMoji(11, UBound(strMoji, 2)) = .CheckBox5.Checked

            Dim sgmArr() As String
            Dim Mojilen As Integer = 0
            Dim iRow As Integer = 0
            ' Only CRLF splits lines. Example: "ab", "", "cde" gives a longest length of 3 and 2
            ' non-empty lines.
            sgmArr = Split(strMoji(0, UBound(strMoji, 2)), vbCrLf)
            For i = 0 To UBound(sgmArr)
                If sgmArr(i).Length > Mojilen Then Mojilen = sgmArr(i).Length
                If sgmArr(i) <> "" Then iRow += 1
            Next

            ' An empty text gives one empty element after Split, so both the longest length and
            ' the line count are 0.
            strMoji(12, UBound(strMoji, 2)) = Mojilen
            strMoji(13, UBound(strMoji, 2)) = iRow

        End With
        '=======================================
        dataSaveFlug = -1

    End Sub

    ''' <summary>
    ''' Appends one shape at the clicked point. s_Hyoji passes rows 9, 10 and 11 to s_Zukei as the
    ''' number drawn inside the shape, the kata count and the ren count.
    ''' </summary>
    Public Sub s_Data_Set()
        'intData(Shape,Ｘ,Ｙ,A,Ｂ_Ｒ,Ｂ_Ｇ,Ｂ_Ｂ,,太さ,友再,型番号,通番号,図番)
        ReDim Preserve intData(11, UBound(intData, 2) + 1)
        intData(0, UBound(intData, 2)) = intShape
        intData(1, UBound(intData, 2)) = set_X
        intData(2, UBound(intData, 2)) = set_Y
        intData(3, UBound(intData, 2)) = 0.0
        intData(4, UBound(intData, 2)) = color_R
        intData(5, UBound(intData, 2)) = color_G
        intData(6, UBound(intData, 2)) = color_B
        intData(7, UBound(intData, 2)) = 0.0
        intData(8, UBound(intData, 2)) = intSen_Ftosa
        intData(9, UBound(intData, 2)) = Form1.suuTotal
        intData(10, UBound(intData, 2)) = Form1.katachi_ren
        intData(11, UBound(intData, 2)) = Form1.zu_Renn
        dataSaveFlug = -1

    End Sub

    ''' <summary>
    ''' SByte limits one shift to -128 to 127 on each axis. Rows 1 and 2 and the box rows move
    ''' together so they stay consistent.
    ''' </summary>
    Public Sub s_Off_set(ByVal X As SByte, ByVal Y As SByte)
        'int_waku------------------------
        For i As Integer = 1 To UBound(intWaku, 2)
            ' Every column of every frame moves, not only the current frame.
            intWaku(1, i) += X
            intWaku(2, i) += Y
            intWaku(9, i) += X
            intWaku(10, i) += X
            intWaku(11, i) += Y
            intWaku(12, i) += Y
        Next
        For i As Integer = 1 To UBound(strMoji, 2)
            ' Text coordinates are parsed, shifted and turned back into text; "3.5" shifted by X =
            ' 2 becomes 5.5.
            strMoji(1, i) = Val(strMoji(1, i)) + X
            strMoji(2, i) = Val(strMoji(2, i)) + Y
        Next
        'intData----------------------------------------------------
        For i As Integer = 1 To UBound(intData, 2)
            intData(1, i) += X
            intData(2, i) += Y
        Next

        ' Only the grid bitmap is rebuilt here; the Invalidate inside s_waku makes PictureBox1
        ' repaint with the shifted data.
        s_waku()
    End Sub

    '枠(キャンバス)の表示　マス目を描いた透明のBitmapをPictureBox1に渡す
    Public Sub s_waku()
        With Form1
            ' The extra pixel makes room for the last grid line, e.g. 40 cells of 16 pixels put
            ' that line at x = 640 in a 641-pixel bitmap.
            Dim bmp As New Bitmap(X_waku * Size_x + 1, Y_waku * Size_y + 1)
            ' With masme_Fl set the bitmap stays transparent and no grid is drawn.
            If Not .masme_Fl Then
                Dim g As Graphics = Graphics.FromImage(bmp)
                Dim p As New Pen(Color.LightGray, 1)
                For i As Integer = 0 To X_waku
                    g.DrawLine(p, i * Size_x, 0, i * Size_x, Y_waku * Size_y)
                Next
                For i As Integer = 0 To Y_waku
                    g.DrawLine(p, 0, i * Size_y, X_waku * Size_x, i * Size_y)
                Next
                p.Dispose()
                g.Dispose()
            End If
            ' The old image is disposed only after the new one is assigned, so the box never holds
            ' a disposed image.
            Dim mae As Image = .PictureBox1.Image
            .PictureBox1.Image = bmp
            If mae IsNot Nothing Then mae.Dispose()
            .PictureBox1.Invalidate()
        End With
    End Sub

    '図表全体の描画(名前・年月、囲み線、文字、図形)　キャンバスと出力画面で共通
    Public Sub s_Hyoji(ByVal g As Graphics)
        ' Drawing order is header text, frames, texts, then shapes, so later items paint over
        ' earlier ones.
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        With Form1
            Dim nFont As New Font("MS UI Gothic", 12 * S, FontStyle.Bold)
            g.DrawString(.TextBox1.Text, nFont, Brushes.Black, 4 * S, 4 * S)
            ' The second header line sits one font height below the first, so both move together
            ' when S changes the font size.
            g.DrawString(.TextBox3.Text, nFont, Brushes.Black, 4 * S, 4 * S + nFont.GetHeight(g))
            nFont.Dispose()
        End With

        '囲み線　同じ番号の続く列が一つのグループ
        Dim i As Integer = 1
        ' Only runs of consecutive columns with equal numbers form a group; if a number reappears
        ' after another number it starts a separate group.
        Do While i <= UBound(intWaku, 2)
            Dim no As Single = intWaku(0, i)
            Dim pts As New List(Of PointF)
            Dim k As Integer = 0
            Do While i <= UBound(intWaku, 2) AndAlso intWaku(0, i) = no
                ' Points with a non-zero row 3 are left out; k records the first visible column,
                ' whose style rows are used for the whole group.
                If intWaku(3, i) = 0 Then
                    If pts.Count = 0 Then k = i
                    pts.Add(New PointF(intWaku(1, i) * Size_x, intWaku(2, i) * Size_y))
                End If
                i += 1
            Loop
            ' A group with fewer than two visible points draws nothing.
            If pts.Count >= 2 Then s_Sen(g, pts, k)
        Loop

        For i = 1 To UBound(strMoji, 2)
            If Val(strMoji(3, i)) = 0 Then
                s_Moji(g, strMoji(0, i), Val(strMoji(1, i)) * Size_x, Val(strMoji(2, i)) * Size_y, strMoji(9, i), Val(strMoji(8, i)), CBool(strMoji(10, i)), CBool(strMoji(11, i)),
                       Color.FromArgb(Val(strMoji(4, i)), Val(strMoji(5, i)), Val(strMoji(6, i))))
            End If
        Next

        For i = 1 To UBound(intData, 2)
            If intData(3, i) = 0 Then
                ' Size_x is passed as the shape's unit length and the row 8 width is scaled by S.
                s_Zukei(g, intData(0, i), intData(1, i) * Size_x, intData(2, i) * Size_y, Size_x,
                        Color.FromArgb(intData(4, i), intData(5, i), intData(6, i)), intData(8, i) * S, intData(9, i), intData(10, i), intData(11, i))
            End If
        Next
    End Sub

    '囲み線・自由線の一グループ(k はその最初の表示点の列)
    Private Sub s_Sen(ByVal g As Graphics, ByVal pts As List(Of PointF), ByVal k As Integer)
        Dim iro As Color = Color.FromArgb(intWaku(4, k), intWaku(5, k), intWaku(6, k))
        Dim p As New Pen(iro, intWaku(8, k) * S)
        If intWaku(14, k) = 2 Then p.DashStyle = Drawing2D.DashStyle.Dot
        If intWaku(14, k) = 3 Then p.DashStyle = Drawing2D.DashStyle.DashDot
        Dim tension As Single = intWaku(15, k) / 10
        ' An outline counts as closed only with at least three points whose first and last are
        ' equal, which is what the snapping in s_Waku_Set produces.
        Dim tojiru As Boolean = pts.Count >= 3 AndAlso pts(0) = pts(pts.Count - 1)

        If intWaku(18, k) = 1 Then
            '対立関係線　各区間をジグザグに
            Dim z As New List(Of PointF)
            z.Add(pts(0))
            For j As Integer = 1 To pts.Count - 1
                Dim dx As Single = pts(j).X - pts(j - 1).X
                Dim dy As Single = pts(j).Y - pts(j - 1).Y
                Dim nagasa As Single = CSng(Math.Sqrt(dx * dx + dy * dy))
                ' Each segment is cut into about one piece per half cell. Example: Size_x 16 and a
                ' 40-pixel segment give n = 5, so four intermediate points.
                Dim n As Integer = Math.Max(2, CInt(nagasa / (Size_x / 2)))
                For m As Integer = 1 To n - 1
                    ' Multiplying h by (-dy, dx) gives a perpendicular offset of Size_x / 4
                    ' pixels, alternating sides; Max with 1 avoids dividing by zero on a
                    ' zero-length segment.
                    Dim h As Single = If(m Mod 2 = 1, 1, -1) * Size_x / 4 / Math.Max(nagasa, 1)
                    z.Add(New PointF(pts(j - 1).X + dx * m / n - dy * h, pts(j - 1).Y + dy * m / n + dx * h))
                Next
                z.Add(pts(j))
            Next
            g.DrawLines(p, z.ToArray())
        ElseIf tojiru Then
            ' The repeated last point is dropped because polygon and closed-curve drawing close
            ' the shape themselves.
            Dim wa() As PointF = pts.GetRange(0, pts.Count - 1).ToArray()
            If intWaku(16, k) = 1 Then
                ' Alpha 50 makes the fill translucent; it is drawn before the outline so the
                ' outline stays on top.
                Dim b As New SolidBrush(Color.FromArgb(50, iro))
                If tension = 0 Then g.FillPolygon(b, wa) Else g.FillClosedCurve(b, wa, Drawing2D.FillMode.Alternate, tension)
                b.Dispose()
            End If
            If tension = 0 Then g.DrawPolygon(p, wa) Else g.DrawClosedCurve(p, wa, tension, Drawing2D.FillMode.Alternate)
        Else
            ' Arrow caps apply only to open lines because the zigzag and closed branches never
            ' reach this point.
            If intWaku(17, k) >= 1 Then p.CustomEndCap = New Drawing2D.AdjustableArrowCap(4, 4)
            If intWaku(17, k) = 2 Then p.CustomStartCap = New Drawing2D.AdjustableArrowCap(4, 4)
            'libgdiplus draws the arrow caps on a path only
            Dim path As New Drawing2D.GraphicsPath()
            If tension = 0 Then path.AddLines(pts.ToArray()) Else path.AddCurve(pts.ToArray(), tension)
            g.DrawPath(p, path)
            path.Dispose()
        End If
        p.Dispose()
    End Sub

    '文字列の描画(縦書きは一行目を右の列に)
    Public Sub s_Moji(ByVal g As Graphics, ByVal moji As String, ByVal x As Single, ByVal y As Single, ByVal fontName As String,
                      ByVal size As Single, ByVal futoji As Boolean, ByVal tategaki As Boolean, ByVal iro As Color)
        ' A size of 0 or less falls back to 12 before the S scaling.
        If size <= 0 Then size = 12
        Dim f As New Font(fontName, size * S, If(futoji, FontStyle.Bold, FontStyle.Regular))
        Dim b As New SolidBrush(iro)
        If tategaki Then
            '一行を一列に、一字ずつ下へ
            Dim gyo() As String = Split(moji, vbCrLf)
            Dim h As Single = f.GetHeight(g)
            For c As Integer = 0 To UBound(gyo)
                For k As Integer = 0 To gyo(c).Length - 1
                    g.DrawString(gyo(c).Substring(k, 1), f, b, x + (UBound(gyo) - c) * h, y + k * h)
                Next
            Next
        Else
            g.DrawString(moji, f, b, x, y)
        End If
        b.Dispose()
        f.Dispose()
    End Sub

    '図形の描画　(x, y) 基準点、u 単位の長さ、ren は zu_Renn、kata は katachi_ren
    Public Sub s_Zukei(ByVal g As Graphics, ByVal shape As Integer, ByVal x As Single, ByVal y As Single, ByVal u As Single,
                       ByVal iro As Color, ByVal futosa As Single, ByVal age As Integer, ByVal kata As Integer, ByVal ren As Integer)
        Dim p As New Pen(iro, futosa)
        Dim b As New SolidBrush(iro)
        ' Codes above 20 draw the same base figure as the code minus 20, with differences chosen
        ' by checking shape itself.
        Dim kihon As Integer = If(shape > 20, shape - 20, shape)
        Select Case kihon
            Case 1, 5
                ' Squares and circles are 2u across, centred on (x, y); codes 5 and 6 add an inner
                ' copy 1.5u across.
                g.DrawRectangle(p, x - u, y - u, 2 * u, 2 * u)
                If kihon = 5 Then g.DrawRectangle(p, x - 0.75F * u, y - 0.75F * u, 1.5F * u, 1.5F * u)
            Case 2, 6
                g.DrawEllipse(p, x - u, y - u, 2 * u, 2 * u)
                If kihon = 6 Then g.DrawEllipse(p, x - 0.75F * u, y - 0.75F * u, 1.5F * u, 1.5F * u)
            Case 3
                g.DrawPolygon(p, {New PointF(x, y - u), New PointF(x + u, y), New PointF(x, y + u), New PointF(x - u, y)})
            Case 4
                g.DrawPolygon(p, {New PointF(x, y - u), New PointF(x + u, y + u), New PointF(x - u, y + u)})
            Case 7, 8, 9
                If kihon = 8 Then p.DashStyle = Drawing2D.DashStyle.Dash
                If kihon = 9 Then p.DashStyle = Drawing2D.DashStyle.Dot
                ' Codes above 20 draw the lines below the point and others draw them above, since
                ' y grows downward.
                Dim muki As Single = If(shape > 20, 1, -1)
                ' ren vertical ticks spaced 4u apart, joined by a horizontal line when ren is 2 or
                ' more. Example: ren 3, u 16 puts ticks at x, x + 64 and x + 128.
                For j As Integer = 0 To Math.Max(ren, 1) - 1
                    g.DrawLine(p, x + 4 * u * j, y + muki * u, x + 4 * u * j, y + muki * 2 * u)
                Next
                If ren >= 2 Then g.DrawLine(p, x, y + muki * 2 * u, x + 4 * u * (ren - 1), y + muki * 2 * u)
            Case 10
                g.DrawLine(p, x - 0.25F * u, y + 0.5F * u, x + 0.25F * u, y - 0.5F * u)
                If shape = 30 Then g.DrawEllipse(p, x - 0.2F * u, y - 0.2F * u, 0.4F * u, 0.4F * u)
            Case 11
                If shape = 11 Then
                    g.DrawLine(p, x - 0.4F * u, y + 0.5F * u, x, y - 0.5F * u)
                    g.DrawLine(p, x, y + 0.5F * u, x + 0.4F * u, y - 0.5F * u)
                Else
                    g.DrawLine(p, x - 0.15F * u, y - 0.4F * u, x - 0.15F * u, y + 0.4F * u)
                    g.DrawLine(p, x + 0.15F * u, y - 0.4F * u, x + 0.15F * u, y + 0.4F * u)
                End If
            Case 12
                If shape = 12 Then
                    g.FillEllipse(b, x - 0.4F * u, y - 0.4F * u, 0.8F * u, 0.8F * u)
                Else
                    g.DrawRectangle(p, x - 0.5F * u, y - 0.5F * u, u, u)
                    g.DrawLine(p, x - 0.5F * u, y - 0.5F * u, x + 0.5F * u, y + 0.5F * u)
                    g.DrawLine(p, x + 0.5F * u, y - 0.5F * u, x - 0.5F * u, y + 0.5F * u)
                End If
            Case 13
                Dim h As Single = If(shape = 13, 0.4F, 0.35F) * u
                If shape = 33 Then g.DrawEllipse(p, x - 0.5F * u, y - 0.5F * u, u, u)
                g.DrawLine(p, x - h, y - h, x + h, y + h)
                g.DrawLine(p, x + h, y - h, x - h, y + h)
            Case 14
                ' n lines fan out from (x, y - 2u) to points 4u apart centred under x; with n = 2
                ' they end at x - 2u and x + 2u.
                Dim n As Integer = Math.Max(kata, 1)
                For j As Integer = 0 To n - 1
                    g.DrawLine(p, x, y - 2 * u, x + (j - (n - 1) / 2.0F) * 4 * u, y - u)
                Next
                If shape = 34 AndAlso n >= 2 Then
                    ' For code 34 with n = 2 this bar runs from x - u to x + u at y - 1.5u.
                    g.DrawLine(p, x - (n - 1) * u, y - 1.5F * u, x + (3 - n) * u, y - 1.5F * u)
                End If
        End Select

        ' Only base figures 1 to 6 get this cross: an upright cross when CheckBox7 is checked, a
        ' diagonal one otherwise.
        If shape > 20 AndAlso kihon <= 6 Then
            '死亡のしるし
            If Form1.CheckBox7.Checked Then
                g.DrawLine(p, x, y - u, x, y + u)
                g.DrawLine(p, x - 0.6F * u, y - 0.4F * u, x + 0.6F * u, y - 0.4F * u)
            Else
                g.DrawLine(p, x - u, y - u, x + u, y + u)
                g.DrawLine(p, x + u, y - u, x - u, y + u)
            End If
        End If
        ' The number is centred on (x, y) in a pixel font 0.7u tall; base figures 7 to 14 never
        ' show it.
        If kihon <= 6 AndAlso age > 0 Then
            Dim f As New Font("MS UI Gothic", 0.7F * u, GraphicsUnit.Pixel)
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center
            g.DrawString(CStr(age), f, b, x, y, sf)
            sf.Dispose()
            f.Dispose()
        End If
        b.Dispose()
        p.Dispose()
    End Sub

    '図形見本(パレット)　一つのマスは40ピクセル、1段目は1～20、2段目は21～40
    Public Sub s_Sample()
        ' Two rows of twenty 40-pixel cells; codes 15 to 20 and 35 to 40 are skipped by the Mod
        ' test.
        Dim bmp As New Bitmap(800, 80)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        For shape As Integer = 1 To 34
            If shape Mod 20 >= 1 AndAlso shape Mod 20 <= 14 Then
                ' Each figure is centred in its cell except base 14, which sits on the cell's
                ' right edge, e.g. code 14 at x = 560.
                Dim cx As Single = ((shape - 1) Mod 20) * 40 + If(shape Mod 20 = 14, 40, 20)
                ' Samples use u = 10, a 1-pixel pen, no number, kata 2 and ren 1, in the current
                ' drawing colour.
                s_Zukei(g, shape, cx, ((shape - 1) \ 20) * 40 + 20, 10, Color.FromArgb(color_R, color_G, color_B), 1, 0, 2, 1)
            End If
        Next
        g.Dispose()
        With Form1.PictureBox2
            Dim mae As Image = .Image
            .Image = bmp
            ' The old palette image is disposed after replacement, as in s_waku.
            If mae IsNot Nothing Then mae.Dispose()
        End With
    End Sub

    Public Sub s_suuji()
        With Form1
            ' 252 x 36 gives ten 25-pixel columns and two 18-pixel rows, plus the end lines.
            .PictureBox3.Width = 252
            .PictureBox3.Height = 36
            With .PictureBox3
                Dim bmp As New Bitmap(.Size.Width, .Size.Height)
                .Image = bmp
                .SizeMode = PictureBoxSizeMode.Normal
            End With
            Dim g As Graphics = Graphics.FromImage(.PictureBox3.Image)
            'FromImageを使ってBitmapのGraphicsオブジェクトを作成
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            '方眼線を描く
            Dim p As Pen = New Pen(Color.FromArgb(0, 0, 255), 1)

            '方眼描画用フォント
            Dim b_Font As Font = New Font("MS UI Gothic", 10)
            Dim s_Font As Font = New Font("MS UI Gothic", 10, FontStyle.Strikeout) '高さをそろえるための文字

            ' Eleven vertical lines at 0, 25 up to 250 mark the ten columns.
            For i As Integer = 0 To 10
                g.DrawLine(p, 25 * i, 0, 25 * i, 36)
            Next
            For i As Integer = 0 To 2
                g.DrawLine(p, 0, 18 * i, .PictureBox2.Width, 18 * i)
            Next

            For i As Integer = 0 To 8
                ' The top row shows 10 to 90 and the bottom row shows 1 to 9. The last cell is
                ' drawn separately below.
                g.DrawString(CStr((i + 1) * 10), b_Font, Brushes.Black, 25 * i + 4, 3)
                g.DrawString(CStr(i + 1), b_Font, Brushes.Black, 25 * i + 10, 21)
            Next

            ' The last cell starts at x = 225, so 226 places "100" just inside it in both rows,
            ' the lower one using the strikeout font.
            g.DrawString("100", b_Font, Brushes.Black, 226, 3)
            g.DrawString("100", s_Font, Brushes.Black, 226, 21)

            p.Dispose()
            b_Font.Dispose()
            s_Font.Dispose()
            ' The Graphics and font objects are disposed, but the bitmap stays as the box's image.
            g.Dispose()

        End With

    End Sub


End Module
