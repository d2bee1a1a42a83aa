' Stand-in for Windows' WMI service (System.Management), answering from Linux.
' Win32_NetworkAdapter and Win32_NetworkAdapterConfiguration from /sys/class/net and
' System.Net.NetworkInformation; Index is the kernel's interface index.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Friend Module NetworkRows
    ''' <summary>Every interface but the loopback (type 772).</summary>
    Friend Function NetworkAdapter() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))
        Dim lInterfaces = NetworkInterface.GetAllNetworkInterfaces()

        For Each sNet In Directory.GetDirectories("/sys/class/net").OrderBy(Function(s) CInt(ReadText(s & "/ifindex")))
            If ReadText(sNet & "/type") = "772" Then Continue For
            Dim tRow = NewRow()
            Dim sVendor As String = Nothing, sProduct As String = Nothing
            Dim sAddress As String = ReadText(sNet & "/address")
            Dim oInterface = lInterfaces.FirstOrDefault(Function(o) o.Name = Path.GetFileName(sNet))
            Dim dEvent = ReadKeys(sNet & "/device/uevent")
            ' The PCI device that holds the interface, itself or through its virtio device, names product and maker.
            Dim sPci As String = If(Directory.Exists("/sys/bus/pci/devices"), Directory.GetDirectories("/sys/bus/pci/devices").FirstOrDefault(
                Function(s) Directory.Exists(s & "/net/" & Path.GetFileName(sNet)) OrElse Directory.GetDirectories(s, "virtio*").Any(Function(v) Directory.Exists(v & "/net/" & Path.GetFileName(sNet)))), Nothing)
            Dim sPciId As String = If(sPci Is Nothing, Nothing, ReadKeys(sPci & "/uevent")("PCI_ID"))

            If sPciId IsNot Nothing Then
                GetPciNames(sPciId.Split(":"c)(0), sPciId.Split(":"c)(1), sVendor, sProduct)
                tRow("Manufacturer") = sVendor
            End If
            tRow("ProductName") = If(sProduct, If(dEvent.ContainsKey("DRIVER"), dEvent("DRIVER"), Path.GetFileName(sNet)))
            If sAddress IsNot Nothing AndAlso sAddress.Trim("0"c, ":"c) <> "" Then tRow("MACAddress") = sAddress.ToUpperInvariant()
            If oInterface IsNot Nothing Then
                tRow("AdapterType") = If(oInterface.NetworkInterfaceType = NetworkInterfaceType.Ethernet OrElse oInterface.NetworkInterfaceType = NetworkInterfaceType.Wireless80211, "Ethernet 802.3", oInterface.NetworkInterfaceType.ToString())
            End If
            tRow("Index") = CUInt(ReadText(sNet & "/ifindex"))
            lRows.Add(tRow)
        Next

        Return lRows
    End Function

    ''' <summary>Index and IPAddress (IPv4 first, then IPv6 without scope) of the same interfaces.</summary>
    Friend Function NetworkAdapterConfiguration() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))
        Dim lInterfaces = NetworkInterface.GetAllNetworkInterfaces()

        For Each sNet In Directory.GetDirectories("/sys/class/net").OrderBy(Function(s) CInt(ReadText(s & "/ifindex")))
            If ReadText(sNet & "/type") = "772" Then Continue For
            Dim tRow = NewRow()
            Dim oInterface = lInterfaces.FirstOrDefault(Function(o) o.Name = Path.GetFileName(sNet))

            tRow("Index") = CUInt(ReadText(sNet & "/ifindex"))
            If oInterface IsNot Nothing Then
                Dim aAddresses = oInterface.GetIPProperties().UnicastAddresses.Select(Function(o) o.Address).
                    OrderBy(Function(o) If(o.AddressFamily = AddressFamily.InterNetwork, 0, 1)).
                    Select(Function(o) o.ToString().Split("%"c)(0)).ToArray()
                If aAddresses.Length > 0 Then tRow("IPAddress") = aAddresses
            End If
            lRows.Add(tRow)
        Next

        Return lRows
    End Function
End Module
