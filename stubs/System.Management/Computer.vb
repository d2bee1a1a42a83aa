' Stand-in for Windows' WMI service (System.Management), answering from Linux.
' Win32_OperatingSystem, Win32_ComputerSystem, Win32_BIOS, Win32_BaseBoard and Win32_Processor
' from /etc/os-release, /etc/samba/smb.conf, /sys/class/dmi/id and /proc/cpuinfo.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions

Friend Module ComputerRows
    Private Const DMI As String = "/sys/class/dmi/id/"

    Friend Function OperatingSystem() As List(Of Dictionary(Of String, Object))
        Dim tRow = NewRow()
        Dim dRelease = ReadKeys(If(File.Exists("/etc/os-release"), "/etc/os-release", "/usr/lib/os-release"))

        tRow("Caption") = If(dRelease.ContainsKey("PRETTY_NAME"), dRelease("PRETTY_NAME"), Nothing)
        ' The installation date is the time /etc/machine-id was written: systemd writes it once,
        ' when the system is installed (or first booted), and leaves it alone afterwards.
        tRow("InstallDate") = If(File.Exists("/etc/machine-id"), ToCimDate(File.GetLastWriteTime("/etc/machine-id")), Nothing)

        Return New List(Of Dictionary(Of String, Object)) From {tRow}
    End Function

    Friend Function ComputerSystem() As List(Of Dictionary(Of String, Object))
        Dim tRow = NewRow()
        Dim dSamba As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim sSection As String = ""

        ' Samba's [global] section is where Linux keeps the Windows workgroup or domain it belongs to.
        If File.Exists("/etc/samba/smb.conf") Then
            For Each sLine In File.ReadLines("/etc/samba/smb.conf").Select(Function(s) s.Trim())
                If sLine.StartsWith("[") Then sSection = sLine.ToLowerInvariant()
                If sSection = "[global]" AndAlso sLine.Contains("=") AndAlso Not sLine.StartsWith("#") AndAlso Not sLine.StartsWith(";") Then
                    dSamba(sLine.Substring(0, sLine.IndexOf("="c)).Trim()) = sLine.Substring(sLine.IndexOf("="c) + 1).Trim()
                End If
            Next
        End If
        Dim sWorkgroup As String = If(dSamba.ContainsKey("workgroup"), dSamba("workgroup"), Nothing)
        Dim bPartOfDomain As Boolean = dSamba.ContainsKey("security") AndAlso {"ads", "domain"}.Contains(dSamba("security").ToLowerInvariant())

        tRow("Manufacturer") = ReadText(DMI & "sys_vendor")
        tRow("Model") = ReadText(DMI & "product_name")
        tRow("PartOfDomain") = bPartOfDomain
        ' As on Windows, Domain holds the workgroup of a machine outside a domain.
        tRow("Domain") = If(bPartOfDomain AndAlso dSamba.ContainsKey("realm"), dSamba("realm").ToLowerInvariant(), sWorkgroup)
        tRow("Workgroup") = If(bPartOfDomain, Nothing, sWorkgroup)

        Return New List(Of Dictionary(Of String, Object)) From {tRow}
    End Function

    Friend Function Bios() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))
        Dim tRow = NewRow()
        Dim dDate As DateTime

        If Not Directory.Exists(DMI) Then Return lRows
        tRow("Manufacturer") = ReadText(DMI & "bios_vendor")
        tRow("SMBIOSBIOSVersion") = ReadText(DMI & "bios_version")
        tRow("SerialNumber") = ReadText(DMI & "product_serial")
        If DateTime.TryParseExact(ReadText(DMI & "bios_date"), "MM/dd/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal Or DateTimeStyles.AdjustToUniversal, dDate) Then
            tRow("ReleaseDate") = ToCimDate(dDate)
        End If
        lRows.Add(tRow)

        Return lRows
    End Function

    Friend Function BaseBoard() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))
        Dim tRow = NewRow()

        If Not Directory.Exists(DMI) Then Return lRows
        tRow("Manufacturer") = ReadText(DMI & "board_vendor")
        lRows.Add(tRow)

        Return lRows
    End Function

    ''' <summary>One row per physical processor (the "physical id" of /proc/cpuinfo).</summary>
    Friend Function Processor() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))
        Dim dSockets As New Dictionary(Of String, List(Of Dictionary(Of String, String)))
        Dim sText As String = ReadText("/proc/cpuinfo")

        If sText Is Nothing Then Return lRows
        For Each sBlock In Regex.Split(sText, "\n\s*\n")
            Dim dCpu As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each sLine In sBlock.Split(ControlChars.Lf).Where(Function(s) s.Contains(":"))
                dCpu(sLine.Substring(0, sLine.IndexOf(":"c)).Trim()) = sLine.Substring(sLine.IndexOf(":"c) + 1).Trim()
            Next
            If Not dCpu.ContainsKey("processor") Then Continue For
            Dim sSocket As String = If(dCpu.ContainsKey("physical id"), dCpu("physical id"), "")
            If Not dSockets.ContainsKey(sSocket) Then dSockets(sSocket) = New List(Of Dictionary(Of String, String))
            dSockets(sSocket).Add(dCpu)
        Next

        For Each lCpus In dSockets.Values
            Dim dCpu = lCpus(0)
            Dim tRow = NewRow()
            Dim sVendor As String = If(dCpu.ContainsKey("vendor_id"), dCpu("vendor_id"), Nothing)
            Dim sMaxKHz As String = ReadText("/sys/devices/system/cpu/cpu" & dCpu("processor") & "/cpufreq/cpuinfo_max_freq")
            Dim nCores As Integer = lCpus.Where(Function(d) d.ContainsKey("core id")).Select(Function(d) d("core id")).Distinct().Count()

            tRow("Name") = If(dCpu.ContainsKey("model name"), dCpu("model name"), Nothing)
            tRow("Manufacturer") = sVendor
            ' Windows describes x86 processors as "<architecture> Family f Model m Stepping s".
            If dCpu.ContainsKey("cpu family") AndAlso dCpu.ContainsKey("model") AndAlso dCpu.ContainsKey("stepping") Then
                tRow("Description") = String.Format("{0} Family {1} Model {2} Stepping {3}", If(Not Environment.Is64BitOperatingSystem, "x86", If(sVendor = "GenuineIntel", "Intel64", "AMD64")), dCpu("cpu family"), dCpu("model"), dCpu("stepping"))
            End If
            tRow("ProcessorId") = ReadProcessorId(dCpu("processor"))
            If dCpu.ContainsKey("cpu MHz") Then tRow("CurrentClockSpeed") = CUInt(Math.Round(Double.Parse(dCpu("cpu MHz"), CultureInfo.InvariantCulture)))
            If sMaxKHz IsNot Nothing Then tRow("MaxClockSpeed") = CUInt(CLng(sMaxKHz) \ 1000)
            tRow("NumberOfCores") = CUInt(If(nCores > 0, nCores, lCpus.Count))
            tRow("NumberOfLogicalProcessors") = CUInt(lCpus.Count)
            lRows.Add(tRow)
        Next

        Return lRows
    End Function

    ' CPUID leaf 1 through the kernel's cpuid device (readable by root only): like Windows, EDX then EAX in hex.
    ' The device gives 16 bytes (EAX, EBX, ECX, EDX) per leaf from leaf 0 on; Mono can't seek in it, so leaf 0 is read past.
    Private Function ReadProcessorId(sCpu As String) As String
        Dim aBytes(31) As Byte
        Dim nRead As Integer

        Try
            Using oStream As New FileStream("/dev/cpu/" & sCpu & "/cpuid", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 16)
                Do
                    Dim nCount As Integer = oStream.Read(aBytes, nRead, 32 - nRead)
                    If nCount = 0 Then Return Nothing
                    nRead += nCount
                Loop While nRead < 32
            End Using
            Return BitConverter.ToUInt32(aBytes, 28).ToString("X8") & BitConverter.ToUInt32(aBytes, 16).ToString("X8")
        Catch
            Return Nothing
        End Try
    End Function
End Module
