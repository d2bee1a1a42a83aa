Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Management
Imports System.Text.RegularExpressions
Imports Microsoft.Win32


Partial Friend Class Functions
    #Region "Konvertierung"
    Public Shared Function Asc(ByVal sString As String) As Integer
        ' Only the first character counts. An empty string makes Substring throw
        ' ArgumentOutOfRangeException.
        Return Functions.Asc(CChar(sString.Substring(0, 1)))
    End Function

    Public Shared Function Asc(ByVal sChar As Char) As Integer
        ' ASCIIEncoding turns a non-ASCII character into '?', so such characters return 63 and
        ' not their code point.
        Asc = Convert.ToInt32(System.Text.Encoding.ASCII.GetBytes(CStr(sChar))(0))
    End Function

    Public Shared Function AscW(ByVal sString As String) As Integer
        ' Only the first character counts. An empty string makes Substring throw
        ' ArgumentOutOfRangeException.
        Return Functions.AscW(CChar(sString.Substring(0, 1)))
    End Function

    Public Shared Function AscW(ByVal sChar As Char) As Integer
        Dim nValue As Integer
        Dim aBytes() As Byte

        aBytes = System.Text.Encoding.Unicode.GetBytes(CStr(sChar))
        If System.BitConverter.IsLittleEndian Then
            ' The low byte comes first in the array, so 'A' gives bytes 41 00, which becomes
            ' 65.
            nValue = aBytes(0) Or (CInt(aBytes(1)) << 8 And &HFF00)
        Else
            nValue = aBytes(1) Or (CInt(aBytes(0)) << 8 And &HFF00)
        End If

        Return nValue
    End Function
    #End Region

    #Region "Nützliches"
    Public Shared Function CountChars(ByRef sString As String, ByVal cCharToCount As Char) As Integer
        Dim nCount As Integer = 0
        For nPoisiton As Integer = 0 To sString.Length - 1
            If sString.Chars(nPoisiton) = cCharToCount Then
                nCount += 1
            End If
        Next
        Return nCount
    End Function
    #End Region

    #Region "Überprüfen"
    Public Shared Function IsOperationSystem(ByVal nOperationSystem As eOperationSystem) As Boolean
        ' Each call runs the full detection, including the registry read and a WMI query.
        ' Callers that test repeatedly pay that cost every time.
        Select Case nOperationSystem
            Case eOperationSystem.Windows_32S
                Return Functions.GetOperationSystem() = "Windows 32s"
            Case eOperationSystem.Windows_95, eOperationSystem.Windows_95a, eOperationSystem.Windows_95b, eOperationSystem.Windows_95c
                Dim sOperationSystem As String = Functions.GetOperationSystem()
                Dim n As Boolean

                n = ((sOperationSystem = "Windows 95a") Or (sOperationSystem = "Windows 95b") Or (sOperationSystem = "Windows 95c"))
                Return n
            Case eOperationSystem.Windows_98, eOperationSystem.Windows_98SE
                Dim sOperationSystem As String = Functions.GetOperationSystem()
                Dim n As Boolean

                n = (((sOperationSystem = "Windows 98") Or (sOperationSystem = "Windows 98 SE")))
                Return n
            Case eOperationSystem.Windows_ME
                Return Functions.GetOperationSystem() = "Windows ME"
            Case eOperationSystem.Windows_NT4
                Return Functions.GetOperationSystem() = "Windows NT4"
            Case eOperationSystem.Windows_2000
                Return Functions.GetOperationSystem() = "Windows 2000"
            Case eOperationSystem.Windows_XP
                Return Functions.GetOperationSystem() = "Windows XP"
            Case eOperationSystem.Windows_CE
                Return Functions.GetOperationSystem() = "Windows CE"
            Case eOperationSystem.Windows_Vista
                Return Functions.GetOperationSystem() = "Windows Vista"
            Case eOperationSystem.Windows_Server_2003
                Return Functions.GetOperationSystem() = "Windows Server 2003"
            Case eOperationSystem.Windows_Server_2008
                Return Functions.GetOperationSystem() = "Windows Server 2008"
            Case eOperationSystem.Windows_7
                Return Functions.GetOperationSystem() = "Windows 7"
            Case eOperationSystem.Windows_8
                Return Functions.GetOperationSystem() = "Windows 8"
            Case eOperationSystem.Windows_8_1
                Return Functions.GetOperationSystem() = "Windows 8.1"
            Case eOperationSystem.Windows_10
                Return Functions.GetOperationSystem() = "Windows 10"
            Case eOperationSystem.XBox
                Return Functions.GetOperationSystem() = "XBox"
            Case eOperationSystem.MacOSX
                Return Functions.GetOperationSystem() = "MacOSX"
            Case eOperationSystem.Unix
                Return Functions.GetOperationSystem() = "Unix"
            Case eOperationSystem.ReactOS
                Return Functions.GetOperationSystem() = "ReactOS"
            ' Unkown and any value not listed here return False.
            Case Else
                Return False
        End Select
    End Function
    #End Region

    #Region "Betriebsystemfunktionen"
    Public Shared Function GetOperationSystem() As String
        Dim nMajor As Integer = Environment.OSVersion.Version.Major
        Dim nMinor As Integer = Environment.OSVersion.Version.Minor
        Dim nBuild As Integer = Environment.OSVersion.Version.Build

        Try
            Dim sVersion As String() = GetOperationSystemRegistry.Split("."c)

            ' Or does not short-circuit, so all three parts are converted before anything is
            ' assigned. A missing or non-numeric part throws, and all three values stay as
            ' Environment reported them. Once parsed, the registry values always win. For
            ' example, "6.3.10240" gives 6, 3 and 10240.
            If nMajor <> Convert.ToInt32(sVersion(0)) Or nMinor <> Convert.ToInt32(sVersion(1)) Or nBuild <> Convert.ToInt32(sVersion(2)) Then
                nMajor = Convert.ToInt32(sVersion(0))
                nMinor = Convert.ToInt32(sVersion(1))
                nBuild = Convert.ToInt32(sVersion(2))
            End If
        Catch
        End Try

        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Select Case nMajor
                Case 4
                    Return "Windows NT4"
                Case 5
                    If nMinor = 0 Then
                        Return "Windows 2000"
                    ElseIf nMinor = 1 Then
                        Return "Windows XP"
                    ElseIf nMinor = 2 Then
                        Return "Windows Server 2003"
                    End If
                    ' Other 5.x minors leave the Select and reach the final "Unkown" return.
                    Exit Select
                Case 6
                    ' If this value cannot be split or parsed, nMinor keeps the value from the
                    ' registry or from Environment.
                    Dim sVersion As String = GetWindowsVersion
                    Try
                        nMinor = Convert.ToInt32(sVersion.Split("."c)(1))
                    Catch
                    End Try

                    If nMinor = 0 Then
                        Return "Windows Vista"
                    ElseIf nMinor = 1 Then
                        Return "Windows 7"
                    ElseIf nMinor = 2 Then
                        Return "Windows 8"
                    ElseIf nMinor = 3 Then
                        ' A 6.3 version with build 10240 or higher is reported as Windows 10,
                        ' so the build decides between 8.1 and 10 here.
                        If nBuild >= 10240 Then
                            Return "Windows 10"
                        Else
                            Return "Windows 8.1"
                        End If

                    Else
                        ' Unrecognised NT 6.x minors, and majors outside 4 to 6, fall back to
                        ' the WMI caption text rather than a fixed name.
                        Return GetOperationSystemWMI()
                    End If
                Case Else
                    Return GetOperationSystemWMI()
            End Select
        ElseIf Environment.OSVersion.Platform = PlatformID.Win32Windows Then
            Select Case nMinor
                Case 0
                    ' Minor 0 builds from 951 to 1110 match neither branch and reach the final
                    ' "Unkown" return.
                    If nBuild <= 950 Then
                        Return "Windows 95a"
                    ElseIf nBuild >= 1111 Then
                        Return "Windows 95b"
                    End If

                Case 3
                    Return "Windows 95c"
                Case 10
                    ' Build 1998 and below is reported as "Windows 98", and anything above it
                    ' as "Windows 98 SE".
                    If nBuild > 1998 Then
                        Return "Windows 98 SE"
                    Else
                        Return "Windows 98"
                    End If
                Case 90
                    Return "Windows ME"

            End Select
        ElseIf Environment.OSVersion.Platform = PlatformID.WinCE Then
            Return "Windows CE"
        ElseIf Environment.OSVersion.Platform = PlatformID.Win32S Then
            Return "Windows 32s"
        ElseIf Environment.OSVersion.Platform = PlatformID.Xbox Then
            Return "XBox"
        ElseIf Environment.OSVersion.Platform = PlatformID.MacOSX Then
            Return "MacOSX"
        ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
            Return "Unix"
        End If

        Return "Unkown"
    End Function

    ''' <summary>
    ''' This returns the enum instead of text. Unlike GetOperationSystem, it never queries WMI
    ''' for unrecognised versions and returns Unkown instead. All Win9x 4.0 and 4.3 builds map
    ''' to Windows_95.
    ''' </summary>
    Public Shared Function GetOperationSystem2() As eOperationSystem
        Dim nMajor As Integer = Environment.OSVersion.Version.Major
        Dim nMinor As Integer = Environment.OSVersion.Version.Minor
        Dim nBuild As Integer = Environment.OSVersion.Version.Build

        Try
            Dim sVersion As String() = GetOperationSystemRegistry.Split("."c)

            If nMajor <> Convert.ToInt32(sVersion(0)) Or nMinor <> Convert.ToInt32(sVersion(1)) Or nBuild <> Convert.ToInt32(sVersion(2)) Then
                nMajor = Convert.ToInt32(sVersion(0))
                nMinor = Convert.ToInt32(sVersion(1))
                nBuild = Convert.ToInt32(sVersion(2))
            End If
        Catch
        End Try

        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Select Case nMajor
                Case 4
                    Return eOperationSystem.Windows_NT4
                Case 5
                    If nMinor = 0 Then
                        Return eOperationSystem.Windows_2000
                    ElseIf nMinor = 1 Then
                        Return eOperationSystem.Windows_XP
                    ElseIf nMinor = 2 Then
                        Return eOperationSystem.Windows_Server_2003
                    End If
                Case 6
                    ' This uses nMinor as derived above, without the extra parse that
                    ' GetOperationSystem does for 6.x.
                    If nMinor = 0 Then
                        Return eOperationSystem.Windows_Vista
                    ElseIf nMinor = 1 Then
                        Return eOperationSystem.Windows_7
                    ElseIf nMinor = 2 Then
                        Return eOperationSystem.Windows_8
                    ElseIf nMinor = 3 Then
                        If nBuild >= 10240 Then
                            Return eOperationSystem.Windows_10
                        Else
                            Return eOperationSystem.Windows_8_1
                        End If
                    End If
            End Select
        ElseIf Environment.OSVersion.Platform = PlatformID.Win32Windows Then
            Select Case nMinor
                Case 0
                    If nBuild <= 950 Then
                        Return eOperationSystem.Windows_95
                    ElseIf nBuild >= 1111 Then
                        Return eOperationSystem.Windows_95
                    End If

                Case 3
                    Return eOperationSystem.Windows_95
                Case 10
                    Return eOperationSystem.Windows_98
                Case 90
                    Return eOperationSystem.Windows_ME

            End Select
        ElseIf Environment.OSVersion.Platform = PlatformID.WinCE Then
            Return eOperationSystem.Windows_CE
        ElseIf Environment.OSVersion.Platform = PlatformID.Win32S Then
            Return eOperationSystem.Windows_32S
        ElseIf Environment.OSVersion.Platform = PlatformID.Xbox Then
            Return eOperationSystem.XBox
        ElseIf Environment.OSVersion.Platform = PlatformID.MacOSX Then
            Return eOperationSystem.MacOSX
        ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
            Return eOperationSystem.Unix
        End If

        Return eOperationSystem.Unkown
    End Function

    Public Shared Function GetOperationSystemRegistry() As String
        Dim rKey As RegistryKey = Nothing
        Dim sVersion As String

        Try
            rKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion", False)
            ' The result has the form "CurrentVersion.CurrentBuildNumber", for example "6.3" &
            ' "." & "10240" gives "6.3.10240". A missing key or value throws inside the Try
            ' and yields "".
            sVersion = rKey.GetValue("CurrentVersion").ToString
            sVersion &= "." & rKey.GetValue("CurrentBuildNumber").ToString
        Catch
            sVersion = ""
        Finally
            If rKey IsNot Nothing Then rKey.Close()
        End Try

        Return sVersion
    End Function

    Public Shared Function GetOperationSystemWMI() As String
        Dim sOperationSystem As String = "Unkown"
        Dim objItem As ManagementObject

        Using objSearch As New ManagementObjectSearcher(New ObjectQuery("SELECT * FROM Win32_OperatingSystem"))
            Try
                Using objCollection As ManagementObjectCollection = objSearch.Get()
                    ' Every row is visited and the last Caption read is the one kept.
                    For Each objItem In objCollection
                        sOperationSystem = objItem("Caption").ToString().Trim()
                    Next
                End Using
            Catch
                ' On a WMI failure, the registry version string such as "6.3.10240" is
                ' returned instead of a name.
                sOperationSystem = Functions.GetOperationSystemRegistry()
            End Try
        End Using

        Return sOperationSystem
    End Function

    Public Shared Function GetOperationSystemVersion() As String
        Dim nMajor As Integer = Environment.OSVersion.Version.Major
        Dim nMinor As Integer = Environment.OSVersion.Version.Minor
        Dim nBuild As Integer = Environment.OSVersion.Version.Build

        Try
            Dim sVersion As String() = GetOperationSystemRegistry.Split("."c)

            If nMajor <> Convert.ToInt32(sVersion(0)) Or nMinor <> Convert.ToInt32(sVersion(1)) Or nBuild <> Convert.ToInt32(sVersion(2)) Then
                nMajor = Convert.ToInt32(sVersion(0))
                nMinor = Convert.ToInt32(sVersion(1))
                nBuild = Convert.ToInt32(sVersion(2))
            End If
        Catch
        End Try

        ' The result has the form "major.minor.build", for example "6.3.10240", and the
        ' registry values take precedence when they parse.
        Return nMajor.ToString & "." & nMinor.ToString & "." & nBuild.ToString
    End Function

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function Is64BitOperationSystem() As Boolean
        Return Environment.Is64BitOperatingSystem
    End Function

    Public Shared Function Is64BitProgramm() As Boolean
        ' IntPtr is 4 bytes in a 32-bit process. A 32-bit program on 64-bit Windows returns
        ' False here, but True from Is64BitOperationSystem.
        If IntPtr.Size = 4 Then
            Return False
        Else
            Return True
        End If
    End Function
    #End Region

    #Region "Warten"
    Public Shared Sub Sleep(ByVal nSeconds As Integer)
        ' Integer.MaxValue \ 1000 = 2147483, and 2147483 * 1000 = 2147483000 still fits in an
        ' Integer. Larger inputs are clamped so the multiplication cannot overflow.
        If nSeconds >= (Integer.MaxValue \ 1000) Then
            nSeconds = Integer.MaxValue \ 1000
        End If

        ' A negative nSeconds gives a negative timeout, which Thread.Sleep rejects with
        ' ArgumentOutOfRangeException.
        Thread.Sleep(nSeconds * 1000)
    End Sub

    ''' <summary>
    ''' Pumps the Windows Forms message queue while waiting, so the UI keeps repainting. The
    ''' loop runs at least once, even for zero or negative seconds.
    ''' </summary>
    Public Shared Sub SleepWithEvents(ByVal nSeconds As Integer)
        If nSeconds >= (Integer.MaxValue \ 1000) Then
            nSeconds = Integer.MaxValue \ 1000
        End If

        ' The same clamp as in Sleep keeps this product in the Integer range.
        Dim nMilliseconds As Integer = nSeconds * 1000
        Dim nTickCount As Integer = Environment.TickCount

        Do
            System.Windows.Forms.Application.DoEvents()
        Loop While (Environment.TickCount - nTickCount <= nMilliseconds)
    End Sub
    #End Region

    #Region "Auffüllen/Angleichen"
    Public Shared Function FillWithNulls(ByVal sText As String, ByVal nLength As Integer) As String
        ' PadLeft never truncates, so text already at least nLength long comes back unchanged.
        ' For example, "7" with length 3 gives "007". A negative nLength throws
        ' ArgumentOutOfRangeException.
        Return sText.PadLeft(nLength, "0"c)
    End Function

    Public Shared Function FillWithSpaces(ByVal sText As String, ByVal nLength As Integer) As String
        Return sText.PadLeft(nLength, " "c)
    End Function

    Public Shared Function FillWith(ByVal sText As String, ByVal nLength As Integer, ByVal sChar As Char, Optional ByVal bLeft As Boolean = True) As String
        ' bLeft pads at the start, as for numbers. False pads at the end instead.
        If bLeft Then
            Return sText.PadLeft(nLength, sChar)
        Else
            Return sText.PadRight(nLength, sChar)
        End If
    End Function
    #End Region

    #Region "Überprüfen"
    Public Shared Function IsNumber(ByVal sNumber As String) As Boolean
        If String.IsNullOrEmpty(sNumber) Then
            Return False
        Else
            sNumber = sNumber.Trim
            For nPosition As Integer = 0 To sNumber.Length - 1
                Dim nAsc As Integer = AscW(sNumber.Substring(nPosition, 1))
                ' Only 0 to 9 pass, so a sign, a '+' or a decimal point makes the result
                ' False.
                If nAsc < 48 OrElse nAsc > 57 Then
                    Return False
                End If
            Next

            Return True
        End If
    End Function

    Public Shared Function IsInteger(ByVal sNumber As String) As Boolean
        If String.IsNullOrEmpty(sNumber) Then
            Return False
        Else
            sNumber = sNumber.Trim
            ' Spaces anywhere are removed, so "1 234" counts as an integer.
            sNumber = sNumber.Replace(" ", "")
            ' A lone "-" is not stripped, and the check below then rejects it because '-' is
            ' code 45.
            If sNumber.StartsWith("-") And sNumber.Length > 1 Then
                sNumber = sNumber.Substring(1, sNumber.Length - 1)
            End If

            For nPosition As Integer = 0 To sNumber.Length - 1
                Dim nAsc As Integer = AscW(sNumber.Substring(nPosition, 1))
                If nAsc < 48 OrElse nAsc > 57 Then
                    Return False
                End If
            Next

            Return True
        End If
    End Function

    Public Shared Function IsDecimal(ByVal sDecimal As String) As Boolean
        If String.IsNullOrEmpty(sDecimal) Then
            Return False
        Else
            sDecimal = sDecimal.Trim
            ' Whichever of '.' and ',' appears last is taken as the decimal separator, and the
            ' other is dropped as a thousands separator. IndexOf returns -1 when a character
            ' is absent. For example, "1.234,5" and "1,234.5" both become "1234.5".
            If sDecimal.IndexOf(".") > sDecimal.IndexOf(",") Then
                sDecimal = sDecimal.Replace(",", "")
            ElseIf sDecimal.IndexOf(",") > sDecimal.IndexOf(".") Then
                sDecimal = sDecimal.Replace(".", "")
                sDecimal = sDecimal.Replace(",", ".")
            Else
                sDecimal = sDecimal.Replace(",", "")
            End If

            For nCount As Integer = 0 To sDecimal.Length - 1
                Select Case sDecimal.Substring(nCount, 1)
                    Case "0"
                    Case "1"
                    Case "2"
                    Case "3"
                    Case "4"
                    Case "5"
                    Case "6"
                    Case "7"
                    Case "8"
                    Case "9"
                    Case "."
                    Case Else
                        If nCount <> 0 OrElse sDecimal.Substring(0, 1) <> "-" Then
                            Return False
                        End If
                End Select
            Next

            ' A decimal point is required, so a plain "12" returns False.
            If sDecimal.IndexOf(".") < 0 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function
    #End Region

    ''' <summary>
    ''' Applies the same separator rule as IsDecimal to the untrimmed input. Input that fails
    ''' IsDecimal becomes "0.0".
    ''' </summary>
    Public Shared Function DecimalString(ByVal sDecimal As String) As String
        If IsDecimal(sDecimal) Then
            If sDecimal.IndexOf(".") > sDecimal.IndexOf(",") Then
                sDecimal = sDecimal.Replace(",", "")
            ElseIf sDecimal.IndexOf(",") > sDecimal.IndexOf(".") Then
                sDecimal = sDecimal.Replace(".", "")
                sDecimal = sDecimal.Replace(",", ".")
            Else
                sDecimal = sDecimal.Replace(",", "")
            End If
        Else
            sDecimal = "0.0"
        End If
        Return sDecimal
    End Function

    Public Shared Function GetDecimalPlaces(ByVal sDecimal As String) As Integer
        If Not IsDecimal(sDecimal) Then Return 0
        sDecimal = DecimalString(sDecimal)
        ' Counts the characters after the point, so "3.14" gives 2.
        Dim nCount As Integer = (sDecimal.Length - (sDecimal.IndexOf(".") + 1))
        If nCount > 0 Then
            Return nCount
        Else
            Return 0
        End If
    End Function

    #Region "Hexadecimal"
    'Konvertiere Hex nach Byte
    Public Shared Function Hex2Byte(ByVal sHexValue As String) As Byte
        ' Reads only the first two characters, and anything after them is ignored. A string
        ' shorter than two characters makes Substring throw. Characters outside 0 to 9 and A
        ' to F count as 0.
        Dim nValue1, nValue2 As Integer
        Dim nResult As Integer

        nValue1 = 0
        nValue2 = 0
        If IsInteger(sHexValue.Substring(1, 1)) Then
            nValue2 = Convert.ToInt32(sHexValue.Substring(1, 1))
        Else
            Select Case sHexValue.Substring(1, 1).ToUpper
                Case "A" : nValue2 = 10
                Case "B" : nValue2 = 11
                Case "C" : nValue2 = 12
                Case "D" : nValue2 = 13
                Case "E" : nValue2 = 14
                Case "F" : nValue2 = 15
            End Select
        End If
        If IsInteger(sHexValue.Substring(0, 1)) Then
            nValue1 = Convert.ToInt32(sHexValue.Substring(0, 1))
        Else
            Select Case sHexValue.Substring(0, 1).ToUpper
                Case "A" : nValue1 = 10
                Case "B" : nValue1 = 11
                Case "C" : nValue1 = 12
                Case "D" : nValue1 = 13
                Case "E" : nValue1 = 14
                Case "F" : nValue1 = 15
            End Select
        End If

        ' The first character is the high nibble, so "7F" gives 7 * 16 + 15 = 127. The
        ' maximum, "FF", is 255, which still fits in a Byte.
        nResult = ((nValue1 * 16) + nValue2)

        Return CByte(nResult)
    End Function

    'Konvertiere Hex nach Integer
    Public Shared Function Hex2integer(ByVal sHexValue As String) As Integer
        Dim nValue1, nValue2 As Integer
        Dim nResult As Integer

        nValue1 = 0
        nValue2 = 0
        If IsInteger(sHexValue.Substring(1, 1)) Then
            nValue2 = Convert.ToInt32(sHexValue.Substring(1, 1))
        Else
            Select Case sHexValue.Substring(1, 1).ToUpper
                Case "A" : nValue2 = 10
                Case "B" : nValue2 = 11
                Case "C" : nValue2 = 12
                Case "D" : nValue2 = 13
                Case "E" : nValue2 = 14
                Case "F" : nValue2 = 15
            End Select
        End If
        If IsInteger(sHexValue.Substring(0, 1)) Then
            nValue1 = Convert.ToInt32(sHexValue.Substring(0, 1))
        Else
            Select Case sHexValue.Substring(0, 1).ToUpper
                Case "A" : nValue1 = 10
                Case "B" : nValue1 = 11
                Case "C" : nValue1 = 12
                Case "D" : nValue1 = 13
                Case "E" : nValue1 = 14
                Case "F" : nValue1 = 15
            End Select
        End If

        ' The result is always between 0 and 255 because only two digits are read. For
        ' example, "A0" gives 160.
        nResult = ((nValue1 * 16) + nValue2)

        Return Convert.ToInt32(nResult)
    End Function
    #End Region

    #Region "Bits"
    Public Shared Function GetBits(ByVal nByte As Byte) As Integer()
        ' Index 0 is never written and stays 0. Indexes 1 to 8 hold the bits, and index 8 is
        ' the most significant bit (128).
        Dim nBytes(0 To 8) As Integer
        Dim nByte1 As Integer = nByte
        Dim nCount As Integer

        nCount = 8
        Do
            ' The comparison is done in Double because ^ returns Double. For example, 5 sets
            ' indexes 3 and 1 to 1.
            If nByte1 >= 2 ^ (nCount - 1) Then
                nBytes(nCount) = 1
                nByte1 = Convert.ToInt32(nByte1 - (2 ^ (nCount - 1)))
            Else
                nBytes(nCount) = 0
            End If
            nCount = nCount - 1
        Loop Until nCount < 1

        Return nBytes
    End Function
    #End Region

    Public Shared Function RemoveDoubleSpaceCharacters(ByVal sText As String) As String
        ' Only the space character is collapsed, not tabs or other whitespace. For example, "a
        ' b" becomes "a b".
        Return Regex.Replace(sText, "[ ]+", " ")
    End Function

    #Region "Screenshots"
    Public Shared Function ScreenShot(Optional ByVal sFile As String = "", Optional ByVal oFormat As ImageFormat = Nothing) As Bitmap
        ' Captures only the primary screen, not the other monitors.
        Dim oScreen As Rectangle = Screen.PrimaryScreen.Bounds
        Dim oBitmap As Bitmap
        Dim oGraphic As Graphics

        oBitmap = New Bitmap(oScreen.Width, oScreen.Height)

        oGraphic = Graphics.FromImage(oBitmap)
        oGraphic.CopyFromScreen(0, 0, 0, 0, oBitmap.Size)
        ' The Graphics is released before saving, and the caller owns the returned Bitmap and
        ' must dispose it.
        oGraphic.Dispose()

        ' An empty or blank file name skips saving and only returns the Bitmap.
        If sFile.Trim.Length > 0 Then
            ' The default file format here is Bmp, while the Form overload defaults to Png.
            If oFormat Is Nothing Then oFormat = ImageFormat.Bmp
            oBitmap.Save(sFile, oFormat)
        End If

        Return oBitmap
    End Function

    Public Shared Function ScreenShot(ByVal oForm As System.Windows.Forms.Form, Optional ByVal sFile As String = "", Optional ByVal oFormat As ImageFormat = Nothing) As Bitmap
        Dim oBitmap As Bitmap
        Dim oGraphic As Graphics

        ' The window frame and the caption are cut off, so the bitmap holds the client area.
        oBitmap = New Bitmap(oForm.ClientSize.Width, oForm.ClientSize.Height)

        oGraphic = Graphics.FromImage(oBitmap)
        ' Copies screen pixels, so anything covering the form at this moment ends up in the
        ' image.
        oGraphic.CopyFromScreen(oForm.PointToScreen(Point.Empty), Point.Empty, oBitmap.Size)
        oGraphic.Dispose()

        If sFile.Trim.Length > 0 Then
            If oFormat Is Nothing Then oFormat = ImageFormat.Png
            oBitmap.Save(sFile, oFormat)
        End If

        Return oBitmap
    End Function
    #End Region
End Class
