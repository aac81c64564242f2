' Draws a check box as a 16-pixel square with its text to the right and a red inner square when
' checked. A mouse press anywhere on the control flips Checked. The Checked setter raises
' CheckedChanged and repaints. The constructor registers the "Text" colour, ColorHook fills the
' colour fields, and PaintHook draws on G from those fields.
Imports System.ComponentModel

''' <summary>
''' Makes CheckedChanged the event the designer wires up on double-click.
''' </summary>
<DefaultEvent("CheckedChanged")> _
Public Class BasicCheckBox
    Inherits ThemeControl152

    ''' <summary>
    ''' Raised on every assignment to Checked, even when the value does not change.
    ''' </summary>
    Event CheckedChanged(ByVal sender As Object)

    Private TextColor As Color
    Private G1 As Color, G2 As Color, Glow As Color, Edge As Color, BG As Color
    Private _Checked As Boolean

    Public Sub New()
        MyBase.New()
        SetColor("Text", Color.Black)
    End Sub

    Protected Overrides Sub ColorHook()
        TextColor = GetColor("Text")
        G1 = Color.FromArgb(249, 75, 79)
        G2 = Color.FromArgb(180, 180, 180)
        Glow = Color.FromArgb(25, 25, 25)
        Edge = Color.FromArgb(76, 76, 76)
        BG = Color.FromArgb(56, 54, 53)
    End Sub

    Protected Overrides Sub PaintHook()
        G.Clear(BG)
        G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' A black 16-pixel square with a 14-pixel gradient inside leaves a 1-pixel black frame.
        G.FillRectangle(Brushes.Black, 0, 0, 16, 16)
        Using B As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(New Rectangle(2, 2, 12, 12), Edge, BG, 90.0F)
            G.FillRectangle(B, New Rectangle(1, 1, 14, 14))
        End Using

        If _Checked = True Then
            Using CheckBrush As New SolidBrush(G1)
                ' The mark is an 8-pixel square with 4 pixels of frame on each side, so it sits
                ' centred in the 16-pixel box.
                G.FillRectangle(CheckBrush, New Rectangle(4, 4, 8, 8))
            End Using
        End If

        G.DrawString(Text, Font, Brushes.Black, 18, 0)
        G.DrawString(Text, Font, Brushes.White, 18, 0)
    End Sub

    Property Checked As Boolean
        Get
            Return _Checked
        End Get
        Set(ByVal value As Boolean)
            _Checked = value
            RaiseEvent CheckedChanged(Me)
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' Any mouse button toggles the state. It changes before the base call, so MouseDown
        ' handlers already see the new value.
        Checked = Not _Checked
        MyBase.OnMouseDown(e)
    End Sub

End Class
