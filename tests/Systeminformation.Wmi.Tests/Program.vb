Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's main form, shown and pumped until its start timer has run the workers and they
''' have filled the tabs (disposing it waits for every worker); and what the machine says itself.
''' </summary>
Public NotInheritable Class Program
    Implements IDisposable

    ''' <summary>Exceptions that reached Application.ThreadException (so no dialog opens for them) while the form started.</summary>
    Private Shared ReadOnly lErrors As New List(Of Exception)

    Public ReadOnly oForm As Systeminfo
    Private ReadOnly oContext As SynchronizationContext

    Shared Sub New()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(s, e) lErrors.Add(e.Exception)
    End Sub

    Public Sub New()
        ' Under xunit's own context RunWorkerCompleted would run on the thread pool.
        oContext = SynchronizationContext.Current
        lErrors.Clear()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        oForm = New Systeminfo()
        oForm.Show()
        Try
            Assert.True(WaitFor(Function() Not oForm.dtTimerStart.Enabled AndAlso Not {oForm.bgwGenerally, oForm.bgwHardware, oForm.bgwGrapic, oForm.bgwNetwork}.Any(Function(o) o.IsBusy), 90), "The workers did not finish.")
            Assert.Empty(lErrors)
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>Pumps the message loop until fCondition holds or nSeconds have passed.</summary>
    Public Shared Function WaitFor(ByVal fCondition As Func(Of Boolean), ByVal nSeconds As Integer) As Boolean
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If fCondition() Then Return True
            Thread.Sleep(20)
        Loop While oWatch.Elapsed.TotalSeconds < nSeconds
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        oForm.dtTimer.Stop()
        oForm.dtTimer2.Stop()
        oForm.dtTimer3.Stop()
        WaitFor(Function() Not {oForm.bgwGenerally, oForm.bgwHardware, oForm.bgwGrapic, oForm.bgwNetwork, oForm.bgwCulture, oForm.bgwUpdate, oForm.bgwDatabase, oForm.bgwIp, oForm.bgwPrinter}.Any(Function(o) o.IsBusy), 60)
        oForm.Dispose()
        Application.DoEvents()
        SynchronizationContext.SetSynchronizationContext(oContext)
    End Sub

    ''' <summary>The trimmed text of a file, or "" when there is none.</summary>
    Public Shared Function ReadText(ByVal sPath As String) As String
        Try
            Return File.ReadAllText(sPath).Trim()
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>"package/core" per logical processor, from the kernel's CPU topology.</summary>
    Public Shared Function Topology() As List(Of String)
        Return Directory.GetDirectories("/sys/devices/system/cpu", "cpu*").Where(Function(s) Directory.Exists(s & "/topology")).
            Select(Function(s) ReadText(s & "/topology/physical_package_id") & "/" & ReadText(s & "/topology/core_id")).ToList()
    End Function

    ''' <summary>The sizes in bytes of the disks in /sys/block (no optical drives, no devices without hardware).</summary>
    Public Shared Function Disks() As List(Of ULong)
        Return Directory.GetDirectories("/sys/block").Where(Function(s) Directory.Exists(s & "/device") AndAlso Not Path.GetFileName(s).StartsWith("sr")).
            Select(Function(s) CULng(ReadText(s & "/size")) * 512UL).ToList()
    End Function

    ''' <summary>The interface with this MAC (written as WMI writes it), or Nothing.</summary>
    Public Shared Function Adapter(ByVal sMac As String) As NetworkInterface
        Return NetworkInterface.GetAllNetworkInterfaces().FirstOrDefault(Function(o) sMac <> "" AndAlso o.GetPhysicalAddress().ToString() = sMac.Replace(":", ""))
    End Function

    ''' <summary>The IPv4 or IPv6 addresses of an interface, without scope.</summary>
    Public Shared Function Addresses(ByVal oInterface As NetworkInterface, ByVal bIPv6 As Boolean) As List(Of String)
        Return oInterface.GetIPProperties().UnicastAddresses.Where(Function(o) (o.Address.AddressFamily = AddressFamily.InterNetworkV6) = bIPv6).
            Select(Function(o) o.Address.ToString().Split("%"c)(0)).ToList()
    End Function

    ''' <summary>What a command prints in the C locale, waited for at most 30 s.</summary>
    Public Shared Function Run(ByVal sFile As String, ByVal sArguments As String) As String
        Dim tStart As New ProcessStartInfo(sFile, sArguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        tStart.EnvironmentVariables("LC_ALL") = "C"
        Using oProcess As Process = Process.Start(tStart)
            Dim oOutput = oProcess.StandardOutput.ReadToEndAsync()
            Assert.True(oProcess.WaitForExit(30000), sFile & " did not end.")
            Return oOutput.Result
        End Using
    End Function

End Class
