Imports System.IO

''' <summary>
''' Reads the headers of an executable that Functions5.DllTyp classifies: the DOS header, the
''' new-header signature, the file and optional headers (PE32 and PE32+), the section table,
''' the data directories and the CLI header of a .NET image. Headers that the file does not
''' have stay zero; reading past the end of the file gives zeros, not an exception.
''' </summary>
Public Class PEReader
    Implements IDisposable

    Public Structure IMAGE_DOS_HEADER
        ' "MZ"
        Public Magic1 As Byte
        Public Magic2 As Byte
        ' e_lfanew, the file offset of the new header.
        Public PEHeaderAddress As Integer
    End Structure

    Public Structure IMAGE_NT_HEADER
        ' "PE" of a PE image, "NE" of a 16-bit Windows program.
        Public Signatur1 As Byte
        Public Signatur2 As Byte
    End Structure

    Public Structure IMAGE_FILE_HEADER
        Public Characteristics As UShort
    End Structure

    Public Structure IMAGE_OPTIONAL_HEADER
        ' &H10B PE32, &H20B PE32+.
        Public Magic As UShort
    End Structure

    Public Structure IMAGE_SECTION_HEADER
        Public VirtualSize As UInteger
        Public VirtualAddress As UInteger
        Public SizeOfRawData As UInteger
        Public PointerToRawData As UInteger
    End Structure

    Public Structure IMAGE_DATA_DIRECTORY
        Public VirtualAddress As UInteger
        Public Size As UInteger
    End Structure

    Public Structure NET_DIRECTORY
        ' The four bytes of the header size cb, 72 0 0 0 for a CLI header.
        Public Signatur1 As Byte
        Public Signatur2 As Byte
        Public Signatur3 As Byte
        Public Signatur4 As Byte
        ' COMIMAGE_FLAGS_: bit 0 ILONLY, bit 1 32BITREQUIRED.
        Public Flags As UInteger
    End Structure

    Private Const IMAGE_FILE_32BIT_MACHINE As UShort = &H100
    Private Const IMAGE_DIRECTORY_ENTRY_COM_DESCRIPTOR As Integer = 14

    Public DOSHeader As IMAGE_DOS_HEADER
    Public NTHeader As IMAGE_NT_HEADER
    Public FileHeader As IMAGE_FILE_HEADER
    Public PEHeader As IMAGE_OPTIONAL_HEADER
    Public SectionHeaders() As IMAGE_SECTION_HEADER = {}
    Public DataDirectories() As IMAGE_DATA_DIRECTORY = {}
    Public NetDirectory As NET_DIRECTORY

    Private oStream As FileStream

    ''' <summary>
    ''' Opens the file and reads its headers. A missing or locked file throws.
    ''' </summary>
    Public Sub LoadExecutable(ByVal sFile As String)
        oStream = New FileStream(sFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

        Dim bDOS() As Byte = ReadAt(0, 64)
        DOSHeader.Magic1 = bDOS(0)
        DOSHeader.Magic2 = bDOS(1)
        DOSHeader.PEHeaderAddress = BitConverter.ToInt32(bDOS, &H3C)
        If DOSHeader.PEHeaderAddress <= 0 Then Return

        ' Signature (4 bytes) and file header (20 bytes).
        Dim nNTOffset As Long = DOSHeader.PEHeaderAddress
        Dim bNT() As Byte = ReadAt(nNTOffset, 24)
        NTHeader.Signatur1 = bNT(0)
        NTHeader.Signatur2 = bNT(1)
        If bNT(0) <> &H50 OrElse bNT(1) <> &H45 OrElse bNT(2) <> 0 OrElse bNT(3) <> 0 Then Return

        Dim nSections As Integer = BitConverter.ToUInt16(bNT, 6)
        Dim nOptionalSize As Integer = BitConverter.ToUInt16(bNT, 20)
        FileHeader.Characteristics = BitConverter.ToUInt16(bNT, 22)

        ' The data directories start at 96 in PE32 and at 112 in PE32+, each preceded by
        ' NumberOfRvaAndSizes.
        Dim bOptional() As Byte = ReadAt(nNTOffset + 24, Math.Max(nOptionalSize, 2))
        PEHeader.Magic = BitConverter.ToUInt16(bOptional, 0)
        Dim nDirectoryOffset As Integer = 96
        If PEHeader.Magic = &H20B Then nDirectoryOffset = 112
        If nOptionalSize >= nDirectoryOffset Then
            Dim nDirectories As Integer = CInt(Math.Min(BitConverter.ToUInt32(bOptional, nDirectoryOffset - 4), CUInt((nOptionalSize - nDirectoryOffset) \ 8)))
            ReDim DataDirectories(nDirectories - 1)
            For nIndex As Integer = 0 To nDirectories - 1
                DataDirectories(nIndex).VirtualAddress = BitConverter.ToUInt32(bOptional, nDirectoryOffset + nIndex * 8)
                DataDirectories(nIndex).Size = BitConverter.ToUInt32(bOptional, nDirectoryOffset + nIndex * 8 + 4)
            Next
        End If

        Dim bSections() As Byte = ReadAt(nNTOffset + 24 + nOptionalSize, nSections * 40)
        ReDim SectionHeaders(nSections - 1)
        For nIndex As Integer = 0 To nSections - 1
            SectionHeaders(nIndex).VirtualSize = BitConverter.ToUInt32(bSections, nIndex * 40 + 8)
            SectionHeaders(nIndex).VirtualAddress = BitConverter.ToUInt32(bSections, nIndex * 40 + 12)
            SectionHeaders(nIndex).SizeOfRawData = BitConverter.ToUInt32(bSections, nIndex * 40 + 16)
            SectionHeaders(nIndex).PointerToRawData = BitConverter.ToUInt32(bSections, nIndex * 40 + 20)
        Next

        If DataDirectories.Length > IMAGE_DIRECTORY_ENTRY_COM_DESCRIPTOR Then
            Dim nCliOffset As Long = RvaToOffset(DataDirectories(IMAGE_DIRECTORY_ENTRY_COM_DESCRIPTOR).VirtualAddress)
            If nCliOffset > 0 Then
                Dim bCli() As Byte = ReadAt(nCliOffset, 20)
                NetDirectory.Signatur1 = bCli(0)
                NetDirectory.Signatur2 = bCli(1)
                NetDirectory.Signatur3 = bCli(2)
                NetDirectory.Signatur4 = bCli(3)
                NetDirectory.Flags = BitConverter.ToUInt32(bCli, 16)
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when the file header marks a machine with 32-bit words.
    ''' </summary>
    Public Function File32BitMachine(ByVal nCharacteristics As UShort) As Boolean
        Return (nCharacteristics And IMAGE_FILE_32BIT_MACHINE) <> 0
    End Function

    ''' <summary>
    ''' The file offset of a relative virtual address, or 0 when no section holds it.
    ''' </summary>
    Private Function RvaToOffset(ByVal nRva As UInteger) As Long
        If nRva = 0 Then Return 0
        For Each tSection As IMAGE_SECTION_HEADER In SectionHeaders
            Dim nSize As UInteger = Math.Max(tSection.VirtualSize, tSection.SizeOfRawData)
            If nRva >= tSection.VirtualAddress AndAlso CULng(nRva) < CULng(tSection.VirtualAddress) + nSize Then
                Return CLng(nRva) - tSection.VirtualAddress + tSection.PointerToRawData
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' nCount bytes from nOffset; what lies past the end of the file stays 0.
    ''' </summary>
    Private Function ReadAt(ByVal nOffset As Long, ByVal nCount As Integer) As Byte()
        Dim bBuffer(nCount - 1) As Byte
        Dim nRead As Integer = 0

        If nOffset < oStream.Length Then
            oStream.Position = nOffset
            Do While nRead < nCount
                Dim nPart As Integer = oStream.Read(bBuffer, nRead, nCount - nRead)
                If nPart = 0 Then Exit Do
                nRead += nPart
            Loop
        End If

        Return bBuffer
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If oStream IsNot Nothing Then
            oStream.Dispose()
            oStream = Nothing
        End If
    End Sub

End Class
