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
