Imports System.Globalization
Imports System.Management
Imports System.Net
Imports System.Net.NetworkInformation
Imports Microsoft.Win32

''' <summary>
''' Hardware, network and printer facts read through WMI, plus the firewall state from the
''' registry and the internet connection from the network interfaces. Several callers run on
''' background workers without a Try of their own, so every member catches its failure and
''' returns an empty list, "" or False instead.
''' </summary>
Public Class Functions3

    Public Structure tComputerSystemParam
        Public sManufacturer As String
        Public sModel As String
        ' The domain when bInDomain is True, otherwise the workgroup.
        Public sDomain As String
        Public bInDomain As Boolean
    End Structure

    Public Structure tBiosParam
        Public sManufacturer As String
        Public sVersion As String
        Public sReleaseDate As String
        Public sName As String
        Public sSerialNumber As String
    End Structure

    Public Structure tBaseBordParam
        Public sManufacturer As String
    End Structure

    Public Structure tProcessorParam
        Public sName As String
        Public sDescription As String
        Public sProcessorId As String
        Public sSocketDesignation As String
        Public sManufacturer As String
        ' Clock speeds in MHz, as text.
        Public sMaxClockSpeed As String
        Public sCurrentClockSpeed As String
        ' Physical cores and logical processors of this socket.
        Public nCores As Integer
        Public nHTCores As Integer

        ''' <summary>
        ''' The current clock speed, which the clock speed combo box shows.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return sCurrentClockSpeed
        End Function
    End Structure

    Public Structure tDiskDriveParam
        Public sModel As String
        ' The size in bytes, "0" when the drive reports none.
        Public sMaxMediaSize As String
    End Structure

    Public Structure tVideoControllerParam
        Public sName As String
        Public sAdapterCompatibility As String
        Public sDriverVersion As String
        Public sDriverDate As String
        Public sVideoProcessor As String
        Public sAdapterDACType As String
        ' The memory in bytes, "" when the adapter reports none.
        Public sAdapterRAM As String
        Public sVideoMemoryType As String
        Public sVideoModeDescription As String
        Public sVideoArchitecture As String
        Public sCurrentRefreshRate As String
        Public sMinRefreshRate As String
        Public sMaxRefreshRate As String
    End Structure

    Public Structure tDisplayParam
        Public sDescription As String
        Public sMonitorType As String
        Public sMonitorManufacturer As String
        Public sPixelPerXLogicalInch As String
        Public sPixelPerYLogicalInch As String
    End Structure

    Public Structure tNetworkAdapterParam
        Public sProductName As String
        Public sManufacturer As String
        Public sMACAddress As String
        Public sAdapterType As String
        ' "IPv4|IPv6" with both, otherwise the one address there is, or "".
        Public sIPAddress As String
    End Structure

    Public Structure tPrinter
        Public bWorkOffline As Boolean
        Public bNetwork As Boolean
        Public bLocal As Boolean
        Public nExtendedPrinterStatus As Integer
        Public nExtendedDetectedErrorState As Integer
    End Structure

    Private Const FIREWALL_POLICY As String = "SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\"

#Region "WMI"
    ''' <summary>
    ''' Runs one WQL query as Functions.GetOperationSystemWMI does and returns one array per
    ''' row with the values of sProperties in their order (Nothing for a value that is not
    ''' set). A WMI failure throws to the caller.
    ''' </summary>
    Private Shared Function QueryWMI(ByVal sQuery As String, ByVal ParamArray sProperties() As String) As List(Of Object())
        Dim lRows As New List(Of Object())

        Using objSearch As New ManagementObjectSearcher(New ObjectQuery(sQuery))
            Using objCollection As ManagementObjectCollection = objSearch.Get()
                For Each objItem As ManagementObject In objCollection
                    Using objItem
                        Dim oValues(sProperties.Length - 1) As Object
                        For nIndex As Integer = 0 To sProperties.Length - 1
                            oValues(nIndex) = objItem(sProperties(nIndex))
                        Next
                        lRows.Add(oValues)
                    End Using
                Next
            End Using
        End Using

        Return lRows
    End Function

    Private Shared Function ToText(ByVal oValue As Object) As String
        If oValue Is Nothing Then Return ""
        Return oValue.ToString().Trim()
    End Function

    ''' <summary>
    ''' Turns a CIM datetime such as "20231224153000.000000+060" into the short date of the
    ''' current culture ("24.12.2023" in German), or "" when it is not one.
    ''' </summary>
    Private Shared Function CimDate(ByVal oValue As Object) As String
        Dim dtDate As DateTime
        Dim sValue As String = ToText(oValue)

        If sValue.Length >= 8 AndAlso DateTime.TryParseExact(sValue.Substring(0, 8), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, dtDate) Then
            Return dtDate.ToShortDateString()
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The Name of every row of a WMI class.
    ''' </summary>
    Private Shared Function GetNames(ByVal sClass As String) As List(Of String)
        Dim lNames As New List(Of String)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM " & sClass, "Name")
                lNames.Add(ToText(oRow(0)))
            Next
        Catch
            lNames.Clear()
        End Try

        Return lNames
    End Function

    Public Shared Function GetOperationSystemInstallationDate() As String
        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_OperatingSystem", "InstallDate")
                Return CimDate(oRow(0))
            Next
        Catch
        End Try

        Return ""
    End Function

    Public Shared Function GetComputerSystemParam() As List(Of tComputerSystemParam)
        Dim lComputerSystem As New List(Of tComputerSystemParam)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_ComputerSystem", "Manufacturer", "Model", "Domain", "Workgroup", "PartOfDomain")
                Dim tComputerSystem As New tComputerSystemParam
                tComputerSystem.sManufacturer = ToText(oRow(0))
                tComputerSystem.sModel = ToText(oRow(1))
                tComputerSystem.bInDomain = CBool(oRow(4))
                If tComputerSystem.bInDomain Then
                    tComputerSystem.sDomain = ToText(oRow(2))
                Else
                    tComputerSystem.sDomain = ToText(oRow(3))
                End If
                lComputerSystem.Add(tComputerSystem)
            Next
        Catch
            lComputerSystem.Clear()
        End Try

        Return lComputerSystem
    End Function

    Public Shared Function GetBiosParam() As List(Of tBiosParam)
        Dim lBios As New List(Of tBiosParam)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_BIOS", "Manufacturer", "SMBIOSBIOSVersion", "ReleaseDate", "Name", "SerialNumber")
                Dim tBios As New tBiosParam
                tBios.sManufacturer = ToText(oRow(0))
                tBios.sVersion = ToText(oRow(1))
                tBios.sReleaseDate = CimDate(oRow(2))
                tBios.sName = ToText(oRow(3))
                tBios.sSerialNumber = ToText(oRow(4))
                lBios.Add(tBios)
            Next
        Catch
            lBios.Clear()
        End Try

        Return lBios
    End Function

    Public Shared Function GetBaseBoardParam() As List(Of tBaseBordParam)
        Dim lBaseBoard As New List(Of tBaseBordParam)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_BaseBoard", "Manufacturer")
                Dim tBaseBoard As New tBaseBordParam
                tBaseBoard.sManufacturer = ToText(oRow(0))
                lBaseBoard.Add(tBaseBoard)
            Next
        Catch
            lBaseBoard.Clear()
        End Try

        Return lBaseBoard
    End Function

    ''' <summary>
    ''' One entry per Win32_Processor row, that is per socket, always in the same order.
    ''' </summary>
    Public Shared Function GetProcessorParam() As List(Of tProcessorParam)
        Dim lProcessor As New List(Of tProcessorParam)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_Processor", "Name", "Description", "ProcessorId", "SocketDesignation", "Manufacturer", "MaxClockSpeed", "CurrentClockSpeed", "NumberOfCores", "NumberOfLogicalProcessors")
                Dim tProcessor As New tProcessorParam
                tProcessor.sName = ToText(oRow(0))
                tProcessor.sDescription = ToText(oRow(1))
                tProcessor.sProcessorId = ToText(oRow(2))
                tProcessor.sSocketDesignation = ToText(oRow(3))
                tProcessor.sManufacturer = ToText(oRow(4))
                tProcessor.sMaxClockSpeed = ToText(oRow(5))
                tProcessor.sCurrentClockSpeed = ToText(oRow(6))
                tProcessor.nCores = CInt(oRow(7))
                tProcessor.nHTCores = CInt(oRow(8))
                lProcessor.Add(tProcessor)
            Next
        Catch
            lProcessor.Clear()
        End Try

        Return lProcessor
    End Function

    ''' <summary>
    ''' The processors again, as objects whose ToString is the current clock speed.
    ''' </summary>
    Public Shared Function GetCurrentClockSpeed() As List(Of Object)
        Dim lClockSpeeds As New List(Of Object)

        For Each tProcessor As tProcessorParam In GetProcessorParam()
            lClockSpeeds.Add(tProcessor)
        Next

        Return lClockSpeeds
    End Function

    Public Shared Function GetParallelPorts() As List(Of String)
        Return GetNames("Win32_ParallelPort")
    End Function

    Public Shared Function GetSerialPorts() As List(Of String)
        Return GetNames("Win32_SerialPort")
    End Function

    Public Shared Function GetCDRomDriveParam() As List(Of String)
        Return GetNames("Win32_CDROMDrive")
    End Function

    Public Shared Function GetDiskDriveParam() As List(Of tDiskDriveParam)
        Dim lDiskDrive As New List(Of tDiskDriveParam)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_DiskDrive", "Model", "Size")
                Dim tDiskDrive As New tDiskDriveParam
                tDiskDrive.sModel = ToText(oRow(0))
                ' The callers convert the size with CULng, so a drive without media gives "0".
                tDiskDrive.sMaxMediaSize = ToText(oRow(1))
                If tDiskDrive.sMaxMediaSize = "" Then tDiskDrive.sMaxMediaSize = "0"
                lDiskDrive.Add(tDiskDrive)
            Next
        Catch
            lDiskDrive.Clear()
        End Try

        Return lDiskDrive
    End Function

    ''' <summary>
    ''' One tVideoControllerParam per adapter, in WMI's order, which coName shares.
    ''' </summary>
    Public Shared Function GetVideoControllerParam() As List(Of Object)
        Dim lVideoController As New List(Of Object)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_VideoController", "Name", "AdapterCompatibility", "DriverVersion", "DriverDate", "VideoProcessor", "AdapterDACType", "AdapterRAM", "VideoMemoryType", "VideoModeDescription", "VideoArchitecture", "CurrentRefreshRate", "MinRefreshRate", "MaxRefreshRate")
                Dim tVideoController As New tVideoControllerParam
                tVideoController.sName = ToText(oRow(0))
                tVideoController.sAdapterCompatibility = ToText(oRow(1))
                tVideoController.sDriverVersion = ToText(oRow(2))
                tVideoController.sDriverDate = CimDate(oRow(3))
                tVideoController.sVideoProcessor = ToText(oRow(4))
                tVideoController.sAdapterDACType = ToText(oRow(5))
                ' The callers convert the size with CULng, so an adapter without a known size gives "0".
                tVideoController.sAdapterRAM = ToText(oRow(6))
                If tVideoController.sAdapterRAM = "" Then tVideoController.sAdapterRAM = "0"
                tVideoController.sVideoMemoryType = ToText(oRow(7))
                tVideoController.sVideoModeDescription = ToText(oRow(8))
                tVideoController.sVideoArchitecture = ToText(oRow(9))
                tVideoController.sCurrentRefreshRate = ToText(oRow(10))
                tVideoController.sMinRefreshRate = ToText(oRow(11))
                tVideoController.sMaxRefreshRate = ToText(oRow(12))
                lVideoController.Add(tVideoController)
            Next
        Catch
            lVideoController.Clear()
        End Try

        Return lVideoController
    End Function

    ''' <summary>
    ''' The video modes (captions such as "1920 by 1080 pixels, True Color, 60 Hertz"). WMI
    ''' does not tie them to an adapter, so every adapter index gets the same list, and an index
    ''' that is no adapter gets an empty one.
    ''' </summary>
    Public Shared Function GetVideoSettingsParam(ByVal nIndex As Integer) As List(Of Object)
        Dim lSettings As New List(Of Object)

        Try
            If nIndex >= 0 AndAlso nIndex < GetVideoControllerParam().Count Then
                For Each oRow As Object() In QueryWMI("SELECT * FROM CIM_VideoControllerResolution", "Caption")
                    lSettings.Add(ToText(oRow(0)))
                Next
            End If
        Catch
            lSettings.Clear()
        End Try

        Return lSettings
    End Function

    Public Shared Function GetDisplayParam() As List(Of tDisplayParam)
        Dim lDisplay As New List(Of tDisplayParam)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_DesktopMonitor", "Description", "MonitorType", "MonitorManufacturer", "PixelsPerXLogicalInch", "PixelsPerYLogicalInch")
                Dim tDisplay As New tDisplayParam
                tDisplay.sDescription = ToText(oRow(0))
                tDisplay.sMonitorType = ToText(oRow(1))
                tDisplay.sMonitorManufacturer = ToText(oRow(2))
                tDisplay.sPixelPerXLogicalInch = ToText(oRow(3))
                tDisplay.sPixelPerYLogicalInch = ToText(oRow(4))
                lDisplay.Add(tDisplay)
            Next
        Catch
            lDisplay.Clear()
        End Try

        Return lDisplay
    End Function
#End Region

#Region "Network"
    ''' <summary>
    ''' The IPv4 and IPv6 addresses of the Win32_NetworkAdapter whose Index is oIndex.
    ''' </summary>
    Private Shared Function GetIPAddresses(ByVal oIndex As Object) As List(Of String)
        Dim lAddresses As New List(Of String)

        For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_NetworkAdapterConfiguration WHERE Index = " & ToText(oIndex), "IPAddress")
            If oRow(0) IsNot Nothing Then
                For Each sAddress As String In CType(oRow(0), IEnumerable)
                    If sAddress <> "" Then lAddresses.Add(sAddress.Trim())
                Next
            End If
        Next

        Return lAddresses
    End Function

    ''' <summary>
    ''' The first IPv6 (bIPv6 True) or IPv4 address of the list, or "". IPv6 addresses are
    ''' those with a colon.
    ''' </summary>
    Private Shared Function FirstAddress(ByVal lAddresses As List(Of String), ByVal bIPv6 As Boolean) As String
        For Each sAddress As String In lAddresses
            If (sAddress.IndexOf(":") > -1) = bIPv6 Then Return sAddress
        Next
        Return ""
    End Function

    Public Shared Function GetNetworkAdapterParam() As List(Of tNetworkAdapterParam)
        Dim lNetworkAdapter As New List(Of tNetworkAdapterParam)

        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_NetworkAdapter", "ProductName", "Manufacturer", "MACAddress", "AdapterType", "Index")
                Dim tNetworkAdapter As New tNetworkAdapterParam
                tNetworkAdapter.sProductName = ToText(oRow(0))
                tNetworkAdapter.sManufacturer = ToText(oRow(1))
                tNetworkAdapter.sMACAddress = ToText(oRow(2))
                tNetworkAdapter.sAdapterType = ToText(oRow(3))

                Dim lAddresses As List(Of String) = GetIPAddresses(oRow(4))
                Dim sIPv4 As String = FirstAddress(lAddresses, False)
                Dim sIPv6 As String = FirstAddress(lAddresses, True)
                If sIPv4 <> "" AndAlso sIPv6 <> "" Then
                    tNetworkAdapter.sIPAddress = sIPv4 & "|" & sIPv6
                Else
                    tNetworkAdapter.sIPAddress = sIPv4 & sIPv6
                End If
                lNetworkAdapter.Add(tNetworkAdapter)
            Next
        Catch
            lNetworkAdapter.Clear()
        End Try

        Return lNetworkAdapter
    End Function

    ''' <summary>
    ''' The first address of one family of the adapter at position sIndex of
    ''' GetNetworkAdapterParam's list, or "".
    ''' </summary>
    Private Shared Function GetAdapterAddress(ByVal sIndex As String, ByVal bIPv6 As Boolean) As String
        Try
            Dim oRow As Object() = QueryWMI("SELECT * FROM Win32_NetworkAdapter", "Index")(CInt(sIndex))
            Return FirstAddress(GetIPAddresses(oRow(0)), bIPv6)
        Catch
            Return ""
        End Try
    End Function

    Public Shared Function GetIPv4(ByVal sIndex As String) As String
        Return GetAdapterAddress(sIndex, False)
    End Function

    Public Shared Function GetIPv6(ByVal sIndex As String) As String
        Return GetAdapterAddress(sIndex, True)
    End Function

    ''' <summary>
    ''' The first interface that is up, is no loopback and has a default gateway other than
    ''' 0.0.0.0 or ::, or Nothing.
    ''' </summary>
    Private Shared Function GetInternetInterface() As NetworkInterface
        For Each oInterface As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If oInterface.OperationalStatus = OperationalStatus.Up AndAlso oInterface.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                For Each oGateway As GatewayIPAddressInformation In oInterface.GetIPProperties().GatewayAddresses
                    If Not oGateway.Address.Equals(IPAddress.Any) AndAlso Not oGateway.Address.Equals(IPAddress.IPv6Any) Then
                        Return oInterface
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    Public Shared Function CheckInternetConnection() As Boolean
        Try
            Return GetInternetInterface() IsNot Nothing
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The type of the interface CheckInternetConnection finds, e.g. "Ethernet" or
    ''' "Wireless80211", or "".
    ''' </summary>
    Public Shared Function GetInternetConnectionType() As String
        Try
            Dim oInterface As NetworkInterface = GetInternetInterface()
            If oInterface IsNot Nothing Then Return oInterface.NetworkInterfaceType.ToString()
        Catch
        End Try
        Return ""
    End Function
#End Region

#Region "Firewall"
    ''' <summary>
    ''' True when EnableFirewall of the profile is set and not 0.
    ''' </summary>
    Private Shared Function FirewallProfileState(ByVal sProfile As String) As Boolean
        Try
            Using rKey As RegistryKey = Registry.LocalMachine.OpenSubKey(FIREWALL_POLICY & sProfile, False)
                Return Convert.ToInt32(rKey.GetValue("EnableFirewall", 0)) <> 0
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The one state of Windows before Vista, its standard profile.
    ''' </summary>
    Public Shared Function WindowsFirewallState() As Boolean
        Return FirewallProfileState("StandardProfile")
    End Function

    Public Shared Function WindowsFirewallStateDomain() As Boolean
        Return FirewallProfileState("DomainProfile")
    End Function

    Public Shared Function WindowsFirewallStatePrivate() As Boolean
        Return FirewallProfileState("StandardProfile")
    End Function

    Public Shared Function WindowsFirewallStatePublic() As Boolean
        Return FirewallProfileState("PublicProfile")
    End Function
#End Region

#Region "Printer"
    ''' <summary>
    ''' The printer names that contain sFilter, ignoring case; "" lists all.
    ''' </summary>
    Public Shared Function GetPrinterList(ByVal sFilter As String) As List(Of String)
        Dim lPrinters As New List(Of String)

        For Each sName As String In GetNames("Win32_Printer")
            If sFilter = "" OrElse sName.IndexOf(sFilter, StringComparison.OrdinalIgnoreCase) > -1 Then
                lPrinters.Add(sName)
            End If
        Next

        Return lPrinters
    End Function

    Public Shared Function GetDefaultPrinter() As String
        Try
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_Printer", "Name", "Default")
                If CBool(oRow(1)) Then Return ToText(oRow(0))
            Next
        Catch
        End Try

        Return ""
    End Function

    ''' <summary>
    ''' The state of the named printer; an empty tPrinter when WMI does not know it.
    ''' </summary>
    Public Shared Function GetPrinterStatus(ByVal sPrinterName As String) As tPrinter
        Dim tPrinterStatus As New tPrinter

        Try
            ' WQL strings escape a backslash and a quote with a backslash.
            Dim sName As String = sPrinterName.Replace("\", "\\").Replace("'", "\'")
            For Each oRow As Object() In QueryWMI("SELECT * FROM Win32_Printer WHERE Name = '" & sName & "'", "WorkOffline", "Network", "Local", "ExtendedPrinterStatus", "ExtendedDetectedErrorState")
                tPrinterStatus.bWorkOffline = CBool(oRow(0))
                tPrinterStatus.bNetwork = CBool(oRow(1))
                tPrinterStatus.bLocal = CBool(oRow(2))
                tPrinterStatus.nExtendedPrinterStatus = CInt(oRow(3))
                tPrinterStatus.nExtendedDetectedErrorState = CInt(oRow(4))
                Exit For
            Next
        Catch
            tPrinterStatus = New tPrinter
        End Try

        Return tPrinterStatus
    End Function
#End Region

End Class
