' Stand-in for Windows' WMI service (System.Management), answering from Linux.
' Win32_DiskDrive, Win32_CDROMDrive, Win32_SerialPort and Win32_ParallelPort from /sys/block,
' /proc/sys/dev/cdrom/info, /dev/ttyS* and /dev/lp*.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions

Friend Module DriveRows
    ''' <summary>
    ''' The block devices backed by a device (loop, ram, zram, device-mapper and md have none);
    ''' optical drives (sr*) are left to Win32_CDROMDrive.
    ''' </summary>
    Friend Function DiskDrive() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))

        For Each sBlock In Directory.GetDirectories("/sys/block")
            Dim sSectors As String = ReadText(sBlock & "/size")
            If Not Directory.Exists(sBlock & "/device") OrElse Path.GetFileName(sBlock).StartsWith("sr") OrElse sSectors Is Nothing Then Continue For
            Dim tRow = NewRow()
            tRow("Model") = ReadText(sBlock & "/device/model")
            tRow("Size") = CULng(sSectors) * 512UL
            lRows.Add(tRow)
        Next

        Return lRows
    End Function

    Friend Function CDROMDrive() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))
        Dim tMatch As Match = Regex.Match(If(ReadText("/proc/sys/dev/cdrom/info"), ""), "^drive name:[ \t]*(.*)$", RegexOptions.Multiline)

        If Not tMatch.Success Then Return lRows
        For Each sDrive In tMatch.Groups(1).Value.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Dim tRow = NewRow()
            Dim sName As String = (ReadText("/sys/block/" & sDrive & "/device/vendor") & " " & ReadText("/sys/block/" & sDrive & "/device/model")).Trim()
            tRow("Name") = If(sName = "", sDrive, sName)
            lRows.Add(tRow)
        Next

        Return lRows
    End Function

    ''' <summary>The /dev/ttyS* whose UART the kernel found (type 0 in sysfs means no port).</summary>
    Friend Function SerialPort() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))

        For Each sDevice In Directory.GetFiles("/dev", "ttyS*")
            Dim sType As String = ReadText("/sys/class/tty/" & Path.GetFileName(sDevice) & "/type")
            If sType Is Nothing OrElse sType = "0" Then Continue For
            Dim tRow = NewRow()
            tRow("Name") = sDevice
            lRows.Add(tRow)
        Next

        Return lRows
    End Function

    ''' <summary>The /dev/lp* that the lp driver bound to a parallel port (listed in /sys/class/printer).</summary>
    Friend Function ParallelPort() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))

        For Each sDevice In Directory.GetFiles("/dev", "lp*")
            If Not Directory.Exists("/sys/class/printer/" & Path.GetFileName(sDevice)) Then Continue For
            Dim tRow = NewRow()
            tRow("Name") = sDevice
            lRows.Add(tRow)
        Next

        Return lRows
    End Function
End Module
