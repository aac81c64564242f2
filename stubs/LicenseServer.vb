' Stand-in for the licence server, which is not reachable here: it refuses every licence.
Namespace BasicHelper
    Partial Public Class BasicLicense
        Private Function ConfirmLicense(ByVal code As String, ByVal name As String) As Task(Of Boolean)
            Return Task.FromResult(False)
        End Function
    End Class
End Namespace
