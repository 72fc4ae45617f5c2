Partial Module Module1

    Public intShape As Integer = 1

    Public set_X As Single
    Public set_Y As Single

    Public color_R As Integer = 0
    Public color_G As Integer = 0
    Public color_B As Integer = 0
    Public Ba_color_R As Integer = 0
    Public ba_color_G As Integer = 0
    Public ba_color_B As Integer = 0
    Public intSen_Ftosa As Integer = 3
    Public intData(,) As Single
    Public strMoji(,) As String
    Public intWaku_No As Integer = 1
    Public wakusen_Type As Integer = 1
    '0 午前 1 午後  2 丸 3 四角 4 細丸 5 細四角 6 ひし形
    '7 細いひし形 8 鉛筆←新規を追加するときはvoid_Keiの修正も必要 
    '見出し　点線枠　四角　白抜き四角　点線白抜き四角　
    '9 2等辺三角形 10 二等辺三角形 11 二等辺三角形 12 二等辺三角形
    Public cArb As Integer = 0
    Public dataSaveFlug As Integer = 0
    Public intWaku(,) As Single
    Public waku_Write_on As Boolean
    Public sTart_X As Single
    Public start_Y As Single
    Public S As Single = 1.0
    Public Size_x As Integer = 16
    Public Size_y As Integer = 16
    Public X_waku As Integer = 40
    Public Y_waku As Integer = 25
    Public Samle_Hyoji_FL As Boolean = False
    Public moDoshi_Fufa_Fl As Boolean
    Public hoNe_on As Boolean = False
    Public pass_Word As String = ""
    Public waku_Nuri As Short = 0
    Public waku_Arrow As Short = 0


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

            intWaku(14, UBound(intWaku, 2)) = wakusen_Type
            intWaku(15, UBound(intWaku, 2)) = cArb
            intWaku(16, UBound(intWaku, 2)) = waku_Nuri
            intWaku(17, UBound(intWaku, 2)) = waku_Arrow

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

                sTart_X = set_X
                start_Y = set_Y
                waku_Write_on = True
                GoTo Shuryo
            Else
                ' Any later point of the same frame gets 0 in row 13.
                intWaku(13, UBound(intWaku, 2)) = 0.0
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
            If Form1.Dclic = False Then
                ' Without a double click, the closing point is set exactly onto the start point so
                ' the outline meets itself.
                intWaku(1, UBound(intWaku, 2)) = sTart_X
                intWaku(2, UBound(intWaku, 2)) = start_Y
            End If

            waku_Write_on = False

            ' The minimums start at 60 and the maximums at 0, so the box is only right for
            ' coordinates from 0 to 60. Assigning a Single to an Integer rounds, e.g. 2.5 to 2 and
            ' 3.5 to 4.
            Dim x_S_min As Integer = 60
            Dim y_s_min As Integer = 60
            Dim x_e_max As Integer = 0
            Dim y_e_max As Integer = 0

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
            moDoshi_Fufa_Fl = True
            Form1.CheckBox2.Visible = True '連動運動チェックボックス表示
            Form1.Button2.Visible = True
        End If
        ' hoNe_on forces only one close and is cleared on every pass that gets here.
        hoNe_on = False

Shuryo:
        ' Runs on the early exit too, so a double click never carries over to the next call.
        Form1.Dclic = False
        dataSaveFlug = -1

    End Sub

    Public Sub s_Moji_Set()

        Dim i As Integer

        '====文字列描画======================
        With Form1
            ReDim Preserve strMoji(13, UBound(strMoji, 2) + 1)
            strMoji(0, UBound(strMoji, 2)) = .TextBox2.Text
            ' Coordinates are stored as text here and read back with Val in s_Off_set.
            strMoji(1, UBound(strMoji, 2)) = set_X
            strMoji(2, UBound(strMoji, 2)) = set_Y
            strMoji(3, UBound(strMoji, 2)) = 0
            strMoji(4, UBound(strMoji, 2)) = color_R
            strMoji(5, UBound(strMoji, 2)) = color_G
            strMoji(6, UBound(strMoji, 2)) = color_B
            strMoji(7, UBound(strMoji, 2)) = 0
            strMoji(8, UBound(strMoji, 2)) = .ComboBox3.Text
            strMoji(9, UBound(strMoji, 2)) = .ComboBox2.Text
            strMoji(10, UBound(strMoji, 2)) = .CheckBox6.Checked
            strMoji(11, UBound(strMoji, 2)) = .CheckBox5.Checked

            Dim sgmArr() As String
            Dim Mojilen As Integer = 0
            Dim iRow As Integer = 0
            ' Only CRLF splits lines. Example: "ab", "", "cde" gives a longest length of 3 and 2
            ' non-empty lines.
            sgmArr = Split(.TextBox2.Text, vbCrLf)
            For i = 0 To UBound(sgmArr)
                If sgmArr(i).Length > Mojilen Then Mojilen = sgmArr(i).Length
                If sgmArr(i) <> "" Then iRow += 1
            Next

            strMoji(12, UBound(strMoji, 2)) = Mojilen
            strMoji(13, UBound(strMoji, 2)) = iRow

        End With
        '=======================================
        dataSaveFlug = -1

    End Sub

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
            intWaku(1, i) += X
            intWaku(2, i) += Y
            intWaku(9, i) += X
            intWaku(10, i) += X
            intWaku(11, i) += Y
            intWaku(12, i) += Y
        Next
        For i As Integer = 1 To UBound(strMoji, 2)
            strMoji(1, i) = Val(strMoji(1, i)) + X
            strMoji(2, i) = Val(strMoji(2, i)) + Y
        Next
        'intData----------------------------------------------------
        For i As Integer = 1 To UBound(intData, 2)
            intData(1, i) += X
            intData(2, i) += Y
        Next

        s_waku()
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

            g.DrawString("100", b_Font, Brushes.Black, 226, 3)
            g.DrawString("100", s_Font, Brushes.Black, 226, 21)

            p.Dispose()
            b_Font.Dispose()
            s_Font.Dispose()

        End With

    End Sub


End Module
