Imports System.IO
Imports Basic.BasicHelper

''' <summary>
''' Locks a whole file with a password into a .BFK beside it, and unlocks it back.
''' </summary>
Module BasicFile

    ''' <summary>
    ''' Encrypts the file's extension, a NUL byte and its content into name.BFK, removes the plain
    ''' file and records the entry in the list.
    ''' </summary>
    Public Sub protectWhole_File(ByVal filePath As String, ByVal password As String)
        Dim lockedPath As String = Path.ChangeExtension(filePath, ".BFK")
        Dim iconData As String = XmlFile.ImageToBase64(Icon.ExtractAssociatedIcon(filePath).ToBitmap())
        Dim plain As Byte() = Text.Encoding.UTF8.GetBytes(Path.GetExtension(filePath) & vbNullChar).Concat(File.ReadAllBytes(filePath)).ToArray()
        File.WriteAllBytes(lockedPath, AeadAes.EncryptBytes(plain, password))
        File.Delete(filePath)
        XmlFile.AddEntry(lockedPath, iconData, PwdCrypter.CryptPwd(password), Path.GetExtension(filePath))
    End Sub

    ''' <summary>
    ''' Decrypts the .BFK back to its original name and the extension it carries, whether or not the
    ''' list holds it, removes it and its entry, and returns the path of the plain file; Nothing for
    ''' a wrong password or a damaged file. The entry leaves the list on screen on the window's own
    ''' thread, as this runs on a pool thread.
    ''' </summary>
    Public Function unpotectWhole_file(ByVal lockedPath As String, ByVal password As String) As String
        Try
            Dim plain As Byte() = AeadAes.DecryptBytes(File.ReadAllBytes(lockedPath), password)
            If plain Is Nothing Then Return Nothing
            Dim extensionEnd As Integer = Array.IndexOf(plain, CByte(0))
            Dim filePath As String = Path.ChangeExtension(lockedPath, Nothing) & Text.Encoding.UTF8.GetString(plain, 0, extensionEnd)
            File.WriteAllBytes(filePath, plain.Skip(extensionEnd + 1).ToArray())
            File.Delete(lockedPath)
            Dim shown As Form = Application.OpenForms("Frmain")
            If shown Is Nothing Then XmlFile.RemoveEntry(lockedPath) Else shown.Invoke(Sub() XmlFile.RemoveEntry(lockedPath))
            Return filePath
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Module
