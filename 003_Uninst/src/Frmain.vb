Imports System.Threading.Tasks
Public Class Frmain

    Public Function FormLocation(ByVal FormSize As Size) As Point
        Dim FormX, FormY As Integer
        FormX = (My.Computer.Screen.Bounds.Width / 2)
        FormY = (My.Computer.Screen.Bounds.Height / 2)


        FormX = FormX - (FormSize.Width / 2)
        FormY = FormY - (FormSize.Height / 2)


        Return New Point(FormX, FormY)
    End Function


    Private Sub Frmain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Location = FormLocation(Me.Size)
        CheckForIllegalCrossThreadCalls = False
        If Not IO.File.Exists(Basiclibrary) Then
            Application.Exit()
        End If
    End Sub

    Private ReadOnly Basiclibrary As String = System.IO.Path.Combine(Application.StartupPath, "Basic.dll")
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Application.Exit()
    End Sub

    Private Async Sub BtnUnistall_Click(sender As Object, e As EventArgs) Handles BtnUnistall.Click
        While BasicProgressBar1.Value < BasicProgressBar1.Maximum
            BasicProgressBar1.Value += 1
        End While
        Await BasicUnist.StartUnist()
    End Sub

    Private Async Function RunUnistallAsync() As Task
        While BasicProgressBar1.Value < BasicProgressBar1.Maximum
            BasicProgressBar1.Value += 1
        End While
        Await BasicUnist.StartUnist()
    End Function


End Class
