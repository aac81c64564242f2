''' <summary>
''' The outcome of a sign-in, which BasicTask.LoginTask hands back.
''' </summary>
Public Module CreateLogin
    Public Enum Loginstatus
        Failed
        Success
    End Enum
End Module
