''' <summary>
''' A line of text on the parent's colour; its Text colour is white unless the designer sets one.
''' </summary>
Public Class BasicLabel
    Inherits ThemeControl152

    Public Sub New()
        SetColor("Text", Color.White)
    End Sub

    Protected Overrides Sub ColorHook()
    End Sub

    Protected Overrides Sub PaintHook()
        G.Clear(BackColor)
        Using B As New SolidBrush(GetColor("Text"))
            DrawText(B, HorizontalAlignment.Left, 0, 0)
        End Using
    End Sub
End Class

''' <summary>
''' A themed frame around a borderless TextBox that does the editing; Text and the edit settings
''' pass through to it.
''' </summary>
Public Class BasicTextBox
    Inherits ThemeControl152

    Private WithEvents Box As New TextBox With {.BorderStyle = BorderStyle.None}

    Public Sub New()
        Controls.Add(Box)
    End Sub

    Public Overrides Property Text As String
        Get
            Return Box.Text
        End Get
        Set(ByVal value As String)
            Box.Text = value
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return Box.MaxLength
        End Get
        Set(ByVal value As Integer)
            Box.MaxLength = value
        End Set
    End Property

    Public Property Multiline As Boolean
        Get
            Return Box.Multiline
        End Get
        Set(ByVal value As Boolean)
            Box.Multiline = value
            OnResize(EventArgs.Empty)
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return Box.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            Box.ReadOnly = value
        End Set
    End Property

    Public Property TextAlign As HorizontalAlignment
        Get
            Return Box.TextAlign
        End Get
        Set(ByVal value As HorizontalAlignment)
            Box.TextAlign = value
        End Set
    End Property

    Public Property UseSystemPasswordChar As Boolean
        Get
            Return Box.UseSystemPasswordChar
        End Get
        Set(ByVal value As Boolean)
            Box.UseSystemPasswordChar = value
        End Set
    End Property

    Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.TextChanged
        OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        Box.Font = Font
        MyBase.OnFontChanged(e)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        If Box.Multiline Then
            Box.SetBounds(5, 5, Width - 10, Height - 10)
        Else
            Box.SetBounds(5, (Height - Box.Height) \ 2, Width - 10, Box.Height)
        End If
        MyBase.OnResize(e)
    End Sub

    Protected Overrides Sub ColorHook()
        Box.ForeColor = GetColor("Text")
        Box.BackColor = GetColor("Back")
    End Sub

    Protected Overrides Sub PaintHook()
        G.Clear(GetColor("Back"))
        Using P1 As New Pen(GetColor("Border1")), P2 As New Pen(GetColor("Border2"))
            DrawBorders(P2, 1)
            DrawBorders(P1)
        End Using
    End Sub
End Class

''' <summary>
''' The tab strip of the main window (Main, Files, Settings, About).
''' </summary>
Public Class BasicTabControl
    Inherits TabControl
End Class

''' <summary>
''' A two-tone horizontal rule.
''' </summary>
Public Class BasicSeparator
    Inherits Control

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(BackColor)
        Using P1 As New Pen(Color.FromArgb(25, 25, 25)), P2 As New Pen(Color.FromArgb(76, 76, 76))
            e.Graphics.DrawLine(P1, 0, 0, Width, 0)
            e.Graphics.DrawLine(P2, 0, 1, Width, 1)
        End Using
    End Sub
End Class

''' <summary>
''' A status bar: its text centred on its BackColor (red for a warning, lime when all is well).
''' </summary>
Public Class BasicInfo
    Inherits Label

    Public Sub New()
        TextAlign = ContentAlignment.MiddleCenter
    End Sub
End Class
