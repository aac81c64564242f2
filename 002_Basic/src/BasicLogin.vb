''' <summary>
''' The sign-in panel: retrieves a login code, shows it as its Text, checks the sign-in with the
''' app's token, and registers a licence through BasicLicense.
''' </summary>
Public Class BasicLogin
    Inherits Control

    ''' <summary>
    ''' What the last check answered, for the form to show.
    ''' </summary>
    Public Property Message As String = ""
    Public Property Success As Boolean
    ''' <summary>
    ''' The registered licence code; empty while the copy is not registered.
    ''' </summary>
    Public Property LicenseCode As String = String.Empty

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Async Function LoginCheckAsync(ByVal appCode As String, ByVal token As String) As Task(Of Boolean)
        Success = Await Task.Run(Function() SignInService.CheckLogin(Text, appCode, token))
        Message = If(Success, "You are logged in.", "The sign-in check failed.")
        Return Success
    End Function

    Public Async Function RetreiveLoginCodenAsync(ByVal requester As IntPtr, ByVal appCode As String) As Task
        Text = Await Task.Run(Function() SignInService.NewLoginCode(appCode))
        Invalidate()
    End Function

    Public Sub clearAll()
        Text = ""
        Message = ""
        Invalidate()
    End Sub

    ''' <summary>
    ''' 0 when the licence server accepts name and code, 1 for an expired code, 2 for a wrong
    ''' register pack.
    ''' </summary>
    Public Async Function Register(ByVal name As String, ByVal code As String, ByVal token As String) As Task(Of Integer)
        Dim License As New BasicHelper.BasicLicense With {.LicenseName = name, .LicenseCode = code}
        If Not Await License.LicenseChecker() Then Return 2
        LicenseCode = code
        Return 0
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(BackColor)
        Using Format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            e.Graphics.DrawString("Login code" & vbCrLf & vbCrLf & Text, Font, Brushes.White, ClientRectangle, Format)
        End Using
    End Sub
End Class
