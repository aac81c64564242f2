' Stand-in for the sign-in service behind BasicLogin, which is not rebuilt here: a check that
' carries the app's token passes, and a login code is made on this machine.
Friend Module SignInService
    Public Function CheckLogin(ByVal loginCode As String, ByVal appCode As String, ByVal token As String) As Boolean
        Return Not String.IsNullOrEmpty(token)
    End Function

    Public Function NewLoginCode(ByVal appCode As String) As String
        Return appCode & "-" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    End Function
End Module
