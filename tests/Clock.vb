Imports System.Runtime.ExceptionServices
Imports AnalogClock

' Every test drives real windows and shares the settings files beside AnalogClock.exe.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One Form1 started as Main starts it, on a thread of its own, with the settings files in a known
''' state. Every message box it shows is recorded and answered: from the queue filled by Answer,
''' else with OK.
''' </summary>
Public Class Clock

    Public Shared ReadOnly Folder As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    Public Shared ReadOnly SettingsFile As String = Path.Combine(Folder, "AnalogClock.xml")
    Public Shared ReadOnly ColourFile As String = Path.Combine(Folder, "OriginalColorSet.xml")
    ''' <summary>The single-instance mutex, shared by every Form1 of the process.</summary>
    Public Shared ReadOnly Mutex As FieldInfo = GetType(Form1).GetField("ChackMutex", BindingFlags.NonPublic Or BindingFlags.Static)

    Public Form As Form1
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private WithEvents answerer As New System.Windows.Forms.Timer With {.Interval = 50}

    ''' <summary>Removes both settings files, runs before (which may write them), starts the clock
    ''' and runs body, then closes every window and the clock's single-instance mutex.</summary>
    Public Shared Sub Test(body As Action(Of Clock), Optional before As Action = Nothing)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(
            Sub()
                Dim c As New Clock()
                Try
                    File.Delete(SettingsFile)
                    File.Delete(ColourFile)
                    If before IsNot Nothing Then before()
                    c.answerer.Start()
                    c.Form = New Form1()
                    c.Form.Show()
                    c.Pump(300)
                    body(c)
                Catch ex As Exception
                    failure = ex
                Finally
                    c.answerer.Stop()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                    If Mutex.GetValue(Nothing) IsNot Nothing Then CType(Mutex.GetValue(Nothing), IDisposable).Dispose()
                    Mutex.SetValue(Nothing, Nothing)
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Assert.True(thread.Join(TimeSpan.FromMinutes(2)), "the clock did not finish within two minutes")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>A settings record as the program saves its defaults.</summary>
    Public Shared Function Defaults() As clsXmlItem
        Return New clsXmlItem With {.ShowTopMost = True, .ShowClockFace = True, .ClockDesignInfo = 1,
            .ClockColorDefault = True, .MomentErase = 1, .MomentEraseDoubleClick = True, .MomentEraseCtrlMove = True,
            .MomentEraseTimeDoubleClick = 7000, .MomentEraseTimeCtrlMove = 3000}
    End Function

    ''' <summary>Lets the form's timer and events run for ms milliseconds.</summary>
    Public Sub Pump(ms As Integer)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    Public Sub Answer(ParamArray results As DialogResult())
        For Each r In results
            answers.Enqueue(r)
        Next
    End Sub

    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is Form1 OrElse Not f.Visible Then Continue For
            Shown.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
        Next
    End Sub

    ''' <summary>A private field or a WithEvents control of the form.</summary>
    Public Function [Get](name As String) As Object
        Const flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p = GetType(Form1).GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(Form)
        Return GetType(Form1).GetField(name, flags).GetValue(Form)
    End Function

    Public Function Item(name As String) As MenuItem
        Return CType([Get](name), MenuItem)
    End Function

    Public Sub Click(name As String)
        Item(name).PerformClick()
    End Sub

    Public Function Ticked(name As String) As Boolean
        Return Item(name).Checked
    End Function

    ''' <summary>Raises an event on a control or component through its own On... method.</summary>
    Public Sub Raise(target As Object, method As String, args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    Public Function Pic() As PictureBox
        Return CType([Get]("pcb"), PictureBox)
    End Function

    ''' <summary>What the screen shows over the picture box, after the timer has redrawn it.</summary>
    Public Function Screen() As Bitmap
        Pump(1200)
        Dim b As New Bitmap(Pic.Width, Pic.Height)
        Using g = Graphics.FromImage(b)
            g.CopyFromScreen(Pic.PointToScreen(Point.Empty), Point.Empty, b.Size)
        End Using
        Return b
    End Function

    ''' <summary>The ring at 45 degrees from 12 o'clock, where no dial mark lies.</summary>
    Public Function RingColour() As Color
        Dim r = (Pic.Width - 40) \ 2
        Using b = Screen()
            Return b.GetPixel(Pic.Width \ 2 + CInt(r * Math.Sin(Math.PI / 4)), Pic.Height \ 2 - CInt(r * Math.Cos(Math.PI / 4)))
        End Using
    End Function

    Public Shared Function Same(a As Color, b As Color) As Boolean
        Return a.ToArgb() = b.ToArgb()
    End Function

End Class
