Imports System.Runtime.InteropServices

Namespace BasicHelper
    Partial Public Class BasicLicense

        <DllImport("kernel32.dll", EntryPoint:="ExitProcess")>
        Private Shared Sub ExitProcess(ByVal uExitCode As IntPtr)
        End Sub

        ''' <summary>
        ''' The exit code that ExitProcess hands on when a cracked copy ends this process.
        ''' </summary>
        Private ReadOnly ProcessHwd_ As IntPtr = IntPtr.Zero
        Private ReadOnly keyName As String = "SOFTWARE\Microsoft\BasicFileLocker"
        Private LocalLicenseName As String
        Public Property LicenseName As String
        Public Property LicenseCode As String
        Public Property IsMax As Boolean
        Public Property IsCracked As Boolean

        ''' <summary>
        ''' Puts a value in the form the registry keeps (PwdCrypter's encoding).
        ''' </summary>
        Private Function FromKeyToReg(ByVal value As String) As String
            Return PwdCrypter.CryptPwd(value)
        End Function

        ''' <summary>
        ''' Main Method At the Start of the Program to check the License 
        ''' </summary>
        Public Async Function LicenseChecker() As Task(Of Boolean)
            Try
                Dim txt As String
                ' Keep the stored name here, since LicenseName is overwritten below and
                ' ConfirmLicense needs the original.
                LocalLicenseName = LicenseName
                txt = LicenseCode
                Dim A As String = LicenseName
                A = A.Replace(" ", "")
                Dim R As String = ""
                ' Spaces are dropped and the name is reversed with @ between letters, so "Ab c"
                ' becomes "c@b@A".
                For im As Integer = A.Length - 1 To 0 Step -1
                    R &= A.Chars(im) & "@"
                Next
                LicenseName = FromKeyToReg(R.TrimEnd("@"c))
                Return Await ConfirmLicense(txt, LocalLicenseName)
            Catch : Return False
            End Try

        End Function


    End Class
End Namespace
