' Stand-in for Windows' WMI service (System.Management), answering from Linux.
' Win32_VideoController, CIM_VideoControllerResolution and Win32_DesktopMonitor from the PCI
' display devices in /sys/bus/pci, the X screens (System.Windows.Forms.Screen) and xrandr.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Friend Module DisplayRows
    ''' <summary>The PCI devices of class 0x03 (display controllers).</summary>
    Friend Function VideoController() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))

        If Not Directory.Exists("/sys/bus/pci/devices") Then Return lRows
        For Each sDevice In Directory.GetDirectories("/sys/bus/pci/devices")
            If Not If(ReadText(sDevice & "/class"), "").StartsWith("0x03") Then Continue For
            Dim tRow = NewRow()
            Dim sVendor As String = Nothing, sName As String = Nothing
            Dim dEvent = ReadKeys(sDevice & "/uevent")
            Dim sVram As String = ReadText(sDevice & "/mem_info_vram_total")

            GetPciNames(ReadText(sDevice & "/vendor"), ReadText(sDevice & "/device"), sVendor, sName)
            tRow("Name") = sName
            tRow("AdapterCompatibility") = sVendor
            ' The driver's name and version: its module's own version, or else that of the kernel it came with.
            If dEvent.ContainsKey("DRIVER") Then
                tRow("DriverVersion") = dEvent("DRIVER") & " " & If(ReadText("/sys/module/" & dEvent("DRIVER").Replace("-", "_") & "/version"), ReadText("/proc/sys/kernel/osrelease"))
            End If
            If sVram IsNot Nothing Then tRow("AdapterRAM") = CUInt(Math.Min(CULng(sVram), UInteger.MaxValue))
            ' The X screen's mode belongs to the adapter the machine booted with.
            If ReadText(sDevice & "/boot_vga") = "1" AndAlso HasScreen() Then
                Dim lModes = GetModes()
                Dim nBits As Integer = Screen.PrimaryScreen.BitsPerPixel
                tRow("VideoModeDescription") = String.Format("{0} x {1} x {2} colors", Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height, CULng(2 ^ nBits))
                If lModes.Any(Function(t) t.Item4 AndAlso t.Item3 > 0) Then tRow("CurrentRefreshRate") = CUInt(lModes.First(Function(t) t.Item4).Item3)
                If lModes.Any(Function(t) t.Item3 > 0) Then
                    tRow("MinRefreshRate") = CUInt(lModes.Where(Function(t) t.Item3 > 0).Min(Function(t) t.Item3))
                    tRow("MaxRefreshRate") = CUInt(lModes.Max(Function(t) t.Item3))
                End If
            End If
            lRows.Add(tRow)
        Next

        Return lRows
    End Function

    ''' <summary>The X server's modes, e.g. "1920 by 1080 pixels, True Color, 60 Hertz".</summary>
    Friend Function VideoControllerResolution() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))

        If Not HasScreen() Then Return lRows
        Dim nBits As Integer = Screen.PrimaryScreen.BitsPerPixel
        Dim sColors As String = If(nBits >= 24, "True Color", CULng(2 ^ nBits) & " Colors")
        For Each tMode In GetModes()
            Dim tRow = NewRow()
            tRow("Caption") = String.Format("{0} by {1} pixels, {2}", tMode.Item1, tMode.Item2, sColors) & If(tMode.Item3 > 0, ", " & tMode.Item3 & " Hertz", "")
            lRows.Add(tRow)
        Next

        Return lRows
    End Function

    Friend Function DesktopMonitor() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))

        If Not HasScreen() Then Return lRows
        Using oGraphics As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            For Each oScreen In Screen.AllScreens
                Dim tRow = NewRow()
                tRow("Description") = oScreen.DeviceName
                tRow("PixelsPerXLogicalInch") = CUInt(Math.Round(oGraphics.DpiX))
                tRow("PixelsPerYLogicalInch") = CUInt(Math.Round(oGraphics.DpiY))
                lRows.Add(tRow)
            Next
        End Using

        Return lRows
    End Function

    Private Function HasScreen() As Boolean
        Return Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY"))
    End Function

    ''' <summary>
    ''' Width, height, refresh rate in Hz (0 where unknown) and whether it is the current mode:
    ''' the modes xrandr lists, or, without xrandr, the primary screen's size alone.
    ''' </summary>
    Private Function GetModes() As List(Of Tuple(Of Integer, Integer, Integer, Boolean))
        Dim lModes As New List(Of Tuple(Of Integer, Integer, Integer, Boolean))
        Dim sOutput As String = RunTool("xrandr", "--current")

        If sOutput IsNot Nothing Then
            For Each tLine As Match In Regex.Matches(sOutput, "^\s+(\d+)x(\d+)i?\s+(.*)$", RegexOptions.Multiline)
                For Each tRate As Match In Regex.Matches(tLine.Groups(3).Value, "(\d+\.\d+)(\*?)")
                    Dim tMode = Tuple.Create(CInt(tLine.Groups(1).Value), CInt(tLine.Groups(2).Value), CInt(Math.Round(Double.Parse(tRate.Groups(1).Value, CultureInfo.InvariantCulture))), tRate.Groups(2).Value = "*")
                    If Not lModes.Any(Function(t) t.Item1 = tMode.Item1 AndAlso t.Item2 = tMode.Item2 AndAlso t.Item3 = tMode.Item3) Then lModes.Add(tMode)
                Next
            Next
        End If
        If lModes.Count = 0 Then lModes.Add(Tuple.Create(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height, 0, True))

        Return lModes
    End Function
End Module
