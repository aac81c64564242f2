''' <summary>
''' Shows a busy indicator of five dot positions, 20 pixels apart, with one filled dot at a time.
''' Each timer tick moves the index id forward for action 0 or backward for action 4, wrapping at
''' the ends, then invalidates. OnPaint clears the background and fills only the circle at recX(id).
''' SetRunning chooses the direction and starting dot and enables the timer. When stopping, it
''' paints the dot in the background colour so the dot vanishes.
''' </summary>
Public Class BasicWait
    Inherits Control

    ''' <summary>
    ''' The WinForms Timer default interval of 100 ms applies because no Interval is set.
    ''' </summary>
    Private WithEvents Tmr As Timer
    Private color_ As Color
    Private action As Integer
    Private recX As List(Of Rectangle)
    Private rec1, rec2, rec3, rec4, rec5 As Rectangle
    Private id As Integer

    Private Sub StartTmr() Handles Tmr.Tick
        ' The visible colour is restored on each tick, undoing the background-coloured dot from a
        ' stop.
        color_ = Color.FromArgb(249, 75, 79)

        If action = 0 Then
            ' Moving forward runs 0, 1, 2, 3, 4, then wraps back to 0.
            If id < 4 Then
                id += 1
            Else
                id = 0
            End If
            Invalidate()

        ElseIf action = 4 Then
            ' Moving backward runs 4, 3, 2, 1, 0, then wraps back to 4. Any action other than 0 or
            ' 4 leaves the dot in place.
            If (id - 1) < 0 Then
                id = 4
            Else
                id -= 1
            End If
            Invalidate()
        End If

    End Sub

    Public Sub SetRunning(ByVal running As Boolean, ByVal MyAction As Integer)
        action = MyAction
        ' The starting dot is the action number, so MyAction must be 0 to 4. Any other value makes
        ' recX(id) throw in OnPaint.
        id = MyAction
        If running = False Then
            color_ = Color.FromArgb(56, 54, 53)
        End If
        Tmr.Enabled = running
        Invalidate()
    End Sub

    Public Sub Start()
        SetRunning(True, 0)
    End Sub

    Public Sub [Stop]()
        clearBuffer()
    End Sub

    ''' <summary>
    ''' Stops the dots and puts the highlight back on the first one.
    ''' </summary>
    Public Sub clearBuffer()
        SetRunning(False, 0)
    End Sub

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Tmr = New Timer

        recX = New List(Of Rectangle)
        ' The dots span x 0 to 96 and y 6 to 22, so the control needs at least that size to show
        ' all five.
        rec1 = New Rectangle(0, 6, 16, 16)
        rec2 = New Rectangle(20, 6, 16, 16)
        rec3 = New Rectangle(40, 6, 16, 16)
        rec4 = New Rectangle(60, 6, 16, 16)
        rec5 = New Rectangle(80, 6, 16, 16)

        recX.Add(rec1)
        recX.Add(rec2)
        recX.Add(rec3)
        recX.Add(rec4)
        recX.Add(rec5)

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim G As Graphics = e.Graphics
        G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        G.Clear(Color.FromArgb(56, 54, 53))
        Using B As New SolidBrush(color_)
            G.FillEllipse(B, recX(id))
        End Using

    End Sub
End Class
