Module BasicFunction
    Public Function FormLocation(ByVal FormSize As System.Drawing.Size) As System.Drawing.Point

        ' Centers the form on the primary screen, e.g. screen width 1920 and form width 400 give X
        ' 760.
        Dim PointX As Integer = My.Computer.Screen.Bounds.Width / 2
        Dim PointY As Integer = My.Computer.Screen.Bounds.Height / 2

        PointX = PointX - (FormSize.Width / 2)
        PointY = PointY - (FormSize.Height / 2)

        Return New System.Drawing.Point(PointX, PointY)
    End Function
End Module

Module filefunction
    Public Function Exists(ByVal path As String) As Boolean
        Return IO.File.Exists(path)
    End Function

    ''' <summary>
    ''' Creates an empty text file, or empties the one that is there.
    ''' </summary>
    Public Sub CreateTxt(ByVal path As String)
        IO.File.WriteAllText(path, "")
    End Sub
End Module

''' <summary>
''' Reads the user's settings file (DataFolder\UserLock), made of [section] lines and key=value lines.
''' </summary>
Module RichFile
    ''' <summary>
    ''' The value of key in section, or Nothing when either is missing.
    ''' </summary>
    Public Function LoadSection(ByVal section As String, ByVal key As String) As String
        Dim inSection As Boolean = False
        For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(DataFolder, UserLock))
            line = line.Trim()
            If line.StartsWith("[") Then
                inSection = line.Equals("[" & section & "]", StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso line.StartsWith(key & "=") Then
                Return line.Substring(key.Length + 1)
            End If
        Next
        Return Nothing
    End Function
End Module
