Imports Basic_File_Locker.BasicTask

Module BasicRegistry

    ''' <summary>
    ''' Returns the BasicRun DWord, creating the key and a 0 value when either is absent, so a first
    ''' run yields 0.
    ''' </summary>
    Public Function CheckBasicKey() As Integer
        Dim MyBasickey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(keyName, True)
        If IsNothing(MyBasickey) Then
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(keyName)
            MyBasickey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(keyName, True)
        End If
        If (IsNothing(MyBasickey.GetValue("BasicRun"))) Then
            CreateKey("BasicRun", 0, Microsoft.Win32.RegistryValueKind.DWord)
            Return CInt(MyBasickey.GetValue("BasicRun"))
        Else
            Return CInt(MyBasickey.GetValue("BasicRun"))
        End If

    End Function

    ''' <summary>
    ''' Any failure is swallowed, so callers cannot tell whether the value was written.
    ''' </summary>
    Sub CreateKey(ByVal valueName As String, ByVal valueData As String, ByVal RegistryValueKind_ As Microsoft.Win32.RegistryValueKind)
        Try
            Dim MyBasickey As Microsoft.Win32.RegistryKey
            MyBasickey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(keyName)
            MyBasickey.SetValue(valueName, valueData, RegistryValueKind_)
            MyBasickey.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' DeleteValue throws when the value is missing, and that is swallowed, so removing an absent
    ''' setting does nothing.
    ''' </summary>
    Sub Removekey(ByVal valuename As String)
        Try
            Dim Basickey As Microsoft.Win32.RegistryKey
            Basickey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(keyName)
            Basickey.DeleteValue(valuename)
            Basickey.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when the key is absent, and also when the value is missing because CStr of
    ''' Nothing is Nothing.
    ''' </summary>
    Friend Function GetKeyvalue(ByVal valueName As String) As String
        Dim keyvalue As String
        Dim Basickey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(keyName)
        If IsNothing(Basickey) Then
            Return Nothing
        End If
        keyvalue = CStr(Basickey.GetValue(valueName))
        Basickey.Close()
        Return keyvalue
    End Function


    ''' <summary>
    ''' The Run key must already exist, as OpenSubKey returns Nothing otherwise. An existing entry
    ''' is left unchanged, so its path is not rewritten.
    ''' </summary>
    Public Sub RunAppStartup(ByVal Run As Boolean)
        Dim myregkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        If Run = True Then
            If IsNothing(myregkey.GetValue("Basic File Locker")) Then
                myregkey.SetValue("Basic File Locker", StartUp)
            End If
        Else
            If Not IsNothing(myregkey.GetValue("Basic File Locker")) Then
                myregkey.DeleteValue("Basic File Locker", False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Booleans are stored as the strings "True" or "False", which BasicSettings reads back with
    ''' CBool.
    ''' </summary>
    Public Sub SaveBasicSettings(ByVal MinimizeToTry As Boolean, ByVal AutoCheckUpdate As Boolean, ByVal RunInStartup As Boolean)
        CreateKey("MinimizeToTry", MinimizeToTry, Microsoft.Win32.RegistryValueKind.String)
        CreateKey("AutoCheckUpdate", AutoCheckUpdate, Microsoft.Win32.RegistryValueKind.String)
        CreateKey("RunInStartup", RunInStartup, Microsoft.Win32.RegistryValueKind.String)
    End Sub

End Module
