''' <summary>
''' Reads Basic File Locker's list of locked files, %LocalAppData%\BasicData\BasicData.xml.
''' </summary>
Public Module BasicXml
    Private ReadOnly XmlDataFile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BasicData", "BasicData.xml")

    ''' <summary>
    ''' The number of locked-file entries (children of the BasicData root); 0 when there is no list.
    ''' </summary>
    Public Function CheckXmlcontent() As Integer
        If Not IO.File.Exists(XmlDataFile) Then Return 0
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.Load(XmlDataFile)
        Return xmlDoc.SelectSingleNode("/BasicData").ChildNodes.Count
    End Function
End Module
