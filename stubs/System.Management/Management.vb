' Stand-in for Windows' WMI service (System.Management), answering from Linux.
' It holds only the types and members the program calls, and answers the WQL it sends:
' "SELECT * FROM <class>", with at most one "WHERE Property = value". The rows come from
' this machine's own data (see the other files); a class it doesn't have gives no rows.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class ObjectQuery
    Friend ReadOnly sQuery As String

    Public Sub New(sQueryString As String)
        sQuery = sQueryString
    End Sub
End Class

Public Class ManagementObjectSearcher
    Implements IDisposable

    Private ReadOnly sQuery As String

    Public Sub New(oQuery As ObjectQuery)
        sQuery = oQuery.sQuery
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Return New ManagementObjectCollection(Wql.Run(sQuery))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class ManagementObjectCollection
    Implements IEnumerable(Of ManagementObject), IDisposable

    Private ReadOnly lObjects As List(Of ManagementObject)

    Friend Sub New(lItems As List(Of ManagementObject))
        lObjects = lItems
    End Sub

    Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
        Return lObjects.GetEnumerator()
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return lObjects.GetEnumerator()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class ManagementObject
    Implements IDisposable

    Private ReadOnly dValues As Dictionary(Of String, Object)

    Friend Sub New(dRow As Dictionary(Of String, Object))
        dValues = dRow
    End Sub

    ''' <summary>The property's value, or Nothing where this machine doesn't know it.</summary>
    Default Public ReadOnly Property Item(sPropertyName As String) As Object
        Get
            Dim oValue As Object = Nothing
            dValues.TryGetValue(sPropertyName, oValue)
            Return oValue
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Friend Module Wql
    Private ReadOnly rQuery As New Regex("^\s*SELECT\s+\*\s+FROM\s+(\w+)(?:\s+WHERE\s+(\w+)\s*=\s*('(?:[^'\\]|\\.)*'|[\w.+-]+))?\s*$", RegexOptions.IgnoreCase)

    Friend Function Run(sQuery As String) As List(Of ManagementObject)
        Dim tMatch As Match = rQuery.Match(sQuery)
        Dim lRows As List(Of Dictionary(Of String, Object))
        Dim lObjects As New List(Of ManagementObject)

        If Not tMatch.Success Then Throw New ArgumentException("Query not understood: " & sQuery)

        Select Case tMatch.Groups(1).Value.ToLowerInvariant()
            Case "win32_operatingsystem" : lRows = ComputerRows.OperatingSystem()
            Case "win32_computersystem" : lRows = ComputerRows.ComputerSystem()
            Case "win32_bios" : lRows = ComputerRows.Bios()
            Case "win32_baseboard" : lRows = ComputerRows.BaseBoard()
            Case "win32_processor" : lRows = ComputerRows.Processor()
            Case "win32_diskdrive" : lRows = DriveRows.DiskDrive()
            Case "win32_cdromdrive" : lRows = DriveRows.CDROMDrive()
            Case "win32_serialport" : lRows = DriveRows.SerialPort()
            Case "win32_parallelport" : lRows = DriveRows.ParallelPort()
            Case "win32_videocontroller" : lRows = DisplayRows.VideoController()
            Case "cim_videocontrollerresolution" : lRows = DisplayRows.VideoControllerResolution()
            Case "win32_desktopmonitor" : lRows = DisplayRows.DesktopMonitor()
            Case "win32_networkadapter" : lRows = NetworkRows.NetworkAdapter()
            Case "win32_networkadapterconfiguration" : lRows = NetworkRows.NetworkAdapterConfiguration()
            Case "win32_printer" : lRows = PrinterRows.Printer()
            Case Else : lRows = New List(Of Dictionary(Of String, Object))
        End Select

        For Each dRow In lRows
            If Not tMatch.Groups(2).Success OrElse IsEqual(If(dRow.ContainsKey(tMatch.Groups(2).Value), dRow(tMatch.Groups(2).Value), Nothing), tMatch.Groups(3).Value) Then
                lObjects.Add(New ManagementObject(dRow))
            End If
        Next

        Return lObjects
    End Function

    ' WQL compares strings without regard to case; a quoted value may escape ' and \ with \.
    Private Function IsEqual(oValue As Object, sLiteral As String) As Boolean
        Dim nLiteral, nValue As Decimal

        If oValue Is Nothing Then Return False
        If sLiteral.StartsWith("'") Then
            Return String.Equals(oValue.ToString(), Regex.Replace(sLiteral.Substring(1, sLiteral.Length - 2), "\\(.)", "$1"), StringComparison.OrdinalIgnoreCase)
        End If

        Return Decimal.TryParse(sLiteral, NumberStyles.Float, CultureInfo.InvariantCulture, nLiteral) AndAlso
            Decimal.TryParse(Convert.ToString(oValue, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, nValue) AndAlso
            nLiteral = nValue
    End Function
End Module
