' Checks at startup whether the locked data file and its login module are intact. CheckFile counts
' the entries in the XML data list on the thread pool, restoring the list from a temp backup first
' if needed. When there is exactly one entry, it loads the login DLL by reflection, hashes the
' value the DLL reports and compares it with the hash stored under the current user's registry
' key. A final pool task registers the file-type icon, closes any Explorer window showing the temp
' login folder and maps the results onto FileStatus. The module-level fields hold the paths and
' registry key name that all of these steps share.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.Text
Imports System.Xml
Imports Basic.BasicHelper
Imports Microsoft.Win32

Module BasicStartup

    Public Email As String
    Public MessagegTask As Task(Of Boolean)

    <DllImport("kernel32.dll", EntryPoint:="CopyFile", SetLastError:=True)>
    Public Function CopyFile(ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Boolean) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="RemoveDirectory", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Function RemoveDirectory(ByVal lpPathName As String) As Boolean
    End Function

    ''' <summary>
    ''' With a zero class pointer, FindWindow matches top-level windows by title alone.
    ''' </summary>
    Private Declare Auto Function FindWindowByCaption Lib "user32.dll" Alias "FindWindow" (ByVal zero As IntPtr, ByVal lpWindowName As String) As IntPtr
    Private Declare Function BringWindowToTop Lib "user32.dll" (ByVal hwnd As IntPtr) As Boolean

    Public DataResult As Integer = 0
    Public EmailResult As Boolean = False

    Public ReadOnly DataFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BasicData")

    ''' <summary>
    ''' The title lookup uses only the folder's last name segment as a quick test. Only when it
    ''' finds a window are the Shell windows enumerated, and only those whose folder path equals the
    ''' full path exactly are quit. Any exception, including one from a window that is not a folder
    ''' view, stops the loop and returns False.
    ''' </summary>
    Private Function CloseDirectory(ByVal DirectoryToClose As String, ByVal Handle As IntPtr) As Boolean
        Try
            Dim folder As New IO.DirectoryInfo(DirectoryToClose)
            Dim Window As IntPtr = FindWindowByCaption(IntPtr.Zero, folder.Name)

            BringWindowToTop(Handle)

            If Window <> IntPtr.Zero Then
                Dim objShell = CreateObject("shell.application")
                For Each Winlist In objShell.Windows
                    If (Winlist.document.folder.self.Path = DirectoryToClose) Then Winlist.Quit()
                Next

            End If

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Public XmlDataBackup As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DataBackup.xml")
    Public XmlDataFile As String = IO.Path.Combine(DataFolder, "BasicData.xml")
    Public ReadOnly TryLogin As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "BasicTryLogin")
    Public ReadOnly DllLogin As String = IO.Path.Combine(Application.StartupPath, "BasicDll.dll")
    Public ReadOnly filename As String = IO.Path.Combine(Application.StartupPath, "Basic File Locker.exe")
    Public ReadOnly keyName As String = "SOFTWARE\Microsoft\BasicFileLocker"

    Public BasicMail As New Basic.BasicHelper.BasicMail With {.DllRepair = True}

    ''' <summary>
    ''' Returns the number of child nodes under the BasicData root, so a root holding three entries
    ''' gives 3. If the root is absent, SelectSingleNode yields Nothing and the count access throws,
    ''' which CheckFile catches and retries.
    ''' </summary>
    Private Function CheckFileList() As Integer

        If Not File.Exists(XmlDataFile) AndAlso Not File.Exists(XmlDataBackup) Then
            Return 0
        End If

        If Not File.Exists(XmlDataFile) AndAlso File.Exists(XmlDataBackup) Then
            ' Passing False lets the copy overwrite. Its result is ignored, so a failed restore
            ' surfaces as an exception from Load below.
            CopyFile(XmlDataBackup, XmlDataFile, False)
        End If

        Dim mCount As Integer = 0

        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(XmlDataFile)

        Dim xmlNode As XmlNode
        xmlNode = xmlDoc.SelectSingleNode("/BasicData")
        mCount = xmlNode.ChildNodes.Count

        Return mCount

    End Function

    ''' <summary>
    ''' Each exception increments icount and jumps back to Check1. After the tenth failure icount
    ''' equals 10 and the status is FileNotExiste without any further attempt.
    ''' </summary>
    Public Async Function CheckFile() As Task(Of FileStatus)

        Dim icount As Integer

        icount = 0

Check1:
        If icount.Equals(10) Then Return FileStatus.FileNotExiste

        Dim dataFile As String
        Dim storedHash As String
        Dim moduleHash As String
        Dim dataFileExists As Boolean

        Try

            Dim mCheckFile As Task(Of Integer) = StartTask(Of Integer)(AddressOf CheckFileList)

            If Not mCheckFile Is Nothing Then

                Await mCheckFile
                ' Only a count of exactly 1 reads the hash and file path. Zero or any larger count
                ' leaves moduleHash, storedHash and dataFile as Nothing, so the status below cannot
                ' be FileHashOK.
                Select Case mCheckFile.Result

                    Case 0

                        moduleHash = Nothing
                        storedHash = Nothing
                        dataFile = Nothing
                        dataFileExists = False

                    Case 1

                        Dim mGetHash As Task(Of String) = StartTask(Of String)(AddressOf GetModulHash)

                        If Not mGetHash Is Nothing Then

                            Await mGetHash
                            ' GetHash returns Nothing for a Nothing input, so ToLower then throws
                            ' and sends control to the retry path. Lowering matters because
                            ' GetHash emits uppercase hex.
                            moduleHash = GetHash(mGetHash.Result).ToLower()

                        End If

                        ' A missing key makes GetKeyvalue return Nothing, and ToLower then throws
                        ' into the retry path as well.
                        storedHash = GetKeyvalue("BasicHash").ToLower()
                        dataFile = GetKeyvalue("BasicFile")
                        dataFileExists = File.Exists(dataFile)

                End Select
            End If

        Catch ex As Exception
            icount += 1
            GoTo Check1
        End Try

        ' A path such as C:\x\secret.bfk becomes C:\x\secret.ico. When dataFile is Nothing,
        ' ChangeExtension returns Nothing, and the icon step below is skipped.
        Dim mIconPath As String = Path.ChangeExtension(dataFile, ".ico")

        ' The status starts as FileHashOK and the checks can only replace it. The hash check runs
        ' after the existence check, so a missing file with a missing or mismatched hash reports
        ' HashNotExiste. A missing file whose hashes match reports FileNotExiste.
        Dim BasicFileState As FileStatus = FileStatus.FileHashOK

        Dim mFileState As Task(Of FileStatus) = StartTask(Of FileStatus)(Function()
                                                                            If Not IsNothing(mIconPath) Then ProtectedtFileIcon(mIconPath, 0)
                                                                            CloseDirectory(TryLogin, IntPtr.Zero)

                                                                            If Not dataFileExists Then
                                                                                BasicFileState = FileStatus.FileNotExiste
                                                                            End If

                                                                            If IsNothing(moduleHash) OrElse IsNothing(storedHash) Then
                                                                                BasicFileState = FileStatus.HashNotExiste
                                                                            Else
                                                                                If Not moduleHash.Equals(storedHash) Then BasicFileState = FileStatus.HashNotExiste
                                                                            End If

                                                                            Return BasicFileState
                                                                        End Function)

        Await mFileState

        Return mFileState.Result

    End Function

    ''' <summary>
    ''' Runs the function on the thread pool and hands its task back.
    ''' </summary>
    Public Function StartTask(Of T)(ByVal work As Func(Of T)) As Task(Of T)
        Return Task.Run(work)
    End Function

    ''' <summary>
    ''' The start happens on the thread pool. The runas verb requests elevation. Any failure to
    ''' start, including a declined elevation prompt, exits the whole application.
    ''' </summary>
    Public Async Function StartWithArguments(ByVal FilePath As String, ByVal arguments As String, ByVal admin As Boolean) As Task

        Dim mProc As Task = Task.Run(Sub()
                                         Try
                                             Dim p As Process
                                             Dim psi As New ProcessStartInfo(FilePath, arguments)

                                             psi.WindowStyle = ProcessWindowStyle.Normal
                                             If admin Then
                                                 psi.Verb = "runas"
                                             End If

                                             p = New Process
                                             p.StartInfo = psi
                                             p.Start()
                                         Catch ex As Exception
                                             Application.Exit()
                                         End Try
                                     End Sub)

        Await mProc

    End Function

    ''' <summary>
    ''' Reads from HKEY_CURRENT_USER under keyName and returns Nothing when that key is absent.
    ''' </summary>
    Friend Function GetKeyvalue(ByVal valueName As String) As String

        Dim mRegistryStr As String
        Dim softwareKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey(keyName)

        If IsNothing(softwareKey) Then
            Return Nothing
        End If

        mRegistryStr = CStr(softwareKey.GetValue(valueName))
        softwareKey.Close()

        Return mRegistryStr

    End Function

    ''' <summary>
    ''' Loads the DLL from the startup folder and looks up a type named BasicLogin, which is not
    ''' namespace-qualified. It creates that type with its parameterless constructor and calls
    ''' GetHashTime late-bound. It returns Nothing when the file or the type is absent.
    ''' </summary>
    Friend Function GetModulHash() As String

        If Not File.Exists(DllLogin) Then
            Return Nothing
        End If

        Dim MyDllAssembly As Assembly = Assembly.LoadFrom(DllLogin)
        Dim mType As Type = MyDllAssembly.GetType("BasicLogin")
        Dim MyDllObject As Object

        Dim mModulHash As String = Nothing

        If Not IsNothing(mType) Then

            MyDllObject = Activator.CreateInstance(mType)
            If Not MyDllObject Is Nothing Then
                mModulHash = CStr(MyDllObject.GetHashTime)
            End If

        End If

        Return mModulHash

    End Function

    ''' <summary>
    ''' Registry.GetValue returns Nothing only when the DefaultIcon key for .BFK does not exist. If
    ''' the key exists but the value is missing, it returns the given default "", so the icon is
    ''' registered at most once.
    ''' </summary>
    Public Sub ProtectedtFileIcon(ByVal iconFilePath As String, ByVal iconIndex As Integer)

        Dim mRegpath As String = [String].Format("HKEY_CLASSES_ROOT\{0}\DefaultIcon", ".BFK")

        If IsNothing(Registry.GetValue(mRegpath, "", "")) Then

            Dim identity As WindowsIdentity = WindowsIdentity.GetCurrent()
            Dim sid As SecurityIdentifier = identity.Owner
            ' When the token owner is an account SID, the process relaunches itself with the runas
            ' verb and exits, whether or not the relaunch starts. Only a process whose owner is
            ' another kind of SID, such as a group, goes on to write under HKEY_CLASSES_ROOT.
            If (sid.IsAccountSid()) Then

                Dim exeName As String = Assembly.GetExecutingAssembly().Location

                Dim startInfo As New ProcessStartInfo(exeName)
                startInfo.Verb = "runas"

                Try
                    Process.Start(startInfo)
                    Application.Exit()
                Catch ex As Exception
                    Application.Exit()
                End Try
                Exit Sub
            End If

            If File.Exists(iconFilePath) Then
                File.Delete(iconFilePath)
            End If

            ' FileMode.Create truncates any existing file. The icon is written from the embedded
            ' resource.
            Using fileStream As New FileStream(iconFilePath, FileMode.Create)
                My.Resources.ProtectedIcon.Save(fileStream)
                fileStream.Close()
            End Using

            ' The value has the form path,index, for example C:\x\secret.ico,0 when index 0 is
            ' passed.
            Registry.SetValue(mRegpath, "", [String].Format("{0},{1}", iconFilePath, iconIndex))

            If File.Exists(iconFilePath) Then
                File.Delete(iconFilePath)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Hashes the UTF-8 bytes of the input with MD5 and writes each byte as two uppercase hex
    ''' digits, so 0x0A becomes 0A and the result is always 32 characters.
    ''' </summary>
    Public Function GetHash(ByVal theInput As String) As String

        If IsNothing(theInput) Then
            Return Nothing
        End If

        Using md5Hash = MD5.Create()

            Dim data As Byte() = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(theInput))
            Dim sBuilder As New StringBuilder()

            For i As Integer = 0 To data.Length - 1
                sBuilder.Append(data(i).ToString("X2"))
            Next

            Return sBuilder.ToString()
        End Using
    End Function

    ''' <summary>
    ''' CheckFile returns these values. Only FileHashOK means both the data file check and the hash
    ''' comparison passed.
    ''' </summary>
    Public Enum FileStatus
        FileNotExiste = 0
        HashNotExiste = 1
        FileHashOK = 2
    End Enum

End Module
