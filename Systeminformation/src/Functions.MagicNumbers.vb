' Classifies a file from its name and first bytes into an integer code, and tests whether a file
' counts as text by its MIME type. IsMagicNumber runs three stages in order. First it rejects
' names with reserved characters or a trailing space. Then it rejects names containing Unicode
' General Punctuation characters. Finally it picks a byte signature by lowercased extension and
' compares it with the start of the supplied data. Each stage has its own Try, so exceptions in
' the first two are swallowed and the next stage still runs, while any exception in the last
' yields -99.
Partial Class Functions

    Public Shared Function IsMagicNumber(ByVal sFileName As String, ByRef anRawData() As Byte) As Integer
        ' charset
        Try
            ' A name containing any of these characters, or ending in a space, gets -2 before the
            ' data is examined. Slash and backslash are in the list, so a full path is also
            ' rejected here. If sFileName is Nothing, IndexOf throws and the empty Catch lets the
            ' method carry on to the next stage.
            If sFileName.IndexOf("<") > -1 OrElse _
               sFileName.IndexOf(">") > -1 OrElse _
               sFileName.IndexOf("?") > -1 OrElse _
               sFileName.IndexOf(Chr(34)) > -1 OrElse _
               sFileName.IndexOf(":") > -1 OrElse _
               sFileName.IndexOf("|") > -1 OrElse _
               sFileName.IndexOf("*") > -1 OrElse _
               sFileName.IndexOf("\") > -1 OrElse _
               sFileName.IndexOf("/") > -1 OrElse _
               sFileName.EndsWith(" ") Then '<>?":|*\/
                Return -2
            End If
        Catch
        End Try
        Try
            ' Only the name part returned by Files.GetFileName is scanned, and any exception from
            ' it is swallowed so the extension stage still runs.
            For Each c As Char In Files.GetFileName(sFileName).ToCharArray() 'latin,latin-1,windows-latin-1
                Dim lc As Integer = AscW(c)
                ' Code points 8192 to 8303 are the Unicode General Punctuation block (U+2000 to
                ' U+206F), which includes zero-width and direction-control characters; one such
                ' character anywhere in the name gives -2.
                If lc >= 8192 AndAlso lc <= 8303 Then
                    'unknown invisible characters
                    Return -2
                End If
            Next
        Catch
        End Try
        Try
            ' The extension is lowercased, so "Report.PDF" and "report.pdf" take the same branch.
            ' Each branch copies exactly pattern.Length bytes from the start of anRawData and
            ' compares them in order; bytes after that prefix are never looked at, and the first
            ' differing byte returns the mismatch code at once.
            Select Case Files.GetFileExtension(sFileName).ToLower()
                    'Magic Number 
                    'data
                Case ".zip", ".odt", ".ods", ".xlsx", ".docx"
                    Dim pattern() As Byte = {&H50, &H4B, &H3, &H4}
                    Dim sample(pattern.Length - 1) As Byte
                    ' If anRawData is Nothing or shorter than the pattern, Array.Copy throws and
                    ' the outer Catch returns -99, so a 3-byte file named "a.zip" yields -99
                    ' rather than 0.
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    ' A ZIP-family match returns 3, the same code as the .7z, .gz and .bz2
                    ' branches.
                    Return 3
                    'doc,xls
                Case ".doc", ".xls"
                    Dim pattern() As Byte = {&HD0, &HCF, &H11, &HE0, &HA1, &HB1, &H1A, &HE1}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    ' The .doc/.xls, .pdf, .rtf, .mdb and .accdb branches all return 1 on a match.
                    Return 1
                Case ".pdf"
                    ' Example: with ".pdf" and data beginning 25 50 44 46, all four compared bytes
                    ' match and 1 is returned; if the data begins 4D 5A instead, the first
                    ' comparison fails and 0 is returned.
                    Dim pattern() As Byte = {&H25, &H50, &H44, &H46}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 1
                    'executable
                Case ".exe", ".dll", ".scr", ".sys", ".ocx"
                    ' All five extensions share this signature; a match returns 4, the same code
                    ' the shortcut branch returns without reading any data.
                    Dim pattern() As Byte = {&H4D, &H5A} ' MZ
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 4
                Case ".com"
                    Dim pattern() As Byte = {&H4D, &H5A} ' MZ
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            ' Unlike the branches above, a mismatch here returns -99 and a match
                            ' -1, the same pair Case Else uses. Because -99 is also the exception
                            ' result, a caller cannot tell a mismatch from a short or missing
                            ' buffer.
                            Return -99
                        End If
                    Next
                    Return -1
                    'document
                Case ".rtf"
                    Dim pattern() As Byte = {&H7B, &H5C, &H72, &H74, &H66, &H31} '{rtf1
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 1
                    'archive
                Case ".7z"
                    Dim pattern() As Byte = {&H37, &H7A, &HBC, &HAF, &H27, &H1C}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 3
                Case ".gz", ".gzip"
                    Dim pattern() As Byte = {&H1F, &H8B, &H8}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 3
                Case ".bz2", ".bzip2"
                    Dim pattern() As Byte = {&H42, &H5A, &H68}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 3
                Case ".mdb"
                    ' The .mdb and .accdb patterns are 19 bytes long and differ only at indexes 13
                    ' to 15, so the data must hold at least 19 bytes or the copy throws and -99
                    ' results.
                    Dim pattern() As Byte = {&H0, &H1, &H0, &H0, &H53, &H74, &H61, &H6E, &H64, &H61, &H72, &H64, &H20, &H4A, &H65, &H74, &H20, &H44, &H42}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 1
                Case ".accdb"
                    Dim pattern() As Byte = {&H0, &H1, &H0, &H0, &H53, &H74, &H61, &H6E, &H64, &H61, &H72, &H64, &H20, &H41, &H43, &H45, &H20, &H44, &H42}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 1
                    'image
                Case ".bmp"
                    ' Image branches return 2 on a match; this pattern is only two bytes, so any
                    ' data starting with those two bytes qualifies.
                    Dim pattern() As Byte = {&H42, &H4D}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 2
                Case ".gif"
                    Dim pattern() As Byte = {&H47, &H49, &H46, &H38}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 2


                Case ".jpg" '[alt]: FF D8 FF DB
                    ' Only three bytes are compared, so data starting with the alternative noted
                    ' above also matches.
                    Dim pattern() As Byte = {&HFF, &HD8, &HFF}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 2
                Case ".png"
                    Dim pattern() As Byte = {&H89, &H50, &H4E, &H47, &HD, &HA, &H1A, &HA}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return 0
                        End If
                    Next
                    Return 2
                    'shortcut
                Case ".lnk", ".bat", ".cmd", ".pif"
                    ' No byte check is done for these extensions, so anRawData may be empty or
                    ' Nothing and 4 is still returned.
                    Return 4
                Case Else
                    ' For every extension not listed above, data starting with this two-byte
                    ' prefix returns -1 and anything else returns -99.
                    Dim pattern() As Byte = {&H4D, &H5A}
                    Dim sample(pattern.Length - 1) As Byte
                    Array.Copy(anRawData, 0, sample, 0, pattern.Length)
                    For nIndex As Integer = 0 To sample.Length - 1
                        If pattern(nIndex) <> sample(nIndex) Then
                            Return -99
                        End If
                    Next
                    Return -1
            End Select
        Catch
            ' Reached for any exception in the extension stage, such as from Array.Copy or
            ' Files.GetFileExtension.
            Return -99
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the MIME type from GetMimeType begins with "text", e.g. "text/plain". The
    ''' comparison is case-sensitive, and because there is no Try here, a Nothing result makes
    ''' StartsWith throw to the caller.
    ''' </summary>
    Public Shared Function IsTextFile(ByVal sFileName As String) As Boolean
        Dim strMimeType As String = GetMimeType(sFileName)
        If strMimeType.StartsWith("text") Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
