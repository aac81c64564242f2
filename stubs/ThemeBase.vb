' Stand-in for the theme base that the suite's controls derive from (outside code that can't be had
' here): only the members that the controls and the designers call. Colours go by name; Customization
' holds them in order as base64, four bytes a colour (its ARGB value).
Imports System.Drawing.Drawing2D

Public Class Bloom
    Public Property Name As String
    Public Property Value As Color
End Class

Friend Class BloomList
    Private ReadOnly Items As New List(Of Bloom)

    Public Function GetColor(ByVal name As String) As Color
        Dim found As Bloom = Items.Find(Function(b) b.Name = name)
        Return If(found Is Nothing, Color.Empty, found.Value)
    End Function

    Public Sub SetColor(ByVal name As String, ByVal value As Color)
        Dim found As Bloom = Items.Find(Function(b) b.Name = name)
        If found Is Nothing Then Items.Add(New Bloom With {.Name = name, .Value = value}) Else found.Value = value
    End Sub

    Public Property Colors As Bloom()
        Get
            Return Items.Select(Function(b) New Bloom With {.Name = b.Name, .Value = b.Value}).ToArray()
        End Get
        Set(ByVal value As Bloom())
            For Each b As Bloom In value
                SetColor(b.Name, b.Value)
            Next
        End Set
    End Property

    Public Property Customization As String
        Get
            Return Convert.ToBase64String(Items.SelectMany(Function(b) BitConverter.GetBytes(b.Value.ToArgb())).ToArray())
        End Get
        Set(ByVal value As String)
            Dim data As Byte()
            Try
                data = Convert.FromBase64String(value)
            Catch ex As FormatException
                Return
            End Try
            For i As Integer = 0 To Math.Min(Items.Count, data.Length \ 4) - 1
                Items(i).Value = Color.FromArgb(BitConverter.ToInt32(data, i * 4))
            Next
        End Set
    End Property
End Class

''' <summary>
''' Base of a themed control: colours by name, the mouse State, and the drawing helpers on G.
''' </summary>
Public MustInherit Class ThemeControl152
    Inherits Control

    Private ReadOnly Palette As New BloomList
    Protected G As Graphics
    Protected State As MouseState

    Public Property Image As Image
    Public Property NoRounding As Boolean
    Public Property Transparent As Boolean

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property Colors As Bloom()
        Get
            Return Palette.Colors
        End Get
        Set(ByVal value As Bloom())
            Palette.Colors = value
            ColorHook()
            Invalidate()
        End Set
    End Property

    Public Property Customization As String
        Get
            Return Palette.Customization
        End Get
        Set(ByVal value As String)
            Palette.Customization = value
            ColorHook()
            Invalidate()
        End Set
    End Property

    Protected Function GetColor(ByVal name As String) As Color
        Return Palette.GetColor(name)
    End Function

    Protected Sub SetColor(ByVal name As String, ByVal value As Color)
        Palette.SetColor(name, value)
        ColorHook()
    End Sub

    Protected MustOverride Sub ColorHook()
    Protected MustOverride Sub PaintHook()

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        G = e.Graphics
        PaintHook()
    End Sub

    Private Sub SetState(ByVal value As MouseState)
        State = value
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        SetState(MouseState.Over)
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        SetState(MouseState.None)
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        SetState(MouseState.Down)
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        SetState(MouseState.Over)
        MyBase.OnMouseUp(e)
    End Sub

    Protected Sub DrawGradient(ByVal c1 As Color, ByVal c2 As Color, ByVal r As Rectangle, ByVal angle As Single)
        If r.Width <= 0 OrElse r.Height <= 0 Then Return
        Using b As New LinearGradientBrush(r, c1, c2, angle)
            G.FillRectangle(b, r)
        End Using
    End Sub

    Protected Sub DrawText(ByVal b As Brush, ByVal align As HorizontalAlignment, ByVal x As Integer, ByVal y As Integer)
        If String.IsNullOrEmpty(Text) Then Return
        Dim size As SizeF = G.MeasureString(Text, Font)
        Dim left As Single = x
        If align = HorizontalAlignment.Center Then left = (Width - size.Width) / 2 + x
        If align = HorizontalAlignment.Right Then left = Width - size.Width - x
        G.DrawString(Text, Font, b, left, (Height - size.Height) / 2 + y)
    End Sub

    Protected Sub DrawBorders(ByVal p As Pen, Optional ByVal offset As Integer = 0)
        G.DrawRectangle(p, offset, offset, Width - offset * 2 - 1, Height - offset * 2 - 1)
    End Sub
End Class

''' <summary>
''' Base of a themed container (the window frame): a themed control that hosts child controls and
''' drags its form when Movable.
''' </summary>
Public MustInherit Class ThemeContainer152
    Inherits ThemeControl152

    Private DragStart As Point

    Public Property Movable As Boolean = True
    Public Property Sizable As Boolean = True
    Public Property SmartBounds As Boolean = True
    Public Property BorderStyle As FormBorderStyle = FormBorderStyle.None
    Public Property TransparencyKey As Color = Color.Fuchsia

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        DragStart = e.Location
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If Movable AndAlso e.Button = MouseButtons.Left AndAlso FindForm() IsNot Nothing Then
            FindForm().Location += New Size(e.X - DragStart.X, e.Y - DragStart.Y)
        End If
        MyBase.OnMouseMove(e)
    End Sub
End Class
