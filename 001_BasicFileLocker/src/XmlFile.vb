Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.IO
Imports System.Drawing
Imports System.Net
Imports System.Reflection
''' <summary>
''' Keeps a list of locked files in an XML document and mirrors it in the main form's list view and
''' image list. Each entry is a child of the BasicData root, with a random eleven-letter tag that
''' holds FilePath, Icon, PassData and Extension elements. AddEntry writes an entry, RemoveEntry
''' deletes one, and GetInfofromxml reads one field by matching FilePath. Each add or remove loads
''' the whole document, changes it and saves it back, while LoadXmlData rebuilds the list view from
''' scratch. Icons are stored as Base64 PNG text, and entries whose file no longer exists are drawn
''' in red with a red overlay. CheckUpdate separately compares the running assembly version against
''' a downloaded update document.
''' </summary>
Module XmlFile
    ''' <summary>
    ''' Windows accepts mixed slashes and ignores case, so this points into the Data folder beside the
    ''' program.
    ''' </summary>
    Public Cfilepath As String = Application.StartupPath & "/Data/Basicsmtpconfig.Xml"
    ''' <summary>
    ''' Layout for the shell's file-info call, with the two names marshalled inline as fixed buffers
    ''' of 260 and 80 characters.
    ''' </summary>
    Private Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As UInteger
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public szTypeName As String
    End Structure
    ''' <summary>
    ''' Shell flag values: ICON asks for an icon handle, and LARGE (0) or SMALL (1) picks its size.
    ''' </summary>
    Private Const SHGFI_ICON As Integer = &H100
    Private Const SHGFI_LARGEICON As Integer = &H0
    Private Const SHGFI_SMALLICON As Integer = &H1
    Private Declare Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String, ByVal dwFileAttributes As UInteger, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As UInteger, ByVal uFlags As UInteger) As IntPtr
    ''' <summary>
    ''' Icon handles returned by the shell are unmanaged and are released through this call.
    ''' </summary>
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean
    ''' <summary>
    ''' Paints img2 onto img1 at offset (1,1) and returns img1 itself, so the first image is changed
    ''' in place rather than copied.
    ''' </summary>
    Public Function CombineImages(ByVal img1 As Image, ByVal img2 As Image) As Image
        Dim Combineimage As Graphics = Graphics.FromImage(img1)
        Combineimage.DrawImage(img2, 1, 1, img2.Width, img2.Height)
        Combineimage.Dispose()
        Return img1
    End Function
    Public Sub LoadXmlData()
        ' A missing data file is recreated from the default resource, and the list is not refilled
        ' on that call.
        If File.Exists(XmlDataFile) Then
            Frmain.Lstfiles.Items.Clear()
            Frmain.ImageList1.Images.Clear()
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(XmlDataFile)
            Dim Cryptedfile As String = ""
            Dim rootNode = xmlDoc.SelectSingleNode("BasicData")
            ' Each child of BasicData is one entry, and the tag name is only used to find that
            ' same child again.
            For i As Integer = 0 To rootNode.ChildNodes.Count - 1
                Cryptedfile = rootNode.SelectNodes(rootNode.ChildNodes(i).Name).Item(0).SelectNodes("FilePath").Item(0).InnerText
                Dim IconData As String = rootNode.SelectNodes(rootNode.ChildNodes(i).Name).Item(0).SelectNodes("Icon").Item(0).InnerText
                ' An entry with an empty icon falls back to the red resource image.
                Dim fileIcon As Image = If(String.IsNullOrWhiteSpace(IconData), My.Resources.Red, Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(IconData))))
                With Frmain
                    If Not File.Exists(Cryptedfile) Then
                        .ImageList1.Images.Add(CombineImages(fileIcon, My.Resources.Red))
                    Else
                        .ImageList1.Images.Add(fileIcon)
                    End If
                    ' The item's image index is the icon just added (Count - 1), which keeps list
                    ' items and image list positions paired one to one.
                    .Lstfiles.Items.Add(Path.GetFileName(Cryptedfile), .ImageList1.Images.Count - 1)
                    ' The full path goes in the tooltip, and RemoveEntry later matches list items
                    ' by it.
                    .Lstfiles.Items(.Lstfiles.Items.Count - 1).ToolTipText = Cryptedfile
                    If Not File.Exists(Cryptedfile) Then
                        .Lstfiles.Items(.Lstfiles.Items.Count - 1).ForeColor = Color.Red
                    End If
                End With
            Next
        Else
            File.WriteAllText(XmlDataFile, My.Resources.Data)
        End If
    End Sub
    ''' <summary>
    ''' The loop runs for n = 0 to 10, so each name has 11 characters. Next(26) gives 0..25, and
    ''' adding 97 maps this to a..z; for example, 0 gives "a" and 25 gives "z".
    ''' </summary>
    Public Function Generatename() As String
        Dim rnd As Random = New Random()
        Dim Str As String = ""
        For n As Integer = 0 To 10
            Dim rand1 As Integer = rnd.[Next](26)
            Str += ChrW(rand1 + 97)
        Next
        Return Str
    End Function
    Public Function GetBinary(ByVal image As Bitmap) As Byte()
        Using stream As New IO.MemoryStream
            ' Encodes as PNG, so the bytes returned do not depend on the bitmap's original format.
            image.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
            Return stream.ToArray
        End Using
    End Function
    Public Function ImageToBase64(ByVal image_ As Image) As String
        Using stream As New MemoryStream()
            image_.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(stream.ToArray())
        End Using
    End Function
    Public Function IconToBase64(imageArray As Byte()) As String
        Return Convert.ToBase64String(imageArray)
    End Function
    Public Sub AddEntry(CryptedFilePath As String, IconData As String, CryptedPassword As String, FileExtension As String)
        ' The default document is created first, so Load and DocumentElement always find a
        ' BasicData root.
        If Not File.Exists(XmlDataFile) Then File.WriteAllText(XmlDataFile, My.Resources.Data)
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(XmlDataFile)
        Dim xmlnodeE As XmlElement
        Dim xmlNodel As XmlNodeList
        ' Keeps drawing names until none is already used as a tag anywhere in the document, so
        ' every entry has a distinct element name.
        Do
            elementname = Generatename()
            xmlnodeE = xmlDoc.CreateElement(elementname)
            xmlNodel = xmlDoc.GetElementsByTagName(elementname)
        Loop While xmlNodel.Count > 0
        xmlnodeE.InnerText = ""
        xmlDoc.DocumentElement.AppendChild(xmlnodeE)
        Dim filePathNode As XmlElement = xmlDoc.CreateElement("FilePath")
        filePathNode.InnerText = CryptedFilePath
        xmlnodeE.AppendChild(filePathNode)
        Dim iconNode As XmlElement = xmlDoc.CreateElement("Icon")
        iconNode.InnerText = IconData
        xmlnodeE.AppendChild(iconNode)
        Dim passDataNode As XmlElement = xmlDoc.CreateElement("PassData")
        passDataNode.InnerText = CryptedPassword
        xmlnodeE.AppendChild(passDataNode)
        Dim extensionNode As XmlElement = xmlDoc.CreateElement("Extension")
        extensionNode.InnerText = FileExtension
        xmlnodeE.AppendChild(extensionNode)
        ' This mirrors LoadXmlData's display logic, so the new entry appears at once without a
        ' full reload.
        Dim fileIcon As Image
        If Not String.IsNullOrWhiteSpace(IconData) Then
            fileIcon = Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(IconData)))
        Else
            fileIcon = My.Resources.Red
        End If
        With Frmain
            If Not File.Exists(CryptedFilePath) Then
                .ImageList1.Images.Add(CombineImages(fileIcon, My.Resources.Red))
            Else
                .ImageList1.Images.Add(fileIcon)
            End If
            .Lstfiles.Items.Add(Path.GetFileName(CryptedFilePath), .ImageList1.Images.Count - 1)
            .Lstfiles.Items(.Lstfiles.Items.Count - 1).ToolTipText = CryptedFilePath
            If Not File.Exists(CryptedFilePath) Then
                .Lstfiles.Items(.Lstfiles.Items.Count - 1).ForeColor = Color.Red
            End If
        End With
        ' Saving comes last, after both the XML and the list view have been updated.
        xmlDoc.Save(XmlDataFile)
    End Sub
    Public Sub RemoveEntry(ByVal filePath As String)
        If File.Exists(XmlDataFile) Then
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(XmlDataFile)
            Dim rootNode = xmlDoc.SelectSingleNode("/BasicData")
            Dim filePathNodes As XmlNodeList
            For i As Integer = 0 To rootNode.ChildNodes.Count - 1
                filePathNodes = xmlDoc.GetElementsByTagName("FilePath")
                ' The i-th FilePath in document order is taken to belong to the i-th child of the
                ' root, so the matching child is removed by that same index.
                If filePathNodes IsNot Nothing AndAlso filePathNodes(i).InnerText = filePath Then
                    rootNode.RemoveChild(rootNode.ChildNodes(i))
                    ' List items are matched on the tooltip path ignoring case, while the XML
                    ' match above compares text exactly.
                    For Each item As ListViewItem In Frmain.Lstfiles.Items
                        If item.ToolTipText.Equals(filePath, StringComparison.CurrentCultureIgnoreCase) Then
                            Frmain.Lstfiles.Items.Remove(item)
                        End If
                    Next
                    ' Only the first matching entry is removed.
                    Exit For
                End If
            Next
            ' The document is saved even if no entry matched.
            xmlDoc.Save(XmlDataFile)
        End If
    End Sub
    ''' <summary>
    ''' Looks up the entry whose FilePath equals cryptedfile and returns its TagName text. It relies
    ''' on the i-th FilePath and the i-th TagName element belonging to the same entry, and it
    ''' returns an empty string when nothing matches.
    ''' </summary>
    Public Function GetInfofromxml(cryptedfile As String, TagName As String) As String
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(XmlDataFile)
        Dim rootNode = xmlDoc.SelectSingleNode("/BasicData")
        Dim filePathNodes As XmlNodeList
        For i As Integer = 0 To rootNode.ChildNodes.Count - 1
            filePathNodes = xmlDoc.GetElementsByTagName("FilePath")
            If filePathNodes(i).InnerText = cryptedfile Then
                Return xmlDoc.GetElementsByTagName(TagName)(i).InnerText
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' The number of locked files in the list.
    ''' </summary>
    Public Function CountEntry() As Integer
        Return Basic.CheckXmlcontent()
    End Function
    ''' <summary>
    ''' Whether the file, plain or locked, is already in the list.
    ''' </summary>
    Public Function CheckExistence(ByVal filePath As String) As Boolean
        ' The given path is first mapped to its locked name, for example "C:\a\doc.txt" becomes
        ' "C:\a\doc.BFK", so a plain or a locked path finds the same entry.
        Return File.Exists(XmlDataFile) AndAlso GetInfofromxml(Path.ChangeExtension(filePath, ".BFK"), "FilePath") <> ""
    End Function
    ''' <summary>
    ''' True only when the file exists and its BasicData root has at least one entry.
    ''' </summary>
    Public Function CheckFileList(xmlfile As String) As Boolean
        If Not File.Exists(xmlfile) Then Return False
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(xmlfile)
        Dim rootNode = xmlDoc.SelectSingleNode("/BasicData")
        If rootNode.ChildNodes.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Runs the download off the calling thread. The result is an empty list when the versions
    ''' match, five strings (version, Size, Date, Link, comment) when they differ, and Nothing on
    ''' any exception.
    ''' </summary>
    Public Async Function CheckUpdate() As Task(Of List(Of String))
        Dim ver As New List(Of String)
        Dim _data As String
        Await Task.Run(Sub()
                           Try
                               Using Client As New WebClient
                                   _data = Client.DownloadString("https://updates.example/Update/BasicFileLocker/Update.xml")
                                   Dim doc As New XmlDocument
                                   doc.LoadXml(_data)
                                   Dim NODE = doc.SelectSingleNode("Update")
                                   Dim VersionNow = Assembly.GetEntryAssembly().GetName().Version.ToString()
                                   ' A plain string comparison, so any difference counts as an
                                   ' update, including an older remote version.
                                   If Not NODE.SelectNodes("version").Item(0).InnerText = VersionNow Then
                                       ver.Add(NODE.SelectNodes("version").Item(0).InnerText)
                                       ver.Add(NODE.SelectNodes("Size").Item(0).InnerText)
                                       ver.Add(NODE.SelectNodes("Date").Item(0).InnerText)
                                       ver.Add(NODE.SelectNodes("Link").Item(0).InnerText)
                                       ver.Add(NODE.SelectNodes("comment").Item(0).InnerText)
                                   End If
                               End Using
                           Catch ex As Exception
                               ver = Nothing
                           End Try
                       End Sub)
        Return ver
    End Function
End Module
