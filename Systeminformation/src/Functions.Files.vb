Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Security.Principal
Imports System.Security.Permissions
Imports System.Reflection
Imports Microsoft.Win32
Imports System.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Net.Mail
Partial Friend Class Functions
    Public Shared Function Ping(sHost As String) As Boolean
        Try
            Using PingSender As New Net.NetworkInformation.Ping
                Dim PingOptions As New Net.NetworkInformation.PingOptions
                PingOptions.DontFragment = True
                Dim PingBuffer As String = "Ping"
                Dim PingData As Byte() = System.Text.Encoding.ASCII.GetBytes(PingBuffer)
                ' Waits up to 1000 ms. DontFragment fails oversized packets instead of splitting
                ' them.
                Dim PingReply As Net.NetworkInformation.PingReply = PingSender.Send(sHost, 1000, PingData, PingOptions)
                If PingReply.Status = Net.NetworkInformation.IPStatus.Success Then
                    Ping = True
                Else
                    Ping = False
                End If
            End Using
        Catch
            Ping = False
        End Try
    End Function
    Public Shared Function CompactPath(sText As String, nWidth As Integer, oFont As Font) As String
        ' An empty or Nothing path returns "" without measuring.
        If String.IsNullOrEmpty(sText) Then Return ""
        Dim FlagsToCondenseText As TextFormatFlags = TextFormatFlags.ModifyString Or TextFormatFlags.PathEllipsis
        TextRenderer.MeasureText(sText, oFont, New Size(nWidth, 0), FlagsToCondenseText)
        Return sText
    End Function
    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function GetInstallerVersion() As String
        Try
            ' The installer object is late-bound by ProgID. If it is not registered, the calls
            ' below throw, and the Catch turns that into "".
            Dim nType As Type = Type.GetTypeFromProgID("WindowsInstaller.Installer")
            Dim nInstance As Object = Activator.CreateInstance(nType)
            Dim oVersion As Object = nType.InvokeMember("Version", BindingFlags.GetProperty, Nothing, nInstance, New Object() {})
            If oVersion Is Nothing Then Return ""
            Return CType(oVersion, String)
        Catch
            Return ""
        End Try
    End Function
    Public Shared Function GetMailTo() As String
        Try
            ' An empty name reads the key's default value. If the key is missing, OpenSubKey
            ' returns Nothing and the Catch returns "".
            Return Registry.ClassesRoot.OpenSubKey("mailto\shell\open\command", False).GetValue("").ToString()
        Catch
            Return ""
        End Try
    End Function
    Public Shared Function CleanFileName(sFileName As String, Optional sChar As String = "") As String
        Dim sRestrictedChars As Char() = Path.GetInvalidFileNameChars()
        For Each sChr As Char In sRestrictedChars
            ' Each invalid character becomes sChar, which may be several characters or empty. With
            ' "_", "a:b" becomes "a_b". With the default "", the characters are simply removed.
            sFileName = sFileName.Replace(sChr, sChar)
        Next
        Return sFileName
    End Function
    Public Shared Function CleanPath(sPath As String, Optional sChar As String = "") As String
        ' The directory separators are not in this set, so the folder structure of the path is
        ' kept.
        Dim sRestrictedChars As Char() = Path.GetInvalidPathChars()
        For Each sChr As Char In sRestrictedChars
            sPath = sPath.Replace(sChr, sChar)
        Next
        Return sPath
    End Function
    ''' <summary>
    ''' There is no Try here. A missing key or value throws to the caller, unlike the other helpers
    ''' that return "". The result is the key, then " + ", then ProductID.
    ''' </summary>
    Public Shared Function GetWindowsKey() As String
        Dim rkWinVer As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion", False)
        Dim by As Byte() = CType(rkWinVer.GetValue("DigitalProductID"), Byte())
        Dim by52 As Byte() = New Byte(14) {}
        ' Copies bytes 52 to 66 of the stored value. The working copy is changed during decoding,
        ' so the registry value is left as read.
        Array.Copy(by, 52, by52, 0, 15)
        Dim Values As New String("ABCDFGHJKMPQRTVWXY123467890")
        Dim ProductKey As [String] = ""
        Dim iX As Integer = 0
        ' Runs 25 times (0 to 24), so the key has 25 characters before the dashes go in.
        While iX <= 24
            Dim iC As Short = 0
            Dim [iS] As Integer = 14
            ' Treats the 15 bytes as one number with the most significant byte at index 14 and
            ' divides it by 24. Each quotient byte is written back, so the next pass divides what
            ' is left.
            Do While [iS] >= 0
                ' iC stays below 24 between steps, so iC * 256 Xor byte is at most 23 * 256 + 255
                ' = 6143 and fits in a Short. The low 8 bits of iC * 256 are zero, so the Xor acts
                ' as an add: with iC = 5 and byte 200 this gives 1480, which leaves quotient 61
                ' and remainder 16.
                iC = CType((iC * 256 Xor by52([iS])), Short)
                by52([iS]) = CType((iC \ 24), Byte)
                iC = CType((iC Mod 24), Short)
                [iS] -= 1
            Loop
            ' Each remainder picks one character and is prepended. Only the first 24 characters of
            ' Values can ever be chosen.
            ProductKey = Values.Substring(iC, 1) & ProductKey
            iX += 1
        End While
        Dim I2 As Integer = 4
        ' Dashes go in at 20, 15, 10, 5, from the right, so an earlier insert never shifts a later
        ' position. The result is five groups of five, 29 characters in all.
        Do While I2 >= 1
            ProductKey = ProductKey.Insert(I2 * 5, "-")
            I2 -= 1
        Loop
        Dim sName As String = rkWinVer.GetValue("ProductName").ToString
        Dim sID As String = rkWinVer.GetValue("ProductID").ToString
        rkWinVer.Close()
        Return ProductKey & " + " + sID
    End Function
    Private Function ByteArray2Structure(ByVal Bytes() As Byte, ByVal Tp As Type) As Object
        ' The array is pinned so the garbage collector cannot move it while the structure is
        ' copied out of it.
        Dim GCH As GCHandle = GCHandle.Alloc(Bytes, GCHandleType.Pinned)
        Dim Temp As Object = Marshal.PtrToStructure(GCH.AddrOfPinnedObject, Tp)
        GCH.Free()
        Return Temp
    End Function
    Private Function Structure2ByteArray(ByVal InStructure As Object) As Byte()
        Dim Temp(Marshal.SizeOf(InStructure) - 1) As Byte
        Dim GCH As GCHandle = GCHandle.Alloc(Temp, GCHandleType.Pinned)
        ' False is passed because Temp is newly allocated and holds no old structure to release.
        Marshal.StructureToPtr(InStructure, GCH.AddrOfPinnedObject, False)
        GCH.Free()
        Return Temp
    End Function
    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function Image2Icon(picImage As Image) As Icon
        Return Image2Icon(picImage, picImage.Size)
    End Function
    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function Image2Icon(picImage As Bitmap) As Icon
        Return Image2Icon(picImage, picImage.Size)
    End Function
    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function Image2Icon(picImage As Image, oSize As Size) As Icon
        Dim target As New Bitmap(oSize.Width, oSize.Height)
        ' A non-Bitmap Image fails this cast with InvalidCastException.
        Return Icon.FromHandle(CType(picImage, Bitmap).GetHicon)
    End Function
    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function Image2Icon(picImage As Bitmap, oSize As Size) As Icon
        Dim target As New Bitmap(oSize.Width, oSize.Height)
        Return Icon.FromHandle(picImage.GetHicon)
    End Function
    Public Shared Function Draw2Image(ByRef picBitmap As Bitmap, nWidth As Integer, nValue As Integer) As Image
        Dim graph As Graphics = Graphics.FromImage(picBitmap) : Dim rectbrush As Brush
        Dim level1 = 50, level2 = 70, level3 = 90
        ' Up to 50 is Lime, 51 to 70 Green, 71 to 90 Yellow, and above 90 Red.
        If nValue < level1 + 1 Then
            rectbrush = Brushes.Lime
        ElseIf nValue < level2 + 1 Then
            rectbrush = Brushes.Green
        ElseIf nValue < level3 + 1 Then
            rectbrush = Brushes.Yellow
        Else
            rectbrush = Brushes.Red
        End If
        ' The bar grows up from the bottom edge and nValue is in pixels. With a 100-pixel-high
        ' bitmap and nValue 75, a yellow bar fills y 25 to 100. The bitmap passed in is drawn on
        ' and returned, not a copy.
        graph.FillRectangle(rectbrush, 0, picBitmap.Height - nValue, nWidth, nValue)
        Return picBitmap
    End Function
    Public Shared Function Draw2Image(ByRef picBitmap As Bitmap, nWidth As Integer, nValue As Integer, nValue2 As Integer) As Image
        Dim graph As Graphics = Graphics.FromImage(picBitmap) : Dim rectbrush As Brush : Dim rectbrush2 As Brush
        Dim level1 = 50, level2 = 70, level3 = 90
        If nValue < level1 + 1 Then
            rectbrush = Brushes.Lime
        ElseIf nValue < level2 + 1 Then
            rectbrush = Brushes.Green
        ElseIf nValue < level3 + 1 Then
            rectbrush = Brushes.Yellow
        Else
            rectbrush = Brushes.Red
        End If
        If nValue2 < level1 + 1 Then
            rectbrush2 = Brushes.Lime
        ElseIf nValue2 < level2 + 1 Then
            rectbrush2 = Brushes.Green
        ElseIf nValue2 < level3 + 1 Then
            rectbrush2 = Brushes.Yellow
        Else
            rectbrush2 = Brushes.Red
        End If
        graph.FillRectangle(rectbrush, 0, picBitmap.Height - nValue, nWidth, nValue)
        ' The second bar is right-aligned at x = Width - nWidth, so on a bitmap twice nWidth wide
        ' the two bars sit side by side.
        graph.FillRectangle(rectbrush2, picBitmap.Width - nWidth, picBitmap.Height - nValue2, nWidth, nValue2)
        Return picBitmap
    End Function

    '   1 = Good
    '   2 = Software
    '  -1 = Potential Risk
    ' -99 = Unknown
    Public Shared Function IsMagicNumber(ByVal sFileName As String) As Integer
        Try
            Dim filChars As Char() = Files.GetFileName(sFileName).ToCharArray : Dim nAsc As Integer
            For i = 0 To filChars.Length - 1
                nAsc = AscW(filChars(i))
                ' Characters U+2000 to U+206F are the General Punctuation block, which holds the
                ' invisible and direction-changing marks. A name with any of them returns -2
                ' before the file is opened.
                If nAsc >= &H2000 AndAlso nAsc <= &H206F Then Return -2
            Next
        Catch
        End Try
        Using FStream As New ReadWrite(sFileName)
            ' The extension is lowercased, so ".ZIP" and ".zip" match the same case. An unlisted
            ' extension returns -99. A header mismatch returns 0, which the legend above does not
            ' list.
            Select Case Files.GetFileExtension(sFileName).ToLower
                Case ".zip"
                    Dim tmp As Byte() = {80, 75, 3, 4}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                ' These formats are ZIP packages, so they share the .zip header bytes.
                Case ".odt", ".ods", ".xlsx", ".docx"
                    Dim tmp As Byte() = {80, 75, 3, 4}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".doc", ".xls"
                    Dim tmp As Byte() = {208, 207, 17, 224, 161, 177, 26, 225}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".pdf"
                    Dim tmp As Byte() = {37, 80, 68, 70}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                ' A matching header returns 2 (Software) rather than 1.
                Case ".exe", ".dll", ".scr", ".sys", ".ocx"
                    Dim tmp As Byte() = {77, 90}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 2
                Case ".com"
                    Dim tmp As Byte() = {77, 90}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        ' Unlike the other cases, a matching header here gives -1 (Potential Risk).
                        If tmp(i) <> hdrBuffer(i) Then Return -99
                    Next
                    Return -1
                Case ".rtf" '{92rtf1
                    Dim tmp As Byte() = {123, 92, 114, 116, 102, 49}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".7z" '7z
                    Dim tmp As Byte() = {55, 122, 188, 175, 39, 28}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".gz", ".gzip" 'http://en.wikipedia.org/wiki/GZIP
                    Dim tmp As Byte() = {31, 139, 8}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".bz2", ".bzip2" 'BZh
                    Dim tmp As Byte() = {66, 90, 104}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".mdb"
                    Dim tmp As Byte() = {0, 1, 0, 0, 83, 116, 97, 110, 100, 97, 114, 100, 32, 74, 101, 116, 32, 68, 66}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".accdb"
                    Dim tmp As Byte() = {0, 1, 0, 0, 83, 116, 97, 110, 100, 97, 114, 100, 32, 65, 67, 69, 32, 68, 66}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".bmp"
                    Dim tmp As Byte() = {66, 77}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".gif" '{GIF8
                    Dim tmp As Byte() = {71, 73, 70, 56}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".jpg"
                    Dim tmp As Byte() = {255, 216, 255}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".png"
                    Dim tmp As Byte() = {137, 80, 78, 71, 13, 10, 26, 10}
                    Dim hdrBuffer As Byte() = FStream.ReadFileToByte(tmp.Length)
                    For i = 0 To hdrBuffer.Length - 1
                        If tmp(i) = hdrBuffer(i) Then
                        Else
                            Return 0
                        End If
                    Next
                    Return 1
                Case Else
                    Return -99
            End Select
        End Using
    End Function
End Class
