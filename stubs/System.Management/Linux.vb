' Stand-in for Windows' WMI service (System.Management), answering from Linux.
' Helpers shared by the row files: reading /proc and /sys, PCI names, CIM dates and tools.
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Globalization
Imports System.IO

Friend Module Linux
    Friend Function NewRow() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>The trimmed text of a file, or Nothing when it is missing, unreadable or empty.</summary>
    Friend Function ReadText(sPath As String) As String
        Try
            Dim sText As String = File.ReadAllText(sPath).Trim()
            Return If(sText = "", Nothing, sText)
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>The KEY=VALUE lines of a uevent (or os-release) file, quotes taken off.</summary>
    Friend Function ReadKeys(sPath As String) As Dictionary(Of String, String)
        Dim dKeys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim sText As String = ReadText(sPath)

        If sText IsNot Nothing Then
            For Each sLine In sText.Split(ControlChars.Lf)
                Dim nPos As Integer = sLine.IndexOf("="c)
                If nPos > 0 Then dKeys(sLine.Substring(0, nPos).Trim()) = sLine.Substring(nPos + 1).Trim().Trim(""""c, "'"c)
            Next
        End If

        Return dKeys
    End Function

    Friend Function ToCimDate(dDate As DateTime) As String
        Dim nMinutes As Integer = CInt(If(dDate.Kind = DateTimeKind.Utc, TimeSpan.Zero, TimeZoneInfo.Local.GetUtcOffset(dDate)).TotalMinutes)

        Return dDate.ToString("yyyyMMddHHmmss.ffffff", CultureInfo.InvariantCulture) & If(nMinutes < 0, "-", "+") & Math.Abs(nMinutes).ToString("000")
    End Function

    ''' <summary>
    ''' Vendor and device names of a PCI id pair (hex, as in sysfs), read from the pci.ids list
    ''' the pciutils/hwdata packages install; without that list the hex ids stand for the names.
    ''' </summary>
    Friend Sub GetPciNames(sVendorId As String, sDeviceId As String, ByRef sVendor As String, ByRef sDevice As String)
        Dim sList As String = If(File.Exists("/usr/share/misc/pci.ids"), "/usr/share/misc/pci.ids", "/usr/share/hwdata/pci.ids")
        Dim bInVendor As Boolean

        sVendorId = sVendorId.ToLowerInvariant().Replace("0x", "")
        sDeviceId = sDeviceId.ToLowerInvariant().Replace("0x", "")
        sVendor = sVendorId
        sDevice = sVendorId & ":" & sDeviceId
        If Not File.Exists(sList) Then Return

        For Each sLine In File.ReadLines(sList)
            If sLine.StartsWith(sVendorId & "  ") Then
                sVendor = sLine.Substring(6)
                bInVendor = True
            ElseIf bInVendor AndAlso sLine.StartsWith(ControlChars.Tab & sDeviceId & "  ") Then
                sDevice = sLine.Substring(7)
                Return
            ElseIf bInVendor AndAlso sLine <> "" AndAlso Not sLine.StartsWith(ControlChars.Tab) AndAlso Not sLine.StartsWith("#") Then
                Return
            End If
        Next
    End Sub

    ''' <summary>The output of a tool in the C locale, or Nothing when it is missing or fails.</summary>
    Friend Function RunTool(sFile As String, sArguments As String) As String
        Try
            Dim tStart As New ProcessStartInfo(sFile, sArguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            tStart.EnvironmentVariables("LC_ALL") = "C"
            Using oProcess As Process = Process.Start(tStart)
                Dim sOutput As String = oProcess.StandardOutput.ReadToEnd()
                oProcess.StandardError.ReadToEnd()
                oProcess.WaitForExit()
                Return If(oProcess.ExitCode = 0, sOutput, Nothing)
            End Using
        Catch
            Return Nothing
        End Try
    End Function
End Module
