Imports System.Printing
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets code anywhere in the same assembly reach these controls. WithEvents lets methods
    ''' with a Handles clause naming a field attach to that field's events. Assigning a different
    ''' instance to such a field moves those handlers to the new object, and assigning Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents lbFreePageFile As Controls1.Label
    Friend WithEvents lbPageFile As Controls1.Label
    ''' <summary>
    ''' Each menu entry below is its own field, but a ToolStripMenuItem appears only after it is
    ''' added to a MenuStrip's Items or a parent item's DropDownItems. A new entry therefore needs
    ''' both a field and a place in that hierarchy.
    ''' </summary>
    Friend WithEvents msMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScreenshot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dfInstaller As Controls1.DataField
    Friend WithEvents lbInstaller As Controls1.Label
    Friend WithEvents lbBrowser As Controls1.Label
    Friend WithEvents dfBrowser As Controls1.DataField
    Friend WithEvents lbZip As Controls1.Label
    Friend WithEvents dfZip As Controls1.DataField
    Friend WithEvents lbEMail As Controls1.Label
    Friend WithEvents dfEMail As Controls1.DataField
    ''' <summary>
    ''' A TabPage is shown only while it sits in a TabControl's TabPages collection. Declaring the
    ''' field alone puts nothing on screen.
    ''' </summary>
    Friend WithEvents tpCulture As System.Windows.Forms.TabPage
    Friend WithEvents frCulture As Controls1.Frame
    Friend WithEvents dfCCultureShortName As Controls1.DataField
    Friend WithEvents lbCCultureShortName As Controls1.Label
    Friend WithEvents dfCCultureID As Controls1.DataField
    Friend WithEvents lbCCultureID As Controls1.Label
    Friend WithEvents dfCName As Controls1.DataField
    Friend WithEvents dfCEnglishName As Controls1.DataField
    Friend WithEvents lbCName As Controls1.Label
    Friend WithEvents lbCEnglishName As Controls1.Label
    Friend WithEvents frCalendar As Controls1.Frame
    Friend WithEvents dfCCalendarType As Controls1.DataField
    Friend WithEvents lbCCalendarType As Controls1.Label
    Friend WithEvents dfCCalendarName As Controls1.DataField
    Friend WithEvents lbCCalendarName As Controls1.Label
    Friend WithEvents dfCDate As Controls1.DataField
    Friend WithEvents dfCTime As Controls1.DataField
    Friend WithEvents lbCDate As Controls1.Label
    Friend WithEvents lbCTime As Controls1.Label
    Friend WithEvents cbMetric As Controls1.CheckBox
    Friend WithEvents lbMetric As Controls1.Label
    Friend WithEvents dfCSeparator As Controls1.DataField
    Friend WithEvents dfCDecimalSeparator As Controls1.DataField
    Friend WithEvents lbCSeparator As Controls1.Label
    Friend WithEvents lbCDecimalSeparator As Controls1.Label
    Friend WithEvents dfCCurrencyName As Controls1.DataField
    Friend WithEvents dfCCurrency As Controls1.DataField
    Friend WithEvents lbCCurrencyName As Controls1.Label
    Friend WithEvents lbCCurrency As Controls1.Label
    Friend WithEvents dfCWeek As Controls1.DataField
    Friend WithEvents lbCWeek As Controls1.Label
    Friend WithEvents dfCMonth As Controls1.DataField
    Friend WithEvents lbCMonth As Controls1.Label
    Friend WithEvents dfCodePage As Controls1.DataField
    Friend WithEvents lbCodePage As Controls1.Label
    Friend WithEvents dfCFirstWeekday As Controls1.DataField
    Friend WithEvents lbCFirstWeekday As Controls1.Label
    Friend WithEvents coCInstalled As Controls1.ComboBox
    Friend WithEvents lbCInstalled As Controls1.Label
    Friend WithEvents dfCActualDate As Controls1.DataField
    Friend WithEvents lbCActualDate As Controls1.Label
    Friend WithEvents dfCEra As Controls1.DataField
    Friend WithEvents lbCEra As Controls1.Label
    Friend WithEvents dfCAActualDate As Controls1.DataField
    Friend WithEvents lbCAActualDate As Controls1.Label
    Friend WithEvents dfCACalendarType As Controls1.DataField
    Friend WithEvents lbCACalendarType As Controls1.Label
    Friend WithEvents dfCACalendar As Controls1.DataField
    Friend WithEvents lbCACalendar As Controls1.Label
    Friend WithEvents lbProgrammDate As Controls1.Label
    Friend WithEvents dfIp4 As Controls1.DataField
    Friend WithEvents lbIP As Controls1.Label
    Friend WithEvents cbRightToLeft As Controls1.CheckBox
    Friend WithEvents lbRightToLeft As Controls1.Label
    Friend WithEvents lbWorkgroup As Controls1.Label
    Friend WithEvents lbZoom As Controls1.Label
    Friend WithEvents dfZoom As Controls1.DataField
    ''' <summary>
    ''' Printer settings controls come in pairs whose names differ only in the lb or df prefix, as
    ''' in lbPrinterSettingsResolution and dfPrinterSettingsResolution. Renaming one side without
    ''' the other breaks the naming that ties each caption to its value.
    ''' </summary>
    Friend WithEvents dfPrinterSettingsResolution As Controls1.DataField
    Friend WithEvents dfPrinterSettingsPaperSizes As Controls1.DataField
    Friend WithEvents lbPrinterSettingsPaperSource As Controls1.Label
    Friend WithEvents lbPrinterSettingsResolution As Controls1.Label
    Friend WithEvents lbPrinterSettingsPaperSizes As Controls1.Label
    Friend WithEvents lbPrinterSettingsColor As Controls1.Label
    Friend WithEvents lbPrinterSettingsDublex As Controls1.Label
    Friend WithEvents frPrinterSettingsLandscape As Controls1.Frame
    Friend WithEvents frPrinterSettingsMargins As Controls1.Frame
    Friend WithEvents dfPrinterSettingsMarginsRight As Controls1.DataField
    Friend WithEvents lbPrinterSettingsMarginsLeft As Controls1.Label
    Friend WithEvents dfPrinterSettingsMarginsBottom As Controls1.DataField
    Friend WithEvents lbPrinterSettingsMarginsRight As Controls1.Label
    Friend WithEvents lbPrinterSettingsMarginsTop As Controls1.Label
    Friend WithEvents lbPrinterSettingsMarginsBottom As Controls1.Label
    Friend WithEvents dfPrinterSettingsMarginsLeft As Controls1.DataField
    Friend WithEvents dfPrinterSettingsMarginsTop As Controls1.DataField
    Friend WithEvents rbPrinterSettingsLandscape1 As Controls1.RadioButton
    Friend WithEvents rbPrinterSettingsLandscape2 As Controls1.RadioButton
    Friend WithEvents frPrinterSettingsPaper As Controls1.Frame
    ''' <summary>
    ''' Each Yes/No pair from here on has its own Panel field. For buttons that follow WinForms
    ''' RadioButton behaviour, automatic exclusivity applies only among siblings of one parent
    ''' container. Moving a button to another container changes which buttons it clears when
    ''' checked.
    ''' </summary>
    Friend WithEvents panPrinterSettingsColor As System.Windows.Forms.Panel
    Friend WithEvents rbPrinterSettingsColorNo As Controls1.RadioButton
    Friend WithEvents rbPrinterSettingsColorYes As Controls1.RadioButton
    Friend WithEvents panPrinterSettingsDublex As System.Windows.Forms.Panel
    Friend WithEvents rbPrinterSettingsDublexNo As Controls1.RadioButton
    Friend WithEvents rbPrinterSettingsDublexYes As Controls1.RadioButton
    Friend WithEvents panPrinterColor As System.Windows.Forms.Panel
    Friend WithEvents rbPrinterColorNo As Controls1.RadioButton
    Friend WithEvents rbPrinterColorYes As Controls1.RadioButton
    Friend WithEvents panPrinterDublex As System.Windows.Forms.Panel
    Friend WithEvents rbPrinterDublexNo As Controls1.RadioButton
    Friend WithEvents rbPrinterDublexYes As Controls1.RadioButton
    Friend WithEvents frPrinterStat As Controls1.Frame
    Friend WithEvents dfPrinterConnection As Controls1.DataField
    Friend WithEvents lbPrinterConnection As Controls1.Label
    Friend WithEvents dfPrinterToner As Controls1.DataField
    Friend WithEvents lbPrinterToner As Controls1.Label
    Friend WithEvents dfPrinterPaper As Controls1.DataField
    Friend WithEvents lbPrinterPaper As Controls1.Label
    Friend WithEvents dfExtendedDetectedErrorState As Controls1.DataField
    Friend WithEvents lbExtendedDetectedErrorState As Controls1.Label
    Friend WithEvents dfExtendedPrinterStatus As Controls1.DataField
    Friend WithEvents lbExtendedPrinterStatus As Controls1.Label
    Friend WithEvents dfPrinterWorkOffline As Controls1.DataField
    Friend WithEvents lbPrinterWorkOffline As Controls1.Label
    Friend WithEvents cbDatabaseNetworkDrive As Controls1.CheckBox
    Friend WithEvents lbDatabaseNetworkDrive As Controls1.Label
    Friend WithEvents cbDatabaseLocal As Controls1.CheckBox
    Friend WithEvents lbDatabaseLocal As Controls1.Label
    Friend WithEvents cbDatabaseUsb As Controls1.CheckBox
    Friend WithEvents lbDatabaseUsb As Controls1.Label
    Friend WithEvents cbDatabaseRam As Controls1.CheckBox
    Friend WithEvents lbDatabaseRam As Controls1.Label
    Friend WithEvents lbDatabaseServer As Controls1.Label
    Friend WithEvents dfDatabaseServer As Controls1.DataField
    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread through the message loop, so its handler may
    ''' update these controls directly, but a long-running handler freezes the form. Tick repeats
    ''' every Interval milliseconds until Enabled is set to False or Stop is called.
    ''' </summary>
    Friend WithEvents dtTimerStart As System.Windows.Forms.Timer

#Region "Variables"

    ''' <summary>
    ''' Dim at class level declares a Private field, and numeric fields start at 0. Here nVersion is
    ''' a 32-bit Integer, capped at 2,147,483,647.
    ''' </summary>
    Dim nVersion As Integer
    Dim sLicense As String
    ''' <summary>
    ''' Long is 64-bit, so values here can exceed the Integer limit of 2,147,483,647 and reach about
    ''' 9.2 quintillion before overflowing.
    ''' </summary>
    Dim nData As Long
    ''' <summary>
    ''' Single carries about seven significant digits. For example, 123,456,789 is held as
    ''' 123,456,792, so large maxima shown from these fields are rounded. Like all class fields,
    ''' they are 0 until first assigned.
    ''' </summary>
    Dim nSentMax As Single
    ''' <summary>
    ''' This field has the same Single rounding as nSentMax, which affects comparisons. After
    ''' 123,456,789 is stored as 123,456,792, a later reading of 123,456,790 tests as smaller with
    ''' &gt;, even though it is larger than the true earlier value.
    ''' </summary>
    Dim nReceivedMax As Single
    Dim nRetransmittedMax As Single

    ''' <summary>
    ''' These three parallel the group above with a 6 in the name and the same Single type, so the
    ''' same seven-digit rounding applies. Each stays 0 on its own until assigned.
    ''' </summary>
    Dim nSendMax6 As Single
    Dim nReceivedMax6 As Single
    Dim nRetransmittedMax6 As Single

    ''' <summary>
    ''' This starts as Nothing like the other String fields; concatenating it with &amp; treats
    ''' Nothing as an empty string, while calling a member on it throws NullReferenceException.
    ''' </summary>
    Dim _ExtendedCommandLine As String
    Const WM_DEVICECHANGE As Integer = &H219I

#End Region

End Class
