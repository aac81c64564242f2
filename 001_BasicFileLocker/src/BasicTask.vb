Imports System.IO
Imports System.Environment
Imports System.Reflection
Imports System.Xml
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
    ''' <summary>
    ''' The user's backup settings in DataFolder, read by SetBackup through RichFile.
    ''' </summary>
    Public ReadOnly UserLock As String = "BasicUser.ini"
    Public ReadOnly keyName As String = "SOFTWARE\Microsoft\BasicFileLocker"
    Public myaction As Boolean = False
    Public UserMail As String = ""
    Public elementname As String = ""
    Private Registeredname As String = ""

    <DllImport("kernel32.dll", SetLastError:=True)>
    Public Function CopyFile(ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Boolean) As Boolean : End Function

    <DllImport("user32.dll")>
    Private Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As UInteger) As Boolean : End Function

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
            pass.Append(chars(intRandom))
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

    Public Acceptedlicense As Boolean
    Public DllMD5 As String
    Public IsUpdate As Boolean

    Public MyClipboard As String
    Public MydragDropCopyMode As Boolean
    ''' <summary>
    ''' Both arrays declare an upper bound of 14, so each holds 15 colours, indices 0 to 14.
    ''' </summary>
    Public MyBackColor(14) As Color
    Public MyForeColor(14) As Color
    Public Pwd As String
    Public PwdConfirmed As String

    ''' <summary>
    ''' Inverse of Base64Encode for UTF-8 text; input that is not valid Base64 throws
    ''' FormatException.
    ''' </summary>
    Public Function Base64Decode(ByVal base64EncodedData As String) As String
        Dim base64EncodedBytes As Byte() = Convert.FromBase64String(base64EncodedData)
        Return System.Text.Encoding.UTF8.GetString(base64EncodedBytes)
    End Function

    'Conversion de la chaine de carateres en Base64
    Public Function Base64Encode(ByVal plainText As String) As String
        Dim plainTextBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(plainText)
        Return Convert.ToBase64String(plainTextBytes)
    End Function

    ''' <summary>
    ''' An Async Sub returns to its caller at the first Await, so the caller cannot wait for the
    ''' later steps. The data folder must exist before the settings and DLL steps run.
    ''' </summary>
    Public Async Sub BasicRun()

        If Not Directory.Exists(DataFolder) Then
            Directory.CreateDirectory(DataFolder)
        End If

        Call BasicSettings()

        Await CanCreateDll()

        preventRename()

        LoadXmlData()

    End Sub

    ''' <summary>
    ''' With myaction False the form switches to sign-up and drops the login DLL and stored hash, so
    ''' no earlier account carries over.
    ''' </summary>
    Public Async Sub BasicLoad()

        If myaction = False Then
            Frmain.BtnLogin.Text = "Signup"
            DeleteFile(DllLogin)
            Removekey("BasiHashData")
        Else
            Frmain.BtnLogin.Text = "Log in"
        End If

        UserMail = GetKeyvalue("BasicMailData")

        If Not String.IsNullOrWhiteSpace(UserMail) Then
            ' The stored mail goes through CryptPwd before it is shown.
            UserMail = PwdCrypter.CryptPwd(UserMail)
            Frmain.Txtmail.Text = UserMail
            Frmain.BasicInfo4.Text = "Email is confirmed"
            Frmain.BasicInfo4.BackColor = Color.Lime
            Frmain.BasicInfo2.Text = "Email is confirmed"
            Frmain.BasicInfo2.BackColor = Color.Lime
        Else
            Frmain.BasicInfo4.Text = "Email not found"
            Frmain.BasicInfo4.BackColor = Color.Red
            Frmain.BasicInfo2.Text = "Email not found"
            Frmain.BasicInfo2.BackColor = Color.Red
        End If

        Dim Licensed = New Basic.BasicHelper.BasicLicense
        Dim Result As New List(Of String)

        Result = Await Licensed.LoadLicense()

        With Frmain
            ' Exactly two entries mean a licence name and code; any other count clears both stored
            ' licence keys.
            If Result.Count = 2 Then
                Dim lstvalue As List(Of IntPtr) = New List(Of IntPtr) From {.TxtLicenseName.Handle, .TxtLicenseCode.Handle, .BtnRegistration.Handle}
                .TxtLicenseName.Text = Result(0)
                .TxtLicenseCode.Text = Result(1)
                .BasicInfo3.BackColor = Color.Lime
                .BasicInfo3.Text = "Registered version"
                .BasicInfo5.BackColor = Color.Lime
                .BasicInfo5.Text = "Registered version"
                ' The licence fields and the registration button are passed to Desablecontrol with
                ' False once the copy counts as registered.
                Desablecontrol(lstvalue, False)
            Else
                If Not IsNothing(GetKeyvalue("BasicLicenseName")) Then
                    Removekey("BasicLicenseName")
                End If
                If Not IsNothing(GetKeyvalue("BasicLicenseCode")) Then
                    Removekey("BasicLicenseCode")
                End If
            End If
        End With

        If Licensed.IsCracked = True Then

            MessageBox.Show("Cracked version ):", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Exit is called in both branches so the program ends even when the script cannot be
            ' started.
            Try
                ' Each argument is wrapped in quotes so a startup path with spaces arrives as one
                ' argument.
                Call Process.Start(BasicScript, """" & 5 & """ """ & Application.StartupPath & """")
                Call Application.Exit()
            Catch ex As Exception
                Call Application.Exit()
            End Try

        End If

        If SearchUpdate = True Then
            Dim Serverversion As List(Of String) = Await XmlFile.CheckUpdate()
            If Not IsNothing(Serverversion) Then
                If Serverversion.Count > 0 Then
                    ' Indexes 0 to 4 are read, so a non-empty reply must carry at least five
                    ' entries.
                    If MessageBox.Show("There are new version available : " & Serverversion(0) & vbCrLf & "File Size : " & Serverversion(1) & vbCrLf & "Release date : " & Serverversion(2) & vbCrLf & "" & Serverversion(4), "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        Dim downloadUri As Uri = Nothing
                        ' Only absolute http or https addresses are handed to the shell; any other
                        ' scheme is ignored.
                        If Uri.TryCreate(Serverversion(3), UriKind.Absolute, downloadUri) AndAlso (downloadUri.Scheme = Uri.UriSchemeHttps OrElse downloadUri.Scheme = Uri.UriSchemeHttp) Then
                            Call Process.Start(downloadUri.AbsoluteUri)
                        End If
                    End If
                End If
            Else
                Exit Sub
            End If

        End If

    End Sub

    Public Async Sub BasicRegister(ByVal name As String, ByVal code As String)

        Dim Licensed = New Basic.BasicHelper.BasicLicense With {.LicenseName = name, .LicenseCode = code}
        Dim Result As Boolean = Await Licensed.LicenseChecker()

        If Result = True Then
            ' On success the program starts itself again with the arguments "1" and the e-mail,
            ' then exits.
            Call Process.Start(Application.ExecutablePath, """" & 1 & """ """ & Email & """")
            Call Application.Exit()
        End If

    End Sub


    ''' <summary>
    ''' True disables and False enables the text boxes inside angled-gradient panels on
    ''' ThemeTabPage4. Only one level of nesting is searched, and types are matched by full name.
    ''' </summary>
    Public Sub SetBlur(ByVal value As Boolean)

        If value = False Then
            For i = 0 To Frmain.TabPage4.Controls.Count - 1 Step 1
                Select Case Frmain.TabPage4.Controls.Item(i).GetType.ToString
                    Case "Skinnet.ThemeAngledGradientPanel"
                        For ii As Integer = 0 To Frmain.TabPage4.Controls.Item(i).Controls.Count - 1
                            Select Case Frmain.TabPage4.Controls.Item(i).Controls.Item(ii).GetType.ToString

                                Case "System.Windows.Forms.TextBox"
                                    Frmain.TabPage4.Controls.Item(i).Controls.Item(ii).Enabled = True

                                Case Else

                            End Select
                        Next

                    Case Else

                End Select
            Next
        Else
            For i = 0 To Frmain.TabPage4.Controls.Count - 1 Step 1
                Select Case Frmain.TabPage4.Controls.Item(i).GetType.ToString
                    Case "Skinnet.ThemeAngledGradientPanel"
                        For ii As Integer = 0 To Frmain.TabPage4.Controls.Item(i).Controls.Count - 1
                            Select Case Frmain.TabPage4.Controls.Item(i).Controls.Item(ii).GetType.ToString

                                Case "System.Windows.Forms.TextBox"
                                    Frmain.TabPage4.Controls.Item(i).Controls.Item(ii).Enabled = False

                                Case Else

                            End Select
                        Next

                    Case Else

                End Select
            Next
        End If
    End Sub

    Public Sub DisplayData()

    End Sub

    Public Sub SetActiveWindow(ByVal Currentform As Form)
        With Currentform
            SetWindowPos(.Handle, 0, 0, 0, 0, 0, (2 + 1))
        End With
    End Sub

    ' ReSharper disable once InconsistentNaming
    Public Function ChangePWd(ByVal value As String) As String
        ' Maps each token back to the digit that umdpinPwd writes it for.
        value = value.Replace("3/0_0d", "0")
        value = value.Replace("i3d_11d_e", "1")
        value = value.Replace("2mi350_io_2#b8", "2")
        value = value.Replace("019#2ir2mi350_2?63", "3")
        value = value.Replace("/io.n1586470", "4")
        value = value.Replace("72mii.9#2l1o_l3725", "5")
        value = value.Replace("0I/2mi350.0V_(w0-o2dr", "6")
        value = value.Replace("3/0#4_,34o5755", "7")
        value = value.Replace("8_7632/m2.n02#2po923_8>", "8")
        value = value.Replace("0367.58.d#82_56_me.o3g6_1:", "9")

        Return value
    End Function

    Public Function umdpinPwd(ByVal value As String) As String
        value = value.Replace("0", "3/0_0d")
        value = value.Replace("1", "i3d_11d_e")
        value = value.Replace("2", "2mi350_io_2#b8")
        value = value.Replace("3", "019#2ir2mi350_2?63")
        value = value.Replace("4", "/io.n1586470")
        value = value.Replace("5", "72mii.9#2l1o_l3725")
        value = value.Replace("6", "0I/2mi350.0V_(w0-o2dr")
        value = value.Replace("7", "3/0#4_,34o5755")
        value = value.Replace("8", "8_7632/m2.n02#2po923_8>")
        value = value.Replace("9", "0367.58.d#82_56_me.o3g6_1:")

        Return value
    End Function


#Region "Backup Action "
    ''' <summary>
    ''' Sizes use 1024 as the step. Example: a length of 1,500,000 gives bytes 1,500,001, which
    ''' falls in the MB range and shows as "1.43 MB". Separators follow the current culture.
    ''' </summary>
    Public Function getFileSize(ByVal myPath As String) As String

        Dim bytes As Long
        Dim kilobytes As Double
        Dim megabytes As Double
        Dim gigabytes As Double

        Dim strReturnBytes As String
        Dim strReturnKylos As String
        Dim strReturnMegas As String
        Dim strReturnGigas As String


        Dim FileContent As IO.FileInfo

        ' A missing file throws here rather than returning a size.
        FileContent = My.Computer.FileSystem.GetFileInfo(myPath)

        bytes = FileContent.Length + 1

        kilobytes = bytes / 1024
        megabytes = kilobytes / 1024
        gigabytes = megabytes / 1024

        strReturnBytes = String.Format("{0:n0}", bytes)
        strReturnKylos = String.Format("{0:n2}", kilobytes)
        strReturnMegas = String.Format("{0:n2}", megabytes)
        strReturnGigas = String.Format("{0:n2}", gigabytes)

        Dim sizeText As String

        Select Case bytes
            Case Is < 1024
                sizeText = strReturnBytes & " Bytes"

            Case 1024 To 1048575 ' 1kb to 1023kb
                sizeText = strReturnKylos & " KB"

            Case 1048576 To 1073741823 ' 1mb to 1023MB
                sizeText = strReturnMegas & " MB"


            Case Else
                sizeText = strReturnGigas & " GB"
        End Select

        Return sizeText

    End Function
#End Region

    ''' <summary>
    ''' Value is not read; every call writes the text to BasicInfo4.
    ''' </summary>
    Private Sub BasicStatutes2(ByVal Value As BasicInformation, ByVal text As String)
        With Frmain
            .BasicInfo4.Text = text
        End With
    End Sub

    Public Sub SetBackup()
        Dim startDate As String
        Dim createDate As String
        With Frmain
            ' These folder names are relative, so they resolve against the current directory, not
            ' the startup path.
            If Directory.Exists("BACKUP") = True Then
                ' Get with its sub-folders and files recursively.
                For Each singfile As String In Directory.GetFiles("BACKUP", "*", IO.SearchOption.AllDirectories)
                    ' Each file overwrites the label, so the date shown is that of the last file
                    ' enumerated.
                    createDate = File.GetCreationTime(singfile).ToString("dd.MM.yyyy")
                    BasicStatutes2(BasicInformation.File1, createDate)
                Next
            Else
                BasicStatutes2(BasicInformation.File1, "Not available")
            End If

            If Directory.Exists("Temp_Backup") = True Then
                For Each singfile As String In Directory.GetFiles("Temp_Backup", "*", IO.SearchOption.AllDirectories)

                    createDate = File.GetCreationTime(singfile).ToString("dd.MM.yyyy")

                    .BasicInfo5.Text = createDate
                Next
                ' An existing but empty folder still turns the label green and leaves its text
                ' unchanged.
                .BasicInfo5.BackColor = Color.Lime

            Else
                .BasicInfo5.Text = "Not available"
                .BasicInfo5.BackColor = Color.Red

            End If

            If File.Exists(Path.Combine(DataFolder, UserLock)) = True Then

                startDate = RichFile.LoadSection("BasicBackupmanager", "backupdate")

                .BasicInfo1.Text = startDate
                .BasicInfo1.BackColor = Color.Lime

            Else
                .BasicInfo1.Text = "Not available"
                .BasicInfo1.BackColor = Color.Red

            End If
        End With
    End Sub

    Private Enum BasicInformation
        File1 = 0
        File2 = 1
        File3 = 2
    End Enum

    Public Sub ChangeChar()
        Dim chars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ" '0-25
        ' Fifteen letters, each taken from indices 0 to 25 of the alphabet.
        Dim stringChars As Char() = New Char(0 To 14) {}
        Dim random = New Random
        For i As Integer = 0 To 14
            stringChars(i) = chars(random.[Next](chars.Length))
        Next
        Dim finalstring As String = New [String](stringChars)
    End Sub

    ''' <summary>
    ''' Keeps every skip-th character from index 0, then reverses the result. Example: "abcdef" with
    ''' skip 2 gives "ace", then "eca". A skip of 0 or less never advances i, so the loop does not
    ''' end.
    ''' </summary>
    Public Function EncodeStringWithSkipAndReverse(ByVal input As String, ByVal skip As Integer) As String
        Dim i As Integer = 0
        Dim value As String = ""
        While i < input.Length
            value += input(i)
            i += skip
        End While
        Return ReverseString(value)
    End Function

    ''' <summary>
    ''' Only reverses the input, so "eca" becomes "ace"; characters dropped by the encoder are not
    ''' restored.
    ''' </summary>
    Public Function DecodeStringWithSkipAndReverse(ByVal input As String) As String
        Dim value As String = ""
        Dim i As Integer = input.Length - 1
        While i >= 0
            value += input(i)
            i -= 1
        End While
        Return value
    End Function

    Private Function ReverseString(ByVal s As String) As String
        ' An empty string gives an upper bound of -1, which creates an empty array and returns "".
        Dim charArray As Char() = New Char(s.Length - 1) {}
        Dim forwards = 0
        Dim backwards = s.Length - 1
        While backwards >= 0
            charArray(forwards) = s(backwards)
            forwards += 1
            backwards -= 1
        End While
        Return New [String](charArray)
    End Function

#Region "Json Usage"

    Public Sub DeserializeString(ByVal value As String)

    End Sub

    Friend ID As Integer

#End Region

#Region "UserFeature"
    Public Function ReadUserFile(ByVal path As String) As String
        Dim id As String

        ' Reads the whole file as UTF-8 text; a missing path throws.
        Using reader As StreamReader = System.IO.File.OpenText(path)
            id = reader.ReadToEnd()
        End Using

        Return id

    End Function
#End Region

#Region "New Method Checking count"
    Public Function getNode() As XmlNodeList
        ' Always returns Nothing, so callers must handle a null list.
        Return Nothing
    End Function
#End Region

End Module
