' Acts as a 16-pixel caption button drawn with the Marlett symbol font, with its action chosen by
' its Text. A click with Text "r" asks for confirmation and exits the application. A click with
' Text "0" minimizes the window whose handle is stored in FormHandle. ColorHook creates the brush
' and pens, and PaintHook forces the size, fills the face, and draws the glyph red when hovered
' and black otherwise, plus two borders.
Imports System.Runtime.InteropServices

Public Class BasicControl
    Inherits ThemeControl152

    <DllImport("kernel32.dll", EntryPoint:="ExitProcess")>
    Private Shared Sub ExitProcess(ByVal uExitCode As IntPtr)
    End Sub

    <DllImport("user32.dll", EntryPoint:="ShowWindow")>
    Private Shared Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    End Function

    'Global
    Public Declare Function CopyFile Lib "kernel32.dll" Alias "CopyFile" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIFExists As Boolean) As Boolean

    Private FormHandle_ As IntPtr
    ''' <summary>
    ''' The owner must set this before a "0" button is clicked. The ShowWindow result is ignored, so
    ''' a zero or stale handle fails without any message.
    ''' </summary>
    Property FormHandle As IntPtr
        Get
            Return FormHandle_
        End Get
        Set(value As IntPtr)
            FormHandle_ = value
        End Set
    End Property

    Private C3 As Color
    Private B1 As SolidBrush
    Private P1 As Pen
    Private P2 As Pen

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)

        If Me.Text = "r" Then
            ' Application.Exit closes the forms through the message loop instead of ending the
            ' process at once.
            If MessageBox.Show("are you sure you want to exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Application.Exit()
            End If
        End If
        If Me.Text = "0" Then
            ' 6 is the Win32 SW_MINIMIZE command.
            ShowWindow(FormHandle_, &H6)

        End If


    End Sub

    Private Sub SetSize()
        ' Any size set in the designer is forced back to 16 by 16 at paint time.
        If Width <> 16 Then Width = 16
        If Height <> 16 Then Height = 16
    End Sub

    Public Sub New()
        MyBase.New()
        SetColor("Text", Color.White)
        ' In Marlett, "r" draws the close cross and "0" draws the minimize bar.
        Me.Font = New Font("Marlett", 12, FontStyle.Bold)
    End Sub

    Protected Overrides Sub ColorHook()
        C3 = Color.FromArgb(95, 92, 90)

        B1 = New SolidBrush(Color.FromArgb(222, 222, 222))
        P1 = New Pen(C3)
        P2 = New Pen(Color.Black)
    End Sub

    Protected Overrides Sub PaintHook()
        SetSize()
        ' Both colours are the same, so the gradient comes out as a flat fill.
        DrawGradient(Color.FromArgb(95, 92, 90), C3, ClientRectangle, 90S)

        ' The brush from ColorHook or from the last paint is released and recreated for the
        ' current hover state. This relies on ColorHook having set B1 first.
        B1.Dispose()
        If MyBase.State = MouseState.Over Then
            B1 = New SolidBrush(Color.FromArgb(249, 75, 79))
        Else
            B1 = New SolidBrush(Color.FromArgb(0, 0, 0))
        End If

        DrawText(B1, HorizontalAlignment.Center, -3, 0)


        DrawBorders(P1, 1)
        DrawBorders(P2)

    End Sub

End Class
