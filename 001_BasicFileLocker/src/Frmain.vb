Public Class Frmain
    Private tabX As Single
    Private panelX As Single

    Private Sub BasicControl2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BasicControl2.Click
        BasicControl2.FormHandle = Me.Handle
    End Sub

    Private Sub Frmain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        TrayIcon.Visible = False
    End Sub

    Private Sub Frmain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        TrayIcon.Visible = False
        ' Under Mono, Application.Exit closes the forms again without a guard, so a close that Exit
        ' started must not call it once more.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    Private Async Sub Frmain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Await Login()
        BasicTask.BasicRun()
        BasicTask.BasicLoad()
        Await BasicTask.Initialization(Handle)
        tabX = BasicTab.Left
        panelX = Panel1.Left
        SlidePanels()

    End Sub
    Public Async Function Login() As Task
        Dim Success As Boolean = False
        For numberTry = 0 To 3 Step +1
            If Await BasicLoginCode.LoginCheckAsync("8M", TokenCheck._TOKEN) Then
                Success = True
                Exit For
            Else
                Dim oResult As DialogResult = MessageBox.Show(BasicLoginCode.Message, "Warning", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                If Not oResult = DialogResult.Retry Then
                    Exit For
                End If
            End If
        Next
        If Not Success Then Application.Exit()
    End Function

    Private Async Sub BtnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLogin.Click
        Me.Text = "BasicLogin"

        If Await BasicLoginCode.LoginCheckAsync("8M", TokenCheck._TOKEN) Then
            MessageBox.Show(BasicLoginCode.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(BasicLoginCode.Message, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub BtnClearLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClearLogin.Click
        BasicLoginCode.clearAll()
    End Sub

    Private Async Sub BtnRetrieve_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRetrieve.Click
        Await BasicLoginCode.RetreiveLoginCodenAsync(BtnRetrieve.Handle, "8M")
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        If MessageBox.Show("are you sure you want to exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    Private Sub BtnGeneratePassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnGeneratePassword.Click
        TxtPasswordToLock.Text = CStr(BasicTask.GeneratePass())
    End Sub

    Private Async Sub BtnProtect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnProtect.Click

        If String.IsNullOrEmpty(TxtFileToLock.Text) Then
            Exit Sub
        End If

        Dim MaxFile As Integer = If(Not BasicLoginCode.LicenseCode = String.Empty, 100000, 3)

        If XmlFile.CountEntry() >= MaxFile Then
            MessageBox.Show("You have exceed the limit of number of files that you can protect", "Exeed the limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If String.IsNullOrEmpty(TxtPasswordToLock.Text) Then
            MessageBox.Show("Password can not be blank.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not XmlFile.CheckExistence(TxtFileToLock.Text) Then
            BasicWait1.clearBuffer()
            BasicWait1.Start()

            Await Task.Run(Sub() BasicFile.protectWhole_File(TxtFileToLock.Text, TxtPasswordToLock.Text))
            Await Task.Delay(1000)
            BasicWait1.Stop()

            Lstfiles.Clear()
            XmlFile.LoadXmlData()

        Else
            MessageBox.Show("This file is already in list!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

    End Sub


    Private Async Sub BtnUnprotectfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnUnprotectfile.Click
        Await StartUnprotect()
    End Sub

    Public Async Function StartUnprotect() As Task

        If String.IsNullOrEmpty(TxtFileToUnprotect.Text) Then
            Exit Function
        End If

        BasicWait1.clearBuffer()
        BasicWait1.Start()

        Dim Path As String = Await Task.Run(Function() BasicFile.unpotectWhole_file(TxtFileToUnprotect.Text, Txtpasswordtounprotect.Text))

        Await Task.Delay(1000)
        BasicWait1.Stop()

        If Not String.IsNullOrWhiteSpace(Path) Then
            If MessageBox.Show("File has been successfully unloced at : " & Path & vbCrLf & "Do you want open this ?", "Succeeded", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                If IO.File.Exists(Path) Then
                    Process.Start(Path)
                End If
                Return
            End If
        Else
            MessageBox.Show("Unlock failed!", "Error")
        End If

    End Function

    Private Sub BtnSelectFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSelectFile.Click
        Dim Openfile As New OpenFileDialog With {.Filter = "All files |*.*"}

        If Openfile.ShowDialog = DialogResult.OK Then
            If Openfile.FileName.EndsWith("BFK") Then
                MessageBox.Show("This file is already protected !", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            Else
                If BasicTask.CheckSize(Openfile.FileName) Then
                    TxtFileToLock.Text = Openfile.FileName
                Else
                    MessageBox.Show("File size must be less than 50 mb !", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
            End If
        End If
    End Sub

    Private Sub BtnSelectfiletounprotect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSelectfiletounprotect.Click
        Dim Openfile As New OpenFileDialog With {.Filter = "Locked files |*.BFK"}

        If Openfile.ShowDialog = DialogResult.OK Then
            TxtFileToUnprotect.Text = Openfile.FileName
        End If
    End Sub

    Private Async Sub BtnConfirm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnConfirm.Click

        If Not BasicTask.BasicMail.CheckMail(Txtmail.Text) Then
            MessageBox.Show("Your email address is not a well-formed email address", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        BasicInfo2.Text = "Sending response to server. Please wait ..."
        BasicWait2.Start()
        Await Task.Delay(3000)

        BasicWait2.Stop()
        BasicInfo2.Text = "Your Email has been confirmed"
        BasicRegistry.CreateKey("BasicMailData", Basic.BasicHelper.PwdCrypter.CryptPwd(Txtmail.Text), Microsoft.Win32.RegistryValueKind.String)
        Await Task.Delay(3000)
        BasicInfo2.Text = "..."

    End Sub

    Private Async Sub UnlockFileToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UnlockFileToolStripMenuItem1.Click
        If Lstfiles.Items.Count = 0 Then
            Exit Sub
        End If

        If Lstfiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If Not IO.File.Exists(Lstfiles.SelectedItems(0).ToolTipText) Then
            XmlFile.RemoveEntry(Lstfiles.SelectedItems(0).ToolTipText)
            Exit Sub
        End If

        Dim Password As String = InputBox("Enter password", "Unlock")

        If String.IsNullOrWhiteSpace(Password) Then
            Exit Sub
        End If

        Dim HashPass = XmlFile.GetInfofromxml(Lstfiles.SelectedItems(0).ToolTipText, "PassData")

        If Basic.BasicHelper.PwdCrypter.CheckPwd(Password, HashPass) = False Then
            MessageBox.Show("Password incorrect. Please try again !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        BasicWait1.clearBuffer()
        BasicWait1.Start()

        Dim Path As String = Await Task.Run(Function() BasicFile.unpotectWhole_file(Lstfiles.SelectedItems(0).ToolTipText, Password))


        BasicWait1.Stop()


        If Not String.IsNullOrWhiteSpace(Path) Then
            If MessageBox.Show("File has been successfully unloced at : " & Path & vbCrLf & "Do you want open this ?", "Succeeded", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                If IO.File.Exists(Path) Then
                    Process.Start(Path)
                End If
                Return
            End If
        Else

            MessageBox.Show("Unlock failed ! You may have chosen the wrong password or the file have been removed", "Error")
        End If
    End Sub

    Private Sub RecoveryPasswordToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RecoveryPasswordToolStripMenuItem1.Click
        If Lstfiles.Items.Count = 0 Then
            Exit Sub
        End If

        If Lstfiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If IO.File.Exists(Lstfiles.SelectedItems(0).ToolTipText) Then
            Dim Recovery = XmlFile.GetInfofromxml(Lstfiles.SelectedItems(0).ToolTipText, "PassData")

            Recovery = Basic.BasicHelper.PwdCrypter.CryptPwd(Recovery)

            If Not IsNothing(Recovery) Then
                MessageBox.Show("File path : " & Lstfiles.SelectedItems(0).ToolTipText & vbCrLf & vbCrLf & " Password  :" & Recovery, "Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        MessageBox.Show("Password not found!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Private Sub RemoveFileToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveFileToolStripMenuItem1.Click
        If Lstfiles.Items.Count = 0 Then
            Exit Sub
        End If

        If Lstfiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If Not IO.File.Exists(Lstfiles.SelectedItems(0).ToolTipText) Then
            XmlFile.RemoveEntry(Lstfiles.SelectedItems(0).ToolTipText)
            Exit Sub
        End If

        Dim Password As String = InputBox("Enter password", "Remove", "")

        If (String.IsNullOrWhiteSpace(Password)) Then
            Exit Sub
        End If

        Dim HashPass = XmlFile.GetInfofromxml(Lstfiles.SelectedItems(0).ToolTipText, "PassData")


        If Basic.BasicHelper.PwdCrypter.CheckPwd(Password, HashPass) = False Then
            MessageBox.Show("Password incorrect. Please try again !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure want to delete this?", "delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            XmlFile.RemoveEntry(Lstfiles.SelectedItems(0).ToolTipText)
        End If
    End Sub

    Private Sub RefeshListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefeshListToolStripMenuItem.Click
        XmlFile.LoadXmlData()
    End Sub

    Private Sub Frmain_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized AndAlso MinimizeTry.Checked = True Then
            TrayIcon.Visible = True
            TrayIcon.BalloonTipIcon = ToolTipIcon.Info
            TrayIcon.BalloonTipText = "SyviVik"
            TrayIcon.BalloonTipTitle = "Basic File Locker"
            TrayIcon.ShowBalloonTip(1000)
            TrayIcon.Icon = Me.Icon
            TrayIcon.Text = "Basic File Locker"
            Me.ShowInTaskbar = False

        End If
    End Sub

    Private Sub ExitAppToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitAppToolStripMenuItem.Click
        TrayIcon.Visible = False
        Application.Exit()
    End Sub

    Private Sub ShowAppToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowAppToolStripMenuItem.Click
        TrayIcon.Visible = False
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub TrayIcon_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TrayIcon.MouseClick
        If WindowState = FormWindowState.Minimized AndAlso e.Button = MouseButtons.Left Then
            WindowState = FormWindowState.Normal
            TrayIcon.Visible = False
            ShowInTaskbar = True
        End If
    End Sub

    Private Sub RunStartup_CheckedChanged(ByVal sender As Object) Handles RunStartup.CheckedChanged
        BasicRegistry.RunAppStartup(RunStartup.Checked)
    End Sub

    Private Sub BtnSaveSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveSettings.Click
        BasicRegistry.SaveBasicSettings(MinimizeTry.Checked, AutoUpdate.Checked, RunStartup.Checked)
    End Sub

    Private Sub ClearListToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearListToolStripMenuItem1.Click
        If Lstfiles.Items.Count = 0 Then
            Exit Sub
        End If

        If MessageBox.Show("Are you sure want to delete this?", "delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            BasicTask.ClearList()
        End If
    End Sub

    Private Async Sub BtnRegistrationClick(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRegistration.Click

        If String.IsNullOrWhiteSpace(TxtLicenseName.Text) Then
            MessageBox.Show("Please enter your license name to proceed", "Check Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(TxtLicenseCode.Text) Then
            MessageBox.Show("Please enter your license code to proceed", "Check Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim Check As Integer = Await BasicLoginCode.Register(TxtLicenseName.Text, TxtLicenseCode.Text, TokenCheck._TOKEN)

        If Check = 0 Then
            MessageBox.Show("Register success!" & vbCrLf & "Refresh app to get req files.Thanks", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Check = 1 Then
            MessageBox.Show("Register failure" & vbCrLf & "" & vbCrLf & "Expired code !", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        MessageBox.Show("Register failure" & vbCrLf & "" & vbCrLf & "Wrong register pack", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripMenuItem.Click
        If IO.File.Exists(BasicTask.HelpFile) Then
            Process.Start(BasicTask.HelpFile)
        End If
    End Sub

    Sub SlidePanels()
        While True
            tabX -= 3
            panelX -= 2

            BasicTab.Location = New System.Drawing.Point(tabX, BasicTab.Location.Y)
            Panel1.Location = New System.Drawing.Point(panelX, Panel1.Location.Y)

            If tabX <= 0 Then
                Panel1.Visible = False
                Me.Controls.Remove(Panel1)
                Exit Sub
            End If
            System.Threading.Thread.Sleep(1)
        End While


    End Sub

    Private Async Function anim() As Task

    End Function
End Class
