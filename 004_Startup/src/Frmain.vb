''' <summary>
''' Runs Start-up's work at logon: the data check, then Basic File Locker beside it; then closes.
''' </summary>
Public Class Frmain
    Inherits Form

    Public Sub New()
        ShowInTaskbar = False
        WindowState = FormWindowState.Minimized
    End Sub

    Private Async Sub Frmain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Await CheckFile()
        Await StartWithArguments(filename, "", False)
        Close()
    End Sub
End Class
