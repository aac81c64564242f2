Imports Basic
Imports Basic.BasicHelper
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The shared library, Basic.dll.
''' </summary>
Public Class BasicTests

    <Fact>
    Public Async Function LoadLicense_NoLicenceIsEmpty_StoredLicenceIsRefused_OverTheLimitIsCracked() As Task
        RemoveData()
        Assert.Empty(Await New BasicLicense().LoadLicense())

        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\BasicFileLocker")
        key.SetValue("BasicLicenseName", PwdCrypter.CryptPwd("John Smith"))
        key.SetValue("BasicLicenseCode", PwdCrypter.CryptPwd("ABCD-1234"))
        WriteData("a", "b", "c")
        Dim license As New BasicLicense
        Assert.Empty(Await license.LoadLicense())
        Assert.False(license.IsCracked)

        WriteData("a", "b", "c", "d")
        license = New BasicLicense
        Assert.Empty(Await license.LoadLicense())
        Assert.True(license.IsCracked)
        RemoveData()
    End Function

    <Fact>
    Public Sub PwdCrypter_RoundTripsAndRejectsAWrongPassword()
        Dim stored As String = PwdCrypter.CryptPwd("S3cret pass!~")
        Assert.NotEqual("S3cret pass!~", stored)
        Assert.Equal("S3cret pass!~", PwdCrypter.CryptPwd(stored))
        Assert.True(PwdCrypter.CheckPwd("S3cret pass!~", stored))
        Assert.False(PwdCrypter.CheckPwd("S3cret pass", stored))
        Assert.Null(PwdCrypter.CryptPwd(Nothing))
    End Sub

    <Fact>
    Public Sub CheckMail_TakesAWellFormedAddressOnly()
        Dim mail As New BasicMail
        Assert.True(mail.CheckMail("someone@example.com"))
        Assert.False(mail.CheckMail("not-an-address"))
        Assert.False(mail.CheckMail("Someone <someone@example.com>"))
        Assert.False(mail.CheckMail(Nothing))
    End Sub

    Private Shared Function Header(ByVal start As Byte(), Optional ByVal length As Integer = 16) As Byte()
        Dim data(length - 1) As Byte
        start.CopyTo(data, 0)
        Return data
    End Function

    Private Shared Function Ascii(ByVal value As String) As Byte()
        Return System.Text.Encoding.ASCII.GetBytes(value)
    End Function

    <Fact>
    Public Sub GetExtensionType_OrderDecidesOverlaps()
        Assert.Equal({".3GP"}, ExtensionType.GetExtensionType(Header(Ascii("....ftyp3gp5"))))
        Assert.Equal({".MP4"}, ExtensionType.GetExtensionType(Header(Ascii("....ftypisom"))))
        Assert.Equal({".DOCX", ".XLSX", ".PPTX"}, ExtensionType.GetExtensionType(Header({80, 75, 3, 4, 20, 0, 6, 0})))
        Assert.Equal({".Zip"}, ExtensionType.GetExtensionType(Header({80, 75, 3, 4, 20, 0, 8, 0})))
        Assert.Equal({".PNG"}, ExtensionType.GetExtensionType(Header({137, 80, 78, 71, 13, 10, 26, 10})))
        Assert.Empty(ExtensionType.GetExtensionType(Ascii("just some plain text")))
    End Sub

    <Fact>
    Public Sub GetExtensionType_ReadsTheRiffFormType()
        Assert.Equal(".wav", ExtensionType.GetExtensionType(Header(Ascii("RIFF$...WAVEfmt "))).Single().ToString().ToLower())
        Assert.Equal(".avi", ExtensionType.GetExtensionType(Header(Ascii("RIFF$...AVI LIST"))).Single().ToString().ToLower())
        ' A RIFF form type that has no MIME type names nothing.
        Assert.Empty(ExtensionType.GetExtensionType(Header(Ascii("RIFF$...WEBPVP8 "))))
    End Sub

    <Fact>
    Public Sub BasicTextBox_EditsItsTextAndBasicButton_RaisesClick()
        Dim box As New BasicTextBox With {.Text = "start", .UseSystemPasswordChar = True}
        Dim changed As Integer = 0
        AddHandler box.TextChanged, Sub() changed += 1
        Dim editor As TextBox = box.Controls.OfType(Of TextBox).Single()
        Assert.Equal("start", editor.Text)
        Assert.True(editor.UseSystemPasswordChar)
        editor.Text = "typed"
        Assert.Equal("typed", box.Text)
        Assert.Equal(1, changed)

        Dim button As New BasicButton With {.Text = "Protect file", .Size = New Size(80, 25)}
        Dim clicks As Integer = 0
        AddHandler button.Click, Sub() clicks += 1
        Click(button)
        Assert.Equal(1, clicks)
    End Sub

    <Fact>
    Public Sub BasicCheckBox_TogglesOnPressAndRaisesCheckedChanged()
        Dim box As New BasicCheckBox With {.Text = "Run at startup", .Size = New Size(120, 16)}
        Dim changes As New List(Of Boolean)
        AddHandler box.CheckedChanged, Sub(sender) changes.Add(CType(sender, BasicCheckBox).Checked)
        Click(box)
        Assert.True(box.Checked)
        Click(box)
        Assert.False(box.Checked)
        Assert.Equal({True, False}, changes)
    End Sub

    <Fact>
    Public Async Function BasicLogin_ChecksRetrievesClearsAndRefusesARegistration() As Task
        WindowsFormsSynchronizationContext.AutoInstall = False
        Dim login As New BasicLogin
        Assert.True(Await login.LoginCheckAsync("8M", Basic_File_Locker.TokenCheck._TOKEN))
        Assert.NotEmpty(login.Message)

        Await login.RetreiveLoginCodenAsync(IntPtr.Zero, "8M")
        Assert.StartsWith("8M-", login.Text)
        login.clearAll()
        Assert.Equal("", login.Text)

        Assert.NotEqual(0, Await login.Register("John Smith", "ABCD-1234", Basic_File_Locker.TokenCheck._TOKEN))
        Assert.Equal("", login.LicenseCode)
    End Function
End Class
