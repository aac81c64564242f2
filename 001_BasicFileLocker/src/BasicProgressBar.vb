' Draws a flat progress bar control. Value is capped at Maximum, and lowering Maximum below Value
' pulls Value down with it. Setting either property invalidates the control so it repaints. Each
' paint builds the whole image in an offscreen bitmap and copies it to the screen in one call. The
' layers are a dark background, a translucent vertical sheen, a black border, and a blue gradient
' bar whose width is Value/Maximum of the control width.
Imports System.Drawing.Drawing2D

Class BasicProgressBar
    Inherits Control

    Protected Overrides Sub CreateHandle()
        MyBase.CreateHandle()
    End Sub

    Private OFS As Integer = 0
    Private Speed As Integer = 50

    Private _Maximum As Integer = 100
    Public Property Maximum() As Integer
        Get
            Return Me._Maximum
        End Get
        Set(ByVal Value As Integer)
            ' Keeps Value within the new Maximum. For example, Value 80 with Maximum set to 50
            ' leaves both at 50.
            Select Case Value
                Case Is < Me._Value
                    Me._Value = Value
            End Select
            Me._Maximum = Value
            Invalidate()
        End Set
    End Property

    Private _Value As Integer = 0
    Public Property Value() As Integer
        Get
            Select Case Me._Value
                Case Is = 0
                    Return 0
                Case Else
                    Return Me._Value
            End Select
        End Get
        Set(ByVal Value As Integer)
            ' Only an upper bound is applied, so a negative Value is stored as is. It gives a
            ' negative bar width, and the bar is then not drawn.
            Select Case Value
                Case Is > Me._Maximum
                    Value = Me._Maximum
            End Select
            Me._Value = Value
            Invalidate()
        End Set
    End Property

    Sub New()
        DoubleBuffered = True
        ' SupportsTransparentBackColor must be on before the next line, because WinForms rejects
        ' Color.Transparent as BackColor without it.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
        BackColor = Color.Transparent
        Size = New Size(274, 30)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        ' Drawing into a bitmap first and copying it once avoids visible partial frames. The Using
        ' block disposes both the bitmap and its Graphics.
        Using P As New Bitmap(Width, Height), PG As Graphics = Graphics.FromImage(P)
            With PG
                .SmoothingMode = SmoothingMode.HighQuality
                ' "/" divides as Double. For example, Value 50, Maximum 100 and Width 274 give 137.
                ' With Maximum 0 no bar is drawn.
                Dim ChWidth As Integer = If(Me._Maximum = 0, 0, (Me._Value / Me._Maximum) * Width)

                .Clear(BackColor)

                Dim WhiteBrush As New SolidBrush(Color.White)

                ' Background
                Using BackBrush As New SolidBrush(Color.FromArgb(56, 54, 53))
                    .FillRectangle(BackBrush, New Rectangle(0, 0, Width - 1, Height - 1))
                End Using

                ' The sheen is lightest at the top, slightly darkened at 80% of the height and
                ' light again at the bottom. GDI+ requires the positions to start at 0 and end at
                ' 1.
                Dim GradientPos As New ColorBlend
                GradientPos.Colors = {Color.FromArgb(20, Color.White), _
                                       Color.FromArgb(10, Color.Black), _
                                       Color.FromArgb(10, Color.White)}
                GradientPos.Positions = {0.0F, 0.8F, 1.0F}

                ' The two colours given here are replaced by InterpolationColors. The 90-degree
                ' angle runs the blend from top to bottom.
                Using PixelOverlay As New LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), Color.White, Color.Black, 90.0F)
                    PixelOverlay.InterpolationColors = GradientPos
                    .FillRectangle(PixelOverlay, New Rectangle(0, 0, Width - 1, Height - 1))
                End Using

                .DrawRectangle(Pens.Black, New Rectangle(0, 0, Width - 1, Height - 1))
                ' Bar
                If ChWidth <> 0 AndAlso ChWidth > 3 Then
                    ' The bar is inset 2 pixels and is ChWidth - 3 wide. The guard above keeps
                    ' that width positive, since LinearGradientBrush rejects an empty rectangle.
                    ' For example, ChWidth 137 and Height 30 give a 134 by 26 bar at (2, 2).
                    Using BarBrush As New LinearGradientBrush(New Rectangle(2, 2, ChWidth - 3, Height - 4), Color.FromArgb(114, 203, 232), Color.FromArgb(58, 118, 188), 90.0F)
                        .FillRectangle(BarBrush, New Rectangle(2, 2, ChWidth - 3, Height - 4))
                    End Using
                End If

                WhiteBrush.Dispose()
                e.Graphics.DrawImage(P, 0, 0)
            End With
        End Using

    End Sub

End Class
