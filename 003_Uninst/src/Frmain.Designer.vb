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
        Dim Back As Basic.Bloom = New Basic.Bloom()
        Dim Bloom1 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom2 As Basic.Bloom = New Basic.Bloom()
        Dim Border1 As Basic.Bloom = New Basic.Bloom()
        Dim Border2 As Basic.Bloom = New Basic.Bloom()
        Dim Bloom3 As Basic.Bloom = New Basic.Bloom()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmain))
        Me.BasicTheme1 = New Uninst.BasicTheme()
        Me.BasicProgressBar1 = New Uninst.BasicProgressBar()
        Me.BtnExit = New Uninst.BasicButton()
        Me.BtnUnistall = New Uninst.BasicButton()
        Me.BasicTheme1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BasicTheme1
        '
        Me.BasicTheme1.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.BasicTheme1.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Back.Name = "Back"
        Back.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom1.Name = "Line1"
        Bloom1.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Bloom2.Name = "Line2"
        Bloom2.Value = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer))
        Border1.Name = "Border1"
        Border1.Value = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer))
        Border2.Name = "Border2"
        Border2.Value = System.Drawing.Color.Black
        Me.BasicTheme1.Colors = New Basic.Bloom() {Back, Bloom1, Bloom2, Border1, Border2}
        Me.BasicTheme1.Controls.Add(Me.BasicProgressBar1)
        Me.BasicTheme1.Controls.Add(Me.BtnExit)
        Me.BasicTheme1.Controls.Add(Me.BtnUnistall)
        Me.BasicTheme1.Customization = "KSkp/xkZGf86Ojr/Ojo6/wAAAP8="
        Me.BasicTheme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BasicTheme1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.BasicTheme1.Image = Nothing
        Me.BasicTheme1.Location = New System.Drawing.Point(0, 0)
        Me.BasicTheme1.Movable = True
        Me.BasicTheme1.Name = "BasicTheme1"
        Me.BasicTheme1.NoRounding = False
        Me.BasicTheme1.Sizable = True
        Me.BasicTheme1.Size = New System.Drawing.Size(351, 136)
        Me.BasicTheme1.SmartBounds = True
        Me.BasicTheme1.TabIndex = 0
        Me.BasicTheme1.Text = "Uninstall Basic File Locker"
        Me.BasicTheme1.TransparencyKey = System.Drawing.Color.Fuchsia
        '
        'BasicProgressBar1
        '
        Me.BasicProgressBar1.BackColor = System.Drawing.Color.Transparent
        Me.BasicProgressBar1.Location = New System.Drawing.Point(7, 68)
        Me.BasicProgressBar1.Maximum = 100
        Me.BasicProgressBar1.Name = "BasicProgressBar1"
        Me.BasicProgressBar1.Size = New System.Drawing.Size(336, 18)
        Me.BasicProgressBar1.TabIndex = 2
        Me.BasicProgressBar1.Text = "BasicProgressBar1"
        Me.BasicProgressBar1.Value = 0
        '
        'BtnExit
        '
        Bloom3.Name = "DownGradient1"
        Bloom3.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom4.Name = "DownGradient2"
        Bloom4.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom5.Name = "NoneGradient1"
        Bloom5.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom6.Name = "NoneGradient2"
        Bloom6.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom7.Name = "Text"
        Bloom7.Value = System.Drawing.Color.White
        Bloom8.Name = "Border1"
        Bloom8.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom9.Name = "Border2"
        Bloom9.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnExit.Colors = New Basic.Bloom() {Bloom3, Bloom4, Bloom5, Bloom6, Bloom7, Bloom8, Bloom9}
        Me.BtnExit.Customization = "KSkp/zMzM/8zMzP/KSkp//////////8MGRkZ/w=="
        Me.BtnExit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnExit.Image = Nothing
        Me.BtnExit.Location = New System.Drawing.Point(165, 96)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.NoRounding = False
        Me.BtnExit.Size = New System.Drawing.Size(75, 28)
        Me.BtnExit.TabIndex = 1
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.Transparent = False
        '
        'BtnUnistall
        '
        Bloom10.Name = "DownGradient1"
        Bloom10.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom11.Name = "DownGradient2"
        Bloom11.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom12.Name = "NoneGradient1"
        Bloom12.Value = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Bloom13.Name = "NoneGradient2"
        Bloom13.Value = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Bloom14.Name = "Text"
        Bloom14.Value = System.Drawing.Color.White
        Bloom15.Name = "Border1"
        Bloom15.Value = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Bloom16.Name = "Border2"
        Bloom16.Value = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnUnistall.Colors = New Basic.Bloom() {Bloom10, Bloom11, Bloom12, Bloom13, Bloom14, Bloom15, Bloom16}
        Me.BtnUnistall.Customization = "KSkp/zMzM/8zMzP/KSkp//////////8MGRkZ/w=="
        Me.BtnUnistall.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BtnUnistall.Image = Nothing
        Me.BtnUnistall.Location = New System.Drawing.Point(246, 96)
        Me.BtnUnistall.Name = "BtnUnistall"
        Me.BtnUnistall.NoRounding = False
        Me.BtnUnistall.Size = New System.Drawing.Size(93, 28)
        Me.BtnUnistall.TabIndex = 0
        Me.BtnUnistall.Text = "Unistall"
        Me.BtnUnistall.Transparent = False
        '
        'Frmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 136)
        Me.Controls.Add(Me.BasicTheme1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frmain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uninstall Basic File Locker"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.BasicTheme1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BasicTheme1 As BasicTheme
    Friend WithEvents BtnExit As BasicButton
    Friend WithEvents BtnUnistall As BasicButton
    Friend WithEvents BasicProgressBar1 As BasicProgressBar

End Class
