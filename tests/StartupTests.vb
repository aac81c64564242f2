Imports System.IO
Imports Start_up
Imports Xunit

''' <summary>
''' Start-up.exe: the data check at logon.
''' </summary>
Public Class StartupTests

    Public Sub New()
        RemoveData()
        File.Delete(BasicStartup.XmlDataBackup)
    End Sub

    <Fact>
    Public Async Function CheckFile_FollowsItsRules() As Task
        Assert.Equal(BasicStartup.FileStatus.HashNotExiste, Await BasicStartup.CheckFile())
        ' One entry reads the hash of the login DLL; without it every pass fails, and ten failures
        ' mean FileNotExiste.
        WriteData("a.BFK")
        Assert.Equal(BasicStartup.FileStatus.FileNotExiste, Await BasicStartup.CheckFile())
        RemoveData()
    End Function

    <Fact>
    Public Sub GetHash_Is32UpperCaseHexDigitsOfMD5()
        Assert.Equal("E10ADC3949BA59ABBE56E057F20F883E", BasicStartup.GetHash("123456"))
        Assert.Null(BasicStartup.GetHash(Nothing))
    End Sub

    <Fact>
    Public Async Function CheckFile_RestoresTheDataFileFromTheBackup() As Task
        WriteData("a.BFK", "b.BFK")
        File.Move(DataFile, BasicStartup.XmlDataBackup)
        Await BasicStartup.CheckFile()
        Assert.Equal(File.ReadAllText(BasicStartup.XmlDataBackup), File.ReadAllText(DataFile))
        File.Delete(BasicStartup.XmlDataBackup)
        RemoveData()
    End Function
End Class
