Module XmlFile

    ''' <summary>
    ''' Windows accepts mixed slashes and ignores case, so this points into DataFolder.
    ''' </summary>
    Public Cfilepath As String = Application.StartupPath & "/Data/Basicsmtpconfig.Xml"

End Module
