Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Collections.Generic
Imports Basic.BasicHelper.AeadAes
Imports Basic_File_Locker.My.Resources
Imports Basic_File_Locker.Frmain
Imports Basic.BasicHelper


Module BasicTask
    Private UpdateTask As Task(Of List(Of String))
    Private SearchUpdate As Boolean = False
    Public TaskBasic As Task(Of Boolean)
    Public CryptTask As Task(Of List(Of String))
    Public MessagegTask As Task(Of Boolean)
    Public LoginTask As Task(Of CreateLogin.Loginstatus)
    Public RecoveryTask As Task(Of Boolean)

    Private BasicScript As String = System.IO.Path.Combine(Application.StartupPath, "Basic.bat")
    Public ReadOnly HelpFile As String = System.IO.Path.Combine(Application.StartupPath, "BasicHelp.chm")
    Public ReadOnly StartUp As String = System.IO.Path.Combine(Application.StartupPath, "Start-up.exe")
    Public ReadOnly LicenseFile As String = System.IO.Path.Combine(Application.StartupPath, "BasicLicense.dll")
    Public ReadOnly DataFolder As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BasicData")
    Public XmlDataFile As String = System.IO.Path.Combine(DataFolder, "BasicData.xml")
    ''' <summary>
    ''' A marker file in Temp. When present, Initialization only fetches the HWID and skips
    ''' activation.
    ''' </summary>
    Public ReadOnly TryLogin As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "BasicTryLogin")
    Public ReadOnly DllLogin As String = System.IO.Path.Combine(Application.StartupPath, "BasicDll.dll")
    Public ReadOnly keyName As String = "SOFTWARE\Microsoft\BasicFileLocker"
    Public myaction As Boolean = False
    Public UserMail As String = ""
    Public elementname As String = ""
    Private Registeredname As String = ""

    <DllImport("kernel32.dll", SetLastError:=True)>
    Public Function CopyFile(ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Boolean) As Boolean : End Function

    <DllImport("user32.dll")>
    Private Function EnableWindow(ByVal hWnd As IntPtr, ByVal bEnable As Boolean) As Boolean : End Function

    <DllImport("Kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function DeleteFile(ByVal lpFileName As String) As Boolean : End Function

    Public BasicMail As New Basic.BasicHelper.BasicMail With {.DllLogin = DllLogin}
    ''' <summary>
    ''' Runs when the module first loads, so the registry read and mail check happen on first use of
    ''' BasicTask.
    ''' </summary>
    Public Email As String = BasicMail.CheckMail(Basic.BasicHelper.PwdCrypter.CryptPwd(GetKeyvalue("BasicMailData")))
    Private p() As Process

    ''' <summary>
    ''' The result of DeleteFile is ignored, so the on-screen list is cleared even if the file
    ''' remains.
    ''' </summary>
    Public Sub ClearList()
        DeleteFile(XmlDataFile)
        Frmain.Lstfiles.Items.Clear()
    End Sub

    ''' <summary>
    ''' Runs on a pool thread. If GetModeRequest returns Nothing, nothing else happens. The marker
    ''' is created on the first pass, so later runs take the HWID path.
    ''' </summary>
    Public Async Function Initialization(ByVal Handel As IntPtr) As Task
        Await Task.Run(Sub()
                           Dim DevModes As String = BasicWebfunction.GetModeRequest(DevMode.getmode)
                           If IsNothing(DevModes) Then Exit Sub
                           If filefunction.Exists(TryLogin) Then
                               Frequest.GetHwid(DevModes)
                               Exit Sub
                           End If
                           filefunction.CreateTxt(TryLogin)

                           If (My.Computer.FileSystem.DirectoryExists(DataFolder)) Then
                               BasicRegistrationProcess.LoadCard()
                           End If

                           TaskBasic = Task(Of Boolean).Run(Function() BasicWebfunction.Submite_Actionrequest(Action.activate, Handel, DevMode.[setmode], DevModes))
                           Dim myresult As MessageBoxDefaultButton
                           ' myresult is never assigned, so Button1 (Yes) is the default.
                           ' Answering No ends the process at once.
                           If MessageBox.Show("You need to have an Internet connection, to restart the application!! Do you want to Continue...?", "Warning!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, myresult) <> DialogResult.Yes Then Environment.Exit(0)
                           ' Spins until the activation task completes, so GetUpdate always runs
                           ' after activation.
                           If SearchUpdate Then
                               Do While BasicTask.TaskBasic.IsCompleted = False
                               Loop

                               Frequest.GetUpdate()
                           End If


                       End Sub)
    End Function


    ''' <summary>
    ''' Only values present in the registry override the form defaults. SearchUpdate is set only
    ''' here, so Initialization checks for updates only if this ran first.
    ''' </summary>
    Public Sub BasicSettings()
        With Frmain
            If (Not IsNothing(GetKeyvalue("MinimizeToTry"))) Then .MinimizeTry.Checked = CBool(GetKeyvalue("MinimizeToTry"))
            If (Not IsNothing(GetKeyvalue("AutoCheckUpdate"))) Then
                .AutoUpdate.Checked = CBool(GetKeyvalue("AutoCheckUpdate"))
                SearchUpdate = .AutoUpdate.Checked
            End If
            If (Not IsNothing(GetKeyvalue("RunInStartup"))) Then .RunStartup.Checked = CBool(GetKeyvalue("RunInStartup"))
        End With
    End Sub

    Public Function CheckSize(ByVal filepath As String) As Boolean
        Dim myfile As New FileInfo(filepath)
        ' The Double quotient is rounded into Long, e.g. 49.6 MB becomes 50 and is rejected, so
        ' the real limit is about 49.5 MB.
        Dim SizeOffile As Long = myfile.Length / 1048576
        If SizeOffile < 50 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function GeneratePass()
        Const chars As String = "01?23§a!bcdefg+hijklmn-opqrs@tuvwxyz456789<ABCDEFGH>IJK*LMNOPQRST/UVWXYZ"
        Dim pass As New StringBuilder
        Dim RandomLength As New Random()
        Dim GetRandom As New System.Security.Cryptography.RNGCryptoServiceProvider()
        ' Next(8, 16) returns 8 to 15 and the loop is inclusive, so passwords have 9 to 16
        ' characters.
        For A As Integer = 0 To RandomLength.Next(8, 16)
            Dim RandomBytes(3) As Byte
            GetRandom.GetBytes(RandomBytes)
            ' The mod keeps the index within chars for any 32-bit random value.
            Dim intRandom As Integer = CInt(BitConverter.ToUInt32(RandomBytes, 0) Mod CUInt(chars.Length))
            Dim RandomChars As Char = chars(intRandom)
            pass.Append(RandomChars)
        Next
        GetRandom.Dispose()
        Return pass.ToString
    End Function


    Public Async Function CanCreateDll() As Task
        Await Task.Run(Sub()

                       End Sub)
    End Function

    Private Sub preventRename()
        Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
        Dim realName As String = asm.GetName().Name
        Dim CurrentName As String = GetMyProcessname()
        If IsNothing(CurrentName) Then Return
        ' The process name is the executable file name without extension, so renaming the exe
        ' triggers exit. Equals is case-sensitive, so a change of letter case alone also triggers
        ' it.
        If Not realName.Equals(CurrentName) Then
            MessageBox.Show("The application name has been changed. The application will now terminate.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End If
    End Sub

    Private Function GetMyProcessname() As String
        Dim arrProcessList As Process() = Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath))

        For Each proc In arrProcessList
            ' Returns the first match only. All matches share the searched name.
            Return proc.ProcessName
        Next

        Return Nothing
    End Function


    Private Function CheckIfRunning(ByVal ProcessName As String) As Boolean
        ' The result is kept in the shared field p.
        p = Process.GetProcessesByName(ProcessName)
        If p.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' action True enables each window and False disables it.
    ''' </summary>
    Public Sub Desablecontrol(ByVal Hwd As List(Of IntPtr), ByVal action As Boolean)
        For Each Hwds As IntPtr In Hwd
            EnableWindow(Hwds, action)
        Next
    End Sub


End Module
