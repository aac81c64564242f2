''' <summary>
''' Declares no members; it only reserves the name CreateLogin here.
''' </summary>
Public Module CreateLogin

End Module
