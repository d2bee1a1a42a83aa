' Wraps file and HTTP access in one object whose methods mostly report failure through their
' return value (Nothing, an empty string, False, 0 or -1) and put a description of the exception
' into LastError instead of throwing. A path given to the constructor is kept in sFilenameStored
' and used by the overloads that take no file name, including one URL reader that treats it as an
' address. Text reads and writes go through the encoding held in CodePage. GetUnicodeCodePage and
' GetUnicodeCodePageName inspect a file's leading bytes, opening a fresh instance for each
' candidate mark. oFile and oReader form one shared open stream: partial reads and the block
' reader keep it open between calls, so each call continues where the last one stopped, and Close,
' CloseBlockReader or Dispose release it.
Imports System.IO
Imports System.Net
Imports System.Text
Public Class ReadWrite
    Implements IDisposable
    ''' <summary>
    ''' Set by Dispose(Boolean), so the stream and reader are released only on the first call.
    ''' </summary>
    Private bDisposed As Boolean = False
    ''' <summary>
    ''' Path handed to the one-argument constructor. After the parameterless constructor it stays
    ''' empty: the stored-name reads then return Nothing or an empty string, and the writes return
    ''' False.
    ''' </summary>
    Private sFilenameStored As String = String.Empty
    ''' <summary>
    ''' Encoding used by every text read and write and by the URL string readers.
    ''' ReadUnicodeFileToString is the only text method that ignores it.
    ''' </summary>
    Private oCodePage As Encoding = System.Text.Encoding.Default
    ''' <summary>
    ''' Shared with oFile. It is opened by the whole-file reads and by OpenBlockReader, and by the
    ''' partial and block reads when it is still Nothing, so successive partial reads continue from
    ''' the current position.
    ''' </summary>
    Private oReader As IO.BinaryReader
    Private oFile As System.IO.FileStream = Nothing
    ''' <summary>
    ''' Chunk size that OpenBlockReader sets for ReadByteBlock(). It is zero until then and again
    ''' after CloseBlockReader, and a zero size makes ReadByteBlock() return an empty array.
    ''' </summary>
    Private nInternBlockSize As Integer
    Public Sub New()
        Me.LastError = ""
    End Sub
    ''' <summary>
    ''' Creates the target's folder up front, so the stored-name writers, which do no folder check
    ''' of their own, can create the file. A failure here is not caught and escapes the constructor
    ''' without touching LastError.
    ''' </summary>
    Public Sub New(ByVal sFileName As String)
        Me.LastError = ""
        If Not Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) Then
            System.IO.Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
        End If
        sFilenameStored = sFileName
    End Sub
    ''' <summary>
    ''' Closes only the reader, which also closes its FileStream, and leaves oReader set. A later
    ''' partial or block read then reuses the closed reader, fails into LastError and returns
    ''' Nothing. A whole-file read or OpenBlockReader installs a fresh reader.
    ''' </summary>
    Public Sub Close()
        If Not (oReader Is Nothing) Then oReader.Close()
    End Sub
    Public Property LastError As String
    Public Property CodePage As Encoding
        Get
            Return oCodePage
        End Get
        Set(ByVal value As Encoding)
            oCodePage = value
        End Set
    End Property
    ''' <summary>
    ''' Runs the same detection on the stored path.
    ''' </summary>
    Public Function GetUnicodeCodePage() As Encoding
        Return GetUnicodeCodePage(sFilenameStored)
    End Function
    ''' <summary>
    ''' Returns Encoding.Default when the file is missing or no recognised mark is found, and only
    ''' for marks that have a matching Encoding property.
    ''' </summary>
    Public Function GetUnicodeCodePage(ByVal sFileName As String) As Encoding
        If Not System.IO.File.Exists(sFileName) Then Return System.Text.Encoding.Default
        ' The 4-byte mark tested here begins with the same two bytes as the IsUTF16LE mark, so it
        ' must be tested first. Swapping the order would report such files as Encoding.Unicode.
        If IsUTF32LE(sFileName) Then
            Return System.Text.Encoding.UTF32
        ElseIf IsUTF8(sFileName) Then
            Return System.Text.Encoding.UTF8
        ElseIf IsUTF16BE(sFileName) Then
            Return System.Text.Encoding.BigEndianUnicode
        ElseIf IsUTF16LE(sFileName) Then
            Return System.Text.Encoding.Unicode
        ElseIf IsUTF7(sFileName) Then
            Return System.Text.Encoding.UTF7
        End If
        Return System.Text.Encoding.Default
    End Function
    ''' <summary>
    ''' Adds names for marks that have no Encoding property, plus a big-endian 32-bit check. A
    ''' missing file or no match gives "ASCII", which here means only that no listed mark was found.
    ''' </summary>
    Public Function GetUnicodeCodePageName(ByVal sFileName As String) As String
        If Not System.IO.File.Exists(sFileName) Then Return "ASCII"
        If IsUTF32LE(sFileName) Then
            Return "UTF32 LE"
        ElseIf IsUTF32BE(sFileName) Then
            Return "UTF32 BE"
        ElseIf IsUTF8(sFileName) Then
            Return "UTF8"
        ElseIf IsUTF16BE(sFileName) Then
            Return "UTF16 BE"
        ElseIf IsUTF16LE(sFileName) Then
            Return "UTF16 LE"
        ElseIf IsUTF7(sFileName) Then
            Return "UTF7"
        ElseIf IsUTF1(sFileName) Then
            Return "UTF1"
        ElseIf IsGB18030(sFileName) Then
            Return "GB18030"
        ElseIf IsBOCU(sFileName) Then
            Return "BOCU"
        ElseIf IsEBCDIC(sFileName) Then
            Return "EBCDIC"
        ElseIf IsSCSU(sFileName) Then
            Return "SCSU"
        End If
        Return "ASCII"
    End Function
    ''' <summary>
    ''' Looks up a code page number by an exact comparison with EncodingInfo.DisplayName. Return
    ''' Nothing in an Integer function yields 0 when no display name matches.
    ''' </summary>
    Public Function GetCodePage(ByVal sCodePageName As String) As Integer
        For Each objEncoding As EncodingInfo In System.Text.Encoding.GetEncodings()
            If objEncoding.DisplayName = sCodePageName Then
                Return objEncoding.CodePage
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Every Is* check follows the same pattern. A throwaway instance reads the first bytes through
    ''' ReadFileToByte(Integer), Using closes it at once, and the bytes are compared position by
    ''' position with the fixed mark. Callers test File.Exists first, because for a missing file
    ''' ReadFileToByte returns Nothing and abBOM.Length would throw.
    ''' </summary>
    Private Function IsUTF8(ByVal sFileName As String) As Boolean
        Dim abPreambleUTF8 As Byte() = {&HEF, &HBB, &HBF}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleUTF8.Length)
        End Using
        ' The loop runs over the bytes actually read, not over the mark's length.
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleUTF8(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsUTF16BE(ByVal sFileName As String) As Boolean
        Dim abPreambleUTF16BE As Byte() = {&HFE, &HFF}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleUTF16BE.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleUTF16BE(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsUTF16LE(ByVal sFileName As String) As Boolean
        Dim abPreambleUTF16LE As Byte() = {&HFF, &HFE}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleUTF16LE.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleUTF16LE(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsUTF32LE(ByVal sFileName As String) As Boolean
        Dim abPreambleUTF32LE As Byte() = {&HFF, &HFE, &H0, &H0}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleUTF32LE.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleUTF32LE(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsUTF32BE(ByVal sFileName As String) As Boolean
        ' The only caller is GetUnicodeCodePageName, which tests this after the little-endian
        ' 4-byte mark.
        Dim abPreambleUTF32BE As Byte() = {&H0, &H0, &HFF, &HFE}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleUTF32BE.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleUTF32BE(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsUTF7(ByVal sFileName As String) As Boolean
        Dim abPreambleUTF7 As Byte() = {&H2B, &H2F, &H76}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleUTF7.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleUTF7(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' This check and the four that follow are reached only from GetUnicodeCodePageName.
    ''' </summary>
    Private Function IsUTF1(ByVal sFileName As String) As Boolean
        Dim abPreambleUTF1 As Byte() = {&HF7, 100, 76}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleUTF1.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleUTF1(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsGB18030(ByVal sFileName As String) As Boolean
        Dim abPreambleGB18030 As Byte() = {&H84, &H31, &H95, &H33}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleGB18030.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleGB18030(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsEBCDIC(ByVal sFileName As String) As Boolean
        Dim abPreambleEBCDIC As Byte() = {&HDD, &H73, &H66, &H73}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleEBCDIC.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleEBCDIC(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsSCSU(ByVal sFileName As String) As Boolean
        Dim abPreambleSCSU As Byte() = {&HE, &HFE, &HFF}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleSCSU.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleSCSU(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Function IsBOCU(ByVal sFileName As String) As Boolean
        Dim abPreambleBOCU As Byte() = {&HFB, &HEE, &H28}
        Dim abBOM As Byte()
        Using oReader As New ReadWrite(sFileName)
            abBOM = oReader.ReadFileToByte(abPreambleBOCU.Length)
        End Using
        For nIndex As Integer = 0 To abBOM.Length - 1 Step 1
            If abPreambleBOCU(nIndex) <> abBOM(nIndex) Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Counts the pieces between line feeds, so the result is the number of LF characters plus one.
    ''' For example, "a" LF "b" LF gives 3, and an empty or missing file gives 1.
    ''' ReadFileToString(String) does not catch, so read errors land in the catch below and give -1.
    ''' </summary>
    Public Function CountLines(ByVal sFileName As String) As Integer
        Try
            Return ReadFileToString(sFileName).Split(Convert.ToChar(10)).Length
        Catch ex As Exception
            LastError = ex.ToString
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Stored-path version. ReadFileToString() catches its own errors and returns an empty string,
    ''' so a read failure here gives 1 rather than -1.
    ''' </summary>
    Public Function CountLines() As Integer
        Try
            Return ReadFileToString.Split(Convert.ToChar(10)).Length
        Catch ex As Exception
            LastError = ex.ToString
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Counts trimmed lines that are non-blank, lie outside block comments and do not begin with
    ''' sCommentChar.
    ''' </summary>
    Public Function CountLines(ByVal sFileName As String, ByVal sCommentChar As String, ByVal sCommentStartChar As String, ByVal sCommentStopChar As String) As Integer
        Dim asLines() As String
        Dim nLines As Integer = 0
        Dim nCommentSection As Integer = 0

        Try
            ' Carriage returns, tabs and backspace characters are removed before splitting on line
            ' feed, so CRLF endings leave no trailing character on each line.
            asLines = ReadFileToString(sFileName).Replace(Convert.ToChar(13), "").Replace(Convert.ToChar(9), "").Replace(Convert.ToChar(8), "").Split(Convert.ToChar(10))
            For nIndex As Integer = 0 To asLines.Length - 1 Step 1
                ' Block tracking is on only when both markers are non-blank. nCommentSection
                ' counts open blocks: it rises on a line that starts with the start marker and
                ' falls on one that starts or ends with the stop marker. Both tests can fire on
                ' the same line.
                If sCommentStartChar.Trim <> "" And sCommentStopChar.Trim <> "" Then
                    If asLines(nIndex).Trim.StartsWith(sCommentStartChar) Then nCommentSection += 1
                    If asLines(nIndex).Trim.StartsWith(sCommentStopChar) Or asLines(nIndex).Trim.EndsWith(sCommentStopChar) Then
                        nCommentSection -= 1
                    End If
                End If
                ' The test uses the counter after this line's own markers have been applied. An
                ' empty sCommentChar makes StartsWith true for every line, so the count is 0.
                ' Nothing for any marker throws, and the method returns -1.
                If Not (asLines(nIndex).Trim.StartsWith(sCommentChar)) And nCommentSection = 0 And asLines(nIndex).Trim <> "" Then nLines += 1
            Next
        Catch ex As Exception
            LastError = ex.ToString
            Return -1
        End Try

        Return nLines
    End Function
    ''' <summary>
    ''' Same algorithm on the stored path. Here a read failure yields an empty string from
    ''' ReadFileToString(), which splits into one blank line and returns 0.
    ''' </summary>
    Public Function CountLines(ByVal sCommentChar As String, ByVal sCommentStartChar As String, ByVal sCommentStopChar As String) As Integer
        Dim asLines() As String
        Dim nLines As Integer = 0
        Dim nCommentSection As Integer = 0

        Try
            asLines = ReadFileToString.Replace(Convert.ToChar(13), "").Replace(Convert.ToChar(9), "").Replace(Convert.ToChar(8), "").Split(Convert.ToChar(10))
            For nIndex As Integer = 0 To asLines.Length - 1 Step 1
                If sCommentStartChar.Trim <> "" And sCommentStopChar.Trim <> "" Then
                    If asLines(nIndex).Trim.StartsWith(sCommentStartChar) Then nCommentSection += 1
                    If asLines(nIndex).Trim.StartsWith(sCommentStopChar) Or asLines(nIndex).Trim.EndsWith(sCommentStopChar) Then
                        nCommentSection -= 1
                    End If
                End If
                If Not (asLines(nIndex).Trim.StartsWith(sCommentChar)) And nCommentSection = 0 And asLines(nIndex).Trim <> "" Then nLines += 1
            Next
        Catch ex As Exception
            LastError = ex.ToString
            Return -1
        End Try

        Return nLines
    End Function
    ''' <summary>
    ''' Closes any stream left open by an earlier read, then opens this file read-only with
    ''' FileShare.Read and reads as many bytes as Files.GetFileSize reports. The stream stays open
    ''' in oFile and oReader afterwards. A following ReadFileToByte(Integer) therefore starts at the
    ''' end and gets an empty array until Close or a reopen.
    ''' </summary>
    Public Function ReadFileToByte(ByVal sFileName As String) As Byte()
        If Not System.IO.File.Exists(sFileName) Then Return Nothing
        Try
            If Not (oReader Is Nothing) Then oReader.Close()
            If Not (oFile Is Nothing) Then oFile.Dispose()
            oFile = System.IO.File.Open(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
            oReader = New System.IO.BinaryReader(oFile)
            ' CInt throws OverflowException when the size exceeds Integer.MaxValue, and the catch
            ' turns that into Nothing.
            Return oReader.ReadBytes(CInt(Files.GetFileSize(sFileName)))
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Stored-path twin of ReadFileToByte(String), with the same open-and-keep behaviour.
    ''' </summary>
    Public Function ReadFileToByte() As Byte()
        If Not System.IO.File.Exists(sFilenameStored) Then Return Nothing
        Try
            If Not (oReader Is Nothing) Then oReader.Close()
            If Not (oFile Is Nothing) Then oFile.Dispose()
            oFile = System.IO.File.Open(Me.sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)
            oReader = New System.IO.BinaryReader(oFile)
            Return oReader.ReadBytes(CInt(Files.GetFileSize(sFilenameStored)))
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads up to nByte bytes. The file is opened only when no reader exists yet. Otherwise the
    ''' existing reader is used at its current position, so repeated calls return consecutive
    ''' chunks, and sFileName matters only for the File.Exists test.
    ''' </summary>
    Public Function ReadFileToByte(ByVal sFileName As String, ByVal nByte As Integer) As Byte()
        If Not System.IO.File.Exists(sFileName) Then Return Nothing
        Try
            If (oReader Is Nothing) Then
                If Not (oFile Is Nothing) Then oFile.Dispose()
                oFile = System.IO.File.Open(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
                oReader = New System.IO.BinaryReader(oFile)
            End If
            ' ReadBytes returns fewer bytes near the end of the stream and an empty array at the
            ' end.
            Return oReader.ReadBytes(nByte)
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Stored-path version of the chunked read. Each Is* check uses it through its throwaway
    ''' instance.
    ''' </summary>
    Public Function ReadFileToByte(ByVal nByte As Integer) As Byte()
        If Not System.IO.File.Exists(sFilenameStored) Then Return Nothing
        Try
            If (oReader Is Nothing) Then
                If Not (oFile Is Nothing) Then oFile.Dispose()
                oFile = System.IO.File.Open(sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)
                oReader = New System.IO.BinaryReader(oFile)
            End If
            Return oReader.ReadBytes(nByte)
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Starts a block read: it replaces any open stream and fixes the chunk size for
    ''' ReadByteBlock(). It returns False for a missing file or a failed open. Typical use is
    ''' OpenBlockReader, then ReadByteBlock until it returns an empty array, then CloseBlockReader.
    ''' </summary>
    Public Function OpenBlockReader(ByVal sFileName As String, ByVal nBlockSize As Integer) As Boolean
        If Not System.IO.File.Exists(sFileName) Then Return False
        Try
            If Not (oReader Is Nothing) Then oReader.Close()
            If Not (oFile Is Nothing) Then oFile.Dispose()
            oFile = System.IO.File.Open(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
            oReader = New System.IO.BinaryReader(oFile)
            nInternBlockSize = nBlockSize
            Return True
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        End Try
    End Function
    Public Function OpenBlockReader(ByVal nBlockSize As Integer) As Boolean
        Return OpenBlockReader(sFilenameStored, nBlockSize)
    End Function
    Public Function ReadByteBlock() As Byte()
        ' Without OpenBlockReader, the stored file is opened here while nInternBlockSize is still
        ' 0, so the call returns an empty array. Example: a 10-byte file opened with block size 4
        ' yields 4, 4 and 2 bytes, then 0.
        If oReader Is Nothing AndAlso Not System.IO.File.Exists(sFilenameStored) Then Return Nothing
        Try
            If (oReader Is Nothing) Then
                If Not (oFile Is Nothing) Then oFile.Dispose()
                oFile = System.IO.File.Open(sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)
                oReader = New System.IO.BinaryReader(oFile)
            End If
            Return oReader.ReadBytes(nInternBlockSize)
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Works like ReadByteBlock() but with a per-call size, and leaves nInternBlockSize untouched.
    ''' It can follow ReadFileToByte(Integer) to keep reading the same stream.
    ''' </summary>
    Public Function ReadByteBlock(ByVal nBlockSize As Integer) As Byte()
        If oReader Is Nothing AndAlso Not System.IO.File.Exists(sFilenameStored) Then Return Nothing
        Try
            If (oReader Is Nothing) Then
                If Not (oFile Is Nothing) Then oFile.Dispose()
                oFile = System.IO.File.Open(sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)
                oReader = New System.IO.BinaryReader(oFile)
            End If
            Return oReader.ReadBytes(nBlockSize)
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Setting oReader to Nothing is what makes the next partial or block read reopen the file.
    ''' oFile keeps its disposed object, and the next open disposes it again without effect.
    ''' </summary>
    Public Function CloseBlockReader() As Boolean
        Try
            nInternBlockSize = 0
            If Not (oFile Is Nothing) Then oFile.Dispose()
            If Not (oReader Is Nothing) Then oReader.Close()
            oReader = Nothing
            Return True
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads the whole file as text with oCodePage, and StreamReader still switches to the encoding
    ''' a byte order mark names. A missing file gives an empty string. Other failures propagate to
    ''' the caller because there is no catch.
    ''' </summary>
    Public Function ReadFileToString(ByVal sFileName As String) As String
        If Not System.IO.File.Exists(sFileName) Then Return ""
        Using Reader As New System.IO.StreamReader(sFileName, oCodePage)
            Return Reader.ReadToEnd
        End Using
    End Function
    ''' <summary>
    ''' Stored-path version. Unlike the named overload, it catches failures and returns an empty
    ''' string.
    ''' </summary>
    Public Function ReadFileToString() As String
        Try
            If Not System.IO.File.Exists(sFilenameStored) Then Return ""
            Using Reader As New System.IO.StreamReader(sFilenameStored, oCodePage)
                Return Reader.ReadToEnd
            End Using
        Catch ex As Exception
            LastError = ex.ToString
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Ignores CodePage: the reader picks the encoding from a byte order mark and falls back to
    ''' UTF-8 when there is none.
    ''' </summary>
    Public Function ReadUnicodeFileToString() As String
        Try
            If Not System.IO.File.Exists(sFilenameStored) Then Return ""
            Using Reader As New System.IO.StreamReader(sFilenameStored, True)
                Return Reader.ReadToEnd
            End Using
        Catch ex As Exception
            LastError = ex.ToString
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Sends a HEAD request and returns the Content-Length header as an unsigned number. It returns
    ''' 0 for a missing or unparsable header and for any failure, so 0 alone does not mark an empty
    ''' resource. The text of sUserAgent is never sent: a non-empty value only selects the
    ''' HttpWebRequest branch with a fixed user-agent string, and that cast fails for non-HTTP
    ''' addresses. ULong is not CLS-compliant, hence the attribute.
    ''' </summary>
    <CLSCompliant(False)> Public Function GetURLSize(ByVal sURL As String, Optional ByVal sUserAgent As String = "") As ULong
        Try
            If sUserAgent = "" Then
                Dim request As WebRequest
                Dim response As System.Net.WebHeaderCollection
                request = WebRequest.Create(sURL)
                request.Method = "HEAD"
                ' Only the header collection is kept; the response is disposed before the headers
                ' are scanned.
                Using oResponse As WebResponse = request.GetResponse
                    response = oResponse.Headers
                End Using
                ' Header names are compared with = against the exact spelling Content-Length.
                For Each sHeader As String In response.Keys
                    If sHeader = "Content-Length" Then
                        Try
                            Return Convert.ToUInt64(response.Item(sHeader))
                        Catch
                            Return 0
                        End Try
                    End If
                Next
            Else
                Dim request As HttpWebRequest
                Dim response As System.Net.WebHeaderCollection
                request = DirectCast(WebRequest.Create(sURL), HttpWebRequest)
                request.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
                request.Method = "HEAD"
                Using oResponse As WebResponse = request.GetResponse
                    response = oResponse.Headers
                End Using
                For Each sHeader As String In response.Keys
                    If sHeader = "Content-Length" Then
                        Try
                            Return Convert.ToUInt64(response.Item(sHeader))
                        Catch
                            Return 0
                        End Try
                    End If
                Next
            End If
        Catch objException As WebException
            ' For a WebException only its message goes into LastError; other exceptions store
            ' their full ToString.
            LastError = objException.Message.ToString
            Return 0
        Catch ex As Exception
            LastError = ex.ToString
            Return 0
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Sends a GET request and decodes the body with oCodePage, assigning the result to the
    ''' function name. Failures leave an empty string with the reason in LastError. As in
    ''' GetURLSize, sUserAgent only chooses the branch with the fixed user-agent.
    ''' </summary>
    Public Function ReadURLToString(ByVal sURL As String, Optional ByVal sUserAgent As String = "") As String
        Try
            If sUserAgent = "" Then
                Dim Request As WebRequest
                Dim Response As WebResponse
                Dim sr As StreamReader
                Request = WebRequest.Create(sURL)
                Request.Method = "GET"
                Response = Request.GetResponse
                sr = New StreamReader(Response.GetResponseStream, oCodePage)
                ReadURLToString = sr.ReadToEnd
                sr.Close()
            Else
                Dim Request As HttpWebRequest
                Dim Response As WebResponse
                Request = DirectCast(WebRequest.Create(sURL), HttpWebRequest)
                Request.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
                Request.Method = "GET"
                Response = Request.GetResponse
                Using Reader As New StreamReader(Response.GetResponseStream, oCodePage)
                    ReadURLToString = Reader.ReadToEnd
                End Using
            End If
        Catch objException As WebException
            LastError = objException.Message.ToString
            ReadURLToString = ""
        Catch ex As Exception
            LastError = ex.ToString
            ReadURLToString = ""
        End Try
    End Function
    ''' <summary>
    ''' Proxy variant. A blank sProxy leaves the request's default proxy in place; otherwise sProxy
    ''' and nPort build a WebProxy.
    ''' </summary>
    Public Function ReadURLToString(ByVal sURL As String, ByVal sProxy As String, ByVal nPort As Integer, Optional ByVal sUserAgent As String = "") As String
        Try
            If sUserAgent = "" Then
                Dim Request As WebRequest
                Dim Response As WebResponse
                Dim sr As StreamReader
                Request = WebRequest.Create(sURL)
                If sProxy.Trim <> "" Then
                    Dim proxyObject As New System.Net.WebProxy(sProxy, nPort)
                    ' False sends local addresses through the proxy as well.
                    proxyObject.BypassProxyOnLocal = False
                    Request.Proxy = proxyObject
                End If
                Request.Method = "GET"
                Response = Request.GetResponse
                sr = New StreamReader(Response.GetResponseStream, oCodePage)
                ReadURLToString = sr.ReadToEnd
                sr.Close()
            Else
                Dim Request As HttpWebRequest
                Dim Response As WebResponse
                Request = DirectCast(WebRequest.Create(sURL), HttpWebRequest)
                If sProxy.Trim <> "" Then
                    Dim proxyObject As New System.Net.WebProxy(sProxy, nPort)
                    proxyObject.BypassProxyOnLocal = False
                    Request.Proxy = proxyObject
                End If
                Request.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
                Request.Method = "GET"
                Response = Request.GetResponse
                Using Reader As New System.IO.StreamReader(Response.GetResponseStream, oCodePage)
                    ReadURLToString = Reader.ReadToEnd
                End Using
            End If
        Catch objException As WebException
            LastError = objException.Message.ToString
            ReadURLToString = ""
        Catch ex As Exception
            LastError = ex.ToString
            ReadURLToString = ""
        End Try
    End Function
    ''' <summary>
    ''' Treats the stored constructor path as the address. On a WebException, LastError receives the
    ''' status name rather than the message.
    ''' </summary>
    Public Function ReadURLToString() As String
        Try
            Dim Request As WebRequest
            Dim Response As WebResponse
            Request = WebRequest.Create(sFilenameStored)
            Request.Method = "GET"
            Response = Request.GetResponse
            Using sr As New StreamReader(Response.GetResponseStream, oCodePage)
                Return sr.ReadToEnd
            End Using
        Catch objException As WebException
            LastError = objException.Status.ToString
            ReadURLToString = ""
        Catch ex As Exception
            LastError = ex.ToString
            ReadURLToString = ""
        End Try
    End Function
    ''' <summary>
    ''' Downloads the body into a byte array by copying the response stream into a MemoryStream.
    ''' nTimeout is in seconds: 30 becomes 30000 ms, 0 keeps the request default, and a negative
    ''' value becomes -1, meaning no timeout. Values above 2147483 overflow the multiplication and
    ''' end in the catch, which returns Nothing.
    ''' </summary>
    Public Function ReadURLToByte(ByVal sURL As String, Optional ByVal nTimeout As Integer = 0) As Byte()
        Try
            Dim Request As WebRequest
            Dim Response As WebResponse
            Request = WebRequest.Create(sURL)
            If nTimeout > 0 Then
                Request.Timeout = nTimeout * 1000
            ElseIf nTimeout < 0 Then
                Request.Timeout = -1
            End If
            Request.Method = "GET"
            Response = Request.GetResponse
            ' Using disposes both the response stream and the buffer once the array has been
            ' taken.
            Using oBody As Stream = Response.GetResponseStream, oBytes As New MemoryStream
                oBody.CopyTo(oBytes)
                Return oBytes.ToArray
            End Using
        Catch objException As WebException
            LastError = objException.Message.ToString
            Return Nothing
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Proxy variant of the byte download. The proxy handling matches ReadURLToString with a proxy,
    ''' and the timeout handling matches the overload above.
    ''' </summary>
    Public Function ReadURLToByte(ByVal sURL As String, ByVal sProxy As String, ByVal nPort As Integer, Optional ByVal nTimeout As Integer = 0) As Byte()
        Try
            Dim Request As WebRequest
            Dim Response As WebResponse
            Request = WebRequest.Create(sURL)
            If sProxy.Trim <> "" Then
                Dim proxyObject As New System.Net.WebProxy(sProxy, nPort)
                proxyObject.BypassProxyOnLocal = False
                Request.Proxy = proxyObject
            End If
            If nTimeout > 0 Then
                Request.Timeout = nTimeout * 1000
            ElseIf nTimeout < 0 Then
                Request.Timeout = -1
            End If
            Request.Method = "GET"
            Response = Request.GetResponse
            Using oBody As Stream = Response.GetResponseStream, oBytes As New MemoryStream
                oBody.CopyTo(oBytes)
                Return oBytes.ToArray
            End Using
        Catch objException As WebException
            LastError = objException.Message.ToString
            Return Nothing
        Catch ex As Exception
            LastError = ex.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Replaces the file. The old one is deleted first, so the append flag has nothing to append to
    ''' and the file is written from scratch with oCodePage, including that encoding's preamble if
    ''' it has one.
    ''' </summary>
    Public Function WriteStringToFile(ByVal sFileName As String, ByVal sText As String) As Boolean
        Try
            If Not Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) Then
                System.IO.Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
            End If
            If System.IO.File.Exists(sFileName) Then System.IO.File.Delete(sFileName)
            Using writer As New StreamWriter(sFileName, True, oCodePage)
                writer.Write(sText)
                writer.Flush()
            End Using
            Return True
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Relies on the constructor having created the folder; there is no folder check here.
    ''' </summary>
    Public Function WriteStringToFile(ByVal sText As String) As Boolean
        Try
            If System.IO.File.Exists(sFilenameStored) Then System.IO.File.Delete(sFilenameStored)
            Using writer As New StreamWriter(sFilenameStored, True, oCodePage)
                writer.Write(sText)
                writer.Flush()
            End Using
            Return True
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Gives the same result as WriteStringToFile. The only difference is the False append flag,
    ''' which has no effect after the delete.
    ''' </summary>
    Public Function WriteToFile(ByVal sFileName As String, ByVal sText As String) As Boolean
        Try
            If Not Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) Then
                System.IO.Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
            End If
            If System.IO.File.Exists(sFileName) Then System.IO.File.Delete(sFileName)
            Using writer As New StreamWriter(sFileName, False, oCodePage)
                writer.Write(sText)
                writer.Flush()
            End Using
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        End Try
        Return True
    End Function
    Public Function WriteToFile(ByVal sText As String) As Boolean
        Try
            If System.IO.File.Exists(sFilenameStored) Then System.IO.File.Delete(sFilenameStored)
            Using writer As New StreamWriter(sFilenameStored, False, oCodePage)
                writer.Write(sText)
                writer.Flush()
            End Using
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns False at once for Nothing, without touching the disk. The Finally disposes the
    ''' stream even when the failure comes before the BinaryWriter exists. A second Dispose after
    ''' the writer has closed the stream is harmless.
    ''' </summary>
    Public Function WriteBytesToFile(ByVal sFileName As String, ByVal asBytes() As Byte) As Boolean
        Dim oStream As FileStream = Nothing
        If asBytes Is Nothing Then Return False
        Try
            If Not Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) Then
                System.IO.Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
            End If
            If System.IO.File.Exists(sFileName) Then System.IO.File.Delete(sFileName)
            oStream = File.Open(sFileName, FileMode.Create)
            Using writer As New BinaryWriter(oStream)
                writer.Write(asBytes)
                writer.Flush()
            End Using
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        Finally
            If Not oStream Is Nothing Then oStream.Dispose()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Stored-path version, with neither the Nothing guard nor the folder check.
    ''' </summary>
    Public Function WriteBytesToFile(ByRef asBytes() As Byte) As Boolean
        Dim oStream As FileStream = Nothing
        Try
            If System.IO.File.Exists(sFilenameStored) Then System.IO.File.Delete(sFilenameStored)
            oStream = File.Open(sFilenameStored, FileMode.Create)
            Using writer As New BinaryWriter(oStream)
                writer.Write(asBytes)
                writer.Flush()
            End Using
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        Finally
            If Not oStream Is Nothing Then oStream.Dispose()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Appends without deleting. When the file already exists, a newline is put in front so the
    ''' text starts on its own line. Example: an existing "a" plus "b" gives "a", newline, "b",
    ''' while a new file gets just "b". The folder is not created here.
    ''' </summary>
    Public Function AppendStringToFile(ByVal sFileName As String, ByVal sText As String) As Boolean
        Try
            If System.IO.File.Exists(sFileName) Then sText = Environment.NewLine + sText
            Using writer As New StreamWriter(sFileName, True, oCodePage)
                writer.Write(sText)
                writer.Flush()
            End Using
        Catch ex As Exception
            LastError = ex.ToString
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Stored-path version. Its catch returns False without setting LastError.
    ''' </summary>
    Public Function AppendStringToFile(ByVal sText As String) As Boolean
        Try
            If System.IO.File.Exists(sFilenameStored) Then sText = Environment.NewLine + sText
            Using writer As New StreamWriter(sFilenameStored, True, oCodePage)
                writer.Write(sText)
                writer.Flush()
            End Using
        Catch
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Releases the shared stream and reader only when called through Dispose(). bDisposed is set
    ''' on every path, so later calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not (bDisposed) Then
            If (bDisposing) Then
                If Not (oFile Is Nothing) Then oFile.Dispose()
                If Not (oReader Is Nothing) Then oReader.Close()
            End If
        End If
        bDisposed = True
    End Sub
    ''' <summary>
    ''' Public dispose entry point, where Using blocks end, including those in the Is* checks.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
