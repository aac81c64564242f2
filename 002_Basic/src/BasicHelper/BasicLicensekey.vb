' Reads a license name and code from the current user's registry key, decodes both with
' PwdCrypter.CryptPwd and hands them to LicenseChecker for confirmation. A confirmed license sets
' IsMax and returns the name and code in the list. Otherwise the list stays empty, and the
' Basic.CheckXmlcontent value decides the outcome: 3 clears IsMax, and above 3 sets IsCracked when
' values were stored but not confirmed, or ends the process when the key or values are absent.
Imports Microsoft.Win32
Namespace BasicHelper
    Partial Public Class BasicLicense
        ''' <summary>
        ''' Main Method to Run
        ''' </summary>
        Public Async Function LoadLicense() As Task(Of List(Of String))
            Dim KeyChecker As New List(Of String)
            Dim x As Integer = Basic.CheckXmlcontent()
            Dim crypt As New PwdCrypter
            Dim keyTrue As Boolean
            Dim key As String
            Dim keyvalue As String
            Dim Ex As RegistryKey = Registry.CurrentUser.OpenSubKey(keyName)
            If IsNothing(Ex) = False Then
                key = Ex.GetValue("BasicLicenseName")
                keyvalue = Ex.GetValue("BasicLicenseCode")
                If IsNothing(key) = False AndAlso IsNothing(keyvalue) = False Then
                    ' LicenseChecker overwrites LicenseName with a reversed, re-encoded form, so
                    ' the decoded name is kept here for the list.
                    LocalLicenseName = PwdCrypter.CryptPwd(key)
                    LicenseName = PwdCrypter.CryptPwd(key)
                    LicenseCode = PwdCrypter.CryptPwd(keyvalue)
                    keyTrue = Await LicenseChecker()
                    If keyTrue = True Then
                        KeyChecker.Add(LocalLicenseName)
                        KeyChecker.Add(LicenseCode)
                        IsMax = True
                    Else
                        If x = 3 Then
                            IsMax = False
                        End If
                        If x > 3 Then
                            IsCracked = True
                        End If
                    End If

                Else
                    If x = 3 Then
                        IsMax = False
                    End If
                    If x > 3 Then
                        ' Ends the process at once with exit code zero.
                        ExitProcess(ProcessHwd_)

                    End If
                End If
            Else
                If x = 3 Then
                    IsMax = False
                End If
                If x > 3 Then
                    ExitProcess(ProcessHwd_)
                End If

            End If
            Return KeyChecker
        End Function

    End Class
End Namespace
