Imports System.IO

''' <summary>
''' The uninstall itself: the script in My.Resources.BasicScript removes the program's files once the
''' programs have ended.
''' </summary>
Module BasicUnist
    Friend ReadOnly ScriptFile As String = Path.Combine(Path.GetTempPath(), "BasicUninstall.bat")

    ''' <summary>
    ''' The script waits this many seconds, then removes this folder, each argument in quotes.
    ''' </summary>
    Friend ReadOnly ScriptArguments As String = """" & 5 & """ """ & Application.StartupPath & """"

    ''' <summary>
    ''' Writes the script out, starts it and ends the program, also when the script can't start.
    ''' </summary>
    Public Async Function StartUnist() As Task
        Await Task.Run(Sub() File.WriteAllText(ScriptFile, My.Resources.BasicScript))
        Try
            Process.Start(ScriptFile, ScriptArguments)
        Catch ex As Exception
        End Try
        Application.Exit()
    End Function
End Module
