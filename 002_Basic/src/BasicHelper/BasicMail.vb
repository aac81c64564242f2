Namespace BasicHelper
''' <summary>
''' The e-mail address check that Basic File Locker and Start-up share.
''' </summary>
Public Class BasicMail
    ''' <summary>
    ''' The login DLL of the program that uses this (Basic File Locker's BasicDll.dll).
    ''' </summary>
    Public Property DllLogin As String
    ''' <summary>
    ''' Set by Start-up, which checks and repairs the program's data.
    ''' </summary>
    Public Property DllRepair As Boolean

    ''' <summary>
    ''' True when mail is a well-formed address such as "name@example.com"; Nothing or an empty
    ''' string is not.
    ''' </summary>
    Public Function CheckMail(ByVal mail As String) As Boolean
        Try
            Return New Net.Mail.MailAddress(mail).Address = mail
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
End Namespace
