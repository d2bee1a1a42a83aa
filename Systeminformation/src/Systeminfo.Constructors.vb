' Builds and starts the system information form. Each constructor runs InitializeComponent and
' sets the version state. The fields hold performance counters and running totals for network
' statistics, plus flags for the network and printer tabs. The Load handler then starts
' dtTimerStart, so the timer's work begins only once the form has loaded.
Option Strict Off

Imports Microsoft.Win32
Imports Controls1
Imports System.Management
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports System.Printing

Partial Public Class Systeminfo

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the caller's version number and license text once the designer controls exist,
    ''' leaving the database frames as the designer laid them out.
    ''' </summary>
    Public Sub New(ByVal nVersion As Integer, Optional ByVal sLicenseString As String = "", Optional ByVal nStyle As Integer = 0)

        '--- Windows Form-Designer-Unterstützung InitializeComponent()
        InitializeComponent()
        Me.nVersion = nVersion
        Me.sLicense = sLicenseString

    End Sub

    Public Sub New()

        ' Visual styles are enabled before InitializeComponent so the controls created there are
        ' drawn with the system theme.
        System.Windows.Forms.Application.EnableVisualStyles()

        InitializeComponent()

        '--- Additional Nodes 
        frDatabase.Height = 435
        ' Only the outer database frame stays visible, at a fixed height of 435, while the two
        ' inner frames are hidden.
        frActualDatabase.Visible = False
        frDatabaseUser.Visible = False

        '--- Version information
        Me.nVersion = 0

        Me.MinimizeBox = True 'allow minimizing of the form

    End Sub
    '-----------------------------------------------------------------------------------'

    '--- Eigenschaften ---'

    '-----------------------------------------------------------------------------------'
    Private bChange As Boolean = False

    ''' <summary>
    ''' Each counter is created with no category, counter or instance name and yields no data until
    ''' those are assigned.
    ''' </summary>
    Private pcNetworkSent As New PerformanceCounter
    Private pcNetworkReceived As New PerformanceCounter
    Private pcNetworkRetransmitted As New PerformanceCounter
    Private pcNetworkSent6 As New PerformanceCounter
    Private pcNetworkReceived6 As New PerformanceCounter
    Private pcNetworkRetransmitted6 As New PerformanceCounter
    Private pcNetworkSentBytes As New PerformanceCounter
    Private pcNetworkReceivedBytes As New PerformanceCounter
    Private pcCurrentBandwidth As New PerformanceCounter
    Private pcDataSent As New PerformanceCounter
    Private pcDataRecived As New PerformanceCounter
    Private pcNetworkAdapterSent As New PerformanceCounter
    Private pcNetworkAdapterReceived As New PerformanceCounter
    Private pcNetworkAdapterSentError As New PerformanceCounter
    Private pcNetworkAdapterReceivedError As New PerformanceCounter
    Private pcNetworkAdapterSentDiscarded As New PerformanceCounter
    Private pcNetworkAdapterReceivedDiscarded As New PerformanceCounter


    Private bUpdateUSBVol As Boolean = False
    Private bCulture As Boolean = False

    Private dtDate As Date = #1/1/2000#

    Private sStoreText As String = ""
    Private sStoreText2 As String = ""
    Private sStoreText3 As String = ""


    ''' <summary>
    ''' These running counts are Single, so very large totals lose precision in their low digits.
    ''' </summary>
    Private nSendCount As Single = 0
    Private nReceivedCount As Single = 0
    Private nSendCount6 As Single = 0
    Private nReceivedCount6 As Single = 0

    Private nDataSentStore As Long = 0
    Private nDataRecivedStore As Long = 0
    Private nDataSentMax As Long = 0
    Private nDataRecivedMax As Long = 0
    Private nDataSentMax2 As Long = 0
    Private nDataRecivedMax2 As Long = 0

    Private nSendErrorCount As Single = 0
    Private nReceivedErrorCount As Single = 0

    Private sNAAdapterIP As String = ""
    Private sNAAdapterIP6 As String = ""


    Private col As New Hashtable
    Private bNetworkTab As Boolean = False

    Private bPrinterTab As Boolean = False

    ''' <summary>
    ''' Passes the value straight through to _ExtendedCommandLine without checking it.
    ''' </summary>
    Public Property ExtendedCommandLine() As String
        Get
            Return _ExtendedCommandLine
        End Get
        Set(ByVal Value As String)
            _ExtendedCommandLine = Value
        End Set
    End Property

    ''' <summary>
    ''' Starting the timer from Load rather than a constructor ensures the form and all its controls
    ''' exist before the timer runs.
    ''' </summary>
    Private Sub Systeminfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtTimerStart.Enabled = True
        dtTimerStart.Start()
    End Sub
End Class
