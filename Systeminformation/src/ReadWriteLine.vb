' Reads or writes a text file one line at a time, holding at most one open reader or writer, whose
' mode is kept in tTypeStore. OpenFile must come before ReadLine or WriteLine; it closes any file
' already open and sets bEmpty. WriteLine uses bEmpty to put a line break before every line except
' the first, so written files have no trailing line break. CodePage applies to streams opened
' after it is set, and each written line is flushed at once.
Imports System.IO
Imports System.Text

''' --------------------------------------------------------------------------------
''' <remarks>Lesen und Schreiben einer Datei zeilenweise</remarks>
''' --------------------------------------------------------------------------------
Public Class ReadWriteLine
    Implements IDisposable

    Public Enum eFileType
        Read
        Write_New
        Write_Append
        Closed
    End Enum

    Private bDisposed As Boolean = False
    Private oStreamReader As StreamReader
    Private oStreamWriter As StreamWriter

    ''' <summary>
    ''' Closed means no stream is open; CloseFile and OpenFile's first step rely on this to know
    ''' what to close.
    ''' </summary>
    Private tTypeStore As eFileType = eFileType.Closed

    Private sFileNameStore As String
    ''' <summary>
    ''' True while nothing has been written to an empty file, so WriteLine leaves out the leading
    ''' line break.
    ''' </summary>
    Private bEmpty As Boolean
    Private oCodePage As Encoding = Encoding.Default

    Public Property CodePage() As Encoding
        Get
            Return oCodePage
        End Get
        Set(value As Encoding)
            oCodePage = value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Datei öffnen
    ''' </summary>
    ''' <param name="sFileName">Name der Datei</param>
    ''' <param name="tType">Dateityp</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' WRITE_NEW oeffnet und loescht eine existierende Datei
    ''' WRITE_APPEND oeffnet eine existierende Datei
    ''' READ oeffnet eine existierende Datei
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function OpenFile(ByVal sFileName As String, ByVal tType As eFileType) As Boolean


        Try
            sFileNameStore = sFileName
            If tTypeStore <> eFileType.Closed Then
                CloseFile()
            Else
                bEmpty = True
            End If
            tTypeStore = tType

            Select Case tType
                ' Write_New creates the directory and deletes any existing file, so the writer
                ' opened in append mode starts on an empty file.
                Case eFileType.Write_New
                    If Not Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) Then
                        Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
                    End If

                    If IO.File.Exists(sFileName) Then
                        IO.File.Delete(sFileName)
                    End If
                    oStreamWriter = New StreamWriter(sFileName, True, oCodePage)
                Case eFileType.Write_Append
                    ' Appending to an existing file clears bEmpty, so the first new line starts
                    ' after a line break following the existing last line.
                    If IO.File.Exists(sFileName) Then
                        bEmpty = False
                    End If
                    oStreamWriter = New StreamWriter(sFileName, True, oCodePage)
                ' Any other mode, including Closed, opens the file for reading and is recorded as
                ' Read.
                Case Else
                    oStreamReader = New StreamReader(sFileName, oCodePage)
                    tTypeStore = eFileType.Read
            End Select

            Return True
        Catch
            ' On failure the mode is reset to Closed, so CloseFile does not touch a stream that
            ' failed to open.
            tTypeStore = eFileType.Closed
            Return False
        End Try

        
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Eine Zeile Lesen
    ''' </summary>
    ''' <returns>die gelesene Zeile ansonsten nothing</returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function ReadLine() As String

        Try
            ' Returns Nothing at end of file and also when reading fails, for example when no file
            ' was opened for reading, so callers loop until Nothing.
            Return oStreamReader.ReadLine()
        Catch
            Return Nothing
        End Try

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Einen Text als Zeile schreiben
    ''' </summary>
    ''' <param name="sLine">Text</param>
    ''' <returns>True, wenn Schreibvorgang erfolgreich</returns>
    ''' <remarks>
    ''' ("Hallo")
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function WriteLine(ByVal sLine As String) As Boolean

        Try
            ' For example, writing "a" and then "b" to a new file yields "a" & NewLine & "b".
            If bEmpty Then
                oStreamWriter.Write(sLine)
                bEmpty = False
            Else
                oStreamWriter.Write(Environment.NewLine & sLine)
            End If
            ' Flushing after each line puts the text in the file even when the writer stays open
            ' for a long time.
            oStreamWriter.Flush()
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Datei löschen
    ''' </summary>
    ''' <returns>True, wenn Datei geloescht wurde</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function DeleteFile() As Boolean
        Try

            ' The file is closed first so that this instance's own stream does not hold it open
            ' during deletion.
            CloseFile()

            If Files.DeleteFile(sFileNameStore) Then
                Return True
            Else
                Return False
            End If

        Catch
            Return False
        End Try
    End Function

    Public Function CountLines(ByVal sFileName As String) As Integer
        Dim nReturn As Integer = 0


        Using oFile As New ReadWrite(sFileName)
            Try
                ' Existing "|" characters become spaces so that only line breaks split the text.
                ' "a\r\nb\r\n" becomes "a|b|" and counts 3 because the empty piece after the last
                ' break is included, and an empty file counts 1. Any exception gives -1.
                Dim oLines() As String = oFile.ReadFileToString().Replace("|"c, " "c).Replace(Environment.NewLine, "|").Split("|"c)
                nReturn = oLines.Length
            Catch
                Return -1
            End Try

        End Using


        Return nReturn
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Close File
    ''' </summary>
    ''' <returns>True, wenn File geschlossen oder True, wenn File erfolgreich geoeffnet und geschlossen</returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function CloseFile() As Boolean

        Try
            Select Case tTypeStore
                Case eFileType.Write_Append, eFileType.Write_New
                    oStreamWriter.Flush()
                    oStreamWriter.Close()
                Case eFileType.Read
                    oStreamReader.Close()
                Case eFileType.Closed
                    'Nichts, da Datei schon geschlossen
            End Select
            tTypeStore = eFileType.Closed
            ' Reset so that a later OpenFile in write mode starts without a leading line break.
            bEmpty = True

            Return True
        Catch
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Both streams are closed regardless of the mode, and closing one that CloseFile already
    ''' closed has no effect.
    ''' </summary>
    Protected Overridable Sub Dispose(bDisposing As Boolean)
        If Not bDisposed AndAlso bDisposing Then
            If oStreamWriter IsNot Nothing Then
                oStreamWriter.Close()
            End If

            If oStreamReader IsNot Nothing Then
                oStreamReader.Close()
            End If

        End If
        bDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
