Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Keeps a table of byte signatures and matches the head of an input against them in a fixed order.
''' The RIFF-style header is the one case that is handed on to urlmon's FindMimeFromData through
''' ExtractExtension, which turns content sniffing into a MIME string. No instance state exists;
''' every member is Shared and the signature arrays are only read.
''' </summary>
Public Class ExtensionType
    ''' <summary>
    ''' Returns an HRESULT, which is zero on success. On success ppwzMimeOut points to a string
    ''' allocated by the callee, and the caller must free it with CoTaskMemFree. SizeParamIndex 3
    ''' tells the marshaller that cbSize holds the buffer length.
    ''' </summary>
    Private Declare Auto Function FindMimeFromData Lib "urlmon.dll" (
        ByVal pBC As IntPtr,
        <MarshalAs(UnmanagedType.LPWStr)> ByVal pwzUrl As String,
        <MarshalAs(UnmanagedType.LPArray, ArraySubType:=UnmanagedType.I1, SizeParamIndex:=3)> ByVal pBuffer As Byte(),
        ByVal cbSize As Integer,
        <MarshalAs(UnmanagedType.LPWStr)> ByVal pwzMimeProposed As String,
        ByVal dwMimeFlags As Integer,
        ByRef ppwzMimeOut As IntPtr,
        ByVal dwReserved As Integer
    ) As Integer
    ''' <summary>
    ''' Signatures are matched against the start of the input, except GP3 and MP4, which are matched
    ''' against bytes 4 through 9.
    ''' </summary>
    Private Shared ReadOnly BMP() As Byte = New Byte() {66, 77}
    ''' <summary>
    ''' One match of these eight bytes yields five candidate extensions, because nothing further in
    ''' the input is examined to tell those types apart.
    ''' </summary>
    Private Shared ReadOnly DOC() As Byte = New Byte() {208, 207, 17, 224, 161, 177, 26, 225}
    Private Shared ReadOnly EXE_DLL() As Byte = New Byte() {77, 90}
    Private Shared ReadOnly GIF() As Byte = New Byte() {71, 73, 70, 56}
    Private Shared ReadOnly ICO() As Byte = New Byte() {0, 0, 1, 0}
    Private Shared ReadOnly ICNS() As Byte = New Byte() {105, 99, 110, 115}
    Private Shared ReadOnly JPG() As Byte = New Byte() {255, 216, 255}
    Private Shared ReadOnly MP3() As Byte = New Byte() {255, 251, 48}
    Private Shared ReadOnly MP3_() As Byte = New Byte() {255, 243}
    Private Shared ReadOnly MP3_1() As Byte = New Byte() {255, 242}
    Private Shared ReadOnly MP3_2() As Byte = New Byte() {73, 68, 51}
    ''' <summary>
    ''' All fourteen bytes, including the trailing zeros, must match exactly, so a page header that
    ''' differs anywhere in that range falls through to later branches.
    ''' </summary>
    Private Shared ReadOnly OGG() As Byte = New Byte() {79, 103, 103, 83, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0}
    Private Shared ReadOnly PDF() As Byte = New Byte() {37, 80, 68, 70, 45, 49, 46}
    Private Shared ReadOnly PDF_() As Byte = New Byte() {37, 80, 68, 70, 45}
    Private Shared ReadOnly PNG() As Byte = New Byte() {137, 80, 78, 71, 13, 10, 26, 10, 0, 0, 0, 13, 73, 72, 68, 82}
    Private Shared ReadOnly PNG_() As Byte = New Byte() {137, 80, 78, 71, 13, 10, 26, 10}
    Private Shared ReadOnly RAR() As Byte = New Byte() {82, 97, 114, 33, 26, 7, 0}
    Private Shared ReadOnly RARv5() As Byte = New Byte() {82, 97, 114, 33, 26, 7, 1, 0}
    Private Shared ReadOnly SWF() As Byte = New Byte() {70, 87, 83}
    Private Shared ReadOnly TIFF() As Byte = New Byte() {73, 73, 42, 0}
    Private Shared ReadOnly TORRENT() As Byte = New Byte() {100, 56, 58, 97, 110, 110, 111, 117, 110, 99, 101}
    Private Shared ReadOnly TTF() As Byte = New Byte() {0, 1, 0, 0, 0}
    Private Shared ReadOnly WAV_AVI() As Byte = New Byte() {82, 73, 70, 70}
    Private Shared ReadOnly WMV_WMA() As Byte = New Byte() {48, 38, 178, 117, 142, 102, 207, 17, 166, 217, 0, 170, 0, 98, 206, 108}
    Private Shared ReadOnly ZIP() As Byte = New Byte() {80, 75, 3, 4}
    Private Shared ReadOnly ZIP_() As Byte = New Byte() {80, 75, 5, 6}
    Private Shared ReadOnly APK() As Byte = New Byte() {80, 75, 3, 4, 10}
    Private Shared ReadOnly DOCX() As Byte = New Byte() {80, 75, 3, 4, 20, 0, 6}
    ''' <summary>
    ''' Compared against Buffer (input bytes 4 to 7) rather than the start of the input, so whatever
    ''' occupies bytes 0 to 3 is ignored.
    ''' </summary>
    Private Shared ReadOnly MP4() As Byte = New Byte() {102, 116, 121, 112}
    Private Shared ReadOnly BIN() As Byte = New Byte() {83, 80, 48, 49}
    Private Shared ReadOnly GP3() As Byte = New Byte() {102, 116, 121, 112, 51, 103}
    Private Shared ReadOnly CHM() As Byte = New Byte() {73, 84, 83, 70, 3, 0, 0, 0}
    Private Shared ReadOnly PSD() As Byte = New Byte() {56, 66, 80, 83}
    Private Shared ReadOnly AVI_() As Byte = New Byte() {65, 86, 73, 32}
    Private Shared ReadOnly WAV_() As Byte = New Byte() {87, 65, 86, 69}
    Private Shared ReadOnly ISO() As Byte = New Byte() {67, 68, 48, 48, 49}
    Private Shared ReadOnly FLAC() As Byte = New Byte() {102, 76, 97, 67}
    Private Shared ReadOnly _7z() As Byte = New Byte() {55, 122, 188, 175, 39, 28}
    Private Shared ReadOnly SWF_() As Byte = New Byte() {67, 87, 83}
    Private Shared ReadOnly RTF() As Byte = New Byte() {123, 92, 114, 116, 102, 49}
    ''' <summary>
    ''' A single-byte signature, so any input whose first byte is 71 and that no earlier branch
    ''' claimed is reported as MPEG. For example 71,73,70,56 reaches the GIF branch first and never
    ''' gets here.
    ''' </summary>
    Private Shared ReadOnly MPEG() As Byte = New Byte() {71}
    Private Shared ReadOnly OTF() As Byte = New Byte() {79, 84, 84, 79}
    Private Shared ReadOnly MKV() As Byte = New Byte() {26, 69, 223, 163}
    Private Shared ReadOnly RM() As Byte = New Byte() {46, 82, 77, 70}
    Private Shared ReadOnly FLV() As Byte = New Byte() {70, 76, 86}
    ''' <summary>
    ''' MDB, ACCDB and MNY share their first four bytes and differ only later, and all three are
    ''' tested well before the five-byte TTF signature, which they also diverge from at index 4.
    ''' </summary>
    Private Shared ReadOnly MDB() As Byte = New Byte() {0, 1, 0, 0, 83, 116, 97, 110, 100, 97, 114, 100, 32, 74, 101, 116, 32, 68, 66}
    Private Shared ReadOnly ACCDB() As Byte = New Byte() {0, 1, 0, 0, 83, 116, 97, 110, 100, 97, 114, 100, 32, 65, 67, 69, 32, 68, 66}
    Private Shared ReadOnly MNY() As Byte = New Byte() {0, 1, 0, 0, 77, 83, 73, 83, 65, 77, 32, 68, 97, 116, 97, 98, 97, 115, 101}
    Private Shared ReadOnly CAB() As Byte = New Byte() {77, 83, 67, 70}
    Private Shared ReadOnly PST() As Byte = New Byte() {33, 66, 68, 78}
    Private Shared ReadOnly HTML() As Byte = New Byte() {60, 104, 116, 109, 108, 62}
    Private Shared ReadOnly HTML_() As Byte = New Byte() {60, 33, 68, 79, 67, 84, 89, 80, 69, 32, 104, 116, 109, 108, 62}
    Private Shared ReadOnly XML() As Byte = New Byte() {60, 63, 120, 109, 108}

    ''' <summary>
    ''' Returns every candidate extension for the first signature that matches, or an empty list
    ''' when none does. Branch order decides overlaps, so a signature that is a prefix of another
    ''' must be tested after it. Extension case differs between branches (".tif", ".Zip", ".7z"), so
    ''' compare results without regard to case.
    ''' </summary>
    Public Shared Function GetExtensionType(ByVal file As IEnumerable(Of Byte)) As List(Of Object)
        ' Holds strings only. It is left empty when no branch matches, so callers must check Count
        ' rather than index 0.
        Dim result As New List(Of Object)
        ' The copy happens only when the input has more than 10 bytes, so copying six bytes from
        ' offset 4 never reads past the end.
        Dim Buffer(5) As Byte
        ' Count and ToArray each enumerate the sequence, as does every Take below. For input of
        ' ten bytes or fewer Buffer stays zero-filled, and neither GP3 nor MP4 can match because
        ' both begin with 102.
        If file.Count > 10 Then
            ' Copies input bytes at indexes 4 through 9 into Buffer positions 0 through 5.
            Array.Copy(file.ToArray, 4, Buffer, 0, 6)
        End If
        ' GP3 begins with MP4's four bytes, so it must be tested first or 3GP files would be
        ' reported as MP4.
        If (Buffer.Take(6).SequenceEqual(GP3)) Then
            result.Add(".3GP")

        ElseIf (Buffer.Take(4).SequenceEqual(MP4)) Then
            result.Add(".MP4")

        ElseIf (file.Take(2).SequenceEqual(BMP)) Then
            result.Add(".BMP")

        ElseIf (file.Take(8).SequenceEqual(DOC)) Then
            result.Add(".DOC")
            result.Add(".XLS")
            result.Add(".PPT")
            result.Add(".MSI")
            result.Add(".MSG")

        ElseIf (file.Take(19).SequenceEqual(MDB)) Then
            result.Add(".MDB")

        ElseIf (file.Take(19).SequenceEqual(ACCDB)) Then
            result.Add(".ACCDB")

        ElseIf (file.Take(19).SequenceEqual(MNY)) Then
            result.Add(".MNY")

        ElseIf (file.Take(4).SequenceEqual(PST)) Then
            result.Add(".PST")

        ElseIf (file.Take(2).SequenceEqual(EXE_DLL)) Then
            result.Add(".EXE")
            result.Add(".DLL")
            result.Add(".SYS")
            result.Add(".SCR")
            result.Add(".FON")
            result.Add(".CPL")
            result.Add(".IEC")
            result.Add(".IME")
            result.Add(".RS")
            result.Add(".MZ")

        ElseIf (file.Take(4).SequenceEqual(GIF)) Then
            result.Add(".GIF")

        ElseIf (file.Take(4).SequenceEqual(ICO)) Then
            result.Add(".ICO")

        ElseIf (file.Take(4).SequenceEqual(ICNS)) Then
            result.Add(".ICNS")

        ElseIf (file.Take(4).SequenceEqual(PSD)) Then
            result.Add(".PSD")

        ElseIf (file.Take(3).SequenceEqual(JPG)) Then
            result.Add(".JPEG")

        ElseIf (file.Take(3).SequenceEqual(MP3)) Then
            result.Add(".MP3")

        ElseIf (file.Take(2).SequenceEqual(MP3_)) Then
            result.Add(".MP3")

        ElseIf (file.Take(2).SequenceEqual(MP3_1)) Then
            result.Add(".MP3")

        ElseIf (file.Take(3).SequenceEqual(MP3_2)) Then
            result.Add(".MP3")

        ElseIf (file.Take(14).SequenceEqual(OGG)) Then
            result.Add(".OGG")
            result.Add(".OGA")
            result.Add(".OGV")

        ElseIf (file.Take(5).SequenceEqual(PDF_)) Then
            result.Add(".PDF")

        ElseIf (file.Take(7).SequenceEqual(PDF)) Then
            result.Add(".PDF")

        ElseIf (file.Take(16).SequenceEqual(PNG)) Then
            result.Add(".PNG")

        ElseIf (file.Take(8).SequenceEqual(PNG_)) Then
            result.Add(".PNG")

        ElseIf (file.Take(8).SequenceEqual(CHM)) Then
            result.Add(".CHM")

        ElseIf (file.Take(7).SequenceEqual(RAR)) Then
            result.Add(".RAR")

        ElseIf (file.Take(8).SequenceEqual(RARv5)) Then
            result.Add(".RAR")

        ElseIf (file.Take(4).SequenceEqual(BIN)) Then
            result.Add(".BIN")

        ElseIf (file.Take(4).SequenceEqual(CAB)) Then
            result.Add(".CAB")

        ElseIf (file.Take(5).SequenceEqual(ISO)) Then
            result.Add(".ISO")

        ElseIf (file.Take(4).SequenceEqual(FLAC)) Then
            result.Add(".FLAC")

        ElseIf (file.Take(3).SequenceEqual(SWF)) Then
            result.Add(".SWF")

        ElseIf (file.Take(3).SequenceEqual(SWF_)) Then
            result.Add(".SWF")

        ElseIf (file.Take(3).SequenceEqual(FLV)) Then
            result.Add(".FLV")

        ElseIf (file.Take(4).SequenceEqual(TIFF)) Then
            result.Add(".tif")

        ElseIf (file.Take(11).SequenceEqual(TORRENT)) Then
            result.Add(".torrent")

        ElseIf (file.Take(5).SequenceEqual(TTF)) Then
            result.Add(".TTF")

        ElseIf (file.Take(4).SequenceEqual(OTF)) Then
            result.Add(".OTF")

        ElseIf (file.Take(4).SequenceEqual(WAV_AVI)) Then
            ' The whole input is copied and passed to urlmon, and the MIME string comes back
            ' rather than an extension.
            Dim mime As String = ExtractExtension(file.ToArray)
            ' An empty result from ExtractExtension leaves the list empty. Otherwise the text
            ' after the first "/" is used, so a result such as video/avi becomes ".avi", with the
            ' case urlmon chose.
            If mime <> "" Then result.Add("." & (mime.Split("/"c))(1))

        ElseIf (file.Take(4).SequenceEqual(AVI_)) Then
            result.Add(".AVI")

        ElseIf (file.Take(4).SequenceEqual(WAV_)) Then
            result.Add(".WAV")

        ElseIf (file.Take(16).SequenceEqual(WMV_WMA)) Then
            result.Add(".WMA")

        ElseIf (file.Take(4).SequenceEqual(RM)) Then
            result.Add(".RM")

        ElseIf (file.Take(7).SequenceEqual(DOCX)) Then
            result.Add(".DOCX")
            result.Add(".XLSX")
            result.Add(".PPTX")

        ElseIf (file.Take(5).SequenceEqual(APK)) Then
            result.Add(".APK")

        ElseIf (file.Take(4).SequenceEqual(ZIP)) Then
            result.Add(".Zip")

        ElseIf (file.Take(4).SequenceEqual(ZIP_)) Then
            result.Add(".Zip")

        ElseIf (file.Take(6).SequenceEqual(_7z)) Then
            result.Add(".7z")

        ElseIf (file.Take(6).SequenceEqual(RTF)) Then
            result.Add(".RTF")

        ElseIf (file.Take(1).SequenceEqual(MPEG)) Then
            result.Add(".MPEG")
            result.Add(".MPG")
            result.Add(".TS")
            result.Add(".TSV")
            result.Add(".TSA")

        ElseIf (file.Take(4).SequenceEqual(MKV)) Then
            result.Add(".MKV")
            result.Add(".WEBM")
            result.Add(".MKS")
            result.Add(".MKA")
            result.Add(".MK3D")

        ElseIf (file.Take(6).SequenceEqual(HTML)) Then
            result.Add(".HTML")

        ElseIf (file.Take(15).SequenceEqual(HTML_)) Then
            result.Add(".HTML")

        ElseIf (file.Take(5).SequenceEqual(XML)) Then
            result.Add(".XML")

        End If


        ' Exactly one branch at most runs, so the list holds the candidates of a single signature
        ' or nothing.
        Return result
    End Function

    ''' <summary>
    ''' Returns a MIME type string, not an extension, or an empty string when urlmon reports failure
    ''' or returns no pointer. A Nothing buffer throws at buffer.Length before any native call.
    ''' </summary>
    Public Shared Function ExtractExtension(ByVal buffer As Byte()) As String
        ' Receives the callee-allocated native string pointer and starts as IntPtr.Zero, which
        ' lets the check below detect that nothing was written.
        Dim Result As IntPtr
        Dim res As Integer
        ' Passing no URL and no proposed type makes the result depend on the buffer content alone.
        res = FindMimeFromData(IntPtr.Zero, Nothing, buffer, buffer.Length, Nothing, 0, Result, 0)

        ' Both conditions are needed: a success code with a zero pointer would otherwise be read
        ' and freed as a string.
        If res = 0 AndAlso Result <> IntPtr.Zero Then
            ' Reads UTF-16 characters up to the terminating null into a managed string.
            Dim mime = Marshal.PtrToStringUni(Result)
            ' The string is copied before the native memory is freed, so the returned value stays
            ' valid.
            Marshal.FreeCoTaskMem(Result)
            Return mime
        End If

        ' Failure returns an empty string rather than throwing.
        Return ""
    End Function
End Class
