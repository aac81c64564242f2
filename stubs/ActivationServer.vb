' Stand-in for the licence and activation server that Basic File Locker's Initialization talks to,
' which is not reachable here: it answers no mode, so Initialization stops at once, and it refuses
' every request.
Enum DevMode
    getmode
    setmode
End Enum

Enum Action
    activate
End Enum

Module BasicWebfunction
    Public Function GetModeRequest(ByVal mode As DevMode) As String
        Return Nothing
    End Function

    Public Function Submite_Actionrequest(ByVal request As Action, ByVal handle As IntPtr, ByVal mode As DevMode, ByVal modes As String) As Boolean
        Return False
    End Function
End Module

Module Frequest
    Public Sub GetHwid(ByVal modes As String)
    End Sub

    Public Sub GetUpdate()
    End Sub
End Module

Module BasicRegistrationProcess
    Public Sub LoadCard()
    End Sub
End Module
