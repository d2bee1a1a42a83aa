Imports System.Linq
Imports System.Text.RegularExpressions

''' <summary>The rules the jobs rest on, where a fault would show wrong data rather than none.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Functions3's WHERE queries get exactly the row asked for from the stand-in: GetIPv4 and
    ''' GetIPv6 the addresses of the adapter at that position (WHERE Index = n) and nothing for no
    ''' adapter; GetPrinterStatus the state lpstat gives for the printer of that name in any case
    ''' (WHERE Name = '…') and none for a part of the name.
    ''' </summary>
    <Fact>
    Public Sub WhereQueriesGetTheirOwnRow()
        Dim lAdapters As List(Of Functions3.tNetworkAdapterParam) = Functions3.GetNetworkAdapterParam()
        Dim lPrinters = Regex.Matches(Program.Run("lpstat", "-p"), "^printer (\S+) (is idle|now printing|disabled)", RegexOptions.Multiline).Cast(Of Match)().ToList()

        Assert.NotEmpty(lAdapters)
        For nIndex As Integer = 0 To lAdapters.Count - 1
            Dim oInterface = Program.Adapter(lAdapters(nIndex).sMACAddress)
            If oInterface Is Nothing Then Continue For
            For Each bIPv6 As Boolean In {False, True}
                Dim lOwn As List(Of String) = Program.Addresses(oInterface, bIPv6)
                Dim sAddress As String = If(bIPv6, Functions3.GetIPv6(nIndex.ToString()), Functions3.GetIPv4(nIndex.ToString()))
                If lOwn.Count = 0 Then Assert.Equal("", sAddress) Else Assert.Contains(sAddress, lOwn)
            Next
        Next
        Assert.Equal("", Functions3.GetIPv4("-1") & Functions3.GetIPv6(lAdapters.Count.ToString()))

        Assert.True(lPrinters.Any(), "No printer: run tests/Systeminformation.Wmi.Tests/printer-queue first.")
        For Each tPrinter As Match In lPrinters
            Dim sName As String = tPrinter.Groups(1).Value
            Dim sPart As String = sName.Substring(0, sName.Length - 1)
            ' Windows' ExtendedPrinterStatus: 3 idle, 4 printing, 7 offline.
            Dim nStatus As Integer = If(tPrinter.Groups(2).Value = "is idle", 3, If(tPrinter.Groups(2).Value = "now printing", 4, 7))
            Assert.Equal({nStatus, nStatus}, {Functions3.GetPrinterStatus(sName).nExtendedPrinterStatus, Functions3.GetPrinterStatus(sName.ToUpperInvariant()).nExtendedPrinterStatus})
            If Not lPrinters.Any(Function(m) String.Equals(m.Groups(1).Value, sPart, StringComparison.OrdinalIgnoreCase)) Then
                Assert.Equal(0, Functions3.GetPrinterStatus(sPart).nExtendedPrinterStatus)
            End If
        Next
    End Sub

End Class
