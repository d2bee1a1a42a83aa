' Gathers hardware, graphics and network details on three background workers and shows them on the
' form. Each DoWork handler fills one result object (tHardware, tGraphic or tNetwork) off the UI
' thread and hands it over through e.Result. The matching RunWorkerCompleted handler reads that
' object back and copies it into labels, check boxes and combo boxes. The hardware and network
' completion handlers clear the shared bChange flag while combo boxes are bound and their first
' items are selected, then set it True again. The network handler finishes by setting up TCP
' performance counters.
Imports System.Threading
Imports System.ComponentModel
Imports System.Collections.Generic

Imports Microsoft.Win32
Imports System.Drawing.Text


Imports Functions3
Imports Systeminformation.Functions
Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the worker thread and touches no controls; every value goes into oHardware, which
    ''' the completion handler reads from e.Result.
    ''' </summary>
    Private Sub bgwHardware_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwHardware.DoWork
        Dim oHardware As New tHardware
        Dim aComputerSystemParam As New tComputerSystemParam
        Try
            ' Each entry overwrites the same fields, so the last entry wins; if the enumeration
            ' throws, the fields keep their initial values.
            For Each vComputerSystemParam As tComputerSystemParam In GetComputerSystemParam
                aComputerSystemParam = vComputerSystemParam
                oHardware.sPCManufacturer = aComputerSystemParam.sManufacturer
                oHardware.sPCModel = aComputerSystemParam.sModel
                oHardware.sDomain = aComputerSystemParam.sDomain
                ' Domain and workgroup are always set as opposites, and the completion handler
                ' uses them to show exactly one of the two labels.
                If aComputerSystemParam.bInDomain = True Then
                    oHardware.bDomain = True
                    oHardware.bWorkgroup = False
                Else
                    oHardware.bDomain = False
                    oHardware.bWorkgroup = True
                End If
            Next
        Catch
        End Try
        Dim nRealCPU, nHTCpu, nCPUCount As Integer
        nCPUCount = 0
        nRealCPU = 0
        nHTCpu = 0
        Dim aProcessorParam As New tProcessorParam

        ' Core counts are summed over all processor entries. For example, two entries with nCores
        ' 4 and nHTCores 8 give sRealCPU "8", sHTCpu "16" and sCPUCount "2".
        For Each vProcessorParam As tProcessorParam In GetProcessorParam()
            aProcessorParam = vProcessorParam
            nRealCPU += aProcessorParam.nCores
            nHTCpu += aProcessorParam.nHTCores
            nCPUCount += 1
        Next
        oHardware.sRealCPU = nRealCPU.ToString
        oHardware.sHTCpu = nHTCpu.ToString
        oHardware.sCPUCount = nCPUCount.ToString

        ' Environment.ProcessorCount is the number of logical processors the process sees, taken
        ' independently of the sums above.
        oHardware.sCPUCoreCount = Environment.ProcessorCount.ToString
        ' If the memory query fails, the label is left empty rather than the whole worker failing.
        Try
            oHardware.sRam = Functions.DiskSizeI(API.TotalPhysicalMemory)
        Catch
            oHardware.sRam = ""
        End Try
        Try
            oHardware.sVirtualRam = Functions.DiskSizeI(API.TotalVirtualMemory)
        Catch
            oHardware.sVirtualRam = ""
        End Try

        Dim nTotalSize, nFreeSize As ULong
        Try
            ' nTotalSize and nFreeSize are read straight after this call, so it must fill them;
            ' both labels fall back to empty on failure.
            API.PagingFiles(nTotalSize, nFreeSize)
            oHardware.sPageFile = Functions.DiskSizeI(nTotalSize)
            oHardware.sFreePageFile = Functions.DiskSizeI(nFreeSize)
        Catch
            oHardware.sPageFile = ""
            oHardware.sFreePageFile = ""
        End Try

        Dim aBiosParam As New tBiosParam

        ' As with the computer system loop, the last BIOS entry's values are kept.
        For Each vBiosParam As tBiosParam In GetBiosParam()
            aBiosParam = vBiosParam
            oHardware.sBiosManufacturer = aBiosParam.sManufacturer
            oHardware.sBiosVersion = aBiosParam.sVersion
            oHardware.sBiosReleaseDate = aBiosParam.sReleaseDate
            oHardware.sBiosName = aBiosParam.sName
            oHardware.sBiosID = aBiosParam.sSerialNumber
        Next

        Dim aBaseBordParam As New tBaseBordParam

        ' Only the manufacturer is taken, again from the last board entry.
        For Each vBaseBordParam As tBaseBordParam In GetBaseBoardParam
            aBaseBordParam = vBaseBordParam
            oHardware.sManufacturer = aBaseBordParam.sManufacturer
        Next


        ' These lists are filled in step from one loop, so index i in every list refers to the
        ' same processor entry.
        oHardware.lstProcessorName = New List(Of String)
        oHardware.lstProcessorId = New List(Of String)
        oHardware.lstProcessorDescription = New List(Of String)
        oHardware.lstProcessorManufacturer = New List(Of String)
        oHardware.lstSocketDesignation = New List(Of String)
        oHardware.lstMaxClockSpeed = New List(Of String)
        oHardware.lstCurrentClockSpeed = New List(Of String)
        aProcessorParam = New tProcessorParam
        For Each vProcessorParam As tProcessorParam In GetProcessorParam()
            aProcessorParam = vProcessorParam
            oHardware.lstProcessorName.Add(aProcessorParam.sName)
            oHardware.lstProcessorId.Add(aProcessorParam.sProcessorId)
            oHardware.lstProcessorDescription.Add(aProcessorParam.sDescription)
            oHardware.lstProcessorManufacturer.Add(aProcessorParam.sManufacturer)
            oHardware.lstSocketDesignation.Add(aProcessorParam.sSocketDesignation)
            ' The clock speeds get " MHz" appended here, so the lists hold display text and not
            ' numbers.
            oHardware.lstMaxClockSpeed.Add(aProcessorParam.sMaxClockSpeed & " MHz")
            oHardware.lstCurrentClockSpeed.Add(aProcessorParam.sCurrentClockSpeed & " MHz")
        Next

        ' Set from MouseWheelPresent.
        If System.Windows.Forms.SystemInformation.MouseWheelPresent Then
            oHardware.bIsMouseWeel = True
        Else
            oHardware.bIsMouseWeel = False
        End If

        oHardware.lstParallelPorts = New List(Of String)
        For Each sPort As String In GetParallelPorts()
            oHardware.lstParallelPorts.Add(sPort)
        Next

        oHardware.lstSerialPorts = New List(Of String)
        For Each sPort As String In GetSerialPorts()
            oHardware.lstSerialPorts.Add(sPort)
        Next

        oHardware.lstOpticalDrives = New List(Of String)
        ' Optical drives and ports are copied as strings exactly as their helper returns them.
        For Each sDrive As String In GetCDRomDriveParam()
            oHardware.lstOpticalDrives.Add(sDrive)
        Next

        oHardware.lstDrives = New List(Of String)
        Dim aDiskDriveParam As New tDiskDriveParam

        For Each vDiskDriveParam As tDiskDriveParam In GetDiskDriveParam()
            aDiskDriveParam = vDiskDriveParam
            ' Each drive becomes "<DiskSizeI> (<DiskSize>) <model>". sMaxMediaSize is converted
            ' with CULng, so a value that is not numeric throws here.
            oHardware.lstDrives.Add(Functions.DiskSizeI(CULng(aDiskDriveParam.sMaxMediaSize)) & " (" & _
                                    Functions.DiskSize(CULng(aDiskDriveParam.sMaxMediaSize)) & ") " & _
                                    aDiskDriveParam.sModel)
        Next
        e.Result = oHardware
    End Sub

    Private Sub bgwHardware_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwHardware.RunWorkerCompleted
        ' This handler runs after DoWork and reads the tHardware object it left in e.Result.
        Dim oHardware As tHardware = e.Result

        ' One Try covers all label assignments, so the first failure skips every assignment after
        ' it.
        Try
            dfPCManufacturer.Text = oHardware.sPCManufacturer
            dfPCModel.Text = oHardware.sPCModel
            dfDomain.Text = oHardware.sDomain
            lbDomain.Visible = oHardware.bDomain
            lbWorkgroup.Visible = oHardware.bWorkgroup

            dfRealCPU.Text = oHardware.sRealCPU
            dfHTCpu.Text = oHardware.sHTCpu
            dfCPUCount.Text = oHardware.sCPUCount
            dfCPUCoreCount.Text = oHardware.sCPUCoreCount
            dfRam.Text = oHardware.sRam
            dfVirtualRam.Text = oHardware.sVirtualRam
            dfPageFile.Text = oHardware.sPageFile
            dfFreePageFile.Text = oHardware.sFreePageFile

            dfBiosManufacturer.Text = oHardware.sBiosManufacturer
            dfBiosVersion.Text = oHardware.sBiosVersion
            dfBiosReleaseDate.Text = oHardware.sBiosReleaseDate
            dfBiosName.Text = oHardware.sBiosName
            dfBiosID.Text = oHardware.sBiosID
            dfManufacturer.Text = oHardware.sManufacturer

        Catch
        End Try
        ' bChange stays False while the processor combo boxes are bound and set to their first
        ' items, so any code reading it sees False during that time.
        bChange = False
        Try
            coProcessorName.DataSource = oHardware.lstProcessorName
            coProcessorId.DataSource = oHardware.lstProcessorId
            coProcessorDescription.DataSource = oHardware.lstProcessorDescription
            coProcessorManufacturer.DataSource = oHardware.lstProcessorManufacturer
            coSocketDesignation.DataSource = oHardware.lstSocketDesignation
            coMaxClockSpeed.DataSource = oHardware.lstMaxClockSpeed
            coCurrentClockSpeed.DataSource = oHardware.lstCurrentClockSpeed
        Catch
        End Try
        Try
            ' If the processor list is empty, Items(0) throws and none of the processor boxes get
            ' a selected text.
            coProcessorName.Text = coProcessorName.Items(0).ToString
            coProcessorId.Text = coProcessorId.Items(0).ToString
            coProcessorDescription.Text = coProcessorDescription.Items(0).ToString
            coProcessorManufacturer.Text = coProcessorManufacturer.Items(0).ToString
            coSocketDesignation.Text = coSocketDesignation.Items(0).ToString
            coMaxClockSpeed.Text = coMaxClockSpeed.Items(0).ToString
            coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(0).ToString
        Catch
        End Try


        bChange = True
        ' The mouse wheel flag is assigned before the port and drive bindings in this block, so it
        ' is still set if a binding fails.
        Try
            cbIsMouseWeel.Checked = oHardware.bIsMouseWeel

            coParallelPorts.DataSource = oHardware.lstParallelPorts
            coSerialPorts.DataSource = oHardware.lstSerialPorts
            coOpticalDrives.DataSource = oHardware.lstOpticalDrives
            coDrives.DataSource = oHardware.lstDrives
        Catch
        End Try
        ' Each first-item selection has its own Try, so an empty parallel port list does not stop
        ' the serial, optical or drive boxes.
        Try
            coParallelPorts.Text = coParallelPorts.Items(0).ToString
        Catch
        End Try
        Try
            coSerialPorts.Text = coSerialPorts.Items(0).ToString
        Catch
        End Try
        Try
            coOpticalDrives.Text = coOpticalDrives.Items(0).ToString
        Catch
        End Try
        Try
            coDrives.Text = coDrives.Items(0).ToString
        Catch
        End Try
        ' Refresh repaints the form once, after all controls have their values.
        Refresh()
    End Sub

    ''' <summary>
    ''' Collects the desktop composition state and the video controller names for the graphics page.
    ''' </summary>
    Private Sub bgwGrapic_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGrapic.DoWork
        Dim oGraphicCard As New tGraphic
        Try
            ' The composition query is only made when the major OS version is 6 or higher; below
            ' that, bGlass keeps its initial value.
            If Environment.OSVersion.Version.Major >= 6 Then
                oGraphicCard.bGlass = API.DwmIsCompositionEnabled
            End If
        Catch
        End Try
        oGraphicCard.lstName = New List(Of String)
        Dim aVideoControllerParam As New tVideoControllerParam
        ' One name is added per video controller entry, in enumeration order.
        For Each vVideoControllerParam As tVideoControllerParam In GetVideoControllerParam()
            aVideoControllerParam = vVideoControllerParam
            oGraphicCard.lstName.Add(aVideoControllerParam.sName)
        Next
        e.Result = oGraphicCard
    End Sub

    Private Sub bgwGrapic_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGrapic.RunWorkerCompleted
        Dim oGraphicCard As tGraphic = e.Result

        cbGlass.Checked = oGraphicCard.bGlass
        coName.DataSource = oGraphicCard.lstName
        Try
            ' With no video controller entries, Items(0) throws and the box text is cleared.
            coName.Text = coName.Items(0).ToString
        Catch
            coName.Text = ""
        End Try

        Try
            coDesktop.Items.Clear()
            For Each aScreen As System.Windows.Forms.Screen In System.Windows.Forms.Screen.AllScreens
                ' The monitor number is the text after the first "y" in the lowercased device
                ' name. For example, "\\.\DISPLAY1" becomes "\\.\display1", which splits into
                ' "\\.\displa" and "1", giving "Monitor1".
                Dim cMonitor As String = "Monitor" & aScreen.DeviceName.ToLower.Split("y"c)(1)
                ' The entry reads, for example, "Monitor1 Auflösung 1920x1080 Startpunkt 0x0",
                ' using the screen's size and its top-left point on the virtual desktop.
                cMonitor &= " Auflösung " & aScreen.Bounds.Size.Width.ToString & "x" & aScreen.Bounds.Size.Height.ToString
                cMonitor &= " Startpunkt " & aScreen.Bounds.Location.X.ToString & "x" & aScreen.Bounds.Location.Y.ToString
                coDesktop.Items.Add(cMonitor)
            Next
        Catch
        End Try
        Try
            ' dfMode shares this Try with the first-item selection, so it is only filled when at
            ' least one screen entry was added.
            coDesktop.Text = coDesktop.Items(0).ToString
            dfMode.Text = VirtualMonitorArragement()
        Catch
        End Try
        ' dfZoom is outside any Try, so it is set even when the screen list failed.
        dfZoom.Text = DesktopDpiZoom() & " %"


        Dim aDisplayParam As New tDisplayParam
        Try
            ' Only the first display entry is shown; if the list is empty, the index throws and
            ' the monitor labels keep their previous text.
            aDisplayParam = GetDisplayParam()(0)

            dfMonitorDescription.Text = aDisplayParam.sDescription
            dfMonitorManufacturer.Text = aDisplayParam.sMonitorManufacturer
            dfMonitorType.Text = aDisplayParam.sMonitorType
            dfPixelPerXLogicalInch.Text = aDisplayParam.sPixelPerXLogicalInch
            dfPixelPerYLogicalInch.Text = aDisplayParam.sPixelPerYLogicalInch
        Catch
        End Try

        Try
            dfMonitorCount.Text = System.Windows.Forms.SystemInformation.MonitorCount.ToString
            dfVirtual.Text = System.Windows.Forms.SystemInformation.VirtualScreen.Width & " x " & System.Windows.Forms.SystemInformation.VirtualScreen.Height

            dfDisplayFormat.Text = GetDisplayFormat()

            cbHighContrast.Checked = System.Windows.Forms.SystemInformation.HighContrast
            cbFont.Checked = System.Windows.Forms.SystemInformation.IsFontSmoothingEnabled
            cbEffects.Checked = System.Windows.Forms.SystemInformation.UIEffectsEnabled

            ' The "/" operator divides as floating point. For example, 1920/1080 ≈ 1.78 counts as
            ' widescreen, while 1280/1024 = 1.25 does not.
            If (System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width / System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Height) > 1.4 Then
                cbWidthscreen.Checked = True
            Else
                cbWidthscreen.Checked = False
            End If

        Catch
        End Try
        ' InitFonts runs last, after every graphics control has been filled.
        InitFonts()
    End Sub


    ''' <summary>
    ''' Builds five parallel lists, one element per network adapter entry, so index i refers to the
    ''' same adapter in every list.
    ''' </summary>
    Private Sub bgwNetwork_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwNetwork.DoWork
        Dim oNetwork As New tNetwork
        Try
            oNetwork.lstNAProductName = New List(Of String)
            oNetwork.lstNAManufacturer = New List(Of String)
            oNetwork.lstNAMACAddress = New List(Of String)
            oNetwork.lstNAAdapterType = New List(Of String)
            oNetwork.lstNAIPAddress = New List(Of String)
        Catch
        End Try
        Dim aNetworkAdapterParam As New tNetworkAdapterParam

        Try
            ' If the enumeration throws partway, the lists keep the adapters added so far and the
            ' partial result is still returned.
            For Each vNetworkAdapterParam As tNetworkAdapterParam In GetNetworkAdapterParam()
                aNetworkAdapterParam = vNetworkAdapterParam
                oNetwork.lstNAProductName.Add(aNetworkAdapterParam.sProductName)
                oNetwork.lstNAManufacturer.Add(aNetworkAdapterParam.sManufacturer)
                oNetwork.lstNAMACAddress.Add(aNetworkAdapterParam.sMACAddress)
                oNetwork.lstNAAdapterType.Add(aNetworkAdapterParam.sAdapterType)
                oNetwork.lstNAIPAddress.Add(aNetworkAdapterParam.sIPAddress)
            Next
        Catch
        End Try
        e.Result = oNetwork
    End Sub

    Private Sub bgwNetwork_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwNetwork.RunWorkerCompleted
        Dim oNetwork As tNetwork = e.Result

        ' bChange is False while the adapter boxes are bound and their first items are selected.
        bChange = False

        coNAProductName.DataSource = oNetwork.lstNAProductName
        coNAManufacturer.DataSource = oNetwork.lstNAManufacturer
        coNAMACAddress.DataSource = oNetwork.lstNAMACAddress
        coNAAdapterType.DataSource = oNetwork.lstNAAdapterType
        coNAIPAddress.DataSource = oNetwork.lstNAIPAddress
        Try
            ' These selections share one Try, so an empty adapter list leaves all five boxes
            ' without a selected text.
            coNAProductName.Text = coNAProductName.Items(0).ToString
            coNAManufacturer.Text = coNAManufacturer.Items(0).ToString
            coNAMACAddress.Text = coNAMACAddress.Items(0).ToString
            coNAAdapterType.Text = coNAAdapterType.Items(0).ToString

            Try
                ' With two or more IP entries, the first two are joined by "  |  "; with exactly
                ' one, Items(1) throws and the inner Catch shows only the first.
                coNAIPAddress.Text = coNAIPAddress.Items(0).ToString & "  |  " & coNAIPAddress.Items(1).ToString
            Catch
                coNAIPAddress.Text = coNAIPAddress.Items(0).ToString
            End Try
        Catch
        End Try

        bChange = True

        Try
            coNetworkAdapter.Items.Clear()
            ' This box is filled from a separate adapter-name list, not from the lists bound
            ' above.
            For Each sAdapter As String In GetNetworkAdapterNames()
                coNetworkAdapter.Items.Add(sAdapter)
            Next
        Catch
        End Try
        Try
            coNetworkAdapter.Text = coNetworkAdapter.Items(0).ToString
        Catch
        End Try
        ' The count is appended only while the title has no "(", so running this handler again
        ' does not add a second "(3)".
        If frNetworkInterface.Text.IndexOf("(") < 0 Then
            frNetworkInterface.Text += " (" & coNetworkAdapter.Items.Count.ToString & ")"
        End If
        Try

            ' This call comes before any counter is created, and a failure here skips all counter
            ' setup through the outer Catch.
            GetPerformanceCounterLanguage()
            ' The major version is compared, so "6.1.7601" gives 6
            ' and takes the branch with separate TCPv4 and TCPv6 counters.
            If Environment.OSVersion.Version.Major > 5 Then
                InitPerformanceCounter(pcNetworkSent, "TCPv4", "Segments Sent/sec", "")
                InitPerformanceCounter(pcNetworkReceived, "TCPv4", "Segments Received/sec", "")
                InitPerformanceCounter(pcNetworkRetransmitted, "TCPv4", "Segments Retransmitted/sec", "")
                InitPerformanceCounter(pcNetworkSent6, "TCPv6", "Segments Sent/sec", "")
                InitPerformanceCounter(pcNetworkReceived6, "TCPv6", "Segments Received/sec", "")
                InitPerformanceCounter(pcNetworkRetransmitted6, "TCPv6", "Segments Retransmitted/sec", "")

            Else
                ' On this branch only the three IPv4 counters are set up, under the category
                ' "TCP". The v6 counters stay uninitialized.
                InitPerformanceCounter(pcNetworkSent, "TCP", "Segments Sent/sec", "")
                InitPerformanceCounter(pcNetworkReceived, "TCP", "Segments Received/sec", "")
                InitPerformanceCounter(pcNetworkRetransmitted, "TCP", "Segments Retransmitted/sec", "")
            End If
        Catch
        End Try
    End Sub

End Class
