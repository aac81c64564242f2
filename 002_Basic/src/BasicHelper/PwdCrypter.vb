Namespace BasicHelper
    ''' <summary>
    ''' The encoding of stored values (the PassData of a locked file, the registry values). It is its
    ''' own inverse, so the same call stores a value and reads it back.
    ''' </summary>
    Public Class PwdCrypter

        ''' <summary>
        ''' Rotates each printable ASCII character ("!" to "~") by 47 places within that range and
        ''' leaves every other character as it is; Nothing stays Nothing.
        ''' </summary>
        Public Shared Function CryptPwd(ByVal value As String) As String
            If value Is Nothing Then Return Nothing
            Dim chars As Char() = value.ToCharArray()
            For i As Integer = 0 To chars.Length - 1
                If chars(i) >= "!"c AndAlso chars(i) <= "~"c Then chars(i) = ChrW(33 + (AscW(chars(i)) - 33 + 47) Mod 94)
            Next
            Return New String(chars)
        End Function

        ''' <summary>
        ''' True when password is the one stored as storedValue.
        ''' </summary>
        Public Shared Function CheckPwd(ByVal password As String, ByVal storedValue As String) As Boolean
            Return CryptPwd(password) = storedValue
        End Function
    End Class
End Namespace
