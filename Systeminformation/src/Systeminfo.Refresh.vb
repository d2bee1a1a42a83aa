' Applies finished background work and live counter readings to the form, and fills printer status
' fields. When bgwUpdate completes, its tUpdate result is copied into the firewall, drive and
' battery controls and the adapter address combo is brought up to date. Then, depending on the
' selected tab, it pings the adapter address and checks the internet, or shows memory figures, and
' on every completion it samples the network performance counters. Per-counter maxima and running
' totals live in form fields, so they carry over from one completion to the next. Tab changes
' start bgwIp and bgwPrinter at most once each and run dtTimer3 only while tab 4 is shown;
' choosing a printer calls PrinterData and then PrinterData2.
Imports Microsoft.Win32
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Management
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports Controls1
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised by BackgroundWorker on the thread that called RunWorkerAsync, so for this form the
    ''' controls can be set directly. The order is tUpdate fields first, then tab-dependent checks,
    ''' then counter sampling.
    ''' </summary>
    Private Sub bgwUpdate_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwUpdate.RunWorkerCompleted
        ' Both are passed to API.PagingFiles further down, and only nUsed is shown afterwards.
        Dim nTotal As UInt64
        Dim nUsed As UInt64
        ' Everything the worker gathered comes back in this one tUpdate value through e.Result.
        Dim t As tUpdate = CType(e.Result, tUpdate)

        dfFirewall.Text = t.sFirewall
        ' The drive list is replaced only when the worker returned one; otherwise the combo keeps
        ' its previous list. On an empty list Items(0) throws, and the empty Catch leaves the text
        ' as it was.
        If t.lstDrives IsNot Nothing Then
            coDrives.DataSource = t.lstDrives
            Try
                coDrives.Text = coDrives.Items(0).ToString
            Catch
            End Try
        End If

        ' ProgressBar.Value throws if nStat is outside the bar's Minimum..Maximum range. The
        ' tooltip shows the value with a percent sign, e.g. 42 gives "42%".
        prbStat.Value = t.nStat
        ttStat.SetToolTip(prbStat, prbStat.Value.ToString & "%")

        dfPowerLineStatus.Text = t.sPowerLineStatus
        ' The worker decides the alignment: True means left, False means right, and the same rule
        ' applies to the full-lifetime field below.
        If t.bBatteryLifeRemainingTextAlign = True Then
            dfBatteryLifeRemaining.TextAlign = HorizontalAlignment.Left
        Else
            dfBatteryLifeRemaining.TextAlign = HorizontalAlignment.Right
        End If

        dfBatteryLifeRemaining.Text = t.sBatteryLifeRemaining
        dfBatteryChargeStatus.Text = t.sBatteryChargeStatus
        If t.bBatteryFullLifetimeTextAlign = True Then
            dfBatteryFullLifetime.TextAlign = HorizontalAlignment.Left
        Else
            dfBatteryFullLifetime.TextAlign = HorizontalAlignment.Right
        End If
        dfBatteryFullLifetime.Text = t.sBatteryFullLifetime

        Try
            ' The selected index is passed as a string, e.g. "0" for the first entry. bChange is
            ' cleared while the combo's text and items are rewritten, set True once done, and left
            ' False if anything in the block throws.
            sNAAdapterIP = Functions3.GetIPv4(coNAIPAddress.SelectedIndex.ToString)
            sNAAdapterIP6 = Functions3.GetIPv6(coNAIPAddress.SelectedIndex.ToString)
            bChange = False

            If (sNAAdapterIP.Length > 0 AndAlso coNAIPAddress.Text.IndexOf(sNAAdapterIP) < 0) OrElse _
               (sNAAdapterIP6.Length > 0 AndAlso coNAIPAddress.Text.IndexOf(sNAAdapterIP6) < 0) Then
                If sNAAdapterIP.Length > 0 AndAlso sNAAdapterIP6.Length > 0 Then
                    coNAIPAddress.Text = sNAAdapterIP & "|" & sNAAdapterIP6
                    coNAIPAddress.Items(coNAIPAddress.SelectedIndex) = sNAAdapterIP & "|" & sNAAdapterIP6
                ElseIf sNAAdapterIP.Length > 0 Then
                    coNAIPAddress.Text = sNAAdapterIP
                    coNAIPAddress.Items(coNAIPAddress.SelectedIndex) = sNAAdapterIP
                Else
                    coNAIPAddress.Text = sNAAdapterIP6
                    coNAIPAddress.Items(coNAIPAddress.SelectedIndex) = sNAAdapterIP6
                End If
            End If

            bChange = True
        Catch
            bChange = False
        End Try

        ' Tab 3 is the network tab. Ping and internet checks run only while it is shown, because
        ' Ping.Send is synchronous and can hold this handler for up to the 1000 ms timeout.
        If tbMain.SelectedIndex = 3 Then
            Try
                If sNAAdapterIP <> "" OrElse sNAAdapterIP6 <> "" Then
                    Dim sIP As String = ""
                    If sNAAdapterIP <> "" Then
                        ' Take IPv4 address if exists
                        sIP = sNAAdapterIP.Trim
                    ElseIf sNAAdapterIP6 <> "" Then
                        'else take IPv6 address
                        sIP = sNAAdapterIP6.Trim
                    End If

                    ' The echo carries the 4 ASCII bytes of "Ping" and may not be fragmented.
                    ' Success checks the box; any other IPStatus, or an exception such as an
                    ' invalid address, clears it.
                    Dim options As New System.Net.NetworkInformation.PingOptions()

                    options.DontFragment = True
                    Dim data As String = "Ping"
                    Dim buffer As Byte() = System.Text.Encoding.ASCII.GetBytes(data)
                    Dim timeout As Integer = 1000
                    Using pingSender As New System.Net.NetworkInformation.Ping()
                        Dim reply As System.Net.NetworkInformation.PingReply = pingSender.Send(sIP, timeout, buffer, options)
                        If reply.Status = Net.NetworkInformation.IPStatus.Success Then
                            cbActiveNetwork.Checked = True
                        Else
                            cbActiveNetwork.Checked = False
                        End If
                    End Using
                Else
                    cbActiveNetwork.Checked = False
                End If

            Catch ex As Exception
                cbActiveNetwork.Checked = False
            End Try

            ' The Check Internet don't work if the default gateway is wrong or not exists
            Try
                ' if it is not active no internet connection
                cbInternet.Checked = Functions3.CheckInternetConnection()
                ' Both values come from Functions3. If either call throws, the checkbox is cleared
                ' and the connection type is blanked.
                dfInternetConnectionType.Text = Functions3.GetInternetConnectionType()
                ' Refresh repaints the two controls at once instead of waiting for the next paint
                ' message.
                cbInternet.Refresh()
                dfInternetConnectionType.Refresh()

            Catch
                cbInternet.Checked = False
                dfInternetConnectionType.Text = ""
            End Try
        End If

        ' Tab 1 shows memory. Each figure has its own Try, so one failing call blanks only its own
        ' field.
        If tbMain.SelectedIndex = 1 Then
            Try
                dfFreeVirtualRam.Text = Functions.DiskSizeI(API.AvailableVirtualMemory)
            Catch
                dfFreeVirtualRam.Text = ""
            End Try

            Try
                dfFreeRam.Text = Functions.DiskSizeI(API.AvailablePhysicalMemory)
            Catch
                dfFreeRam.Text = ""
            End Try

            Try
                ' The call is given both variables, and the field then shows nUsed formatted by
                ' Functions.DiskSizeI.
                API.PagingFiles(nTotal, nUsed)
                dfFreePageFile.Text = Functions.DiskSizeI(nUsed)
            Catch
                dfFreePageFile.Text = ""
            End Try
        End If

        '###########################################################################
        ' IPv4
        ' pcNetworkSent.CategoryName = ".NET CLR Networking"
        Try
            ' NextValue returns a Single. Convert.ToInt32 rounds it and throws OverflowException
            ' beyond the Int32 range, which the Catch turns into 0. nData is a scratch value
            ' reused by every counter block below.
            nData = Convert.ToInt32(pcNetworkSent.NextValue())
        Catch
            nData = 0
        End Try

        ' Totals and maxima are form fields, so the displayed maximum is the highest sample seen
        ' by these refreshes, not just this one.
        nSendCount += nData
        If nData > nSentMax Then
            nSentMax = nData
        End If
        dfNetworkSent.Text = nData.ToString

        dfNetworkMaxSent.Text = nSentMax.ToString

        '###########################################################################
        ' IPv4
        ' pcNetworkReceived.CategoryName = ".NET CLR Networking"
        Try
            nData = Convert.ToInt32(pcNetworkReceived.NextValue())
        Catch
            nData = 0
        End Try

        nReceivedCount += nData
        If nData > nReceivedMax Then
            nReceivedMax = nData
        End If
        dfNetworkReceived.Text = nData.ToString

        dfNetworkMaxReceived.Text = nReceivedMax.ToString

        '###########################################################################
        ' IPv4
        ' pcNetworkRetransmitted.CategoryName = ".NET CLR Networking"
        '     = Connections Reset
        Try
            ' This reading is added to nSendCount, the same total as the sent counter above, while
            ' its maximum is tracked separately.
            nData = Convert.ToInt32(pcNetworkRetransmitted.NextValue())
        Catch ex As Exception
            nData = 0
        End Try

        nSendCount += nData
        If nData > nRetransmittedMax Then
            nRetransmittedMax = nData
        End If
        dfNetworkRetransmittedTcp4.Text = nData.ToString

        dfNetworkMaxRetransmittedTcp4.Text = nRetransmittedMax.ToString

        '###########################################################################
        ' IPv6
        ' pcNetworkSent6.CategoryName = ".NET CLR Networking 4.0.0.0"

        Try
            ' The IPv6 blocks follow the IPv4 pattern, each with its own total and maximum fields.
            nData = Convert.ToInt32(pcNetworkSent6.NextValue())
        Catch
            nData = 0
        End Try

        nSendCount6 += nData
        If nData > nSendMax6 Then
            nSendMax6 = nData
        End If
        dfNetworkSend6.Text = nData.ToString

        dfNetworkMaxSend6.Text = nSendMax6.ToString

        '###########################################################################
        ' IPv6
        ' pcNetworkReceived6.CategoryName = ".NET CLR Networking"

        Try
            nData = Convert.ToInt32(pcNetworkReceived6.NextValue())
        Catch
            nData = 0
        End Try

        nReceivedCount6 += nData
        If nData > nReceivedMax6 Then
            nReceivedMax6 = nData
        End If
        dfNetworkReceived6.Text = nData.ToString

        dfNetworkMaxReceived6.Text = nReceivedMax6.ToString

        '###########################################################################
        ' IPv6
        ' pcNetworkRetransmitted6.CategoryName = ".NET CLR Networking"
        Try
            nData = Convert.ToInt32(pcNetworkRetransmitted6.NextValue())
        Catch ex As Exception
            nData = 0
        End Try

        nSendCount += nData
        If nData > nRetransmittedMax6 Then
            nRetransmittedMax6 = nData
        End If
        dfNetworkRetransmittedTcp6.Text = nData.ToString

        dfNetworkMaxRetransmittedTcp6.Text = nRetransmittedMax6.ToString

        '###########################################################################
        ' ###########################################################################
        ' "Network Interface" call in Win8 "Network Adapter, Bytes Received/sec"
        '  .CategoryName = "Network Interface"
        Try
            ' Bytes-per-second readings are also stored in nDataRecivedStore and nDataSentStore
            ' for the bandwidth percentage below. If the read throws, the store keeps its previous
            ' value and the field shows DiskSizeI(0).
            nData = Convert.ToInt32(pcNetworkReceivedBytes.NextValue())

            nDataRecivedStore = nData
            If nData > nDataRecivedMax Then
                nDataRecivedMax = nData
            End If
            dfNetworkAdapterReceived.Text = Functions.DiskSizeI(Convert.ToUInt32(nData))
        Catch
            dfNetworkAdapterReceived.Text = Functions.DiskSizeI(0)
        End Try
        dfNetworkAdapterMaxReceived.Text = Functions.DiskSizeI(Convert.ToUInt32(nDataRecivedMax))

        Try
            nData = Convert.ToInt32(pcNetworkSentBytes.NextValue())

            nDataSentStore = nData
            If nData > nDataSentMax Then
                nDataSentMax = nData
            End If
            dfNetworkAdapterSent.Text = Functions.DiskSizeI(Convert.ToUInt32(nData))
        Catch
            dfNetworkAdapterSent.Text = Functions.DiskSizeI(0)
        End Try
        dfNetworkAdapterMaxSent.Text = Functions.DiskSizeI(Convert.ToUInt32(nDataSentMax))

        Try
            ' The bandwidth reading is formatted with Functions.DiskSize rather than DiskSizeI. On
            ' failure nData is set to 0, so the percentage falls to the "0%" branch instead of
            ' dividing by the last sent-bytes value.
            nData = Convert.ToInt32(pcCurrentBandwidth.NextValue())
            dfNetworkAdapterCurrentBandwidth.Text = Functions.DiskSize(Convert.ToUInt32(nData))
        Catch
            nData = 0
            dfNetworkAdapterCurrentBandwidth.Text = Functions.DiskSize(0)
        End Try

        If nData > 0 Then
            ' The stored byte rates are multiplied by 8 to compare them with the bandwidth, and
            ' Visual Basic's / gives a Double. Example: 500000 received + 125000 sent = 625000
            ' B/s, times 8 is 5000000; divided by 100000000 and times 100 gives "5%".
            dfNetworkAdapterCurrentBandwidthPercent.Text = ((nDataRecivedStore + nDataSentStore) * 8 / nData * 100).ToString("#0.##") & "%"
        Else
            dfNetworkAdapterCurrentBandwidthPercent.Text = "0%"
        End If

        '###########################################################################
        ' pcNetworkAdapterReceived.CategoryName = "Network Adapter"
        Try
            ' The second adapter counters are shown as raw integers, with their own maxima in
            ' nDataRecivedMax2 and nDataSentMax2.
            nData = Convert.ToInt32(pcNetworkAdapterReceived.NextValue())
        Catch
            nData = 0
        End Try

        If nData > nDataRecivedMax2 Then
            nDataRecivedMax2 = nData
        End If
        dfNetworkAdapterReceived2.Text = nData.ToString

        dfNetworkAdapterMaxReceived2.Text = nDataRecivedMax2.ToString

        '###########################################################################
        ' pcNetworkAdapterSent.CategoryName = "Network Adapter"
        Try
            nData = Convert.ToInt32(pcNetworkAdapterSent.NextValue())
        Catch
            nData = 0
        End Try

        If nData > nDataSentMax2 Then
            nDataSentMax2 = nData
        End If
        dfNetworkAdapterSent2.Text = nData.ToString

        dfNetworkAdapterMaxSent2.Text = nDataSentMax2.ToString

        '###########################################################################
        ' pcNetworkAdapterSentDiscarded.CategoryName = "Network Adapter"
        '###########################################################################
        ' pcNetworkAdapterSentError.CategoryName = "Network Adapter"
        Try
            ' Discarded and error readings are both added to one running total on every refresh.
            ' The field therefore shows the sum of all sampled values, not a current rate.
            nData = Convert.ToInt32(pcNetworkAdapterSentDiscarded.NextValue())
        Catch
            nData = 0
        End Try

        nSendErrorCount += nData

        Try
            nData = Convert.ToInt32(pcNetworkAdapterSentError.NextValue())
        Catch
            nData = 0
        End Try

        nSendErrorCount += nData
        dfNetworkAdapterSentErrors.Text = nSendErrorCount.ToString

        '###########################################################################
        ' pcNetworkAdapterReceivedDiscarded.CategoryName = "Network Adapter"
        Try
            ' Received discards and errors build nReceivedErrorCount the same way as the send
            ' side.
            nData = Convert.ToInt32(pcNetworkAdapterReceivedDiscarded.NextValue())
        Catch
            nData = 0
        End Try

        nReceivedErrorCount += nData

        Try
            nData = Convert.ToInt32(pcNetworkAdapterReceivedError.NextValue())
        Catch
            nData = 0
        End Try

        nReceivedErrorCount += nData
        dfNetworkAdapterReceivedErrors.Text = nReceivedErrorCount.ToString
    End Sub

    ''' <summary>
    ''' Tab 3 stops dtTimer3 and starts bgwIp only the first time, because bNetworkTab stays True.
    ''' This also avoids calling RunWorkerAsync again, which throws while the worker is still busy.
    ''' Tab 4 starts bgwPrinter once under bPrinterTab and restarts dtTimer3 on every visit; any
    ''' other tab stops it, so the timer runs only while tab 4 is shown.
    ''' </summary>
    Private Sub tbMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMain.SelectedIndexChanged
        Select Case tbMain.SelectedIndex
            Case 3
                ' change tab to network
                dtTimer3.Stop()
                If bNetworkTab = False Then
                    bNetworkTab = True
                    bgwIp.RunWorkerAsync()
                End If
            Case 4
                ' change tab to printer
                If bPrinterTab = False Then
                    bPrinterTab = True
                    bgwPrinter.RunWorkerAsync()
                    dtTimer3.Enabled = True
                End If
                dtTimer3.Start()
            Case Else
                dtTimer3.Stop()
        End Select
    End Sub

    Private Sub Systeminfo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
    End Sub

    ''' <summary>
    ''' PrinterData runs before PrinterData2 each time the selected printer changes.
    ''' </summary>
    Private Sub coPrinter_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coPrinter.SelectedIndexChanged
        PrinterData()

        PrinterData2()
    End Sub

    ''' <summary>
    ''' Combines two sources for the printer named in coPrinter.Text: the tPrinter record from
    ''' Functions3.GetPrinterStatus and the integer bitmask from API.GetPrinterStatatus6. Bit tests
    ''' on the mask and the numeric error state can each set the paper and toner fields.
    ''' </summary>
    Private Sub PrinterData()
        ' If GetPrinterStatus throws, t is never assigned. Reads of its fields below then either
        ' see default values or fail into the outer Catch, which leaves the remaining fields as
        ' they were.
        Dim t As Functions3.tPrinter
        Try
            t = Functions3.GetPrinterStatus(coPrinter.Text)
        Catch
        End Try

        Dim oPrint1 As Integer
        Try
            ' On failure oPrint1 is 0, so none of the bit tests below match and only the t values
            ' count.
            oPrint1 = API.GetPrinterStatatus6(coPrinter.Text)
        Catch
            oPrint1 = 0
        End Try
        ' Frame captions are the stored base texts followed by the printer name, and they are
        ' rebuilt on every call so the name never stacks.
        frPrinterStat.Text = sStoreText & " " & coPrinter.Text
        frPrintOptions.Text = sStoreText2 & " " & coPrinter.Text
        frPrinterPaperSetting.Text = sStoreText3 & " " & coPrinter.Text

        Try

            ' True = Can't connect to the Server or printer
            If t.bWorkOffline = False Then
                dfPrinterWorkOffline.Text = "ja"
            Else
                dfPrinterWorkOffline.Text = "nein"
            End If

            ' erweiterter Status
            Select Case t.nExtendedPrinterStatus
                Case 1
                    dfExtendedPrinterStatus.Text = "nicht ermittelbar"
                Case 2
                    dfExtendedPrinterStatus.Text = "nicht verfügbar"
                Case 3
                    dfExtendedPrinterStatus.Text = "Leerlauf"
                Case 4
                    dfExtendedPrinterStatus.Text = "Drucken"
                Case 5
                    dfExtendedPrinterStatus.Text = "Aufwärmen"
                Case 6
                    dfExtendedPrinterStatus.Text = "Druckvorgang gestoppt"
                Case 7
                    dfExtendedPrinterStatus.Text = "Offline"
                Case 8
                    dfExtendedPrinterStatus.Text = "pausieren"
                Case 9
                    dfExtendedPrinterStatus.Text = "Fehler"
                Case 10
                    dfExtendedPrinterStatus.Text = "beschäftigt"
                Case 11
                    dfExtendedPrinterStatus.Text = "nicht verfügbar"
                Case 12
                    dfExtendedPrinterStatus.Text = "Wartemodus"
                Case 13
                    dfExtendedPrinterStatus.Text = "wird bearbeitet"
                Case 14
                    dfExtendedPrinterStatus.Text = "Initialisierung"
                Case 15
                    dfExtendedPrinterStatus.Text = "Energiesparmodus"
                Case 16
                    dfExtendedPrinterStatus.Text = "Ausstehende Löschung"
                Case 17
                    dfExtendedPrinterStatus.Text = "Datenübertragung"
                Case 18
                    dfExtendedPrinterStatus.Text = "Manuelle Zufuhr"
                Case Else
                    dfExtendedPrinterStatus.Text = "Statusnummer nicht vergeben"
            End Select

            ' ExtendedDetectedErrorState
            If (oPrint1 And &H2) <> 0 Then
                dfExtendedDetectedErrorState.Text = "Fehler"
            End If

            ' Every branch here, Case Else included, assigns the field. Codes 0 to 15 have labels,
            ' and the code value drives the paper and toner checks below.
            Select Case t.nExtendedDetectedErrorState
                Case 0
                    dfExtendedDetectedErrorState.Text = "nicht verfügbar"
                Case 1
                    dfExtendedDetectedErrorState.Text = "anderer Fehler"
                Case 2
                    dfExtendedDetectedErrorState.Text = "keine Fehler"
                Case 3
                    dfExtendedDetectedErrorState.Text = "wenig Papier"
                Case 4
                    dfExtendedDetectedErrorState.Text = "kein Papier"
                Case 5
                    dfExtendedDetectedErrorState.Text = "wenig Toner"
                Case 6
                    dfExtendedDetectedErrorState.Text = "Kein Toner"
                Case 7
                    dfExtendedDetectedErrorState.Text = "Klappe geöffnet"
                Case 8
                    dfExtendedDetectedErrorState.Text = "Papierstau"
                Case 9
                    dfExtendedDetectedErrorState.Text = "Service benötigt"
                Case 10
                    dfExtendedDetectedErrorState.Text = "Ausgabefach voll"
                Case 11
                    dfExtendedDetectedErrorState.Text = "Papierproblem"
                Case 12
                    dfExtendedDetectedErrorState.Text = "Seite kann nicht gedruckt werden"
                Case 13
                    dfExtendedDetectedErrorState.Text = "Benutzerintervention erforderlich"
                Case 14
                    dfExtendedDetectedErrorState.Text = "Nicht genügend Speicher"
                Case 15
                    dfExtendedDetectedErrorState.Text = "Server nicht bekannt"
                Case Else
                    dfExtendedDetectedErrorState.Text = "Fehlernummer nicht vergeben"
            End Select

            ' Printer Network or Local
            If t.bNetwork = True Then
                dfPrinterConnection.Text = "Netzwerk"
            ElseIf t.bLocal = True Then
                dfPrinterConnection.Text = "lokal"
            Else
                dfPrinterConnection.Text = "unbekannt"
            End If

            ' Paper and toner start as "nicht verfügbar", and later checks overwrite earlier ones.
            ' So a jam beats a paper problem, which beats no paper. Example: oPrint1 = &H18 sets
            ' both the &H10 and &H8 bits, giving "kein Papier" and then "Papierstau", which stays.
            dfPrinterPaper.Text = "nicht verfügbar"
            ' check for Low paper
            If t.nExtendedDetectedErrorState = 3 Then
                dfExtendedDetectedErrorState.Text = "wenig Papier"
            End If

            ' check for No paper (auch &h20)
            If (oPrint1 And &H10) <> 0 OrElse t.nExtendedDetectedErrorState = 4 Then
                dfPrinterPaper.Text = "kein Papier"
            End If

            ' check for Paper problem
            If (oPrint1 And &H40) <> 0 OrElse t.nExtendedDetectedErrorState = 11 Then
                dfPrinterPaper.Text = "Papierproblem"
            End If

            ' check for paper jam
            If (oPrint1 And &H8) <> 0 OrElse t.nExtendedDetectedErrorState = 8 Then
                dfPrinterPaper.Text = "Papierstau"
            End If
            ' The same overwrite order holds for toner, so a no-toner result (&H40000 or state 6)
            ' replaces a low-toner one (&H20000 or state 5).
            dfPrinterToner.Text = "nicht verfügbar"
            ' check for low toner
            If (oPrint1 And &H20000) <> 0 OrElse t.nExtendedDetectedErrorState = 5 Then
                dfPrinterToner.Text = "wenig Toner"
            End If

            ' check for no toner
            If (oPrint1 And &H40000) <> 0 OrElse t.nExtendedDetectedErrorState = 6 Then
                dfPrinterToner.Text = "kein Toner"
            End If

        Catch ex As Exception

        End Try

        ' DoEvents handles pending window messages so the new texts paint now. It can also run
        ' other queued event handlers before this method returns.
        Application.DoEvents()
    End Sub

End Class
