''' <summary>
''' The window's frame: hosts the form's controls on the Back colour and shows the title in the
''' 29 px header above them.
''' </summary>
Public Class BasicTheme
    Inherits ThemeContainer152

    Private Back, Line1, Line2, Border1, Border2 As Color

    Protected Overrides Sub ColorHook()
        Back = GetColor("Back")
        Line1 = GetColor("Line1")
        Line2 = GetColor("Line2")
        Border1 = GetColor("Border1")
        Border2 = GetColor("Border2")
    End Sub

    Protected Overrides Sub PaintHook()
        G.Clear(Back)
        Using P1 As New Pen(Line1), P2 As New Pen(Line2), B1 As New Pen(Border1), B2 As New Pen(Border2)
            G.DrawLine(P1, 0, 27, Width, 27)
            G.DrawLine(P2, 0, 28, Width, 28)
            G.DrawRectangle(B1, 1, 1, Width - 3, Height - 3)
            G.DrawRectangle(B2, 0, 0, Width - 1, Height - 1)
        End Using
        G.DrawString(Text, Font, Brushes.White, 8, 7)
    End Sub
End Class

''' <summary>
''' A push button: None gradient at rest, Down gradient while pressed; Click comes from Control.
''' </summary>
Public Class BasicButton
    Inherits ThemeControl152

    Protected Overrides Sub ColorHook()
    End Sub

    Protected Overrides Sub PaintHook()
        If State = MouseState.Down Then
            DrawGradient(GetColor("DownGradient1"), GetColor("DownGradient2"), ClientRectangle, 90.0F)
        Else
            DrawGradient(GetColor("NoneGradient1"), GetColor("NoneGradient2"), ClientRectangle, 90.0F)
        End If
        Using B As New SolidBrush(GetColor("Text")), P1 As New Pen(GetColor("Border1")), P2 As New Pen(GetColor("Border2"))
            DrawText(B, HorizontalAlignment.Center, 0, 0)
            DrawBorders(P1, 1)
            DrawBorders(P2)
        End Using
    End Sub
End Class
