''' <summary>
''' Shared helpers over System.IO for reading drives, resolving Windows special folders and listing,
''' creating, moving, copying, renaming and deleting folders; the private constructor means the
''' class is used only through its Shared members. Most methods catch exceptions themselves and
''' report failure as False, an empty string or the one-element array {""}, so callers must check
''' return values. GetFilesInDirectory recurses through GetDirectoryInDirectory, and its extension
''' overloads filter its result through Files.GetFileExtension. CreateFolder falls back to
''' SplitDirectoryPath and cmd.exe, and MoveFolder and CopyFolder call CreateFolder before the
''' actual transfer.
''' </summary>
Friend NotInheritable Class Directorys

#Region "Declaration"
    ''' <summary>
    ''' Windows is not read directly; GetSystemPath derives it as the parent of the System folder.
    ''' </summary>
    Public Enum eSystemPath
        Windows
        System
        Temp
    End Enum
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Keeps the class from being instantiated.
    ''' </summary>
    Private Sub New()
        ' Private Constructor disables public constructor
    End Sub
#End Region


#Region "Drives"
    ''' <summary>
    ''' Reads all drivenames
    ''' </summary>
    ''' <returns>String Array with drivenames starting with C: -> Z:</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDrives() As String()
        ' Sized from one DriveInfo enumeration and filled from a second, each slot getting a root
        ' path such as C:\ in the order DriveInfo returns the drives.
        Dim asReturn(System.IO.DriveInfo.GetDrives().GetLength(0) - 1) As String
        Dim nCounter As Integer = 0

        For Each Drive As IO.DriveInfo In System.IO.DriveInfo.GetDrives()
            asReturn(nCounter) = Drive.RootDirectory.FullName
            nCounter += 1
        Next

        Return asReturn
    End Function

    ''' <summary>
    ''' Reads Drivetype
    ''' </summary>
    ''' <param name="sDrive">Drivename</param>
    ''' <returns>DriveType</returns>
    ''' <remarks>
    ''' Fixed = Hard-Drive
    ''' CDRom = CD/DVD Drive
    ''' Network = Network Drive
    ''' Removable = USB/Memory Stick
    ''' Unknown = Unknown Drive Type
    ''' </remarks>
    Public Shared Function GetDriveType(ByVal sDrive As String) As IO.DriveType
        For Each Drive As IO.DriveInfo In System.IO.DriveInfo.GetDrives()
            Try
                ' Only the first character is compared, case-insensitively, so "c", "C:" and
                ' "c:\temp" all match drive C. A null or empty sDrive throws here and is caught
                ' below.
                If Drive.RootDirectory.FullName.Substring(0, 1).ToLower = sDrive.Trim.Substring(0, 1).ToLower Then
                    Return Drive.DriveType
                End If
            Catch
                ' Any exception ends the search at once rather than moving on to the next drive.
                Return IO.DriveType.Unknown
            End Try
        Next

        ' Reached when no drive letter matches.
        Return IO.DriveType.Unknown
    End Function

    ''' <summary>
    ''' Reads Driveformat
    ''' </summary>
    ''' <param name="sDrive">Drivename</param>
    ''' <returns>NTFS, FAT, RAW</returns>
    ''' <remarks>NTFS = Classic Windows Drive</remarks>
    Public Shared Function GetDriveFormat(ByVal sDrive As String) As String
        For Each Drive As IO.DriveInfo In System.IO.DriveInfo.GetDrives()
            Try

                ' Same first-letter match as GetDriveType; DriveFormat throws for a drive that is
                ' not ready, such as an empty CD drive, which lands in the Catch.
                If Drive.RootDirectory.FullName.Substring(0, 1).ToLower = sDrive.Trim.Substring(0, 1).ToLower Then
                    Return Drive.DriveFormat
                End If
            Catch
                ' A failure on any tested drive returns "" without checking the remaining drives.
                Return ""
            End Try
        Next

        Return ""
    End Function
#End Region

#Region "SystemPaths"
    'Ordnerpfade oder Pfade zu speziellen Ordnern in Windows
    Public Shared Function GetSystemPath(ByVal tSystemPath As eSystemPath, Optional ByVal bBackflash As Boolean = True) As String

        ' Stays "" for an enum value outside the three handled cases.
        Dim sReturn As String = ""

        Select Case tSystemPath
            Case eSystemPath.Windows
                sReturn = Environment.GetFolderPath(Environment.SpecialFolder.System)
                ' Length - (Length - LastIndexOf) equals LastIndexOf, so this cuts at the last
                ' separator: "C:\Windows\system32" has its last '\' at index 10 and becomes
                ' "C:\Windows".
                sReturn = sReturn.Substring(0, sReturn.Length - (sReturn.Length - sReturn.LastIndexOf(System.IO.Path.DirectorySeparatorChar)))

                If bBackflash Then
                    sReturn &= System.IO.Path.DirectorySeparatorChar
                End If
            Case eSystemPath.System
                If bBackflash Then
                    sReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.System) & System.IO.Path.DirectorySeparatorChar
                Else
                    sReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.System)
                End If
            Case eSystemPath.Temp
                ' Major version 6 or higher (Vista onward) uses LocalApplicationData\Temp.
                If System.Environment.OSVersion.Version.Major > 5 Then
                    sReturn = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Temp")

                    If bBackflash Then
                        sReturn &= System.IO.Path.DirectorySeparatorChar
                    End If
                Else
                    ' Older systems: drop the last segment of LocalApplicationData and put Temp in
                    ' its place, so ...\Local Settings\Application Data becomes ...\Local
                    ' Settings\Temp.
                    sReturn = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                    sReturn = sReturn.Substring(0, sReturn.Length - (sReturn.Length - sReturn.LastIndexOf(System.IO.Path.DirectorySeparatorChar)))

                    If bBackflash Then
                        sReturn = System.IO.Path.Combine(sReturn, "Temp") & System.IO.Path.DirectorySeparatorChar
                    Else
                        sReturn = System.IO.Path.Combine(sReturn, "Temp")
                    End If
                End If
            Case Else

        End Select

        Return sReturn
    End Function

    Public Shared Function GetBaseDirectory() As String
        Try
            ' MainModule can throw, for example when access to the process module is denied;
            ' Application.StartupPath is then used instead.
            Return System.IO.Path.GetDirectoryName(Process.GetCurrentProcess.MainModule.FileName)
        Catch
            Return System.Windows.Forms.Application.StartupPath
        End Try
    End Function

#End Region

#Region "DirFoundation"
    Public Shared Function ExistFolder(ByVal sFolderName As String) As Boolean
        Try
            ' Directory.Exists already returns False for null or invalid paths; the Catch covers
            ' anything else.
            Return IO.Directory.Exists(sFolderName)
        Catch
            Return False
        End Try
    End Function

    Public Shared Function FolderPermission(ByVal sFolderName As String) As List(Of String)
        Dim Permissions As New List(Of String)
        Try
            Dim di As New IO.DirectoryInfo(sFolderName)
            ' Reads the folder's ACL and takes the account name of every rule, explicit and
            ' inherited, translated to NTAccount form.
            Dim eas As Security.AccessControl.DirectorySecurity = di.GetAccessControl
            For Each ear As Security.AccessControl.FileSystemAccessRule In eas.GetAccessRules(True, True, GetType(Security.Principal.NTAccount))
                Permissions.Add(ear.IdentityReference.Value.ToString.Trim)
            Next
        Catch
            ' On any error, names collected so far are discarded and the result is empty.
            Permissions = New List(Of String)
        End Try

        ' The dictionary serves as a set: each account appears once, in first-seen order, and
        ' empty names are dropped, since one account often has several rules.
        Dim hash As New Dictionary(Of String, String)
        Dim returnList As New List(Of String)
        For Each item As String In Permissions
            If Not hash.ContainsKey(item) AndAlso item.Length > 0 Then
                hash.Add(item, String.Empty)
                returnList.Add(item)
            End If
        Next

        Return returnList
    End Function

    Public Shared Function CreateFolder(ByVal sFolder As String) As Boolean
        If Not ExistFolder(sFolder) Then
            Try
                ' CreateDirectory creates all missing parents in one call; the fallback below runs
                ' only if it throws.
                IO.Directory.CreateDirectory(sFolder)
            Catch
                Try
                    ' Fallback rebuilds the path one segment at a time, root first.
                    Dim asFolder As String() = SplitDirectoryPath(sFolder)
                    ' Needs at least four segments; "C:\a\b" splits into {"C:\", "a", "b"}, only
                    ' three, so it returns False.
                    If asFolder.Length - 1 > 2 Then
                        Dim sFolderNew As String = asFolder(0)
                        For i As Integer = 1 To asFolder.Length - 1
                            sFolderNew = System.IO.Path.Combine(sFolderNew, asFolder(i))
                            If Not ExistFolder(sFolderNew) Then
                                ' Each missing segment is created by a separate cmd.exe MKDIR;
                                ' Start does not wait for it, and Using disposes only the Process
                                ' object.
                                Using p As New Process

                                    p.StartInfo.FileName = "cmd.exe"
                                    p.StartInfo.Arguments = "/c MKDIR """ & sFolderNew & """"
                                    p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                                    p.Start()
                                End Using
                                ' Polls up to five times, one second apart, so each segment can
                                ' cost about five seconds.
                                For j As Integer = 1 To 5
                                    If ExistFolder(sFolderNew) Then
                                        Exit For
                                    Else
                                        System.Threading.Thread.Sleep(1000)
                                    End If
                                Next
                                ' Stops at the first segment that still does not exist; segments
                                ' already created stay on disk.
                                If Not ExistFolder(sFolderNew) Then
                                    Return False
                                End If
                            End If
                        Next
                    Else
                        Return False
                    End If
                Catch
                    Return False
                End Try
            End Try
        End If
        ' Also True when the folder existed before the call.
        Return True
    End Function

    Public Shared Function DeleteFolder(ByVal sFolder As String, Optional ByVal bSubfolder As Boolean = False) As Boolean
        Try
            ' With bSubfolder False, Directory.Delete throws on a non-empty folder, so the result
            ' is False.
            System.IO.Directory.Delete(sFolder, bSubfolder)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the root first and then each folder name, e.g. "C:\a\b" gives {"C:\", "a", "b"}; on
    ''' any error, including empty input, it returns {""}.
    ''' </summary>
    Public Shared Function SplitDirectoryPath(ByVal sFolder As String) As String()
        Try
            sFolder = sFolder.Trim
            ' A dummy "Empty" segment is appended so the loop's first Parent step lands on the
            ' last real folder.
            If sFolder.Substring(sFolder.Length - 1, 1) <> System.IO.Path.DirectorySeparatorChar Then
                sFolder = System.IO.Path.Combine(sFolder, "Empty")
            End If

            Dim dirFld As New System.IO.DirectoryInfo(sFolder)
            Dim asOut() As String
            Dim nfolder As Integer = 0
            ' Walks upward, collecting names from the deepest folder to the root, whose Name is
            ' the full root such as "C:\".
            Do
                ReDim Preserve asOut(nfolder)
                dirFld = dirFld.Parent
                asOut(nfolder) = dirFld.Name
                nfolder += 1
            Loop Until IsNothing(dirFld.Parent)

            ' nfolder becomes the last index; the array is then reversed in place by swapping ends
            ' inward. For {"b", "a", "C:\"}, indexes 0 and 2 are swapped and the loop ends with i
            ' = 1.
            nfolder -= 1
            Dim i As Integer = 0
            Dim Temp As String
            If nfolder > 1 Then
                Do Until i >= nfolder
                    Temp = asOut(i)
                    asOut(i) = asOut(nfolder)
                    asOut(nfolder) = Temp
                    i = i + 1
                    nfolder = nfolder - 1
                Loop
            ElseIf nfolder = 1 Then
                Temp = asOut(0)
                asOut(0) = asOut(1)
                asOut(1) = Temp
            End If

            Return asOut
        Catch
            Dim asError(0) As String
            asError(0) = ""
            Return asError
        End Try
    End Function

    ''' <summary>
    ''' Gibt alle Files aus Ordner zurück 
    ''' </summary>
    ''' <param name="sFolder">Pfad</param>
    ''' <param name="bSubfolder">Subdirectories auch durchsuchen?</param>
    ''' <param name="bEmptyDirectorys">Leere Directorys anfügen</param>    ''' <returns>String Array</returns>
    ''' <remarks></remarks>
    Public Shared Function GetFilesInDirectory(ByVal sFolder As String, Optional ByVal bSubfolder As Boolean = False, Optional ByVal bEmptyDirectorys As Boolean = False, Optional ByVal sSearchPattern As String = "") As String()
        ' The {""} default is what the non-recursive branch returns on error; the recursive branch
        ' overwrites it.
        Dim asReturn As String() = {""}
        If bSubfolder Then
            If sSearchPattern <> "" Then
                ' This top-level GetFiles is outside any Try, so an unreadable starting folder
                ' throws to the caller; errors in subfolders are caught in the loop and that
                ' subfolder is skipped.
                asReturn = System.IO.Directory.GetFiles(sFolder, sSearchPattern, IO.SearchOption.TopDirectoryOnly)
            Else
                asReturn = System.IO.Directory.GetFiles(sFolder)
            End If
            Dim asTemp As String()

            Dim nOldCount As Integer
            ' Immediate subfolders only; the {""} error marker makes the recursive call throw
            ' inside the Try, so it is skipped.
            For Each sFolderInArray As String In GetDirectoryInDirectory(sFolder)
                Try
                    asTemp = GetFilesInDirectory(sFolderInArray, True, bEmptyDirectorys, sSearchPattern)
                    nOldCount = asReturn.Length - 1

                    If asTemp.Length - 1 >= 0 Then
                        ' Grows the array by asTemp.Length and copies asTemp in just after the old
                        ' last index.
                        ReDim Preserve asReturn(asReturn.Length - 1 + asTemp.Length - 1 + 1)
                        Array.ConstrainedCopy(asTemp, 0, asReturn, nOldCount + 1, asTemp.Length - 1 + 1)
                    ElseIf bEmptyDirectorys Then

                        ' An empty subfolder is recorded as its path plus a trailing separator,
                        ' e.g. "C:\data\empty\".
                        ReDim Preserve asReturn(asReturn.Length - 1 + 1)
                        asReturn(asReturn.Length - 1) = sFolderInArray & System.IO.Path.DirectorySeparatorChar
                    End If
                Catch

                End Try
            Next
        Else
            Try
                If sSearchPattern <> "" Then
                    Return System.IO.Directory.GetFiles(sFolder, sSearchPattern, IO.SearchOption.TopDirectoryOnly)
                Else
                    Return System.IO.Directory.GetFiles(sFolder)
                End If
            Catch
                Return asReturn
            End Try
        End If

        Return asReturn
    End Function
    ''' <summary>
    ''' The extension is lowercased, trimmed and given a leading dot, so "TXT", ".txt" and " txt "
    ''' all become ".txt"; an empty extension returns the unfiltered list.
    ''' </summary>
    Public Shared Function GetFilesInDirectory(ByVal sFolder As String, ByVal sFileExtention As String, Optional ByVal bSubfolder As Boolean = False, Optional ByVal bEmptyDirectorys As Boolean = False) As String()
        Dim asReturn As String() = GetFilesInDirectory(sFolder, bSubfolder, bEmptyDirectorys)
        sFileExtention = sFileExtention.ToLower.Trim
        If sFileExtention = "" Then
            Return asReturn
        Else
            If Not sFileExtention.StartsWith(".") Then
                sFileExtention = "." & sFileExtention
            End If

            Dim arrOut(asReturn.Length - 1) As String
            Dim i As Integer = 0
            For Each Datei As String In asReturn
                If Files.GetFileExtension(Datei.ToLower.Trim) = sFileExtention Then
                    arrOut(i) = Datei
                    i += 1
                End If
            Next

            ' Shrinks to the matched count; with no matches ReDim to -1 gives an empty array.
            ReDim Preserve arrOut(i - 1)
            Return arrOut
        End If
    End Function
    ''' <summary>
    ''' The caller's array elements are normalized in place. Only the first element is tested for
    ''' empty, and results are grouped by extension in the order given.
    ''' </summary>
    Public Shared Function GetFilesInDirectory(ByVal sFolder As String, ByVal asFileExtention() As String, Optional ByVal bSubfolder As Boolean = False, Optional ByVal bEmptyDirectorys As Boolean = False) As String()
        Dim asReturn As String() = GetFilesInDirectory(sFolder, bSubfolder, bEmptyDirectorys)
        Dim arrOut As String()
        Dim i As Integer
        For x As Integer = 0 To asFileExtention.Length - 1
            asFileExtention(x) = asFileExtention(x).ToLower.Trim
        Next
        If asFileExtention(0) = "" Then
            Return asReturn
        Else
            For x As Integer = 0 To asFileExtention.Length - 1
                If Not asFileExtention(x).StartsWith(".") Then
                    asFileExtention(x) = "." & asFileExtention(x)
                End If
            Next

            ReDim arrOut(asReturn.Length - 1)
            i = 0
            For Each sFileExt As String In asFileExtention
                For Each Datei As String In asReturn
                    If Files.GetFileExtension(Datei.ToLower.Trim) = sFileExt Then
                        arrOut(i) = Datei
                        i += 1
                    End If
                Next
            Next

            ReDim Preserve arrOut(i - 1)
            Return arrOut
        End If
    End Function

    ''' <summary>
    ''' Returns True as soon as one subfolder, or with bFiles one file, is found; a missing or
    ''' unreadable folder gives False.
    ''' </summary>
    Public Shared Function DirectoryHasSubs(ByVal sFolder As String, Optional ByVal bFiles As Boolean = True) As Boolean
        Try
            For Each di As System.IO.DirectoryInfo In New System.IO.DirectoryInfo(sFolder.Trim).GetDirectories
                Return True
            Next
            If bFiles Then
                For Each di As System.IO.FileInfo In New System.IO.DirectoryInfo(sFolder.Trim).GetFiles
                    Return True
                Next
            End If
        Catch ex As Exception
            Return False
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Without recursion: immediate subfolders, or {""} on error. With recursion the result starts
    ''' with sFolder itself, followed depth-first by each child and its descendants: C:\a containing
    ''' b containing c gives {"C:\a", "C:\a\b", "C:\a\b\c"}.
    ''' </summary>
    Public Shared Function GetDirectoryInDirectory(ByVal sFolder As String, Optional ByVal bSubfolder As Boolean = False) As String()
        Dim asReturn As String() = {sFolder}
        Dim asSubfolder As String()
        If bSubfolder Then
            Dim nOldCount As Integer
            For Each sSubfolder As String In GetDirectoryInDirectory(sFolder)
                ' Skips the {""} error marker from the non-recursive call.
                If sSubfolder = "" Then Continue For
                asSubfolder = GetDirectoryInDirectory(sSubfolder, True)
                nOldCount = asReturn.Length - 1
                If asSubfolder.Length - 1 >= 0 Then
                    ReDim Preserve asReturn(asReturn.Length - 1 + asSubfolder.Length - 1 + 1)
                    Array.ConstrainedCopy(asSubfolder, 0, asReturn, nOldCount + 1, asSubfolder.Length - 1 + 1)
                End If
            Next
        Else
            Try
                Return System.IO.Directory.GetDirectories(sFolder)
            Catch
                Return {""}
            End Try
        End If

        Return asReturn
    End Function

    ''' <summary>
    ''' Gibt Namen des übergeordneten Ordners zurück
    ''' </summary>
    ''' <param name="sFolder">Ordnername</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function GetParentDirectory(ByVal sFolder As String) As String
        Try
            ' GetParent returns Nothing for a root, so FullName throws and the input is returned
            ' unchanged, as for any invalid path.
            Return System.IO.Directory.GetParent(sFolder).FullName
        Catch
            Return sFolder
        End Try
    End Function

    Public Shared Function MoveFolder(ByVal sSource As String, ByVal sDestination As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        If bOverwrite = False Then
            Try
                ' Same path, ignoring case and surrounding blanks, counts as success without
                ' moving anything.
                If sSource.ToLower.Trim = sDestination.ToLower.Trim Then
                    Return True
                End If
                If Not System.IO.Directory.Exists(sDestination) Then
                    ' Directory.Move needs the destination to be absent but its parent present, so
                    ' only the parent is created here.
                    CreateFolder(GetParentDirectory(sDestination))
                End If
                System.IO.Directory.Move(sSource, sDestination)
                Return True
            Catch
                Return False
            End Try
        Else
            Try
                If Not System.IO.Directory.Exists(sDestination) Then
                    ' With overwrite, the destination itself is created and MoveDirectory merges
                    ' into it, replacing existing files.
                    CreateFolder(sDestination)
                End If
                FileIO.FileSystem.MoveDirectory(sSource, sDestination, bOverwrite)
                Return True
            Catch
                Return False
            End Try
        End If
    End Function

    Public Shared Function CopyFolder(ByVal sSource As String, ByVal sDestination As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        Try
            ' Same case-insensitive shortcut as MoveFolder.
            If sSource.ToLower.Trim = sDestination.ToLower.Trim Then
                Return True
            End If

            If Not System.IO.Directory.Exists(sDestination) Then
                CreateFolder(sDestination)
            End If
            ' With bOverwrite False, CopyDirectory throws if a target file already exists, giving
            ' False.
            FileIO.FileSystem.CopyDirectory(sSource, sDestination, bOverwrite)
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Shared Function RenameFolder(ByVal sFolder As String, ByVal sNewName As String) As Boolean
        Try
            If ExistFolder(sFolder) Then
                Dim di As New System.IO.DirectoryInfo(sFolder)
                ' The new name is combined with the current parent, so the folder stays in the
                ' same parent; a missing source or an existing target gives False.
                di.MoveTo(System.IO.Path.Combine(di.Parent.FullName, sNewName))
                Return True
            End If
        Catch
            Return False
        End Try
        Return False
    End Function
#End Region

End Class
