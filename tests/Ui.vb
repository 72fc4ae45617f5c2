Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one UI thread, where the program's default instance of Form1 lives,
''' raises mouse events through the controls, and answers message boxes and dialogs.
''' </summary>
Friend Module Ui
    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private answerTimer As Windows.Forms.Timer
    ''' <summary>Text of the button that answers the next message boxes ("OK", "キャンセル", ...).</summary>
    Public Answer As String = "OK"
    ''' <summary>Captions and texts of the message boxes answered so far.</summary>
    Public ReadOnly Boxes As New List(Of String)
    ''' <summary>The file or colour dialog that the next modal window belongs to, and the file name to give it.</summary>
    Public Dialog As CommonDialog
    Public DialogFile As String

    Public Sub Run(ByVal body As Action)
        SyncLock jobs
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each job As Action In jobs.GetConsumingEnumerable()
                                              job()
                                          Next
                                      End Sub)
                uiThread.IsBackground = True
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        jobs.Add(Sub()
                     Try
                         Start()
                         body()
                     Catch ex As Exception
                         err = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.WaitOne(120000) Then Throw New TimeoutException("the UI thread is still busy (an unanswered dialog?)")
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ReadOnly Property F As Form1
        Get
            Return Global.genogram.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>Opens the main window as the program does, in a fresh empty diagram.</summary>
    Private Sub Start()
        If answerTimer Is Nothing Then
            Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
            answerTimer = New Windows.Forms.Timer With {.Interval = 50}
            AddHandler answerTimer.Tick, AddressOf AnswerBoxes
            answerTimer.Start()
        End If
        If Not F.Visible Then F.Show()
        Answer = "OK"
        Boxes.Clear()
        Dialog = Nothing
        F.RadioButton1.Checked = True
        F.ToolStripMenuItem1.PerformClick()
        F.新規作成ToolStripMenuItem.PerformClick()
        F.PictureBox1.Focus()
        Application.DoEvents()
    End Sub

    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.GetType().Name = "MessageBoxForm" Then
                Boxes.Add(frm.Text & ":" & CStr(Field(frm, "msgbox_text")))
                Dim b As Button = frm.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text = Answer)
                If b Is Nothing Then frm.Close() Else b.PerformClick()
            ElseIf Dialog IsNot Nothing AndAlso Field(Dialog, "form") Is frm Then
                If TypeOf Dialog Is FileDialog Then
                    CType(Field(Dialog, "fileNameComboBox"), ComboBox).Text = DialogFile
                    CType(Field(Dialog, "openSaveButton"), Button).PerformClick()
                Else
                    CType(Field(Dialog, "okButton"), Button).PerformClick()
                End If
                Dialog = Nothing
            End If
        Next
    End Sub

    Public Function Field(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType()
        Do
            Dim fi As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If fi IsNot Nothing Then Return fi.GetValue(o)
            t = t.BaseType
        Loop While t IsNot Nothing
        Return Nothing
    End Function

    ''' <summary>Raises a control's protected On... method, as the window system does.</summary>
    Public Sub Raise(ByVal c As Object, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    ''' <summary>The mouse enters the canvas, moves to (x, y) pixels and rests, so the canvas repaints.</summary>
    Public Sub MoveTo(ByVal x As Integer, ByVal y As Integer)
        Raise(F.PictureBox1, "OnMouseEnter", EventArgs.Empty)
        Raise(F.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        F.PictureBox1.Refresh()
    End Sub

    ''' <summary>A click on the canvas at (x, y) pixels: the pointer rests there, then press and release.</summary>
    Public Sub ClickAt(ByVal x As Integer, ByVal y As Integer, Optional ByVal b As MouseButtons = MouseButtons.Left)
        MoveTo(x, y)
        Raise(F.PictureBox1, "OnMouseDown", New MouseEventArgs(b, 1, x, y, 0))
        Raise(F.PictureBox1, "OnMouseUp", New MouseEventArgs(b, 1, x, y, 0))
    End Sub

    ''' <summary>A click on grid point (gx, gy) of the canvas.</summary>
    Public Sub ClickGrid(ByVal gx As Integer, ByVal gy As Integer, Optional ByVal b As MouseButtons = MouseButtons.Left)
        ClickAt(gx * Size_x, gy * Size_y, b)
    End Sub

    ''' <summary>Clicks on the grid points (x1, y1), (x2, y2), ... in turn.</summary>
    Public Sub Points(ParamArray p() As Integer)
        For k As Integer = 0 To p.Length - 1 Step 2
            ClickGrid(p(k), p(k + 1))
        Next
    End Sub

    ''' <summary>A press at (x1, y1), a drag in steps to (x2, y2) and the release there.</summary>
    Public Sub Drag(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        MoveTo(x1, y1)
        Raise(F.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x1, y1, 0))
        For k As Integer = 1 To 8
            Raise(F.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x1 + (x2 - x1) * k \ 8, y1 + (y2 - y1) * k \ 8, 0))
        Next
        Raise(F.PictureBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x2, y2, 0))
    End Sub

    ''' <summary>A click in cell (col, row) of the figure palette.</summary>
    Public Sub Palette(ByVal shape As Integer)
        Dim x As Integer = ((shape - 1) Mod 20) * 40 + 20
        Dim y As Integer = ((shape - 1) \ 20) * 40 + 20
        Raise(F.PictureBox2, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        Raise(F.PictureBox2, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>The canvas as it is on screen: background, grid bitmap and paint, mouse off the canvas.</summary>
    Public Function Canvas() As Bitmap
        Raise(F.PictureBox1, "OnMouseLeave", EventArgs.Empty)
        Dim bmp As New Bitmap(F.PictureBox1.Width, F.PictureBox1.Height)
        F.PictureBox1.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
        Return bmp
    End Function

    ''' <summary>Pixels of the colour c within r of (x, y).</summary>
    Public Function Count(ByVal bmp As Bitmap, ByVal c As Color, ByVal x As Integer, ByVal y As Integer, ByVal r As Integer) As Integer
        Dim n As Integer = 0
        For i As Integer = Math.Max(0, x - r) To Math.Min(bmp.Width - 1, x + r)
            For j As Integer = Math.Max(0, y - r) To Math.Min(bmp.Height - 1, y + r)
                Dim p As Color = bmp.GetPixel(i, j)
                If Math.Abs(CInt(p.R) - c.R) < 64 AndAlso Math.Abs(CInt(p.G) - c.G) < 64 AndAlso Math.Abs(CInt(p.B) - c.B) < 64 Then n += 1
            Next
        Next
        Return n
    End Function
End Module
