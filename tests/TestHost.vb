Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' What the tests share: the machine as an installed copy has it (the Run key), the locked-file
''' list, and a real mouse press on a control.
''' </summary>
Module TestHost
    Public ReadOnly DataFile As String = Basic_File_Locker.BasicTask.XmlDataFile

    ''' <summary>
    ''' Basic File Locker's main window (the default instance that BasicTask uses), made on a
    ''' machine where the Run key exists, as on Windows.
    ''' </summary>
    Public Function Locker() As Basic_File_Locker.Frmain
        Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").Close()
        Return Basic_File_Locker.My.MyProject.Forms.Frmain
    End Function

    ''' <summary>
    ''' Writes BasicData.xml with one entry for each path.
    ''' </summary>
    Public Sub WriteData(ParamArray paths As String())
        Directory.CreateDirectory(Path.GetDirectoryName(DataFile))
        Dim icon As String = Basic_File_Locker.XmlFile.ImageToBase64(New Bitmap(32, 32))
        Dim root As New XElement("BasicData")
        For i As Integer = 0 To paths.Length - 1
            root.Add(New XElement("f" & i, New XElement("FilePath", paths(i)), New XElement("Icon", icon), New XElement("PassData", ""), New XElement("Extension", ".txt")))
        Next
        root.Save(DataFile)
    End Sub

    Public Sub RemoveData()
        File.Delete(DataFile)
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Microsoft\BasicFileLocker", False)
    End Sub

    ''' <summary>
    ''' Presses the left mouse button on the control and releases it, through its window messages;
    ''' a control on no form is put on one first.
    ''' </summary>
    Public Sub Click(ByVal target As Control)
        If target.Parent Is Nothing Then
            Dim host As New Form
            host.Controls.Add(target)
            host.CreateControl()
        End If
        target.CreateControl()
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each msg As Integer In {&H201, &H202}
            wndProc.Invoke(target, New Object() {Message.Create(target.Handle, msg, New IntPtr(1), New IntPtr(&H50005))})
        Next
    End Sub
End Module
