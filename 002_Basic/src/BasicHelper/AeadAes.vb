Imports System.Security.Cryptography

Namespace BasicHelper
    ''' <summary>
    ''' Authenticated encryption with a password: keys from PBKDF2 (SHA-256) over a random salt,
    ''' AES-256-CBC, then HMAC-SHA256 over salt, IV and ciphertext. Layout: salt (16) | IV (16) |
    ''' ciphertext | tag (32).
    ''' </summary>
    Public NotInheritable Class AeadAes
        Private Const SaltSize As Integer = 16
        Private Const IvSize As Integer = 16
        Private Const TagSize As Integer = 32
        Private Const Iterations As Integer = 20000

        Public Shared Function EncryptBytes(ByVal plain As Byte(), ByVal password As String) As Byte()
            Dim salt As Byte() = New Byte(SaltSize - 1) {}
            Using rng As New RNGCryptoServiceProvider()
                rng.GetBytes(salt)
            End Using
            Dim aesKey As Byte() = Nothing, macKey As Byte() = Nothing
            DeriveKeys(password, salt, aesKey, macKey)
            Using aes As Aes = Aes.Create()
                aes.Key = aesKey
                aes.GenerateIV()
                Dim cipher As Byte() = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
                Dim body As Byte() = salt.Concat(aes.IV).Concat(cipher).ToArray()
                Using mac As New HMACSHA256(macKey)
                    Return body.Concat(mac.ComputeHash(body)).ToArray()
                End Using
            End Using
        End Function

        ''' <summary>
        ''' The plain bytes, or Nothing when the password is wrong or the data was changed.
        ''' </summary>
        Public Shared Function DecryptBytes(ByVal data As Byte(), ByVal password As String) As Byte()
            If data.Length < SaltSize + IvSize + TagSize Then Return Nothing
            Dim bodyLength As Integer = data.Length - TagSize
            Dim aesKey As Byte() = Nothing, macKey As Byte() = Nothing
            DeriveKeys(password, data.Take(SaltSize).ToArray(), aesKey, macKey)
            Dim expected As Byte()
            Using mac As New HMACSHA256(macKey)
                expected = mac.ComputeHash(data, 0, bodyLength)
            End Using
            Dim diff As Integer = 0
            For i As Integer = 0 To TagSize - 1
                diff = diff Or (expected(i) Xor data(bodyLength + i))
            Next
            If diff <> 0 Then Return Nothing
            Using aes As Aes = Aes.Create()
                aes.Key = aesKey
                aes.IV = data.Skip(SaltSize).Take(IvSize).ToArray()
                Return aes.CreateDecryptor().TransformFinalBlock(data, SaltSize + IvSize, bodyLength - SaltSize - IvSize)
            End Using
        End Function

        Private Shared Sub DeriveKeys(ByVal password As String, ByVal salt As Byte(), ByRef aesKey As Byte(), ByRef macKey As Byte())
            Using kdf As New Rfc2898DeriveBytes(password, salt, Iterations, HashAlgorithmName.SHA256)
                aesKey = kdf.GetBytes(32)
                macKey = kdf.GetBytes(32)
            End Using
        End Sub
    End Class
End Namespace
