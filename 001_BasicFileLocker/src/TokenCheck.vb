''' <summary>
''' The app's token, sent with each check to the sign-in service behind BasicLogin.
''' </summary>
Module TokenCheck
    Public Const _TOKEN As String = "BasicFileLocker-8M"
End Module
