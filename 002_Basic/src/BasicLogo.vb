''' <summary>
''' Paints a header strip: a dark fill, then the favicon resource scaled to a square as tall as the
''' control on the left, then the Text in white to its right. For example, Height 40 gives a
''' 40-pixel thumbnail drawn into a 39-pixel rectangle.
''' </summary>
Public Class BasicLogo
    Inherits Control

    Public Overrides Property Font As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As Font)
            MyBase.Font = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.UserPaint Or _
         ControlStyles.ResizeRedraw Or _
         ControlStyles.AllPaintingInWmPaint Or _
         ControlStyles.OptimizedDoubleBuffer, True)
        Size = New Size(100, 40)
        BackColor = Color.FromArgb(35, 30, 35)
        ForeColor = Color.FromArgb(195, 230, 255)
        CheckForIllegalCrossThreadCalls = False
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        With e.Graphics
            .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            .Clear(Color.FromArgb(56, 54, 53))
            Using Img As Image = My.Resources.favicon
                Using Thumb As Image = Img.GetThumbnailImage(Height, Height, Nothing, IntPtr.Zero)
                    e.Graphics.DrawImage(Thumb, New Rectangle(0, 0, Thumb.Size.Width - 1, Thumb.Size.Height - 1))
                    ' The text starts 3 pixels right of the thumbnail, at y = Height - 22, which
                    ' is (43, 18) for Height 40.
                    .DrawString(Text, Font, Brushes.White, New Point(Thumb.Size.Width + 3, Thumb.Width - 22))
                End Using
            End Using
        End With
    End Sub

End Class
