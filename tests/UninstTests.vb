Imports System.IO
Imports Uninst
Imports Xunit

''' <summary>
''' Uninst.exe: the uninstall script.
''' </summary>
Public Class UninstTests
    <Fact>
    Public Async Function StartUnist_WritesTheScriptAndStartsItWithADelayAndTheProgramFolder() As Task
        File.Delete(BasicUnist.ScriptFile)
        Await BasicUnist.StartUnist()
        Assert.Equal(Uninst.My.Resources.BasicScript, File.ReadAllText(BasicUnist.ScriptFile))
        Assert.Contains("rd /s /q %2", File.ReadAllText(BasicUnist.ScriptFile))
        Assert.Equal("""5"" """ & Application.StartupPath & """", BasicUnist.ScriptArguments)
        File.Delete(BasicUnist.ScriptFile)
    End Function
End Class
