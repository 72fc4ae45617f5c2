' Saves and reloads two settings files in a "color" folder under Form1.myPath, and supplies angle
' helpers. Color.txt holds the shared color_Data table as Shift_JIS comma-separated text, and
' tango.txt holds a word list in UTF-8 with one entry per line. tango_write saves Form4's list and
' then calls tango_In, so Form1's list shows what was just written.
Imports System.IO

Module Module2

    ''' <summary>
    ''' Column i of the array is line i of Color.txt, and the line's three fields are
    ''' color_Data(0,i), (1,i) and (2,i).
    ''' </summary>
    Public color_Data(2, 5) As Integer

    Public Sub color_write()


        Dim txtName As String
        Dim dataChar As String
        Dim sr As StreamWriter = Nothing

        dataChar = ""
        txtName = Form1.myPath & "\color\Color.txt"

        sr = New StreamWriter(txtName, False, Text.Encoding.GetEncoding("shift_jis"))
        For i As Integer = 0 To 5
            ' All six lines are built into one string, each ending in CRLF, and written at once;
            ' passing False to the constructor overwrites the file.
            dataChar = dataChar & color_Data(0, i) & "," & color_Data(1, i) & "," & color_Data(2, i) & vbCrLf

        Next
        sr.Write(dataChar)
        If Not sr Is Nothing Then
            '閉じる
            sr.Close()
            sr.Dispose()
        End If

    End Sub

    '語登録(Form4)の一覧を単語ファイルに書き込み、メイン画面の一覧に読み直す
    Public Sub tango_write()

        Dim sw As New StreamWriter(Form1.myPath & "\color\tango.txt", False, Text.Encoding.GetEncoding("UTF-8"))
        ' Each list item is written as its string form on its own line.
        For Each tango As Object In Form4.ListBox1.Items
            sw.WriteLine(tango)
        Next
        sw.Close()
        tango_In()

    End Sub

    '================================================
    Public Sub color_In()

        Dim txtName As String
        Dim dList() As String

        If File.Exists(Form1.myPath & "\color\Color.txt") = False Then
            MessageBox.Show("カラーファイルが移動されて、読込みできません。確認ください。", "注意")
            Exit Sub
        End If

        txtName = Form1.myPath & "\color\Color.txt"

        Dim sr As StreamReader = Nothing
        Dim i As Integer = 0

        sr = New StreamReader(txtName, Text.Encoding.GetEncoding("shift_jis"))

        ' The file may hold at most six lines of three or more numeric fields each. A seventh line
        ' goes past the array bound and raises an exception, and each field is converted
        ' implicitly from String to Integer.
        Do Until sr.EndOfStream
            dList = sr.ReadLine.Split(",")
            color_Data(0, i) = dList(0)
            color_Data(1, i) = dList(1)
            color_Data(2, i) = dList(2)
            i = i + 1
        Loop

        If Not sr Is Nothing Then
            '閉じる
            sr.Close()
            sr.Dispose()
        End If

    End Sub
    '==============================================

    Public Sub tango_In()

        Dim txtName As String

        If File.Exists(Form1.myPath & "\color\tango.txt") = False Then
            MessageBox.Show("単語ファイルが移動されて、読込みできません。確認ください。", "注意")
            Exit Sub
        End If


        txtName = Form1.myPath & "\color\tango.txt"

        Dim sr As StreamReader = Nothing

        sr = New StreamReader(txtName, Text.Encoding.GetEncoding("UTF-8"))
        With Form1
            Dim tango As String
            ' Clearing first means a reload replaces the list rather than appending to it.
            .ListBox1.Items.Clear()
            Do Until sr.EndOfStream
                tango = sr.ReadLine
                .ListBox1.Items.Add(tango)
            Loop

        End With

        If Not sr Is Nothing Then
            '閉じる
            sr.Close()
            sr.Dispose()
        End If

    End Sub

    Public Sub tangoToroku_In()

        Dim txtName As String

        If File.Exists(Form1.myPath & "\color\tango.txt") = False Then
            MessageBox.Show("単語ファイルが移動されて、読込みできません。確認ください。", "注意")
            Exit Sub
        End If


        txtName = Form1.myPath & "\color\tango.txt"

        Dim sr As StreamReader = Nothing

        sr = New StreamReader(txtName, Text.Encoding.GetEncoding("UTF-8"))
        With Form4
            Do Until sr.EndOfStream
                ' Nothing clears the list first, so each call appends the file's words again.
                .ListBox1.Items.Add(sr.ReadLine)
            Loop

        End With

        If Not sr Is Nothing Then
            '閉じる
            sr.Close()
            sr.Dispose()
        End If

    End Sub


    '=========================================================
    ' 円周率を求める関数
    Public Function PI() As Double
        ' Atan(1) is π/4, so multiplying by 4 gives π.
        Return Math.Atan(1) * 4
    End Function

    ' 2次元極座標変換アーク関数(ラジアン単位)
    ' (戻り値　角度　X:原点からマウスのX座標、Y:原点からマウスのY座標)
    Public Function Atn2(ByVal X As Double, ByVal Y As Double) As Double
        ' Returns an angle in [0, 2π), measured counterclockwise from +X. Points on an axis are
        ' handled first so there is no division by zero. For example, X=1 and Y=-1 gives π/2 - π/4
        ' + 3π/2 = 7π/4.
        If X = 0 And Y = 0 Then Return 0
        If X > 0 And Y = 0 Then Return PI() / 2 * 0
        If X = 0 And Y > 0 Then Return PI() / 2 * 1
        If X < 0 And Y = 0 Then Return PI() / 2 * 2
        If X = 0 And Y < 0 Then Return PI() / 2 * 3
        If X > 0 And Y > 0 Then Return Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 0
        If X < 0 And Y > 0 Then Return PI() / 2 - Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 1
        If X < 0 And Y < 0 Then Return Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 2
        If X > 0 And Y < 0 Then Return PI() / 2 - Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 3
        ' Reached only when X or Y is NaN, since every comparison above is then false.
        Return 0
    End Function

End Module
