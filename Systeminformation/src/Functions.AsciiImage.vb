' Shared helpers for the partial Functions class. Two routines turn a picture into lines of text
' characters by measuring pixel brightness and picking a character from a dark-to-light ramp;
' Bitmap2Ascii2 disposes the bitmap it is given, while Bitmap2Ascii leaves its input alone. A
' chain of registry readers resolves localized performance counter names: InitPerformanceCounter
' asks GetPerformanceCounterLanguage for a Perflib language subkey, translates English names
' through the two GetPerformanceCounterName overloads (name to number in the "009" list, then
' number to name in the chosen list), and falls back to the English names if the localized ones
' fail. The remaining members split and join integers through overlapping fields, format byte
' counts, pull a charset out of HTML text and strip characters that are not allowed in file names.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Text
Imports System.IO
Imports System.Drawing.Imaging

Partial Friend Class Functions
#Region "ASCII Image"

    ''' <summary>
    ''' Defines ASCII chars to use when creating an ASCII image
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum AsciiPalette
        ''' <summary>
        ''' Bitmap2Ascii maps each member to one character string; the number in the name is that
        ''' string's length (PalASCII8 uses the eight characters "MDti;,. "), and every string runs
        ''' from dense to blank.
        ''' </summary>
        PalASCII2
        PalASCII4
        PalASCII6
        PalASCII8
        PalASCII16
        PalASCII24
        PalASCII32
        PalASCII64
        PalNumbers
        PalShade
        PalBW
    End Enum

    ''' <summary>
    ''' Makes the bitmap gray, then emits one character per 5x10 pixel step, from an 11x11 window
    ''' whose summed brightness is thresholded. The bitmap is drawn over in place, or replaced by a
    ''' 24bpp copy if drawing fails.
    ''' </summary>
    Public Shared Function Bitmap2Ascii2(ByVal picBitmap As Bitmap) As String
        Dim ix, iy As Integer
        Dim RetStr As New StringBuilder
        Dim rect As Rectangle
        Dim cm As ColorMatrix
        Dim ia As ImageAttributes

        ' The destination covers the whole bitmap, so the gray result overwrites every pixel.
        rect = New Rectangle(0, 0, picBitmap.Width, picBitmap.Height)

        ' Each output color channel becomes the equal-weight mean of red, green and blue; the
        ' alpha row passes alpha through unchanged.
        cm = New ColorMatrix(New Single()() _
             {New Single() {0.33333334F, 0.33333334F, 0.33333334F, 0, 0},
              New Single() {0.33333334F, 0.33333334F, 0.33333334F, 0, 0},
              New Single() {0.33333334F, 0.33333334F, 0.33333334F, 0, 0},
              New Single() {0, 0, 0, 1, 0},
              New Single() {0, 0, 0, 0, 1}})

        ia = New ImageAttributes

        ia.SetColorMatrix(cm)

        Try
            ' Graphics.FromImage throws for indexed pixel formats, which sends such images to the
            ' Catch branch.
            Dim g As Graphics = Graphics.FromImage(picBitmap)
            g.DrawImage(picBitmap, rect, 0, 0, picBitmap.Width, _
                       picBitmap.Height, GraphicsUnit.Pixel, ia)
            g.Dispose()
        Catch
            ' The pixel copy gives a 24bpp target that Graphics can draw on; the gray image is
            ' then drawn over it from the original.
            Dim NewpicBitmap As Bitmap = New Bitmap(picBitmap.Width, picBitmap.Height, Imaging.PixelFormat.Format24bppRgb)
            For ix = 0 To picBitmap.Width - 1
                For iy = 0 To picBitmap.Height - 1
                    NewpicBitmap.SetPixel(ix, iy, picBitmap.GetPixel(ix, iy))
                Next
            Next
            Dim g As Graphics = Graphics.FromImage(NewpicBitmap)
            g.DrawImage(picBitmap, rect, 0, 0, picBitmap.Width, _
                       picBitmap.Height, GraphicsUnit.Pixel, ia)
            g.Dispose()
            picBitmap.Dispose()
            ' From here on only the copy is read, and it is the bitmap disposed at the end.
            picBitmap = NewpicBitmap
        End Try

        ' CInt rounds, and the loops below run inclusively from 0, so a 100x50 image gives HStep 5
        ' and WStep 20, that is 6 lines of 21 characters each.
        Dim HStep As Integer = CInt(picBitmap.Height / 10)
        Dim WStep As Integer = CInt(picBitmap.Width / 5)

        For iy = 0 To HStep
            For ix = 0 To WStep
                Dim offsetY As Integer = iy * 10
                Dim offsetX As Integer = ix * 5
                Dim colorSum As Integer = 0
                ' Both loops run 0 to 10, so each cell sums 121 pixels and overlaps its
                ' neighbours; the windows are wider than the 5-pixel horizontal step.
                For y As Integer = 0 To 10
                    For x As Integer = 0 To 10
                        Dim targetY As Integer = y + offsetY
                        Dim targetX As Integer = x + offsetX
                        ' Coordinates past the right or bottom edge make GetPixel throw, and the
                        ' Catch counts them as full brightness 10, so edge cells drift toward
                        ' lighter characters.
                        Try
                            Dim pixelColor As Color = picBitmap.GetPixel(targetX, targetY)
                            ' GetBrightness is 0 to 1; times 10 and rounded by CInt (half to
                            ' even), each pixel contributes 0 to 10.
                            Dim pixelBright As Integer = CInt((pixelColor.GetBrightness * 10))
                            colorSum += pixelBright
                        Catch
                            colorSum += 10
                        End Try
                    Next x
                Next y
                ' The sum is 0 to 1210, so avrColor is 0 to 121. A uniform mid-gray cell
                ' (brightness 0.5) gives 5 per pixel, 605 in total, 60.5, which CInt rounds to 60
                ' and maps to "i"; an all-white cell gives 121 and a space.
                Dim avrColor As Integer = CInt((colorSum / 10))
                ' Bands of 5 from darkest up: only sums under 195 give "#", and anything from 90
                ' up is blank.
                If avrColor < 20 Then
                    RetStr.Append("#")
                ElseIf avrColor < 25 Then
                    RetStr.Append("W")
                ElseIf avrColor < 30 Then
                    RetStr.Append("K")
                ElseIf avrColor < 35 Then
                    RetStr.Append("D")
                ElseIf avrColor < 40 Then
                    RetStr.Append("G")
                ElseIf avrColor < 45 Then
                    RetStr.Append("L")
                ElseIf avrColor < 50 Then
                    RetStr.Append("f")
                ElseIf avrColor < 55 Then
                    RetStr.Append("t")
                ElseIf avrColor < 60 Then
                    RetStr.Append("j")
                ElseIf avrColor < 65 Then
                    RetStr.Append("i")
                ElseIf avrColor < 70 Then
                    RetStr.Append("+")
                ElseIf avrColor < 75 Then
                    RetStr.Append(";")
                ElseIf avrColor < 80 Then
                    RetStr.Append(",")
                ElseIf avrColor < 85 Then
                    RetStr.Append(":")
                ElseIf avrColor < 90 Then
                    RetStr.Append("·")
                Else
                    RetStr.Append(" ")
                End If
            Next ix
            ' One text line per cell row; the last line also ends with a newline.
            RetStr.Append(Environment.NewLine)
        Next iy
        ' The caller's bitmap is disposed by the time this returns, so the caller must not use or dispose it after
        ' this call.
        picBitmap.Dispose()
        Return RetStr.ToString
    End Function

    ''' <summary>
    ''' Interprets an Image as ASCII string
    ''' </summary>
    ''' <param name="picBitmap"></param>
    ''' <param name="nMaxCharWidth">Screen width</param>
    ''' <param name="oPalette">Palette to interprete brightness</param>
    ''' <param name="bFullHight">Default = True. Determines if the source image shoul be processed with full hight or only half</param>
    ''' <param name="bInverse">Inverts Inpupt brightness to output brightness</param>
    ''' <returns></returns>
    ''' <remarks>An ASCII version of the input image (Format24bppRgb)</remarks>
    Public Shared Function Bitmap2Ascii(ByVal picBitmap As Image, ByVal nMaxCharWidth As Integer, ByVal oPalette As AsciiPalette, ByVal bFullHight As Boolean, ByVal bInverse As Boolean) As String
        ' Every ramp lists its densest character first and a blank last, so index 0 is used for
        ' the darkest pixel unless bInverse flips it.
        Dim sASCII2 As String = ";,"                                  'Brightness 0...2
        Dim sASCII4 As String = "#:. "                                'Brightness 0...4
        Dim sASCII6 As String = "I;:,. "                              'Brightness 0...6
        Dim sASCII8 As String = "MDti;,. "                            'Brightness 0...8
        Dim sASCII16 As String = "#MKDGLftji+;:,. "                   'Brightness 0...16
        Dim sASCII24 As String = "#BMWKDGLftjxnuvcri+;:,. "           'Brightness 0...24
        Dim sASCII32 As String = "@#%&8BMWKDGLftjxnuvcr?l!i<+;:,. "   'Brightness 0...32
        Dim sASCII64 As String = "@#$%&8BMW*mwqpdbkhaoQ0OZXYUJCLtfjzxnuvcr[]{}1()|/?Il!i><+_-;,'. "  'Brightness 0...64
        Dim sNumbers As String = "8946503721 "                        'Brightness 0...10
        ' The shade ramp is built from character codes and, like the others, ends with a space.
        Dim sShade As String = Convert.ToChar(9608) & Convert.ToChar(9619) & Convert.ToChar(9618) & Convert.ToChar(9617) & " " 'Brightness 0..4
        Dim sBlackWhite As String = Convert.ToChar(9608) & " "        'Brightness 0..1
        Dim nWidthStep As Integer
        ' A step of 2 halves the number of output rows relative to the width-proportional height.
        If bFullHight Then
            nWidthStep = 1
        Else
            nWidthStep = 2
        End If
        Dim nTxtSize As Integer
        ' A negative width derives the column count from the primary screen: a 1920-pixel screen
        ' gives 1920 / 7 = 274.29, rounded to 274, minus 8, so 266 columns.
        If nMaxCharWidth < 0 Then
            nTxtSize = Convert.ToInt32((Screen.PrimaryScreen.Bounds.Width / 7)) - 8
        ElseIf nMaxCharWidth = 0 Then
            nTxtSize = picBitmap.Width
        Else
            nTxtSize = nMaxCharWidth
        End If
        ' The column count is capped at the image width, so images are only ever shrunk, never
        ' enlarged.
        If picBitmap.Width < nTxtSize Then
            nTxtSize = picBitmap.Width
        End If
        Dim sbASCII As New StringBuilder
        ' The height keeps the aspect ratio and is divided by the step, with a minimum of 1. An
        ' 800x600 image at 200 columns with bFullHight False gives Floor(200 * 0.75 / 2) = 75
        ' rows.
        Dim bmpbackupSmall As New Bitmap(picBitmap, nTxtSize, Math.Max(1, Convert.ToInt32(Math.Floor((nTxtSize * (picBitmap.Height / picBitmap.Width)) / nWidthStep))))
        Dim fBright As Single
        Dim nPal() As Char = Nothing
        Select Case oPalette
            Case AsciiPalette.PalASCII2
                nPal = sASCII2.ToCharArray
            Case AsciiPalette.PalASCII4
                nPal = sASCII4.ToCharArray
            Case AsciiPalette.PalASCII6
                nPal = sASCII6.ToCharArray
            Case AsciiPalette.PalASCII8
                nPal = sASCII8.ToCharArray
            Case AsciiPalette.PalASCII16
                nPal = sASCII16.ToCharArray
            Case AsciiPalette.PalASCII24
                nPal = sASCII24.ToCharArray
            Case AsciiPalette.PalASCII32
                nPal = sASCII32.ToCharArray
            Case AsciiPalette.PalASCII64
                nPal = sASCII64.ToCharArray
            Case AsciiPalette.PalNumbers
                nPal = sNumbers.ToCharArray
            Case AsciiPalette.PalShade
                nPal = sShade.ToCharArray
            Case AsciiPalette.PalBW
                nPal = sBlackWhite.ToCharArray
        End Select
        ' The highest palette index; brightness 0 to 1 is scaled onto 0 to this value.
        Dim nPalStr As Integer = nPal.Length - 1
        For yP As Integer = 0 To bmpbackupSmall.Height - 1
            For xP As Integer = 0 To bmpbackupSmall.Width - 1
                fBright = bmpbackupSmall.GetPixel(xP, yP).GetBrightness
                Dim nIdx As Integer
                Try
                    If bInverse Then
                        ' With PalASCII4 (nPalStr 3), brightness 0.5 gives 1.5, which
                        ' Convert.ToInt32 rounds half to even to 2, the character "."; inverted, 3
                        ' - 2 = 1 gives ":".
                        nIdx = nPalStr - (Convert.ToInt32(fBright * nPalStr))
                    Else
                        nIdx = Convert.ToInt32(fBright * nPalStr)
                    End If
                    ' The empty Catch drops the character for a pixel whose index fails, making
                    ' that line one character shorter.
                    sbASCII.Append(nPal(nIdx))
                Catch
                End Try
            Next
            sbASCII.Append(Environment.NewLine)
        Next
        ' Only the scaled copy is disposed; the caller keeps ownership of picBitmap.
        bmpbackupSmall.Dispose()
        Return sbASCII.ToString
    End Function

#End Region

    ''' <summary>
    ''' Each member has an explicit value, so its number does not depend on declaration order.
    ''' </summary>
    Public Enum eOperationSystem
        Windows_32S = 0
        Windows_95 = 1
        Windows_95a = 2
        Windows_95b = 3
        Windows_95c = 4
        Windows_98 = 5
        Windows_98SE = 6
        Windows_ME = 7
        Windows_NT4 = 8
        Windows_2000 = 9
        Windows_XP = 10
        Windows_CE = 11
        Windows_Vista = 12
        Windows_Server_2003 = 13
        Windows_Server_2008 = 14
        Windows_7 = 15
        Windows_8 = 16
        Windows_8_1 = 17
        Windows_10 = 18
        ReactOS = 19
        XBox = 20
        MacOSX = 21
        Unix = 22
        Unkown = 23
    End Enum

    ''' <summary>
    ''' Tests, Which language installed for Performance Counter
    ''' </summary>
    ''' <returns>XXX, if Performance Counter available else empty</returns>
    ''' <remarks>Gets registry HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib\XXX, XXX = Language Code
    ''' XXX can be changed by user, so testing Perfomance Counter to get real language
    ''' But there must be a Perfomance Counter, which is available allways</remarks>
    Public Shared Function GetPerformanceCounterLanguage() As String
        ' Chooses a Perflib language subkey by probing each one with a live counter read instead
        ' of trusting the key names alone. Each call rescans the registry.
        Dim sLanguageCode As String
        Dim sCounters() As String
        Dim sRet As String = ""
        Dim sc As String
        Dim cn As String
        Dim nTest As Long = -1
        Try
            ' The user's Locale value is read only to form a preferred three-character code.
            Using intlKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Control Panel\International", False)
                sLanguageCode = intlKey.GetValue("Locale").ToString
            End Using
            ' Keeps the last two characters behind a "0": a Locale of "00000407" becomes "007".
            ' Any failure, such as a missing key or value, falls back to "009".
            sLanguageCode = "0" & sLanguageCode.Substring(sLanguageCode.Length - 2, 2)
        Catch
            sLanguageCode = "009"
        End Try
        Try
            Using perflibKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib", False)
            For Each sSubKey As String In perflibKey.GetSubKeyNames
                Using subKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib\" & sSubKey, False)
                    ' Counter is a multi-string value whose entries alternate between an index and
                    ' the name that follows it.
                    sCounters = subKey.GetValue("Counter")
                End Using
                sc = ""
                cn = ""
                ' Takes the names that follow the entries "238" and "6" as the category and
                ' counter, stopping once both are set. An exception here, outside the inner Try,
                ' ends the whole scan and returns whatever was chosen so far.
                For i As Integer = 0 To sCounters.Length - 1
                    If Not String.IsNullOrEmpty(sc) AndAlso Not String.IsNullOrEmpty(cn) Then
                        Exit For
                    Else
                        If sCounters(i).Trim = "238" Then
                            sc = sCounters(i + 1).Trim
                        ElseIf sCounters(i).Trim = "6" Then
                            cn = sCounters(i + 1).Trim
                        End If
                    End If
                Next
                Try
                    Using pc As New PerformanceCounter

                        pc.CategoryName = sc
                        pc.CounterName = cn
                        ' A counter read that succeeds proves this subkey's names are usable on
                        ' this machine; a failure is swallowed and the subkey is skipped.
                        pc.InstanceName = "0"
                        nTest = Convert.ToInt64(pc.NextValue)
                    End Using
                    If nTest > -1 Then
                        ' The first working subkey is taken. A later working subkey replaces it
                        ' only if it is not "009" and the current choice differs from the user's
                        ' locale code.
                        If String.IsNullOrEmpty(sRet) Then
                            sRet = sSubKey
                        ElseIf Not String.IsNullOrEmpty(sRet) AndAlso Not String.IsNullOrEmpty(sSubKey) AndAlso sSubKey <> "009" AndAlso sRet <> sLanguageCode Then
                            sRet = sSubKey
                        End If
                    End If
                Catch
                End Try
            Next
            End Using
        Catch
        End Try
        Return sRet
    End Function

    ''' <summary>
    ''' Finds the entry equal to the English name in the "009" list and takes the entry just before
    ''' it as its index. With a list like {"10","Alpha","12","Beta"}, "Beta" gives "12", which the
    ''' Integer overload then looks up in the target language. The last match wins, and any failure
    ''' returns an empty string.
    ''' </summary>
    Public Shared Function GetPerformanceCounterName(ByVal sLanguage As String, ByVal sEnglishCounterName As String) As String
        Dim sCounters() As String
        Dim sCounterNumber As String = ""
        Try
            Using englishKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib\009", False)
                sCounters = englishKey.GetValue("Counter")
            End Using
            For c As Integer = 0 To sCounters.Length - 1
                If sCounters(c).Trim = sEnglishCounterName Then
                    sCounterNumber = sCounters(c - 1)
                End If
            Next
            If Not String.IsNullOrEmpty(sCounterNumber) Then
                Return GetPerformanceCounterName(sLanguage, Convert.ToInt32(sCounterNumber))
            End If
        Catch
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Returns the untrimmed entry after the first entry whose trimmed text equals the number. A
    ''' missing language key, a missing value or no match all end in an empty string.
    ''' </summary>
    Public Shared Function GetPerformanceCounterName(ByVal sLanguage As String, ByVal nCounterNumber As Integer) As String
        Dim sCounters() As String
        Try
            Using languageKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib\" & sLanguage, False)
                sCounters = languageKey.GetValue("Counter")
            End Using
            For c As Integer = 0 To sCounters.Length - 1
                If sCounters(c).Trim = nCounterNumber.ToString Then
                    Return sCounters(c + 1)
                End If
            Next
        Catch
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' The counter passed in must already be constructed, since its properties are set directly.
    ''' Localized names are tried first; if the probe read throws, the English names are tried, and
    ''' False means neither pair could be read.
    ''' </summary>
    Public Shared Function InitPerformanceCounter(ByRef oPerformanceCounter As PerformanceCounter, ByVal sCategoryName As String, ByVal sEnglishCounterName As String, Optional ByVal sInstanceName As String = "") As Boolean
        Dim sLanguage As String
        ' Null or empty names become empty strings so the Trim calls below have a string to work
        ' on.
        If String.IsNullOrEmpty(sCategoryName) Then
            sCategoryName = ""
        End If
        If String.IsNullOrEmpty(sEnglishCounterName) Then
            sEnglishCounterName = ""
        End If
        sLanguage = GetPerformanceCounterLanguage()
        oPerformanceCounter.CategoryName = GetPerformanceCounterName(sLanguage, sCategoryName.Trim)
        oPerformanceCounter.CounterName = GetPerformanceCounterName(sLanguage, sEnglishCounterName.Trim)
        ' An empty or blank instance name leaves the counter's existing InstanceName unchanged.
        If Not String.IsNullOrEmpty(sInstanceName.Trim) Then
            oPerformanceCounter.InstanceName = sInstanceName.Trim
        End If
        Try
            ' NextValue is called only to test that the category, counter and instance exist; the
            ' value itself is discarded.
            Dim test As Object = oPerformanceCounter.NextValue
        Catch
            oPerformanceCounter.CategoryName = sCategoryName.Trim
            oPerformanceCounter.CounterName = sEnglishCounterName.Trim
            Try
                Dim test As Object = oPerformanceCounter.NextValue
            Catch
                Return False
            End Try
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Lists the instances of the "Network Interface" category, leaving out the loopback entry by a
    ''' case-insensitive match on its exact name.
    ''' </summary>
    Public Shared Function GetNetworkAdapterNames() As List(Of String)
        Dim oRet As New List(Of String)
        Dim pcNetAdapter As New PerformanceCounterCategory("Network Interface")
        For Each NetAdapterName As String In pcNetAdapter.GetInstanceNames
            If NetAdapterName.ToLower <> "ms tcp loopback interface" Then
                oRet.Add(NetAdapterName)
            End If
        Next
        Return oRet
    End Function

    ''' <summary>
    ''' Explicit layout places the Long, Integer, Short and Byte fields over the same eight bytes,
    ''' so writing one view and reading another splits or joins a value without shifts. Every method
    ''' overwrites the shared fields, so the instance must be a variable, and results depend on the
    ''' machine's byte order.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> _
    Public Structure HiLoCalc
        ''' <summary>
        ''' Offset 0 is shared by Long0, Integer0, Short0 and Byte0; on a little-endian machine it
        ''' holds the least significant part.
        ''' </summary>
        <FieldOffset(0)> _
        Public Long0 As Long
        <FieldOffset(0)> _
        Public Integer0 As Integer
        <FieldOffset(4)> _
        Public Integer1 As Integer
        <FieldOffset(0)> _
        Public Short0 As Short
        <FieldOffset(2)> _
        Public Short1 As Short
        <FieldOffset(4)> _
        Public Short2 As Short
        <FieldOffset(6)> _
        Public Short3 As Short
        <FieldOffset(0)> _
        Public Byte0 As Byte
        <FieldOffset(1)> _
        Public Byte1 As Byte
        <FieldOffset(2)> _
        Public Byte2 As Byte
        <FieldOffset(3)> _
        Public Byte3 As Byte
        <FieldOffset(4)> _
        Public Byte4 As Byte
        <FieldOffset(5)> _
        Public Byte5 As Byte
        <FieldOffset(6)> _
        Public Byte6 As Byte
        <FieldOffset(7)> _
        Public Byte7 As Byte

        ''' <summary>
        ''' On a little-endian machine LoByte(&amp;H1234) is &amp;H34 and HiByte(&amp;H1234) is
        ''' &amp;H12.
        ''' </summary>
        Public Function LoByte(ByVal Value As Long) As Byte
            Long0 = Value
            Return Byte0
        End Function

        Public Function HiByte(ByVal Value As Long) As Byte
            Long0 = Value
            Return Byte1
        End Function

        ''' <summary>
        ''' On a little-endian machine LoWord(&amp;H12345678) is &amp;H5678 and HiWord is
        ''' &amp;H1234. The results are signed Shorts, so LoWord(&amp;HFFFF) returns -1.
        ''' </summary>
        Public Function LoWord(ByVal Value As Long) As Short
            Long0 = Value
            Return Short0
        End Function

        ''' <summary>
        ''' Short1 covers bits 16 to 31, so for a 64-bit value HiWord is the high half of the low
        ''' Int32, not the top 16 bits.
        ''' </summary>
        Public Function HiWord(ByVal Value As Long) As Short
            Long0 = Value
            Return Short1
        End Function

        Public Function LoInt32(ByVal Value As Long) As Integer
            Long0 = Value
            Return Integer0
        End Function

        Public Function HiInt32(ByVal Value As Long) As Integer
            Long0 = Value
            Return Integer1
        End Function

        ''' <summary>
        ''' Only the first two bytes are written; the fields above them keep earlier contents but do
        ''' not affect the returned Short.
        ''' </summary>
        Public Function MakeShort(ByVal LoByte As Byte, ByVal HiByte As Byte) As Short
            Byte0 = LoByte
            Byte1 = HiByte
            Return Short0
        End Function

        Public Function MakeInt32(ByVal LoWord As Short, ByVal HiWord As Short) As Integer
            Short0 = LoWord
            Short1 = HiWord
            Return Integer0
        End Function

        ''' <summary>
        ''' On a little-endian machine MakeLong(1, 2) returns 2 * 2^32 + 1 = 8589934593.
        ''' </summary>
        Public Function MakeLong(ByVal LoInt32 As Integer, ByVal HiInt32 As Integer) As Long
            Integer0 = LoInt32
            Integer1 = HiInt32
            Return Long0
        End Function

    End Structure

    <CLSCompliant(False)> _
    Public Shared Function DiskSizeI(ByVal nSize As ULong) As String
        ' ULong divided by 1024 yields Double, so the tests compare fractional values. 1536 bytes
        ' becomes "1.5 KiB", and 1023 stays "1023 Byte". Values from 1 TiB up are always shown in
        ' TiB, and ToString uses the current culture's decimal separator.
        If (nSize / 1024) / 1024 / 1024 / 1024 >= 1 Then
            Return Math.Round(((nSize / 1024) / 1024 / 1024 / 1024), 2).ToString & " TiB"
        ElseIf (nSize / 1024) / 1024 / 1024 >= 1 Then
            Return Math.Round(((nSize / 1024) / 1024 / 1024), 2).ToString & " GiB"
        ElseIf (nSize / 1024) / 1024 >= 1 Then
            Return Math.Round(((nSize / 1024) / 1024), 2).ToString & " MiB"
        ElseIf (nSize / 1024) >= 1 Then
            Return Math.Round((nSize / 1024), 2).ToString & " KiB"
        Else
            Return nSize & " Byte"
        End If
    End Function

    <CLSCompliant(False)> _
    Public Shared Function DiskSize(ByVal nSize As ULong) As String
        ' The same ladder with powers of 1000: 1500000 becomes "1.5 MB". Sizes of 1000 TB and more
        ' are still shown in TB.
        If (nSize / 1000) / 1000 / 1000 / 1000 >= 1 Then
            Return Math.Round(((nSize / 1000) / 1000 / 1000 / 1000), 2).ToString & " TB"
        ElseIf (nSize / 1000) / 1000 / 1000 >= 1 Then
            Return Math.Round(((nSize / 1000) / 1000 / 1000), 2).ToString & " GB"
        ElseIf (nSize / 1000) / 1000 >= 1 Then
            Return Math.Round(((nSize / 1000) / 1000), 2).ToString & " MB"
        ElseIf (nSize / 1000) >= 1 Then
            Return Math.Round((nSize / 1000), 2).ToString & " KB"
        Else
            Return nSize & " Byte"
        End If
    End Function

    ''' <summary>
    ''' Reads HTML content for code page
    ''' </summary>
    ''' <param name="sHTML">HTML content</param>
    ''' <returns>Text Encoding</returns>
    ''' <remarks>htp header must be included and contain an http-equiv="content-type" and charset=... 
    ''' If not, empty string will be returned</remarks>
    Public Shared Function GetHTMLCodePage(ByRef sHTML As String) As String
        ' Uses the first "charset=" anywhere in the text, found case-insensitively, and returns
        ' the characters up to the next double quote. For content="text/html; charset=utf-8" the
        ' result is "utf-8". With no quote after it, Substring gets length -1 and throws, and the
        ' Catch returns an empty string; the ByRef text is never modified.
        Dim sRet As String = ""
        Try
            If sHTML.ToLower.IndexOf("http-equiv") > -1 AndAlso sHTML.ToLower.IndexOf("charset=") > -1 Then
                sRet = sHTML.Substring(sHTML.ToLower.IndexOf("charset=") + 8, sHTML.Substring(sHTML.ToLower.IndexOf("charset=") + 8).IndexOf(""""))
            End If
        Catch
        End Try
        Return sRet
    End Function

    ''' <summary>
    ''' Removes invalid characters from a input file name
    ''' </summary>
    ''' <param name="sFileName">Raw or invalid file name</param>
    ''' <returns>Valid file name</returns>
    ''' <remarks>Should help to create a valid file name</remarks>
    Public Shared Function RemoveInvalidFileNameChars(ByVal sFileName As String) As String
        ' Removes every character listed by Path.GetInvalidFileNameChars, one pass per character.
        ' A name made only of such characters comes back empty, as do null and empty input.
        If Not String.IsNullOrEmpty(sFileName) Then
            For Each c As Char In Path.GetInvalidFileNameChars
                sFileName = sFileName.Replace(c, "")
            Next
            Return sFileName
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Removes invalid characters from a input file name
    ''' </summary>
    ''' <param name="sFileName">Raw or invalid file name</param>
    ''' <returns>Valid file name</returns>
    ''' <remarks>Should help to create a valid file name</remarks>
    Public Shared Function RemoveInvalidFileNameChars(ByVal sFileName As String, ByVal sReplace As String) As String
        ' A null or empty replacement behaves like the one-argument overload. Otherwise each
        ' invalid character is replaced, so "a:b" with "_" becomes "a_b".
        If Not String.IsNullOrEmpty(sFileName) Then
            For Each c As Char In Path.GetInvalidFileNameChars
                If String.IsNullOrEmpty(sReplace) Then
                    sFileName = sFileName.Replace(c, "")
                Else
                    sFileName = sFileName.Replace(c, sReplace)
                End If
            Next
            Return sFileName
        End If
        Return ""
    End Function

End Class
