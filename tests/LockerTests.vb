Imports System.IO
Imports Basic.BasicHelper
Imports Basic_File_Locker
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Basic File Locker: settings, the file list, locking and unlocking.
''' </summary>
Public Class LockerTests
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    <Fact>
    Public Sub Settings_RoundTripThroughTheRegistry_AndRunAtStartupFollows()
        Dim form As Frmain = Locker()
        Dim run As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        BasicRegistry.SaveBasicSettings(True, True, True)
        form.MinimizeTry.Checked = False
        form.AutoUpdate.Checked = False
        form.RunStartup.Checked = False
        BasicTask.BasicSettings()
        Assert.True(form.MinimizeTry.Checked AndAlso form.AutoUpdate.Checked AndAlso form.RunStartup.Checked)
        Assert.Equal(BasicTask.StartUp, run.GetValue("Basic File Locker"))

        BasicRegistry.SaveBasicSettings(False, False, False)
        BasicTask.BasicSettings()
        Assert.False(form.MinimizeTry.Checked OrElse form.AutoUpdate.Checked OrElse form.RunStartup.Checked)
        Assert.Null(run.GetValue("Basic File Locker"))
        RemoveData()
    End Sub

    <Fact>
    Public Sub LoadXmlData_ListsEntries_AMissingFileInRed()
        Dim present As String = Path.Combine(Folder, "present.BFK")
        File.WriteAllText(present, "")
        WriteData(present, Path.Combine(Folder, "gone.BFK"))
        Dim form As Frmain = Locker()
        ' An entry with no icon, as AddEntry takes it, is listed too.
        XmlFile.AddEntry(Path.Combine(Folder, "noicon.BFK"), "", "", ".txt")
        XmlFile.LoadXmlData()
        Assert.Equal({"present.BFK", "gone.BFK", "noicon.BFK"}, form.Lstfiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.NotEqual(Color.Red, form.Lstfiles.Items(0).ForeColor)
        Assert.Equal(Color.Red, form.Lstfiles.Items(1).ForeColor)
        RemoveData()
    End Sub

    <Fact>
    Public Sub LockWithNoDataFileThenUnlock_RoundTripsTheFileAndKeepsItUnderAWrongPassword()
        RemoveData()
        Directory.CreateDirectory(BasicTask.DataFolder)
        Locker()
        Dim plain As String = Path.Combine(Folder, "notes.txt")
        Dim content As Byte() = Text.Encoding.UTF8.GetBytes("a secret note")
        File.WriteAllBytes(plain, content)

        BasicFile.protectWhole_File(plain, "pa55word")
        Dim locked As String = Path.Combine(Folder, "notes.BFK")
        Assert.False(File.Exists(plain))
        Assert.NotEqual(content, File.ReadAllBytes(locked))
        Assert.Equal(1, XmlFile.CountEntry())
        Assert.True(XmlFile.CheckExistence(plain))
        Assert.Equal("pa55word", PwdCrypter.CryptPwd(XmlFile.GetInfofromxml(locked, "PassData")))

        Assert.Null(BasicFile.unpotectWhole_file(locked, "wrong"))
        Assert.True(File.Exists(locked))
        Assert.Equal(1, XmlFile.CountEntry())

        Assert.Equal(plain, BasicFile.unpotectWhole_file(locked, "pa55word"))
        Assert.Equal(content, File.ReadAllBytes(plain))
        Assert.False(File.Exists(locked))
        Assert.Equal(0, XmlFile.CountEntry())

        ' With the list cleared, the .BFK still unlocks to its own name and extension.
        BasicFile.protectWhole_File(plain, "pa55word")
        BasicTask.ClearList()
        Assert.Equal(plain, BasicFile.unpotectWhole_file(locked, "pa55word"))
        Assert.Equal(content, File.ReadAllBytes(plain))
        RemoveData()
    End Sub

    <Fact>
    Public Sub RemoveEntry_AndClearList_EmptyTheList()
        ' The same name in another folder stays listed.
        Dim other As String = Path.Combine(Folder, "sub", "a.BFK")
        WriteData(Path.Combine(Folder, "a.BFK"), Path.Combine(Folder, "b.BFK"), other)
        Dim form As Frmain = Locker()
        XmlFile.LoadXmlData()
        XmlFile.RemoveEntry(Path.Combine(Folder, "a.BFK"))
        Assert.Equal(2, XmlFile.CountEntry())
        Assert.False(XmlFile.CheckExistence(Path.Combine(Folder, "a.BFK")))
        Assert.Equal({"b.BFK", "a.BFK"}, form.Lstfiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Equal(other, form.Lstfiles.Items(1).ToolTipText)

        BasicTask.ClearList()
        Assert.False(File.Exists(DataFile))
        Assert.Empty(form.Lstfiles.Items)
    End Sub

    <Fact>
    Public Sub ConfirmEmail_StoresTheAddress_AndTheNextStartShowsItConfirmed()
        RemoveData()
        Dim form As Frmain = Locker()
        form.Txtmail.Text = "user@example.com"
        Click(form.BtnConfirm)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do While BasicRegistry.GetKeyvalue("BasicMailData") Is Nothing AndAlso waited.ElapsedMilliseconds < 10000
            Application.DoEvents()
        Loop
        Assert.Equal("user@example.com", PwdCrypter.CryptPwd(BasicRegistry.GetKeyvalue("BasicMailData")))

        form.Txtmail.Text = ""
        BasicTask.BasicLoad()
        Assert.Equal("user@example.com", form.Txtmail.Text)
        Assert.Equal("Email is confirmed", form.BasicInfo2.Text)
        RemoveData()
    End Sub

    <Fact>
    Public Sub BasicTimer_StartStopsOnASecondCall_PauseResumes()
        Dim watch As New BasicTimer
        watch.StartRecording()
        Assert.Equal(BasicTimer.RecordingStatus.Start, watch.SetRecordingStatus)
        watch.PauseStarRecording()
        Assert.Equal(BasicTimer.RecordingStatus.Pause, watch.SetRecordingStatus)
        watch.PauseStarRecording()
        Assert.Equal(BasicTimer.RecordingStatus.Start, watch.SetRecordingStatus)
        watch.StartRecording()
        Assert.Equal(BasicTimer.RecordingStatus.Stop_Recording, watch.SetRecordingStatus)
    End Sub

    <Fact>
    Public Sub BasicProgressBar_ClampsValueToMaximum()
        Dim bar As New Uninst.BasicProgressBar With {.Value = 150}
        Assert.Equal(100, bar.Value)
        bar.Maximum = 40
        Assert.Equal(40, bar.Value)
    End Sub
End Class
