Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

''' <summary>
''' Memory figures from the framework and the Windows calls that have no framework
''' counterpart. The Windows calls throw DllNotFoundException where their DLL is missing; the
''' callers catch it.
''' </summary>
Public Class API

    <StructLayout(LayoutKind.Sequential)>
    Private Structure MEMORYSTATUSEX
        Public dwLength As UInteger
        Public dwMemoryLoad As UInteger
        Public ullTotalPhys As ULong
        Public ullAvailPhys As ULong
        Public ullTotalPageFile As ULong
        Public ullAvailPageFile As ULong
        Public ullTotalVirtual As ULong
        Public ullAvailVirtual As ULong
        Public ullAvailExtendedVirtual As ULong
    End Structure

    Private Const TOKEN_QUERY As Integer = &H8
    Private Const TOKEN_ELEVATION_TYPE_CLASS As Integer = 18
    Private Const FSCTL_SET_COMPRESSION As Integer = &H9C040
    Private Const COMPRESSION_FORMAT_NONE As Short = 0
    Private Const COMPRESSION_FORMAT_DEFAULT As Short = 1

    <DllImport("kernel32.dll", SetLastError:=True)>
    Private Shared Function GlobalMemoryStatusEx(ByRef tBuffer As MEMORYSTATUSEX) As Boolean
    End Function

    <DllImport("kernel32.dll", SetLastError:=True)>
    Private Shared Function CloseHandle(ByVal hHandle As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", SetLastError:=True)>
    Private Shared Function DeviceIoControl(ByVal hDevice As SafeFileHandle, ByVal nIoControlCode As Integer, ByRef nInBuffer As Short, ByVal nInBufferSize As Integer, ByVal pOutBuffer As IntPtr, ByVal nOutBufferSize As Integer, ByRef nBytesReturned As Integer, ByVal pOverlapped As IntPtr) As Boolean
    End Function

    <DllImport("advapi32.dll", SetLastError:=True)>
    Private Shared Function OpenProcessToken(ByVal hProcess As IntPtr, ByVal nDesiredAccess As Integer, ByRef hToken As IntPtr) As Boolean
    End Function

    <DllImport("advapi32.dll", SetLastError:=True)>
    Private Shared Function GetTokenInformation(ByVal hToken As IntPtr, ByVal nInformationClass As Integer, ByRef nInformation As Integer, ByVal nLength As Integer, ByRef nReturnLength As Integer) As Boolean
    End Function

    <DllImport("dwmapi.dll", EntryPoint:="DwmIsCompositionEnabled")>
    Private Shared Function DwmIsCompositionEnabledNative(ByRef bEnabled As Boolean) As Integer
    End Function

    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function OpenPrinter(ByVal sPrinterName As String, ByRef hPrinter As IntPtr, ByVal pDefault As IntPtr) As Boolean
    End Function

    ' PRINTER_INFO_6 holds nothing but the status DWORD.
    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function GetPrinter(ByVal hPrinter As IntPtr, ByVal nLevel As Integer, ByRef nPrinterInfo6 As Integer, ByVal nBufferSize As Integer, ByRef nNeeded As Integer) As Boolean
    End Function

    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    Public Shared ReadOnly Property TotalPhysicalMemory As ULong
        Get
            Return New Microsoft.VisualBasic.Devices.ComputerInfo().TotalPhysicalMemory
        End Get
    End Property

    Public Shared ReadOnly Property AvailablePhysicalMemory As ULong
        Get
            Return New Microsoft.VisualBasic.Devices.ComputerInfo().AvailablePhysicalMemory
        End Get
    End Property

    Public Shared ReadOnly Property TotalVirtualMemory As ULong
        Get
            Return New Microsoft.VisualBasic.Devices.ComputerInfo().TotalVirtualMemory
        End Get
    End Property

    Public Shared ReadOnly Property AvailableVirtualMemory As ULong
        Get
            Return New Microsoft.VisualBasic.Devices.ComputerInfo().AvailableVirtualMemory
        End Get
    End Property

    ''' <summary>
    ''' The commit limit (memory plus paging files) and what of it is still free, in bytes.
    ''' Throws when Windows refuses the call.
    ''' </summary>
    Public Shared Sub PagingFiles(ByRef nTotal As ULong, ByRef nFree As ULong)
        Dim tStatus As New MEMORYSTATUSEX
        tStatus.dwLength = CUInt(Marshal.SizeOf(GetType(MEMORYSTATUSEX)))

        If Not GlobalMemoryStatusEx(tStatus) Then
            Throw New System.ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
        End If

        nTotal = tStatus.ullTotalPageFile
        nFree = tStatus.ullAvailPageFile
    End Sub

    ''' <summary>
    ''' The TOKEN_ELEVATION_TYPE of this process: 1 default, 2 full, 3 limited; 0 when the
    ''' token cannot be read.
    ''' </summary>
    Public Shared Function GetElevationType() As Integer
        Dim hToken As IntPtr
        Dim nElevationType As Integer = 0
        Dim nLength As Integer

        Using oProcess As Process = Process.GetCurrentProcess()
            If Not OpenProcessToken(oProcess.Handle, TOKEN_QUERY, hToken) Then Return 0
        End Using

        If Not GetTokenInformation(hToken, TOKEN_ELEVATION_TYPE_CLASS, nElevationType, 4, nLength) Then
            nElevationType = 0
        End If
        CloseHandle(hToken)

        Return nElevationType
    End Function

    Public Shared Function DwmIsCompositionEnabled() As Boolean
        Dim bEnabled As Boolean = False

        ' On a failing HRESULT bEnabled stays False.
        DwmIsCompositionEnabledNative(bEnabled)

        Return bEnabled
    End Function

    ''' <summary>
    ''' The PRINTER_STATUS_ bits of the named printer (PRINTER_INFO_6); 0 when the printer
    ''' cannot be opened or read.
    ''' </summary>
    Public Shared Function GetPrinterStatatus6(ByVal sPrinterName As String) As Integer
        Dim hPrinter As IntPtr
        Dim nStatus As Integer = 0
        Dim nNeeded As Integer

        If OpenPrinter(sPrinterName, hPrinter, IntPtr.Zero) Then
            If Not GetPrinter(hPrinter, 6, nStatus, 4, nNeeded) Then nStatus = 0
            ClosePrinter(hPrinter)
        End If

        Return nStatus
    End Function

    ''' <summary>
    ''' Switches NTFS compression of the file on or off; True when Windows accepted it.
    ''' </summary>
    Public Shared Function CompressFile(ByVal sFileName As String, ByVal bCompress As Boolean) As Boolean
        Dim nFormat As Short = COMPRESSION_FORMAT_NONE
        Dim nReturned As Integer

        If bCompress Then nFormat = COMPRESSION_FORMAT_DEFAULT

        Using oFile As New FileStream(sFileName, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Return DeviceIoControl(oFile.SafeFileHandle, FSCTL_SET_COMPRESSION, nFormat, 2, IntPtr.Zero, 0, nReturned, IntPtr.Zero)
        End Using
    End Function

End Class
