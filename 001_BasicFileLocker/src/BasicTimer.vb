''' <summary>
''' Shows a stopwatch as seven-segment style digits drawn with lines. A 100 ms timer polls the
''' status on each tick. Start runs the Stopwatch and reformats the text, Pause stops the Stopwatch
''' while ticks continue, and Stop_Recording resets the Stopwatch and text, repaints, then halts the
''' timer. StartRecording toggles between running and stopping, and PauseStarRecording toggles
''' between pausing and running. OnPaint scales the drawing to an 85-unit design width, and
''' DrawNumber draws the text one character per 9-unit slot.
''' </summary>
Class BasicTimer
    Inherits Control

    Enum RecordingStatus
        Start
        Stop_Recording
        Pause
    End Enum

    Private WithEvents Tmr As New Timer With {.Interval = 100}
    Private RecordingStatus_ As RecordingStatus
    ''' <summary>
    ''' The Stopwatch is public, so outside code can also start, stop or reset it between ticks.
    ''' </summary>
    Public SW As New Stopwatch
    Private elapsedTime As String = "00:00:00:00"

    Private Sub StartTmr() Handles Tmr.Tick

        ' A paused recording keeps its last text because no refresh happens here, while the timer
        ' goes on ticking.
        If RecordingStatus_ = RecordingStatus.Pause Then
            SW.Stop()
        End If

        If RecordingStatus_ = RecordingStatus.Stop_Recording Then
            ' The stopped text uses a space before the hundredths, and the running text uses a
            ' period. DrawDigit draws nothing for either, so both leave a blank slot.
            elapsedTime = "00:00:00 00"
            SW.Reset()
            Refresh()
            ' Ticks end here until StartRecording starts the timer again.
            Tmr.Stop()
        ElseIf RecordingStatus_ = RecordingStatus.Start Then
            ' Start has no effect on a Stopwatch that is already running, and it resumes
            ' accumulating after a pause.
            SW.Start()
            System.Threading.Thread.Sleep(100)
            ' The text shows hours, minutes, seconds and hundredths. For example, 1 min 5.437 s
            ' gives "00:01:05.43" because 437 \ 10 = 43. Elapsed.Hours wraps after 23.
            elapsedTime = String.Format("{0:00}:{1:00}:{2:00}.{3:00}", _
                                            SW.Elapsed.Hours, _
                                            SW.Elapsed.Minutes, _
                                            SW.Elapsed.Seconds, _
                                            SW.Elapsed.Milliseconds \ 10)
            Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Setting the status only repaints. It does not start the timer, so ticks happen only if
    ''' StartRecording has started it.
    ''' </summary>
    Public Property SetRecordingStatus() As RecordingStatus
        Get
            Return RecordingStatus_
        End Get
        Set(ByVal value As RecordingStatus)
            RecordingStatus_ = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' From Stop_Recording this sets Pause without starting the timer. A later StartRecording then
    ''' moves to Start.
    ''' </summary>
    Public Sub PauseStarRecording()
        If SetRecordingStatus = RecordingStatus.Pause Then
            SetRecordingStatus = RecordingStatus.Start
        Else
            SetRecordingStatus = RecordingStatus.Pause
        End If
    End Sub

    ''' <summary>
    ''' Any status other than Start, including Pause, switches to Start and starts the timer. From
    ''' Start it only marks Stop_Recording, and the next tick does the reset and stops the timer.
    ''' </summary>
    Public Sub StartRecording()
        If SetRecordingStatus <> RecordingStatus.Start Then
            SetRecordingStatus = RecordingStatus.Start
            Tmr.Start()
        Else
            SetRecordingStatus = RecordingStatus.Stop_Recording
        End If
    End Sub


    Public Sub New()
        MyBase.New()

        SetStyle(ControlStyles.UserPaint Or _
                ControlStyles.ResizeRedraw Or _
                ControlStyles.AllPaintingInWmPaint Or _
                ControlStyles.OptimizedDoubleBuffer, True)

        Size = New Size(100, 40)
        BackColor = Color.Gray
        DoubleBuffered = True

        ' This is a shared setting, so it turns off cross-thread checks for every control in the
        ' process, not just this one.
        CheckForIllegalCrossThreadCalls = False

        RecordingStatus_ = RecordingStatus.Stop_Recording
        elapsedTime = "00:00:00 00"
    End Sub


    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The digits are laid out for a width of 85 units and scaled uniformly. For example,
        ' ClientSize.Width 170 draws everything twice as large, including the height.
        Dim scaleFactor As Single = ClientSize.Width / 85
        With e.Graphics
            .ScaleTransform(scaleFactor, scaleFactor)
            DrawNumber(e.Graphics, elapsedTime.ToString(), 2, 1)
        End With
    End Sub

    Private Sub DrawNumber(ByVal g As System.Drawing.Graphics, ByVal theNumber As String, ByVal x1 As Single, ByVal y1 As Single)
        With g
            ' Saving and restoring the state keeps the per-character translations from carrying
            ' into later drawing on the same Graphics.
            Dim state As Drawing2D.GraphicsState = .Save
            .TranslateTransform(x1, y1)

            For i As Integer = 0 To theNumber.Length - 1
                DrawDigit(g, theNumber.Substring(i, 1))
                ' Each character advances 9 units: a 7-unit digit cell plus a gap.
                .TranslateTransform(9, 0)
            Next
            .Restore(state)
        End With
    End Sub

    ''' <summary>
    ''' Each segment string lists the digits that light that segment, inside a cell about 7 by 12
    ''' units. For example, "7" lights the upper right, lower right and top segments.
    ''' </summary>
    Private Sub DrawDigit(ByVal g As System.Drawing.Graphics, ByVal digit As String)
        With g
            Using P1 As New Pen(Color.FromArgb(249, 74, 41), 1.6)
                P1.StartCap = Drawing2D.LineCap.Triangle
                P1.EndCap = Drawing2D.LineCap.Triangle
                P1.Alignment = Drawing2D.PenAlignment.Center

                If digit = " " Then
                Else
                    If digit = ":" Then
                        ' Shifting back 9 puts the colon in the gap right of the previous digit.
                        ' It then takes no slot of its own, because DrawNumber's next +9 returns
                        ' to where the colon began.
                        .TranslateTransform(-9, 0)

                        ' Lines only 0.1 long with triangle caps render as dots.
                        .DrawLine(P1, New PointF(8, 3), New PointF(8, 3.1))
                        .DrawLine(P1, New PointF(8, 9), New PointF(8, 9.1))

                    Else


                        If "045689".Contains(digit) Then .DrawLine(P1, New PointF(1, 2), New PointF(1, 5))
                        If "0268 ".Contains(digit) Then .DrawLine(P1, New PointF(1, 7), New PointF(1, 10))
                        If "01234789".Contains(digit) Then .DrawLine(P1, New PointF(6, 2), New PointF(6, 5))
                        If "013456789".Contains(digit) Then .DrawLine(P1, New PointF(6, 7), New PointF(6, 10))
                        If "02356789".Contains(digit) Then .DrawLine(P1, New PointF(2, 1), New PointF(5, 1))
                        If "2345689".Contains(digit) Then .DrawLine(P1, New PointF(2, 6), New PointF(5, 6))
                        If "023568".Contains(digit) Then .DrawLine(P1, New PointF(2, 11), New PointF(5, 11))

                    End If
                End If

            End Using
        End With
    End Sub
End Class
