<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Bloom1 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom3 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom131 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom132 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom133 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom4 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom5 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom6 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom7 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom8 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom9 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom10 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom11 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom12 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom13 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom14 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom15 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom16 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom17 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom18 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom19 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom20 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom21 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom22 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom23 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom24 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom25 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom26 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom27 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom28 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom29 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom30 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom31 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom32 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom33 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom34 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom35 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom36 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom37 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom38 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom39 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom40 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom41 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom42 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom43 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom44 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom45 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom46 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom47 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom48 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom49 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom50 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom51 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom52 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom53 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom54 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom55 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom56 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom57 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom58 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom59 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom60 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom61 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom62 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom63 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom64 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom65 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom66 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom67 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom68 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom69 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom70 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom71 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom72 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom73 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom74 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom75 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom76 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom77 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom78 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom79 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom80 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom81 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom82 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom83 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom84 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom85 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom86 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom87 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom88 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom89 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom90 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom91 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom92 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom93 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom94 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom95 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom96 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom97 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom98 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom99 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom101 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom102 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom103 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom104 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom105 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom106 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom107 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom108 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom109 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom110 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom111 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom112 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom113 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom114 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom115 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom116 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom117 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom118 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom119 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom120 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom121 As Basic.Bloom = New Basic.Bloom()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmain))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UnlockFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecoveryPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasicMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UnlockFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecoveryPasswordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefeshListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BasicMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExitAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasicTheme1 = New Basic.BasicTheme()
        Me.BasicTab = New Basic.BasicTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BasicSeparator2 = New Basic.BasicSeparator()
        Me.BasicWait1 = New Basic.BasicWait()
        Me.BasicInfo1 = New Basic.BasicInfo()
        Me.BtnUnprotectfile = New Basic.BasicButton()
        Me.BasicLabel4 = New Basic.BasicLabel()
        Me.Txtpasswordtounprotect = New Basic.BasicTextBox()
        Me.BtnSelectfiletounprotect = New Basic.BasicButton()
        Me.TxtFileToUnprotect = New Basic.BasicTextBox()
        Me.BasicLabel3 = New Basic.BasicLabel()
        Me.BtnProtect = New Basic.BasicButton()
        Me.BasicLabel2 = New Basic.BasicLabel()
        Me.BasicLabel1 = New Basic.BasicLabel()
        Me.BtnGeneratePassword = New Basic.BasicButton()
        Me.TxtPasswordToLock = New Basic.BasicTextBox()
        Me.TxtFileToLock = New Basic.BasicTextBox()
        Me.BtnSelectFile = New Basic.BasicButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Lstfiles = New System.Windows.Forms.ListView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BasicLabel7 = New Basic.BasicLabel()
        Me.BasicLabel6 = New Basic.BasicLabel()
        Me.TxtLicenseCode = New Basic.BasicTextBox()
        Me.TxtLicenseName = New Basic.BasicTextBox()
        Me.BtnRegistration = New Basic.BasicButton()
        Me.BasicInfo2 = New Basic.BasicInfo()
        Me.BasicWait2 = New Basic.BasicWait()
        Me.BtnSaveSettings = New Basic.BasicButton()
        Me.RunStartup = New Basic.BasicCheckBox()
        Me.AutoUpdate = New Basic.BasicCheckBox()
        Me.MinimizeTry = New Basic.BasicCheckBox()
        Me.BasicLabel5 = New Basic.BasicLabel()
        Me.BtnConfirm = New Basic.BasicButton()
        Me.Txtmail = New Basic.BasicTextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.BasicLabel9 = New Basic.BasicLabel()
        Me.BasicLabel8 = New Basic.BasicLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BasicInfo5 = New Basic.BasicInfo()
        Me.BasicLogo1 = New Basic.BasicLogo()
        Me.BasicInfo6 = New Basic.BasicInfo()
        Me.BasicControl2 = New Basic.BasicControl()
        Me.BasicControl1 = New Basic.BasicControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BasicWait3 = New Basic.BasicWait()
        Me.BasicInfo4 = New Basic.BasicInfo()
        Me.BtnClose = New Basic.BasicButton()
        Me.BtnLogin = New Basic.BasicButton()
        Me.BtnClearLogin = New Basic.BasicButton()
        Me.BtnRetrieve = New Basic.BasicButton()
        Me.BasicLoginCode = New Basic.BasicLogin()
        Me.BasicInfo3 = New Basic.BasicInfo()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasicMenu1.SuspendLayout()
        Me.BasicMenu2.SuspendLayout()
        Me.BasicTheme1.SuspendLayout()
        Me.BasicTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'UnlockFileToolStripMenuItem
        '
        Me.UnlockFileToolStripMenuItem.Name = "UnlockFileToolStripMenuItem"
        Me.UnlockFileToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.UnlockFileToolStripMenuItem.Text = "Unlock File"
        '
        'RemoveFileToolStripMenuItem
        '
        Me.RemoveFileToolStripMenuItem.Name = "RemoveFileToolStripMenuItem"
        Me.RemoveFileToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RemoveFileToolStripMenuItem.Text = "Remove File"
        '
        'RecoveryPasswordToolStripMenuItem
        '
        Me.RecoveryPasswordToolStripMenuItem.Name = "RecoveryPasswordToolStripMenuItem"
        Me.RecoveryPasswordToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RecoveryPasswordToolStripMenuItem.Text = "Recovery Password"
        '
        'ClearListToolStripMenuItem
        '
        Me.ClearListToolStripMenuItem.Name = "ClearListToolStripMenuItem"
        Me.ClearListToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ClearListToolStripMenuItem.Text = "Clear List"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'BasicMenu1
        '
        Me.BasicMenu1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.BasicMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnlockFileToolStripMenuItem1, Me.RecoveryPasswordToolStripMenuItem1, Me.RemoveFileToolStripMenuItem1, Me.ClearListToolStripMenuItem1, Me.RefeshListToolStripMenuItem})
        Me.BasicMenu1.Name = "BasicMenu1"
        Me.BasicMenu1.ShowImageMargin = False
        Me.BasicMenu1.Size = New System.Drawing.Size(151, 114)
        '
        'UnlockFileToolStripMenuItem1
        '
        Me.UnlockFileToolStripMenuItem1.Name = "UnlockFileToolStripMenuItem1"
        Me.UnlockFileToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.UnlockFileToolStripMenuItem1.Text = "Unlock File"
        '
        'RecoveryPasswordToolStripMenuItem1
        '
        Me.RecoveryPasswordToolStripMenuItem1.Name = "RecoveryPasswordToolStripMenuItem1"
        Me.RecoveryPasswordToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.RecoveryPasswordToolStripMenuItem1.Text = "Recovery Password"
        '
        'RemoveFileToolStripMenuItem1
        '
        Me.RemoveFileToolStripMenuItem1.Name = "RemoveFileToolStripMenuItem1"
        Me.RemoveFileToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.RemoveFileToolStripMenuItem1.Text = "Remove File"
        '
        'ClearListToolStripMenuItem1
        '
        Me.ClearListToolStripMenuItem1.Name = "ClearListToolStripMenuItem1"
        Me.ClearListToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.ClearListToolStripMenuItem1.Text = "Clear List"
        '
        'RefeshListToolStripMenuItem
        '
        Me.RefeshListToolStripMenuItem.Name = "RefeshListToolStripMenuItem"
        Me.RefeshListToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.RefeshListToolStripMenuItem.Text = "Refesh List"
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.BasicMenu2
        Me.TrayIcon.Text = "Basic File Locker"
        Me.TrayIcon.Visible = True
        '
        'BasicMenu2
        '
        Me.BasicMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowAppToolStripMenuItem, Me.ExitAppToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.BasicMenu2.Name = "BasicMenu2"
        Me.BasicMenu2.Size = New System.Drawing.Size(129, 70)
        '
        'ExitAppToolStripMenuItem
        '
        Me.ExitAppToolStripMenuItem.Name = "ExitAppToolStripMenuItem"
        Me.ExitAppToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.ExitAppToolStripMenuItem.Text = "&Exit App"
        '
        'ShowAppToolStripMenuItem
        '
        Me.ShowAppToolStripMenuItem.Name = "ShowAppToolStripMenuItem"
        Me.ShowAppToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.ShowAppToolStripMenuItem.Text = "&Show App"
        '
        'BasicTheme1
        '
        Me.BasicTheme1.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.BasicTheme1.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Bloom1.Name = "Back"
        Bloom1.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom3.Name = "Line1"
        Bloom3.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Bloom131.Name = "Line2"
        Bloom131.Value = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer))
        Bloom132.Name = "Border1"
        Bloom132.Value = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer))
        Bloom133.Name = "Border2"
        Bloom133.Value = System.Drawing.Color.Black
        Me.BasicTheme1.Colors = New Basic.Bloom() {Bloom1, Bloom3, Bloom131, Bloom132, Bloom133}
        Me.BasicTheme1.Controls.Add(Me.BasicTab)
        Me.BasicTheme1.Controls.Add(Me.BasicControl2)
        Me.BasicTheme1.Controls.Add(Me.BasicControl1)
        Me.BasicTheme1.Controls.Add(Me.Panel1)
        Me.BasicTheme1.Customization = "KSkp/xkZGf86Ojr/Ojo6/wAAAP8="
        Me.BasicTheme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BasicTheme1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.BasicTheme1.Image = Nothing
        Me.BasicTheme1.Location = New System.Drawing.Point(0, 0)
        Me.BasicTheme1.Movable = True
        Me.BasicTheme1.Name = "BasicTheme1"
        Me.BasicTheme1.NoRounding = False
        Me.BasicTheme1.Sizable = True
        Me.BasicTheme1.Size = New System.Drawing.Size(368, 447)
        Me.BasicTheme1.SmartBounds = True
        Me.BasicTheme1.TabIndex = 0
        Me.BasicTheme1.Text = "Basic File Locker"
        Me.BasicTheme1.TransparencyKey = System.Drawing.Color.Fuchsia
        '
        'BasicTab
        '
        Me.BasicTab.Controls.Add(Me.TabPage1)
        Me.BasicTab.Controls.Add(Me.TabPage2)
        Me.BasicTab.Controls.Add(Me.TabPage3)
        Me.BasicTab.Controls.Add(Me.TabPage4)
        Me.BasicTab.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.BasicTab.ItemSize = New System.Drawing.Size(0, 34)
        Me.BasicTab.Location = New System.Drawing.Point(367, 29)
        Me.BasicTab.Name = "BasicTab"
        Me.BasicTab.Padding = New System.Drawing.Point(18, 0)
        Me.BasicTab.SelectedIndex = 0
        Me.BasicTab.Size = New System.Drawing.Size(368, 418)
        Me.BasicTab.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.BasicSeparator2)
        Me.TabPage1.Controls.Add(Me.BasicWait1)
        Me.TabPage1.Controls.Add(Me.BasicInfo1)
        Me.TabPage1.Controls.Add(Me.BtnUnprotectfile)
        Me.TabPage1.Controls.Add(Me.BasicLabel4)
        Me.TabPage1.Controls.Add(Me.Txtpasswordtounprotect)
        Me.TabPage1.Controls.Add(Me.BtnSelectfiletounprotect)
        Me.TabPage1.Controls.Add(Me.TxtFileToUnprotect)
        Me.TabPage1.Controls.Add(Me.BasicLabel3)
        Me.TabPage1.Controls.Add(Me.BtnProtect)
        Me.TabPage1.Controls.Add(Me.BasicLabel2)
        Me.TabPage1.Controls.Add(Me.BasicLabel1)
        Me.TabPage1.Controls.Add(Me.BtnGeneratePassword)
        Me.TabPage1.Controls.Add(Me.TxtPasswordToLock)
        Me.TabPage1.Controls.Add(Me.TxtFileToLock)
        Me.TabPage1.Controls.Add(Me.BtnSelectFile)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(360, 376)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main"
        '
        'BasicSeparator2
        '
        Me.BasicSeparator2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.BasicSeparator2.Location = New System.Drawing.Point(18, 187)
        Me.BasicSeparator2.Name = "BasicSeparator2"
        Me.BasicSeparator2.Size = New System.Drawing.Size(325, 2)
        Me.BasicSeparator2.TabIndex = 19
        Me.BasicSeparator2.Text = "BasicSeparator2"
        '
        'BasicWait1
        '
        Me.BasicWait1.BackColor = System.Drawing.Color.Transparent
        Me.BasicWait1.Location = New System.Drawing.Point(13, 149)
        Me.BasicWait1.Name = "BasicWait1"
        Me.BasicWait1.Size = New System.Drawing.Size(161, 19)
        Me.BasicWait1.TabIndex = 18
        Me.BasicWait1.Text = "BasicWait1"
        '
        'BasicInfo1
        '
        Me.BasicInfo1.BackColor = System.Drawing.Color.Red
        Me.BasicInfo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BasicInfo1.Location = New System.Drawing.Point(3, 355)
        Me.BasicInfo1.Name = "BasicInfo1"
        Me.BasicInfo1.Size = New System.Drawing.Size(354, 18)
        Me.BasicInfo1.TabIndex = 17
        Me.BasicInfo1.Text = "Warning : add an email address"
        Me.BasicInfo1.Visible = False
        '
        'BtnUnprotectfile
        '
        Bloom4.Name = "DownGradient1"
        Bloom4.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom5.Name = "DownGradient2"
        Bloom5.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom6.Name = "NoneGradient1"
        Bloom6.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom7.Name = "NoneGradient2"
        Bloom7.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom8.Name = "Text"
        Bloom8.Value = System.Drawing.Color.White
        Bloom9.Name = "Border1"
        Bloom9.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom10.Name = "Border2"
        Bloom10.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnUnprotectfile.Colors = New Basic.Bloom() {Bloom4, Bloom5, Bloom6, Bloom7, Bloom8, Bloom9, Bloom10}
        Me.BtnUnprotectfile.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnUnprotectfile.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnUnprotectfile.Image = Nothing
        Me.BtnUnprotectfile.Location = New System.Drawing.Point(94, 317)
        Me.BtnUnprotectfile.Name = "BtnUnprotectfile"
        Me.BtnUnprotectfile.NoRounding = False
        Me.BtnUnprotectfile.Size = New System.Drawing.Size(173, 27)
        Me.BtnUnprotectfile.TabIndex = 16
        Me.BtnUnprotectfile.Text = "Unprotect file"
        Me.BtnUnprotectfile.Transparent = False
        '
        'BasicLabel4
        '
        Me.BasicLabel4.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel4.Customization = ""
        Me.BasicLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel4.Image = Nothing
        Me.BasicLabel4.Location = New System.Drawing.Point(16, 267)
        Me.BasicLabel4.Name = "BasicLabel4"
        Me.BasicLabel4.NoRounding = False
        Me.BasicLabel4.Size = New System.Drawing.Size(72, 23)
        Me.BasicLabel4.TabIndex = 15
        Me.BasicLabel4.Text = "Password:"
        Me.BasicLabel4.Transparent = False
        '
        'Txtpasswordtounprotect
        '
        Bloom11.Name = "Text"
        Bloom11.Value = System.Drawing.Color.White
        Bloom12.Name = "Back"
        Bloom12.Value = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Bloom13.Name = "Border1"
        Bloom13.Value = System.Drawing.Color.Black
        Bloom14.Name = "Border2"
        Bloom14.Value = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Txtpasswordtounprotect.Colors = New Basic.Bloom() {Bloom11, Bloom12, Bloom13, Bloom14}
        Me.Txtpasswordtounprotect.Customization = "/////wAAAP8AAAD/Wlpa/w=="
        Me.Txtpasswordtounprotect.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Txtpasswordtounprotect.Image = Nothing
        Me.Txtpasswordtounprotect.Location = New System.Drawing.Point(94, 267)
        Me.Txtpasswordtounprotect.MaxLength = 20
        Me.Txtpasswordtounprotect.Multiline = False
        Me.Txtpasswordtounprotect.Name = "Txtpasswordtounprotect"
        Me.Txtpasswordtounprotect.NoRounding = False
        Me.Txtpasswordtounprotect.ReadOnly = False
        Me.Txtpasswordtounprotect.Size = New System.Drawing.Size(194, 25)
        Me.Txtpasswordtounprotect.TabIndex = 14
        Me.Txtpasswordtounprotect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtpasswordtounprotect.Transparent = False
        Me.Txtpasswordtounprotect.UseSystemPasswordChar = False
        '
        'BtnSelectfiletounprotect
        '
        Bloom15.Name = "DownGradient1"
        Bloom15.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom16.Name = "DownGradient2"
        Bloom16.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom17.Name = "NoneGradient1"
        Bloom17.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom18.Name = "NoneGradient2"
        Bloom18.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom19.Name = "Text"
        Bloom19.Value = System.Drawing.Color.White
        Bloom20.Name = "Border1"
        Bloom20.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom21.Name = "Border2"
        Bloom21.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnSelectfiletounprotect.Colors = New Basic.Bloom() {Bloom15, Bloom16, Bloom17, Bloom18, Bloom19, Bloom20, Bloom21}
        Me.BtnSelectfiletounprotect.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnSelectfiletounprotect.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnSelectfiletounprotect.Image = Nothing
        Me.BtnSelectfiletounprotect.Location = New System.Drawing.Point(294, 234)
        Me.BtnSelectfiletounprotect.Name = "BtnSelectfiletounprotect"
        Me.BtnSelectfiletounprotect.NoRounding = False
        Me.BtnSelectfiletounprotect.Size = New System.Drawing.Size(60, 25)
        Me.BtnSelectfiletounprotect.TabIndex = 13
        Me.BtnSelectfiletounprotect.Text = "..."
        Me.BtnSelectfiletounprotect.Transparent = False
        '
        'TxtFileToUnprotect
        '
        Bloom22.Name = "Text"
        Bloom22.Value = System.Drawing.Color.White
        Bloom23.Name = "Back"
        Bloom23.Value = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Bloom24.Name = "Border1"
        Bloom24.Value = System.Drawing.Color.Black
        Bloom25.Name = "Border2"
        Bloom25.Value = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.TxtFileToUnprotect.Colors = New Basic.Bloom() {Bloom22, Bloom23, Bloom24, Bloom25}
        Me.TxtFileToUnprotect.Customization = "/////wAAAP8AAAD/Wlpa/w=="
        Me.TxtFileToUnprotect.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TxtFileToUnprotect.Image = Nothing
        Me.TxtFileToUnprotect.Location = New System.Drawing.Point(16, 236)
        Me.TxtFileToUnprotect.MaxLength = 32767
        Me.TxtFileToUnprotect.Multiline = False
        Me.TxtFileToUnprotect.Name = "TxtFileToUnprotect"
        Me.TxtFileToUnprotect.NoRounding = False
        Me.TxtFileToUnprotect.ReadOnly = True
        Me.TxtFileToUnprotect.Size = New System.Drawing.Size(272, 25)
        Me.TxtFileToUnprotect.TabIndex = 12
        Me.TxtFileToUnprotect.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtFileToUnprotect.Transparent = False
        Me.TxtFileToUnprotect.UseSystemPasswordChar = False
        '
        'BasicLabel3
        '
        Me.BasicLabel3.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel3.Customization = ""
        Me.BasicLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel3.Image = Nothing
        Me.BasicLabel3.Location = New System.Drawing.Point(6, 208)
        Me.BasicLabel3.Name = "BasicLabel3"
        Me.BasicLabel3.NoRounding = False
        Me.BasicLabel3.Size = New System.Drawing.Size(301, 20)
        Me.BasicLabel3.TabIndex = 11
        Me.BasicLabel3.Text = "Select the file that you want to unprotect | *.BFK"
        Me.BasicLabel3.Transparent = False
        '
        'BtnProtect
        '
        Bloom26.Name = "DownGradient1"
        Bloom26.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom27.Name = "DownGradient2"
        Bloom27.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom28.Name = "NoneGradient1"
        Bloom28.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom29.Name = "NoneGradient2"
        Bloom29.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom30.Name = "Text"
        Bloom30.Value = System.Drawing.Color.White
        Bloom31.Name = "Border1"
        Bloom31.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom32.Name = "Border2"
        Bloom32.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnProtect.Colors = New Basic.Bloom() {Bloom26, Bloom27, Bloom28, Bloom29, Bloom30, Bloom31, Bloom32}
        Me.BtnProtect.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnProtect.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnProtect.Image = Nothing
        Me.BtnProtect.Location = New System.Drawing.Point(94, 116)
        Me.BtnProtect.Name = "BtnProtect"
        Me.BtnProtect.NoRounding = False
        Me.BtnProtect.Size = New System.Drawing.Size(173, 27)
        Me.BtnProtect.TabIndex = 10
        Me.BtnProtect.Text = "Protect file"
        Me.BtnProtect.Transparent = False
        '
        'BasicLabel2
        '
        Me.BasicLabel2.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel2.Customization = ""
        Me.BasicLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel2.Image = Nothing
        Me.BasicLabel2.Location = New System.Drawing.Point(16, 72)
        Me.BasicLabel2.Name = "BasicLabel2"
        Me.BasicLabel2.NoRounding = False
        Me.BasicLabel2.Size = New System.Drawing.Size(72, 23)
        Me.BasicLabel2.TabIndex = 9
        Me.BasicLabel2.Text = "Password:"
        Me.BasicLabel2.Transparent = False
        '
        'BasicLabel1
        '
        Me.BasicLabel1.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel1.Customization = ""
        Me.BasicLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel1.Image = Nothing
        Me.BasicLabel1.Location = New System.Drawing.Point(6, 12)
        Me.BasicLabel1.Name = "BasicLabel1"
        Me.BasicLabel1.NoRounding = False
        Me.BasicLabel1.Size = New System.Drawing.Size(241, 23)
        Me.BasicLabel1.TabIndex = 8
        Me.BasicLabel1.Text = "Select the file that you want to protect"
        Me.BasicLabel1.Transparent = False
        '
        'BtnGeneratePassword
        '
        Bloom33.Name = "DownGradient1"
        Bloom33.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom34.Name = "DownGradient2"
        Bloom34.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom35.Name = "NoneGradient1"
        Bloom35.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom36.Name = "NoneGradient2"
        Bloom36.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom37.Name = "Text"
        Bloom37.Value = System.Drawing.Color.White
        Bloom38.Name = "Border1"
        Bloom38.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom39.Name = "Border2"
        Bloom39.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnGeneratePassword.Colors = New Basic.Bloom() {Bloom33, Bloom34, Bloom35, Bloom36, Bloom37, Bloom38, Bloom39}
        Me.BtnGeneratePassword.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnGeneratePassword.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnGeneratePassword.Image = Nothing
        Me.BtnGeneratePassword.Location = New System.Drawing.Point(294, 72)
        Me.BtnGeneratePassword.Name = "BtnGeneratePassword"
        Me.BtnGeneratePassword.NoRounding = False
        Me.BtnGeneratePassword.Size = New System.Drawing.Size(60, 25)
        Me.BtnGeneratePassword.TabIndex = 7
        Me.BtnGeneratePassword.Text = "Generate"
        Me.BtnGeneratePassword.Transparent = False
        '
        'TxtPasswordToLock
        '
        Bloom40.Name = "Text"
        Bloom40.Value = System.Drawing.Color.White
        Bloom41.Name = "Back"
        Bloom41.Value = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Bloom42.Name = "Border1"
        Bloom42.Value = System.Drawing.Color.Black
        Bloom43.Name = "Border2"
        Bloom43.Value = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.TxtPasswordToLock.Colors = New Basic.Bloom() {Bloom40, Bloom41, Bloom42, Bloom43}
        Me.TxtPasswordToLock.Customization = "/////wAAAP8AAAD/Wlpa/w=="
        Me.TxtPasswordToLock.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TxtPasswordToLock.Image = Nothing
        Me.TxtPasswordToLock.Location = New System.Drawing.Point(94, 72)
        Me.TxtPasswordToLock.MaxLength = 20
        Me.TxtPasswordToLock.Multiline = False
        Me.TxtPasswordToLock.Name = "TxtPasswordToLock"
        Me.TxtPasswordToLock.NoRounding = False
        Me.TxtPasswordToLock.ReadOnly = False
        Me.TxtPasswordToLock.Size = New System.Drawing.Size(194, 25)
        Me.TxtPasswordToLock.TabIndex = 6
        Me.TxtPasswordToLock.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtPasswordToLock.Transparent = False
        Me.TxtPasswordToLock.UseSystemPasswordChar = False
        '
        'TxtFileToLock
        '
        Bloom44.Name = "Text"
        Bloom44.Value = System.Drawing.Color.White
        Bloom45.Name = "Back"
        Bloom45.Value = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Bloom46.Name = "Border1"
        Bloom46.Value = System.Drawing.Color.Black
        Bloom47.Name = "Border2"
        Bloom47.Value = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.TxtFileToLock.Colors = New Basic.Bloom() {Bloom44, Bloom45, Bloom46, Bloom47}
        Me.TxtFileToLock.Customization = "/////wAAAP8AAAD/Wlpa/w=="
        Me.TxtFileToLock.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TxtFileToLock.Image = Nothing
        Me.TxtFileToLock.Location = New System.Drawing.Point(16, 41)
        Me.TxtFileToLock.MaxLength = 32767
        Me.TxtFileToLock.Multiline = False
        Me.TxtFileToLock.Name = "TxtFileToLock"
        Me.TxtFileToLock.NoRounding = False
        Me.TxtFileToLock.ReadOnly = True
        Me.TxtFileToLock.Size = New System.Drawing.Size(272, 25)
        Me.TxtFileToLock.TabIndex = 5
        Me.TxtFileToLock.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtFileToLock.Transparent = False
        Me.TxtFileToLock.UseSystemPasswordChar = False
        '
        'BtnSelectFile
        '
        Bloom48.Name = "DownGradient1"
        Bloom48.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom49.Name = "DownGradient2"
        Bloom49.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom50.Name = "NoneGradient1"
        Bloom50.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom51.Name = "NoneGradient2"
        Bloom51.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom52.Name = "Text"
        Bloom52.Value = System.Drawing.Color.White
        Bloom53.Name = "Border1"
        Bloom53.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom54.Name = "Border2"
        Bloom54.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnSelectFile.Colors = New Basic.Bloom() {Bloom48, Bloom49, Bloom50, Bloom51, Bloom52, Bloom53, Bloom54}
        Me.BtnSelectFile.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnSelectFile.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnSelectFile.Image = Nothing
        Me.BtnSelectFile.Location = New System.Drawing.Point(294, 40)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.NoRounding = False
        Me.BtnSelectFile.Size = New System.Drawing.Size(60, 25)
        Me.BtnSelectFile.TabIndex = 4
        Me.BtnSelectFile.Text = "..."
        Me.BtnSelectFile.Transparent = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Lstfiles)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(360, 376)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Files"
        '
        'Lstfiles
        '
        Me.Lstfiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Lstfiles.ContextMenuStrip = Me.BasicMenu1
        Me.Lstfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lstfiles.ForeColor = System.Drawing.Color.White
        Me.Lstfiles.LargeImageList = Me.ImageList1
        Me.Lstfiles.Location = New System.Drawing.Point(3, 3)
        Me.Lstfiles.MultiSelect = False
        Me.Lstfiles.Name = "Lstfiles"
        Me.Lstfiles.ShowItemToolTips = True
        Me.Lstfiles.Size = New System.Drawing.Size(354, 370)
        Me.Lstfiles.TabIndex = 0
        Me.Lstfiles.UseCompatibleStateImageBehavior = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.BasicLabel7)
        Me.TabPage3.Controls.Add(Me.BasicLabel6)
        Me.TabPage3.Controls.Add(Me.TxtLicenseCode)
        Me.TabPage3.Controls.Add(Me.TxtLicenseName)
        Me.TabPage3.Controls.Add(Me.BtnRegistration)
        Me.TabPage3.Controls.Add(Me.BasicInfo2)
        Me.TabPage3.Controls.Add(Me.BasicWait2)
        Me.TabPage3.Controls.Add(Me.BtnSaveSettings)
        Me.TabPage3.Controls.Add(Me.RunStartup)
        Me.TabPage3.Controls.Add(Me.AutoUpdate)
        Me.TabPage3.Controls.Add(Me.MinimizeTry)
        Me.TabPage3.Controls.Add(Me.BasicLabel5)
        Me.TabPage3.Controls.Add(Me.BtnConfirm)
        Me.TabPage3.Controls.Add(Me.Txtmail)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(360, 376)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Settings"
        '
        'BasicLabel7
        '
        Me.BasicLabel7.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel7.Customization = ""
        Me.BasicLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel7.Image = Nothing
        Me.BasicLabel7.Location = New System.Drawing.Point(11, 261)
        Me.BasicLabel7.Name = "BasicLabel7"
        Me.BasicLabel7.NoRounding = False
        Me.BasicLabel7.Size = New System.Drawing.Size(93, 23)
        Me.BasicLabel7.TabIndex = 33
        Me.BasicLabel7.Text = "License Code :"
        Me.BasicLabel7.Transparent = False
        '
        'BasicLabel6
        '
        Me.BasicLabel6.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel6.Customization = ""
        Me.BasicLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel6.Image = Nothing
        Me.BasicLabel6.Location = New System.Drawing.Point(11, 230)
        Me.BasicLabel6.Name = "BasicLabel6"
        Me.BasicLabel6.NoRounding = False
        Me.BasicLabel6.Size = New System.Drawing.Size(93, 23)
        Me.BasicLabel6.TabIndex = 32
        Me.BasicLabel6.Text = "License Name :"
        Me.BasicLabel6.Transparent = False
        '
        'TxtLicenseCode
        '
        Bloom55.Name = "Text"
        Bloom55.Value = System.Drawing.Color.White
        Bloom56.Name = "Back"
        Bloom56.Value = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Bloom57.Name = "Border1"
        Bloom57.Value = System.Drawing.Color.Black
        Bloom58.Name = "Border2"
        Bloom58.Value = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.TxtLicenseCode.Colors = New Basic.Bloom() {Bloom55, Bloom56, Bloom57, Bloom58}
        Me.TxtLicenseCode.Customization = "/////wAAAP8AAAD/Wlpa/w=="
        Me.TxtLicenseCode.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TxtLicenseCode.Image = Nothing
        Me.TxtLicenseCode.Location = New System.Drawing.Point(110, 259)
        Me.TxtLicenseCode.MaxLength = 32767
        Me.TxtLicenseCode.Multiline = False
        Me.TxtLicenseCode.Name = "TxtLicenseCode"
        Me.TxtLicenseCode.NoRounding = False
        Me.TxtLicenseCode.ReadOnly = False
        Me.TxtLicenseCode.Size = New System.Drawing.Size(242, 25)
        Me.TxtLicenseCode.TabIndex = 31
        Me.TxtLicenseCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtLicenseCode.Transparent = False
        Me.TxtLicenseCode.UseSystemPasswordChar = False
        '
        'TxtLicenseName
        '
        Bloom59.Name = "Text"
        Bloom59.Value = System.Drawing.Color.White
        Bloom60.Name = "Back"
        Bloom60.Value = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Bloom61.Name = "Border1"
        Bloom61.Value = System.Drawing.Color.Black
        Bloom62.Name = "Border2"
        Bloom62.Value = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.TxtLicenseName.Colors = New Basic.Bloom() {Bloom59, Bloom60, Bloom61, Bloom62}
        Me.TxtLicenseName.Customization = "/////wAAAP8AAAD/Wlpa/w=="
        Me.TxtLicenseName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TxtLicenseName.Image = Nothing
        Me.TxtLicenseName.Location = New System.Drawing.Point(110, 228)
        Me.TxtLicenseName.MaxLength = 32767
        Me.TxtLicenseName.Multiline = False
        Me.TxtLicenseName.Name = "TxtLicenseName"
        Me.TxtLicenseName.NoRounding = False
        Me.TxtLicenseName.ReadOnly = False
        Me.TxtLicenseName.Size = New System.Drawing.Size(242, 25)
        Me.TxtLicenseName.TabIndex = 30
        Me.TxtLicenseName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtLicenseName.Transparent = False
        Me.TxtLicenseName.UseSystemPasswordChar = False
        '
        'BtnRegistration
        '
        Bloom63.Name = "DownGradient1"
        Bloom63.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom64.Name = "DownGradient2"
        Bloom64.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom65.Name = "NoneGradient1"
        Bloom65.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom66.Name = "NoneGradient2"
        Bloom66.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom67.Name = "Text"
        Bloom67.Value = System.Drawing.Color.White
        Bloom68.Name = "Border1"
        Bloom68.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom69.Name = "Border2"
        Bloom69.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnRegistration.Colors = New Basic.Bloom() {Bloom63, Bloom64, Bloom65, Bloom66, Bloom67, Bloom68, Bloom69}
        Me.BtnRegistration.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnRegistration.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnRegistration.Image = Nothing
        Me.BtnRegistration.Location = New System.Drawing.Point(252, 290)
        Me.BtnRegistration.Name = "BtnRegistration"
        Me.BtnRegistration.NoRounding = False
        Me.BtnRegistration.Size = New System.Drawing.Size(99, 33)
        Me.BtnRegistration.TabIndex = 29
        Me.BtnRegistration.Text = "Register"
        Me.BtnRegistration.Transparent = False
        '
        'BasicInfo2
        '
        Me.BasicInfo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.BasicInfo2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BasicInfo2.Location = New System.Drawing.Point(3, 351)
        Me.BasicInfo2.Name = "BasicInfo2"
        Me.BasicInfo2.Size = New System.Drawing.Size(354, 22)
        Me.BasicInfo2.TabIndex = 20
        Me.BasicInfo2.Text = "..."
        '
        'BasicWait2
        '
        Me.BasicWait2.BackColor = System.Drawing.Color.Transparent
        Me.BasicWait2.Location = New System.Drawing.Point(6, 68)
        Me.BasicWait2.Name = "BasicWait2"
        Me.BasicWait2.Size = New System.Drawing.Size(155, 17)
        Me.BasicWait2.TabIndex = 9
        Me.BasicWait2.Text = "BasicWait2"
        '
        'BtnSaveSettings
        '
        Bloom70.Name = "DownGradient1"
        Bloom70.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom71.Name = "DownGradient2"
        Bloom71.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom72.Name = "NoneGradient1"
        Bloom72.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom73.Name = "NoneGradient2"
        Bloom73.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom74.Name = "Text"
        Bloom74.Value = System.Drawing.Color.White
        Bloom75.Name = "Border1"
        Bloom75.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom76.Name = "Border2"
        Bloom76.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnSaveSettings.Colors = New Basic.Bloom() {Bloom70, Bloom71, Bloom72, Bloom73, Bloom74, Bloom75, Bloom76}
        Me.BtnSaveSettings.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnSaveSettings.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnSaveSettings.Image = Nothing
        Me.BtnSaveSettings.Location = New System.Drawing.Point(110, 292)
        Me.BtnSaveSettings.Name = "BtnSaveSettings"
        Me.BtnSaveSettings.NoRounding = False
        Me.BtnSaveSettings.Size = New System.Drawing.Size(136, 31)
        Me.BtnSaveSettings.TabIndex = 7
        Me.BtnSaveSettings.Text = "Save Settings"
        Me.BtnSaveSettings.Transparent = False
        '
        'RunStartup
        '
        Me.RunStartup.Checked = False
        Bloom77.Name = "Text"
        Bloom77.Value = System.Drawing.Color.Black
        Me.RunStartup.Colors = New Basic.Bloom() {Bloom77}
        Me.RunStartup.Customization = "AAAA/w=="
        Me.RunStartup.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RunStartup.Image = Nothing
        Me.RunStartup.Location = New System.Drawing.Point(21, 173)
        Me.RunStartup.Name = "RunStartup"
        Me.RunStartup.NoRounding = False
        Me.RunStartup.Size = New System.Drawing.Size(177, 19)
        Me.RunStartup.TabIndex = 6
        Me.RunStartup.Text = "Run at startup"
        Me.RunStartup.Transparent = False
        '
        'AutoUpdate
        '
        Me.AutoUpdate.Checked = True
        Bloom78.Name = "Text"
        Bloom78.Value = System.Drawing.Color.Black
        Me.AutoUpdate.Colors = New Basic.Bloom() {Bloom78}
        Me.AutoUpdate.Customization = "AAAA/w=="
        Me.AutoUpdate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.AutoUpdate.Image = Nothing
        Me.AutoUpdate.Location = New System.Drawing.Point(21, 138)
        Me.AutoUpdate.Name = "AutoUpdate"
        Me.AutoUpdate.NoRounding = False
        Me.AutoUpdate.Size = New System.Drawing.Size(177, 19)
        Me.AutoUpdate.TabIndex = 4
        Me.AutoUpdate.Text = "Auto check for update"
        Me.AutoUpdate.Transparent = False
        '
        'MinimizeTry
        '
        Me.MinimizeTry.Checked = True
        Bloom79.Name = "Text"
        Bloom79.Value = System.Drawing.Color.Black
        Me.MinimizeTry.Colors = New Basic.Bloom() {Bloom79}
        Me.MinimizeTry.Customization = "AAAA/w=="
        Me.MinimizeTry.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.MinimizeTry.Image = Nothing
        Me.MinimizeTry.Location = New System.Drawing.Point(21, 98)
        Me.MinimizeTry.Name = "MinimizeTry"
        Me.MinimizeTry.NoRounding = False
        Me.MinimizeTry.Size = New System.Drawing.Size(177, 19)
        Me.MinimizeTry.TabIndex = 3
        Me.MinimizeTry.Text = "Minimize to system tray"
        Me.MinimizeTry.Transparent = False
        '
        'BasicLabel5
        '
        Me.BasicLabel5.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel5.Customization = ""
        Me.BasicLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel5.Image = Nothing
        Me.BasicLabel5.Location = New System.Drawing.Point(6, 8)
        Me.BasicLabel5.Name = "BasicLabel5"
        Me.BasicLabel5.NoRounding = False
        Me.BasicLabel5.Size = New System.Drawing.Size(164, 23)
        Me.BasicLabel5.TabIndex = 2
        Me.BasicLabel5.Text = "Enter your email address :"
        Me.BasicLabel5.Transparent = False
        '
        'BtnConfirm
        '
        Bloom80.Name = "DownGradient1"
        Bloom80.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom81.Name = "DownGradient2"
        Bloom81.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom82.Name = "NoneGradient1"
        Bloom82.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom83.Name = "NoneGradient2"
        Bloom83.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom84.Name = "Text"
        Bloom84.Value = System.Drawing.Color.White
        Bloom85.Name = "Border1"
        Bloom85.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom86.Name = "Border2"
        Bloom86.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnConfirm.Colors = New Basic.Bloom() {Bloom80, Bloom81, Bloom82, Bloom83, Bloom84, Bloom85, Bloom86}
        Me.BtnConfirm.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnConfirm.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnConfirm.Image = Nothing
        Me.BtnConfirm.Location = New System.Drawing.Point(243, 37)
        Me.BtnConfirm.Name = "BtnConfirm"
        Me.BtnConfirm.NoRounding = False
        Me.BtnConfirm.Size = New System.Drawing.Size(108, 25)
        Me.BtnConfirm.TabIndex = 1
        Me.BtnConfirm.Text = "Confirm email"
        Me.BtnConfirm.Transparent = False
        '
        'Txtmail
        '
        Bloom87.Name = "Text"
        Bloom87.Value = System.Drawing.Color.White
        Bloom88.Name = "Back"
        Bloom88.Value = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Bloom89.Name = "Border1"
        Bloom89.Value = System.Drawing.Color.Black
        Bloom90.Name = "Border2"
        Bloom90.Value = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Txtmail.Colors = New Basic.Bloom() {Bloom87, Bloom88, Bloom89, Bloom90}
        Me.Txtmail.Customization = "/////wAAAP8AAAD/Wlpa/w=="
        Me.Txtmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Txtmail.Image = Nothing
        Me.Txtmail.Location = New System.Drawing.Point(6, 37)
        Me.Txtmail.MaxLength = 32767
        Me.Txtmail.Multiline = False
        Me.Txtmail.Name = "Txtmail"
        Me.Txtmail.NoRounding = False
        Me.Txtmail.ReadOnly = False
        Me.Txtmail.Size = New System.Drawing.Size(231, 25)
        Me.Txtmail.TabIndex = 0
        Me.Txtmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Txtmail.Transparent = False
        Me.Txtmail.UseSystemPasswordChar = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.BasicLabel9)
        Me.TabPage4.Controls.Add(Me.BasicLabel8)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.BasicInfo5)
        Me.TabPage4.Controls.Add(Me.BasicLogo1)
        Me.TabPage4.Controls.Add(Me.BasicInfo6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(360, 376)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "About"
        '
        'BasicLabel9
        '
        Me.BasicLabel9.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel9.Customization = ""
        Me.BasicLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel9.Image = Nothing
        Me.BasicLabel9.Location = New System.Drawing.Point(82, 229)
        Me.BasicLabel9.Name = "BasicLabel9"
        Me.BasicLabel9.NoRounding = False
        Me.BasicLabel9.Size = New System.Drawing.Size(198, 23)
        Me.BasicLabel9.TabIndex = 34
        Me.BasicLabel9.Text = "Website : http://Syvivik.info"
        Me.BasicLabel9.Transparent = False
        '
        'BasicLabel8
        '
        Me.BasicLabel8.Colors = New Basic.Bloom(-1) {}
        Me.BasicLabel8.Customization = ""
        Me.BasicLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BasicLabel8.Image = Nothing
        Me.BasicLabel8.Location = New System.Drawing.Point(78, 185)
        Me.BasicLabel8.Name = "BasicLabel8"
        Me.BasicLabel8.NoRounding = False
        Me.BasicLabel8.Size = New System.Drawing.Size(202, 23)
        Me.BasicLabel8.TabIndex = 33
        Me.BasicLabel8.Text = "Email : Support@syvivik.info"
        Me.BasicLabel8.Transparent = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(331, 51)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "File Locker is a simple and easy-to-use application that " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "allows you to pr" & _
    "otect your confidential files from " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unauthorized access."
        '
        'BasicInfo5
        '
        Me.BasicInfo5.BackColor = System.Drawing.Color.Red
        Me.BasicInfo5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BasicInfo5.Location = New System.Drawing.Point(3, 351)
        Me.BasicInfo5.Name = "BasicInfo5"
        Me.BasicInfo5.Size = New System.Drawing.Size(354, 22)
        Me.BasicInfo5.TabIndex = 8
        Me.BasicInfo5.Text = "Not Registered : You can protect 3 files"
        '
        'BasicLogo1
        '
        Me.BasicLogo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.BasicLogo1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BasicLogo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BasicLogo1.Location = New System.Drawing.Point(82, 298)
        Me.BasicLogo1.Name = "BasicLogo1"
        Me.BasicLogo1.Size = New System.Drawing.Size(195, 30)
        Me.BasicLogo1.TabIndex = 31
        Me.BasicLogo1.Text = "BriteNex Company"
        '
        'BasicInfo6
        '
        Me.BasicInfo6.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.BasicInfo6.Font = New System.Drawing.Font("Palatino Linotype", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BasicInfo6.Location = New System.Drawing.Point(52, 21)
        Me.BasicInfo6.Name = "BasicInfo6"
        Me.BasicInfo6.Size = New System.Drawing.Size(256, 39)
        Me.BasicInfo6.TabIndex = 30
        Me.BasicInfo6.Text = "Basic File Locker v 1.0.0.0"
        '
        'BasicControl2
        '
        Bloom91.Name = "Text"
        Bloom91.Value = System.Drawing.Color.White
        Me.BasicControl2.Colors = New Basic.Bloom() {Bloom91}
        Me.BasicControl2.Customization = "/////w=="
        Me.BasicControl2.Font = New System.Drawing.Font("Marlett", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BasicControl2.Image = Nothing
        Me.BasicControl2.Location = New System.Drawing.Point(321, 7)
        Me.BasicControl2.Name = "BasicControl2"
        Me.BasicControl2.NoRounding = False
        Me.BasicControl2.Size = New System.Drawing.Size(16, 16)
        Me.BasicControl2.TabIndex = 4
        Me.BasicControl2.Text = "0"
        Me.BasicControl2.Transparent = False
        '
        'BasicControl1
        '
        Bloom92.Name = "Text"
        Bloom92.Value = System.Drawing.Color.White
        Me.BasicControl1.Colors = New Basic.Bloom() {Bloom92}
        Me.BasicControl1.Customization = "/////w=="
        Me.BasicControl1.Font = New System.Drawing.Font("Marlett", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BasicControl1.Image = Nothing
        Me.BasicControl1.Location = New System.Drawing.Point(343, 7)
        Me.BasicControl1.Name = "BasicControl1"
        Me.BasicControl1.NoRounding = False
        Me.BasicControl1.Size = New System.Drawing.Size(16, 16)
        Me.BasicControl1.TabIndex = 3
        Me.BasicControl1.Text = "r"
        Me.BasicControl1.Transparent = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BasicWait3)
        Me.Panel1.Controls.Add(Me.BasicInfo4)
        Me.Panel1.Controls.Add(Me.BtnClose)
        Me.Panel1.Controls.Add(Me.BtnLogin)
        Me.Panel1.Controls.Add(Me.BtnClearLogin)
        Me.Panel1.Controls.Add(Me.BtnRetrieve)
        Me.Panel1.Controls.Add(Me.BasicLoginCode)
        Me.Panel1.Controls.Add(Me.BasicInfo3)
        Me.Panel1.Location = New System.Drawing.Point(0, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 418)
        Me.Panel1.TabIndex = 2
        '
        'BasicWait3
        '
        Me.BasicWait3.BackColor = System.Drawing.Color.Transparent
        Me.BasicWait3.Location = New System.Drawing.Point(30, 336)
        Me.BasicWait3.Name = "BasicWait3"
        Me.BasicWait3.Size = New System.Drawing.Size(274, 13)
        Me.BasicWait3.TabIndex = 7
        Me.BasicWait3.Text = "BasicWait3"
        '
        'BasicInfo4
        '
        Me.BasicInfo4.BackColor = System.Drawing.Color.Red
        Me.BasicInfo4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BasicInfo4.Location = New System.Drawing.Point(0, 396)
        Me.BasicInfo4.Name = "BasicInfo4"
        Me.BasicInfo4.Size = New System.Drawing.Size(368, 22)
        Me.BasicInfo4.TabIndex = 6
        Me.BasicInfo4.Text = "..."
        '
        'BtnClose
        '
        Bloom93.Name = "DownGradient1"
        Bloom93.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom94.Name = "DownGradient2"
        Bloom94.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom95.Name = "NoneGradient1"
        Bloom95.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom96.Name = "NoneGradient2"
        Bloom96.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom97.Name = "Text"
        Bloom97.Value = System.Drawing.Color.White
        Bloom98.Name = "Border1"
        Bloom98.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom99.Name = "Border2"
        Bloom99.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnClose.Colors = New Basic.Bloom() {Bloom93, Bloom94, Bloom95, Bloom96, Bloom97, Bloom98, Bloom99}
        Me.BtnClose.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnClose.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnClose.Image = Nothing
        Me.BtnClose.Location = New System.Drawing.Point(284, 355)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.NoRounding = False
        Me.BtnClose.Size = New System.Drawing.Size(70, 36)
        Me.BtnClose.TabIndex = 5
        Me.BtnClose.Text = "Exit"
        Me.BtnClose.Transparent = False
        '
        'BtnLogin
        '
        Bloom101.Name = "DownGradient1"
        Bloom101.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom102.Name = "DownGradient2"
        Bloom102.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom103.Name = "NoneGradient1"
        Bloom103.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom104.Name = "NoneGradient2"
        Bloom104.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom105.Name = "Text"
        Bloom105.Value = System.Drawing.Color.White
        Bloom106.Name = "Border1"
        Bloom106.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom107.Name = "Border2"
        Bloom107.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnLogin.Colors = New Basic.Bloom() {Bloom101, Bloom102, Bloom103, Bloom104, Bloom105, Bloom106, Bloom107}
        Me.BtnLogin.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnLogin.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnLogin.Image = Nothing
        Me.BtnLogin.Location = New System.Drawing.Point(212, 355)
        Me.BtnLogin.Name = "BtnLogin"
        Me.BtnLogin.NoRounding = False
        Me.BtnLogin.Size = New System.Drawing.Size(70, 36)
        Me.BtnLogin.TabIndex = 4
        Me.BtnLogin.Text = "Login"
        Me.BtnLogin.Transparent = False
        '
        'BtnClearLogin
        '
        Bloom108.Name = "DownGradient1"
        Bloom108.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom109.Name = "DownGradient2"
        Bloom109.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom110.Name = "NoneGradient1"
        Bloom110.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom111.Name = "NoneGradient2"
        Bloom111.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom112.Name = "Text"
        Bloom112.Value = System.Drawing.Color.White
        Bloom113.Name = "Border1"
        Bloom113.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom114.Name = "Border2"
        Bloom114.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnClearLogin.Colors = New Basic.Bloom() {Bloom108, Bloom109, Bloom110, Bloom111, Bloom112, Bloom113, Bloom114}
        Me.BtnClearLogin.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnClearLogin.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnClearLogin.Image = Nothing
        Me.BtnClearLogin.Location = New System.Drawing.Point(139, 355)
        Me.BtnClearLogin.Name = "BtnClearLogin"
        Me.BtnClearLogin.NoRounding = False
        Me.BtnClearLogin.Size = New System.Drawing.Size(70, 36)
        Me.BtnClearLogin.TabIndex = 3
        Me.BtnClearLogin.Text = "Clear"
        Me.BtnClearLogin.Transparent = False
        '
        'BtnRetrieve
        '
        Bloom115.Name = "DownGradient1"
        Bloom115.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom116.Name = "DownGradient2"
        Bloom116.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom117.Name = "NoneGradient1"
        Bloom117.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom118.Name = "NoneGradient2"
        Bloom118.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom119.Name = "Text"
        Bloom119.Value = System.Drawing.Color.White
        Bloom120.Name = "Border1"
        Bloom120.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom121.Name = "Border2"
        Bloom121.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnRetrieve.Colors = New Basic.Bloom() {Bloom115, Bloom116, Bloom117, Bloom118, Bloom119, Bloom120, Bloom121}
        Me.BtnRetrieve.Customization = "KSxz/iJeU/3mPkB/HKcn//////////0ZAVkN/n=="
        Me.BtnRetrieve.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnRetrieve.Image = Nothing
        Me.BtnRetrieve.Location = New System.Drawing.Point(3, 355)
        Me.BtnRetrieve.Name = "BtnRetrieve"
        Me.BtnRetrieve.NoRounding = False
        Me.BtnRetrieve.Size = New System.Drawing.Size(135, 36)
        Me.BtnRetrieve.TabIndex = 2
        Me.BtnRetrieve.Text = "Retrieve Login Code"
        Me.BtnRetrieve.Transparent = False
        '
        'BasicLoginCode
        '
        Me.BasicLoginCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.BasicLoginCode.Location = New System.Drawing.Point(30, 34)
        Me.BasicLoginCode.Name = "BasicLoginCode"
        Me.BasicLoginCode.Size = New System.Drawing.Size(301, 301)
        Me.BasicLoginCode.Success = False
        Me.BasicLoginCode.TabIndex = 0
        Me.BasicLoginCode.Text = "BasicLogin1"
        '
        'BasicInfo3
        '
        Me.BasicInfo3.BackColor = System.Drawing.Color.Red
        Me.BasicInfo3.Dock = System.Windows.Forms.DockStyle.Top
        Me.BasicInfo3.Location = New System.Drawing.Point(0, 0)
        Me.BasicInfo3.Name = "BasicInfo3"
        Me.BasicInfo3.Size = New System.Drawing.Size(368, 22)
        Me.BasicInfo3.TabIndex = 1
        Me.BasicInfo3.Text = "Not Registered : You can protect 3 files"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'Frmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 447)
        Me.Controls.Add(Me.BasicTheme1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frmain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Basic File Locker"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.BasicMenu1.ResumeLayout(False)
        Me.BasicMenu2.ResumeLayout(False)
        Me.BasicTheme1.ResumeLayout(False)
        Me.BasicTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BasicTheme1 As Basic.BasicTheme
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As Basic.BasicButton
    Friend WithEvents BtnLogin As Basic.BasicButton
    Friend WithEvents BtnClearLogin As Basic.BasicButton
    Friend WithEvents BtnRetrieve As Basic.BasicButton
    Friend WithEvents BasicLoginCode As Basic.BasicLogin
    Friend WithEvents BasicInfo3 As Basic.BasicInfo
    Friend WithEvents BasicInfo4 As Basic.BasicInfo
    Friend WithEvents BasicControl2 As Basic.BasicControl
    Friend WithEvents BasicControl1 As Basic.BasicControl
    Friend WithEvents BasicTab As Basic.BasicTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents BasicSeparator2 As Basic.BasicSeparator
    Friend WithEvents BasicWait1 As Basic.BasicWait
    Friend WithEvents BasicInfo1 As Basic.BasicInfo
    Friend WithEvents BtnUnprotectfile As Basic.BasicButton
    Friend WithEvents BasicLabel4 As Basic.BasicLabel
    Friend WithEvents Txtpasswordtounprotect As Basic.BasicTextBox
    Friend WithEvents BtnSelectfiletounprotect As Basic.BasicButton
    Friend WithEvents TxtFileToUnprotect As Basic.BasicTextBox
    Friend WithEvents BasicLabel3 As Basic.BasicLabel
    Friend WithEvents BtnProtect As Basic.BasicButton
    Friend WithEvents BasicLabel2 As Basic.BasicLabel
    Friend WithEvents BasicLabel1 As Basic.BasicLabel
    Friend WithEvents BtnGeneratePassword As Basic.BasicButton
    Friend WithEvents TxtPasswordToLock As Basic.BasicTextBox
    Friend WithEvents TxtFileToLock As Basic.BasicTextBox
    Friend WithEvents BtnSelectFile As Basic.BasicButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Lstfiles As System.Windows.Forms.ListView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BasicWait2 As Basic.BasicWait
    Friend WithEvents BtnSaveSettings As Basic.BasicButton
    Friend WithEvents RunStartup As Basic.BasicCheckBox
    Friend WithEvents AutoUpdate As Basic.BasicCheckBox
    Friend WithEvents MinimizeTry As Basic.BasicCheckBox
    Friend WithEvents BasicLabel5 As Basic.BasicLabel
    Friend WithEvents BtnConfirm As Basic.BasicButton
    Friend WithEvents Txtmail As Basic.BasicTextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BasicWait3 As Basic.BasicWait
    Friend WithEvents UnlockFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecoveryPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasicMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UnlockFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecoveryPasswordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefeshListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasicInfo2 As Basic.BasicInfo
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents BasicInfo6 As Basic.BasicInfo
    Friend WithEvents BasicLogo1 As Basic.BasicLogo
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents BasicMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExitAppToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAppToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasicInfo5 As Basic.BasicInfo
    Friend WithEvents BasicLabel9 As Basic.BasicLabel
    Friend WithEvents BasicLabel8 As Basic.BasicLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BasicLabel7 As Basic.BasicLabel
    Friend WithEvents BasicLabel6 As Basic.BasicLabel
    Friend WithEvents TxtLicenseCode As Basic.BasicTextBox
    Friend WithEvents TxtLicenseName As Basic.BasicTextBox
    Friend WithEvents BtnRegistration As Basic.BasicButton
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
