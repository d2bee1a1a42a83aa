Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Net.NetworkInformation
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

''' <summary>
''' The program's jobs on the stand-in's data, through the program's own workers and Functions calls, each compared with
''' what the machine says in another way.
''' </summary>
Public Class JobTests

    Private Const DMI As String = "/sys/class/dmi/id/"

    ''' <summary>
    ''' Maker, model, BIOS and board as /sys/class/dmi has them, the processor counts as the
    ''' kernel's CPU topology, RAM as /proc/meminfo, ports, optical drives and disks as /proc/tty,
    ''' /sys/class/printer and /sys/block.
    ''' </summary>
    <Fact>
    Public Sub HardwareTabShowsThisMachine()
        Dim lCores As List(Of String) = Program.Topology()
        Dim sBiosDate As String = Program.ReadText(DMI & "bios_date")
        Dim nMemory As ULong = CULng(Regex.Match(Program.ReadText("/proc/meminfo"), "MemTotal:\s*(\d+)").Groups(1).Value) * 1024UL
        Dim lSerial = Regex.Matches(Program.ReadText("/proc/tty/driver/serial"), "^(\d+): uart:(?!unknown)", RegexOptions.Multiline).Cast(Of Match)().Select(Function(m) "/dev/ttyS" & m.Groups(1).Value)
        Dim lParallel = If(Directory.Exists("/sys/class/printer"), Directory.GetDirectories("/sys/class/printer"), {}).Select(Function(s) "/dev/" & Path.GetFileName(s))

        Using oProgram As New Program()
            Dim f As Systeminfo = oProgram.oForm
            Assert.Equal({"sys_vendor", "product_name", "bios_vendor", "bios_version", "board_vendor"}.Select(Function(s) Program.ReadText(DMI & s)),
                         {f.dfPCManufacturer.Text, f.dfPCModel.Text, f.dfBiosManufacturer.Text, f.dfBiosVersion.Text, f.dfManufacturer.Text})
            If sBiosDate <> "" Then Assert.Equal(DateTime.ParseExact(sBiosDate, "MM/dd/yyyy", CultureInfo.InvariantCulture).ToShortDateString(), f.dfBiosReleaseDate.Text)
            Assert.Equal({lCores.Select(Function(s) s.Split("/"c)(0)).Distinct().Count(), lCores.Distinct().Count(), lCores.Count},
                         {CInt(f.dfCPUCount.Text), CInt(f.dfRealCPU.Text), CInt(f.dfHTCpu.Text)})
            Assert.Equal(Regex.Match(Program.ReadText("/proc/cpuinfo"), "^model name\s*:\s*(.*)$", RegexOptions.Multiline).Groups(1).Value.Trim(), f.coProcessorName.Text)
            Assert.Equal(Functions.DiskSizeI(nMemory), f.dfRam.Text)
            Assert.Equal(lSerial, f.coSerialPorts.Items.Cast(Of String)())
            Assert.Equal(lParallel, f.coParallelPorts.Items.Cast(Of String)())
            Assert.Equal(Directory.GetDirectories("/sys/block", "sr*").Length, f.coOpticalDrives.Items.Count)
            Assert.Equal(Program.Disks().Select(Function(n) Functions.DiskSizeI(n) & " (" & Functions.DiskSize(n) & ")"),
                         f.coDrives.Items.Cast(Of String)().Select(Function(s) s.Substring(0, s.IndexOf(")"c) + 1)))
        End Using
    End Sub

    ''' <summary>
    ''' coName lists one adapter per PCI display controller and the selected one fills
    ''' coSettings with the X screen's modes, also when its memory size is unknown (the adapter
    ''' display-adapter adds); the monitor fields are those of the first screen; the report lists
    ''' every adapter, the first with the minimum refresh rate that the tab shows.
    ''' </summary>
    <Fact>
    Public Sub GrafikTabShowsAdaptersAndMonitor()
        Dim nAdapters As Integer = Directory.GetDirectories("/sys/bus/pci/devices").Count(Function(s) Program.ReadText(s & "/class").StartsWith("0x03"))

        Using oProgram As New Program()
            Dim f As Systeminfo = oProgram.oForm
            f.tbMain.SelectedIndex = 2
            Assert.Equal(nAdapters, f.coName.Items.Count)
            If nAdapters > 0 Then
                Dim sSize As String = Screen.PrimaryScreen.Bounds.Width & " by " & Screen.PrimaryScreen.Bounds.Height & " pixels"
                Assert.Equal(0, f.coName.SelectedIndex)
                Assert.Contains(f.coSettings.Items.Cast(Of String)(), Function(s) s.StartsWith(sSize))
            End If
            Dim sReport As String = Functions5.Systeminformation()
            Assert.Equal(nAdapters, Regex.Matches(sReport, "^Adapter RAM : ", RegexOptions.Multiline).Count)
            Assert.Equal(f.dfMinRefresh.Text.Replace("Hertz", "Hz"), Regex.Match(sReport, "^Min Refresh Rate : (.*)$", RegexOptions.Multiline).Groups(1).Value.Trim())
            Using oGraphics As Graphics = f.CreateGraphics()
                Assert.Equal({Screen.AllScreens(0).DeviceName, CInt(oGraphics.DpiX).ToString(), CInt(oGraphics.DpiY).ToString()},
                             {f.dfMonitorDescription.Text, f.dfPixelPerXLogicalInch.Text, f.dfPixelPerYLogicalInch.Text})
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Every adapter with its MAC and addresses as System.Net.NetworkInformation has them,
    ''' the address of the selected adapter written again by the one-second update, the workgroup
    ''' of smb.conf, the firewall state of registry values written here, and the internet
    ''' connection as the default routes in /proc/net say.
    ''' </summary>
    <Fact>
    Public Sub NetzwerkTabShowsAdaptersFirewallAndConnection()
        Const POLICY As String = "SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\"
        Dim aProfiles() As String = {"DomainProfile", "StandardProfile", "PublicProfile"}
        Dim sGlobal As String = Regex.Match(Program.ReadText("/etc/samba/smb.conf"), "^\s*\[global\]([^\[]*)", RegexOptions.Multiline Or RegexOptions.IgnoreCase).Groups(1).Value
        Dim lGateways = Regex.Matches(Program.ReadText("/proc/net/route"), "^(\S+)\t00000000\t(?!00000000)", RegexOptions.Multiline).Cast(Of Match)().
            Concat(Regex.Matches(Program.ReadText("/proc/net/ipv6_route"), "^0{32} 00 \w{32} \w\w (?!0{32})\w{32} (?:\w+ ){4}\s*(\S+)$", RegexOptions.Multiline).Cast(Of Match)()).
            Select(Function(m) NetworkInterface.GetAllNetworkInterfaces().First(Function(o) o.Name = m.Groups(1).Value).NetworkInterfaceType.ToString()).ToList()

        Using oProgram As New Program()
            Dim f As Systeminfo = oProgram.oForm
            Assert.Equal(NetworkInterface.GetAllNetworkInterfaces().Count(Function(o) o.NetworkInterfaceType <> NetworkInterfaceType.Loopback), f.coNAMACAddress.Items.Count)
            For nIndex As Integer = 0 To f.coNAMACAddress.Items.Count - 1
                If f.coNAMACAddress.Items(nIndex).ToString() = "" Then Continue For
                Dim oInterface As NetworkInterface = Program.Adapter(f.coNAMACAddress.Items(nIndex).ToString())
                Dim lOwn = Program.Addresses(oInterface, False).Concat(Program.Addresses(oInterface, True)).ToList()
                Dim sIP As String = f.coNAIPAddress.Items(nIndex).ToString()
                Assert.Equal(lOwn.Count = 0, sIP = "")
                Assert.All(sIP.Split("|"c).Where(Function(s) s <> ""), Sub(s) Assert.Contains(s, lOwn))
                Assert.NotEqual("", f.coNAAdapterType.Items(nIndex).ToString())
            Next

            Dim lIPs As List(Of String) = f.coNAIPAddress.Items.Cast(Of String)().ToList()
            Dim nAdapter As Integer = lIPs.FindIndex(Function(s) s <> "")
            If nAdapter >= 0 Then
                ' A stale entry at the adapter's place; its addresses stand at the end of the list.
                Dim lStale As New List(Of String)(lIPs) From {lIPs(nAdapter)}
                lStale(nAdapter) = "-"
                f.coNAIPAddress.DataSource = lStale
                f.coNAIPAddress.SelectedIndex = nAdapter
                Assert.True(Program.WaitFor(Function() f.coNAIPAddress.Text = lIPs(nAdapter), 5), "The address was not refreshed.")
            End If

            Assert.Equal(Regex.Match(sGlobal, "^\s*workgroup\s*=\s*(.*)$", RegexOptions.Multiline Or RegexOptions.IgnoreCase).Groups(1).Value.Trim(), f.dfDomain.Text)

            Try
                For nIndex As Integer = 0 To 2
                    Using rKey As RegistryKey = Registry.LocalMachine.CreateSubKey(POLICY & aProfiles(nIndex))
                        rKey.SetValue("EnableFirewall", If(nIndex = 0, 0, 1), RegistryValueKind.DWord)
                    End Using
                Next
                Dim sFirewall As String = If(Environment.OSVersion.Version.Major >= 6, "Domain: aus Private: an Public: an", "an")
                Assert.True(Program.WaitFor(Function() f.dfFirewall.Text.Trim() = sFirewall, 10), "Firewall: " & f.dfFirewall.Text)
            Finally
                For Each sProfile As String In aProfiles
                    Using rKey As RegistryKey = Registry.LocalMachine.OpenSubKey(POLICY & sProfile, True)
                        If rKey IsNot Nothing Then rKey.DeleteValue("EnableFirewall", False)
                    End Using
                Next
            End Try

            ' Set beforehand, the flag keeps the tab from starting bgwIp, which asks a web service for the public address.
            GetType(Systeminfo).GetField("bNetworkTab", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, True)
            f.tbMain.SelectedIndex = 3
            Program.WaitFor(Function() f.cbInternet.Checked = lGateways.Any() AndAlso (f.dfInternetConnectionType.Text <> "") = lGateways.Any(), 10)
            Assert.Equal(lGateways.Any(), f.cbInternet.Checked)
            Assert.Contains(f.dfInternetConnectionType.Text, If(lGateways.Any(), lGateways, New List(Of String) From {""}))
        End Using
    End Sub

    ''' <summary>
    ''' The printers lpstat lists with its default selected; that printer's state and
    ''' connection as lpstat says, and its settings as PrinterSettings has them. Needs the queue
    ''' that printer-queue sets up.
    ''' </summary>
    <Fact>
    Public Sub DruckerTabShowsTheDefaultPrinter()
        Dim sPrinters As String = Program.Run("lpstat", "-p")
        Dim sDefault As String = Regex.Match(Program.Run("lpstat", "-d"), "destination: (\S+)").Groups(1).Value
        Assert.True(sDefault <> "", "No default printer: run tests/Systeminformation.Wmi.Tests/printer-queue first.")
        Dim sState As String = Regex.Match(sPrinters, "^printer " & Regex.Escape(sDefault) & " (is idle|now printing|disabled)", RegexOptions.Multiline).Groups(1).Value
        Dim sDevice As String = Regex.Match(Program.Run("lpstat", "-v " & sDefault), ": (\S+)").Groups(1).Value
        Dim oSettings As New PrinterSettings With {.PrinterName = sDefault}

        Using oProgram As New Program()
            Dim f As Systeminfo = oProgram.oForm
            f.tbMain.SelectedIndex = 4
            Assert.Equal(Regex.Matches(sPrinters, "^printer (\S+) ", RegexOptions.Multiline).Cast(Of Match)().Select(Function(m) m.Groups(1).Value).OrderBy(Function(s) s),
                         f.coPrinter.Items.Cast(Of String)().OrderBy(Function(s) s))
            Assert.Equal({sDefault, sDefault}, {f.coPrinter.Text, f.dfDefaultPrinter.Text})
            Assert.Equal({If(sState = "is idle", "Leerlauf", If(sState = "now printing", "Drucken", "Offline")), If(sState = "disabled", "nein", "ja")},
                         {f.dfExtendedPrinterStatus.Text, f.dfPrinterWorkOffline.Text})
            Assert.Equal(If(Regex.IsMatch(sDevice, "^(ipps?|https?|socket|lpd|smb|dnssd):"), "Netzwerk", "lokal"), f.dfPrinterConnection.Text)

            Assert.NotEmpty(oSettings.PaperSizes)
            Assert.Equal(oSettings.PaperSizes.Cast(Of PaperSize)().Select(Function(o) o.PaperName).OrderBy(Function(s) s, StringComparer.Ordinal),
                         f.coPrinterPaperSizes.Items.Cast(Of String)().OrderBy(Function(s) s, StringComparer.Ordinal))
            Assert.Equal(oSettings.PaperSources.Cast(Of PaperSource)().Select(Function(o) o.SourceName), f.coPrinterPaperSource.Items.Cast(Of String)())
            Assert.Equal(oSettings.PrinterResolutions.Count, f.coPrinterResolutions.Items.Count)
            ' Mono gives the real default page only to the first PrinterSettings of a printer in a process.
            Assert.Contains(oSettings.PaperSizes.Cast(Of PaperSize)(), Function(o) f.dfPrinterSettingsPaperSizes.Text.StartsWith(o.PaperName & " "))
            Assert.Equal(oSettings.MaximumCopies.ToString(), f.dfPrinterMaxCopies.Text)
            Assert.Equal({oSettings.SupportsColor, oSettings.CanDuplex}, {f.rbPrinterColorYes.Checked, f.rbPrinterDublexYes.Checked})
        End Using
    End Sub

    ''' <summary>
    ''' The text export's hardware (maker, processor counts, disks), display (first screen)
    ''' and network (an IPv4 line per adapter with its MAC) sections.
    ''' </summary>
    <Fact>
    Public Sub TextExportFillsHardwareDisplayAndNetwork()
        Dim lCores As List(Of String) = Program.Topology()
        Dim sText As String = Functions5.Systeminformation(0, 0, 0, "")
        Dim sLine As String = Environment.NewLine

        Assert.Contains("PC Manufacturer : " & Program.ReadText(DMI & "sys_vendor") & sLine, sText)
        Assert.Contains(String.Format("Count : {0} Cores : {1} Real Cores : {2} HT Cores : {3}", lCores.Select(Function(s) s.Split("/"c)(0)).Distinct().Count(), Environment.ProcessorCount, lCores.Distinct().Count(), lCores.Count), sText)
        Assert.All(Program.Disks(), Sub(n) Assert.Contains("Drive : " & Functions.DiskSizeI(n) & " (" & Functions.DiskSize(n) & ")", sText))
        Using oGraphics As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            Assert.Contains("Description : " & Screen.AllScreens(0).DeviceName & sLine, sText)
            Assert.Contains("Pixel Per X Logical Inch : " & CInt(oGraphics.DpiX) & sLine, sText)
        End Using
        For Each oInterface As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces().Where(Function(o) o.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso Program.Addresses(o, False).Any())
            Dim sMac As String = String.Join(":", oInterface.GetPhysicalAddress().GetAddressBytes().Select(Function(b) b.ToString("X2")))
            Dim tLine As Match = Regex.Match(sText, "^Host-IPv4 : (\S+) \(.* " & sMac & "\)$", RegexOptions.Multiline)
            Assert.True(tLine.Success, "No IPv4 line for " & oInterface.Name)
            Assert.Contains(tLine.Groups(1).Value, Program.Addresses(oInterface, False))
        Next
    End Sub

    ''' <summary>
    ''' The Allgemein tab's installation date is the local date on which /etc/machine-id was
    ''' written.
    ''' </summary>
    <Fact>
    Public Sub AllgemeinTabShowsTheInstallationDate()
        Using oProgram As New Program()
            Assert.Equal(File.GetLastWriteTime("/etc/machine-id").ToShortDateString(), oProgram.oForm.dfOperationSystemInstallationDate.Text)
        End Using
    End Sub

End Class
