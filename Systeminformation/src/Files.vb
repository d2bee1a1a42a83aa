' Wraps common file operations in shared helpers that mostly report failure as a value (False, -1,
' an empty string or a default structure) instead of throwing. Many helpers call ExistFile first,
' so a missing source returns False before any other IO is attempted. Copy, move and delete then
' judge success by checking existence again afterwards. IsFile relies on GetFileData for its
' directory test, SplitFilePath builds on Directorys.SplitDirectoryPath, and CompressFile hands
' off to API.CompressFile.
Imports System.Security.AccessControl

Friend NotInheritable Class Files

    ''' <summary>
    ''' The private constructor leaves the shared members as the only way to use the class.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Shared Function ExistFile(ByVal sFileName As String) As Boolean

        Try
            ' File.Exists already returns False for a directory, for null or empty input, and when
            ' access is denied; the Catch is only a further fallback.
            Return System.IO.File.Exists(sFileName)

        Catch
            Return False

        End Try

    End Function

    Public Shared Function IsFile(ByVal sFileName As String) As Boolean

        Try

            If Not ExistFile(sFileName) Then
                Return False
            End If

            ' Masks the Directory bit. For example, Directory (16) Or Archive (32) gives 48, and
            ' 48 And 16 is 16, so the path is rejected.
            If (GetFileData(sFileName).tAttributes And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then
                Return False
            End If

            Return True

        Catch
            Return False

        End Try

    End Function

    Public Shared Function CreateFile(ByVal sFileName As String) As Boolean

        Try
            ' The empty Using block creates a zero-length file, or truncates an existing one, and
            ' disposes the stream at once so no handle stays open.
            Using oFile As System.IO.FileStream = IO.File.Create(sFileName)
            End Using

        Catch
            Return False

        End Try
        Return True

    End Function

    Public Shared Function IsFileInUse(ByVal sFile As String) As Boolean

        If ExistFile(sFile) Then

            Try
                ' Asking for read-write access with FileShare.None fails whenever another handle
                ' is open on the file, and that failure is read as the file being in use.
                Using File As System.IO.FileStream = System.IO.File.Open(sFile, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    File.Close()
                End Using

            Catch Exception As System.IO.IOException

                Return True

            Catch Exception As Exception

                ' Any other exception, such as access denied on a read-only file, is also reported
                ' as in use.
                Return True

            End Try

        End If

        ' A file that does not exist is never reported as in use.
        Return False

    End Function

    Public Shared Function CompressFile(ByVal sFileName As String, ByVal bCompress As Boolean) As Boolean

        Try
            ' The result of API.CompressFile is passed straight through; an exception from it
            ' falls through to False.
            Return API.CompressFile(sFileName, bCompress)

        Catch
        End Try

        Return False

    End Function

    Public Shared Function CopyFile(ByVal sSource As String, ByVal sDestination As String, Optional ByVal bOverwrite As Boolean = False) As Boolean

        If ExistFile(sSource) Then

            Try
                System.IO.File.Copy(sSource, sDestination, bOverwrite)

                ' Success is judged by the destination existing after the copy, not by the absence
                ' of an exception.
                Return ExistFile(sDestination)

            Catch
                Return False

            End Try

        Else
            Return False

        End If

    End Function

    Public Shared Function MoveFile(ByVal sSource As String, ByVal sDestination As String, _
        Optional ByVal bOverwrite As Boolean = False) As Boolean

        If ExistFile(sSource) Then

            Try
                If bOverwrite AndAlso ExistFile(sDestination) Then
                    ' File.Move throws when the destination already exists, so when overwriting
                    ' the source is copied over it and then deleted.
                    System.IO.File.Copy(sSource, sDestination, True)
                    System.IO.File.Delete(sSource)
                Else
                    ' Without bOverwrite, an existing destination makes Move throw, and the Catch
                    ' turns that into False.
                    IO.File.Move(sSource, sDestination)
                End If

                Return ExistFile(sDestination)

            Catch
                Return False

            End Try

        Else
            Return False

        End If

    End Function

    Public Shared Function RenameFile(ByVal sFile As String, ByVal sNewName As String) As Boolean

        Try
            If ExistFile(sFile) Then
                With New IO.FileInfo(sFile)
                    ' sNewName is joined to the file's own folder, so it should be a bare name;
                    ' Path.Combine returns a rooted sNewName unchanged, which moves the file there
                    ' instead.
                    .MoveTo(IO.Path.Combine(.DirectoryName, sNewName))
                    Return True
                End With
            End If

        Catch
            Return False

        End Try

        ' Reached only when the file does not exist.
        Return False

    End Function

    Public Shared Function DeleteFile(ByVal sFileName As String) As Boolean

        Try
            ' File.Delete does not throw for a missing file, so deleting an absent file still
            ' returns True.
            System.IO.File.Delete(sFileName)

            If ExistFile(sFileName) Then
                Return False

            Else
                Return True

            End If

        Catch
            Return False

        End Try

    End Function

    Public Shared Function GetFileData(ByVal sFileName As String) As FileData

        ' Return the attributes and times of the file

        Try
            ' Fills the implicit return variable field by field. On any exception, Nothing yields
            ' a default FileData with zero attributes and DateTime.MinValue times.
            GetFileData.tAttributes = System.IO.File.GetAttributes(sFileName)

            GetFileData.dtCreationTime = IO.File.GetCreationTime(sFileName)
            GetFileData.dtLastWriteTime = IO.File.GetLastWriteTime(sFileName)
            GetFileData.dtLastAccessTime = IO.File.GetLastAccessTime(sFileName)

        Catch
            Return Nothing

        End Try

    End Function

    Public Structure FileData
        Public tAttributes As System.IO.FileAttributes
        Public dtCreationTime As System.DateTime
        Public dtLastWriteTime As System.DateTime
        Public dtLastAccessTime As System.DateTime
    End Structure

    Public Shared Function SetFileReadOnly(ByVal sFile As String, ByVal bReadonly As Boolean) As Boolean

        Try
            With New System.IO.FileInfo(sFile)
                ' Setting IsReadOnly switches the ReadOnly attribute; a missing file throws and
                ' gives False.
                .IsReadOnly = bReadonly
            End With

            Return True

        Catch
            Return False

        End Try

    End Function

    Public Shared Function GetFileSize(ByVal sFileName As String) As Long

        Try
            With New System.IO.FileInfo(sFileName)
                Return .Length
            End With

        Catch
            ' -1 keeps a failure distinct from a real empty file, whose length is 0.
            Return -1
        End Try

    End Function

    Public Shared Function GetFileDirectory(ByVal sFileName As String) As String

        Try
            With New System.IO.FileInfo(sFileName)
                Return .DirectoryName
            End With
        Catch
            Return ""
        End Try

    End Function

    Public Shared Function GetFileName(ByVal sFileName As String) As String

        Try
            With New System.IO.FileInfo(sFileName)
                ' Cuts the extension off the name. For example, "report.txt" has length 10 and
                ' ".txt" length 4, so Substring(0, 6) gives "report"; for "a.tar.gz" only ".gz" is
                ' removed.
                Return .Name.Trim.Substring(0, .Name.Trim.Length - .Extension.Trim.Length)
            End With
        Catch
            Return ""
        End Try

    End Function

    Public Shared Function GetFileNameWithExtension(ByVal sFileName As String) As String

        Try
            With New IO.FileInfo(sFileName)
                Return .Name.Trim
            End With
        Catch
            Return ""
        End Try

    End Function

    Public Shared Function GetFileExtension(ByVal sFileName As String) As String

        Try
            ' Extension includes the leading dot and is empty when the name has none.
            With New System.IO.FileInfo(sFileName.Trim)
                Return .Extension
            End With
        Catch
            Return ""
        End Try

    End Function

    Public Shared Function SplitFilePath(ByVal sFileName As String) As String()

        ' Return an array:
        ' (0)   Driver
        ' (1)   1. directory
        ' (2)   2. directory
        ' ...   ...
        ' (Length - 2)  Last directory
        ' (Length - 1)  Filename

        ' or if a UNC path:
        ' (0)   \\127.0.0.1
        ' (1)   Data
        ' (2)   MyDb.mdb


        Dim sHelp As String()

        Try
            With New System.IO.FileInfo(sFileName)
                sHelp = Directorys.SplitDirectoryPath(.Directory.FullName)

                ' A single empty element from SplitDirectoryPath marks a path that could not be
                ' split, and it is returned without the file name. And evaluates both sides, so an
                ' empty array throws here and reaches the Catch.
                If (sHelp.Length - 1 = 0) And sHelp(0) = "" Then
                    Return sHelp
                End If

                ' Grows the array by one slot. For example, {"C:", "Data"} becomes length 3, and
                ' the name goes into index 2.
                ReDim Preserve sHelp(sHelp.Length - 1 + 1)

                sHelp(sHelp.Length - 1) = .Name

                Return sHelp

            End With
        Catch
            ' Failure returns the same one-empty-element shape as the unsplittable case.
            Dim sReturn(0) As String
            sReturn(0) = ""
            Return sReturn
        End Try

    End Function

    Public Shared Function GetFileVersion(ByVal sFileName As String) As String

        Try
            ' A missing FileVersion is Nothing, so ToString throws and control falls to the raw
            ' byte scan.
            Return FileVersionInfo.GetVersionInfo(sFileName).FileVersion.ToString

        Catch

            Try
                Dim bBinary() As Byte = System.IO.File.ReadAllBytes(sFileName)

                Dim iIndex As Integer = 0
                ' Turns every byte outside 32..127 into a space, so UTF-16 text in the resource,
                ' whose zero high bytes become spaces, reads as spaced letters like the marker
                ' searched for below.
                For Each bByte As Byte In bBinary
                    If bByte < 32 Or bByte > 127 Then
                        bBinary(iIndex) = 32
                    End If
                    iIndex += 1
                Next bByte

                Dim sHelp As String = System.Text.Encoding.ASCII.GetString(bBinary)

                iIndex = sHelp.LastIndexOf("P r o d u c t V e r s i o n")

                ' Only a match after position 0 counts; a match at index 0 is treated as not
                ' found.
                If iIndex > 0 Then
                    sHelp.Substring(iIndex)

                    ' Takes the text from the marker up to the next "H", then strips the marker
                    ' and all spaces, so "P r o d u c t V e r s i o n 1 . 2 H" gives "1.2". With
                    ' no later "H", the negative length throws and the result is "".
                    Return sHelp.Substring(iIndex, sHelp.IndexOf("H", iIndex) - iIndex).Replace("P r o d u c t V e r s i o n", "").Replace(" ", "")

                Else
                    Return ""
                End If

            Catch
                Return ""
            End Try
        End Try

    End Function

    Public Shared Function LogFilePath() As String

        ' Always returns an empty string.
        Return ""
    End Function

    Public Shared Function CheckFilename(ByVal sFilename As String) As Boolean

        ' Rejects the characters Windows forbids in a file name, including both path separators,
        ' so only a bare name passes; a trailing space is also rejected. There is no Try, so
        ' Nothing throws.
        If sFilename.IndexOf("<") > -1 _
            OrElse sFilename.IndexOf(">") > -1 _
            OrElse sFilename.IndexOf("?") > -1 _
            OrElse sFilename.IndexOf("""") > -1 _
            OrElse sFilename.IndexOf(":") > -1 _
            OrElse sFilename.IndexOf("|") > -1 _
            OrElse sFilename.IndexOf("*") > -1 _
            OrElse sFilename.IndexOf("\") > -1 _
            OrElse sFilename.IndexOf("/") > -1 _
            OrElse sFilename.EndsWith(" ") Then

            Return False
        Else
            Return True
        End If

    End Function

    Public Shared Function FilenameRemoveWrongChar(ByVal sFilename As String) As String

        ' Removes the same characters CheckFilename rejects but leaves a trailing space, so the
        ' result can still fail that check.
        Return sFilename.Replace("<", "").Replace(">", "").Replace("?", "").Replace("""", "").Replace(":", "").Replace("|", "").Replace("*", "").Replace("\", "").Replace("/", "")

    End Function

End Class
