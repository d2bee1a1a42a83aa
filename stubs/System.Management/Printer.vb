' Stand-in for Windows' WMI service (System.Management), answering from Linux.
' Win32_Printer from the CUPS queues: the names and the default through
' System.Drawing.Printing.PrinterSettings, the state and the device URI through lpstat.
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

Friend Module PrinterRows
    Friend Function Printer() As List(Of Dictionary(Of String, Object))
        Dim lRows As New List(Of Dictionary(Of String, Object))
        Dim sDefault As String = New PrinterSettings().PrinterName
        Dim sStates As String = RunTool("lpstat", "-p -v")

        For Each sName As String In PrinterSettings.InstalledPrinters
            Dim tRow = NewRow()
            Dim tState As Match = Regex.Match(If(sStates, ""), "^printer " & Regex.Escape(sName) & " (is idle|now printing|disabled)", RegexOptions.Multiline)
            Dim tDevice As Match = Regex.Match(If(sStates, ""), "^device for " & Regex.Escape(sName) & ": (\S+)", RegexOptions.Multiline)

            tRow("Name") = sName
            tRow("Default") = (sName = sDefault)
            ' A disabled (stopped) queue keeps its jobs like a printer used offline on Windows.
            ' ExtendedPrinterStatus as on Windows: 3 idle, 4 printing, 7 offline.
            If tState.Success Then
                tRow("WorkOffline") = (tState.Groups(1).Value = "disabled")
                tRow("ExtendedPrinterStatus") = CUShort(If(tState.Groups(1).Value = "is idle", 3, If(tState.Groups(1).Value = "now printing", 4, 7)))
            End If
            ' The device URI's scheme tells a network queue from one on a local port (lpstat shows file: URIs as a bare path).
            If tDevice.Success Then
                tRow("Network") = Array.IndexOf({"ipp", "ipps", "http", "https", "socket", "lpd", "smb", "dnssd"}, tDevice.Groups(1).Value.Split(":"c)(0).ToLowerInvariant()) >= 0
                tRow("Local") = Not CBool(tRow("Network"))
            End If
            lRows.Add(tRow)
        Next

        Return lRows
    End Function
End Module
