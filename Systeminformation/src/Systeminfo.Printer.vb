' Fills the printer tab of the Systeminfo form from the System.Drawing.Printing settings of the
' printer named in coPrinter, and declares value-type records for database, general, graphics,
' hardware, network and update data. PrinterData2 reads one PrinterSettings object and writes it
' into radio buttons, text fields and three combo lists. When no settings come back, or any read
' throws, it puts the same controls into a fixed "no" and empty state instead. The tick of
' dtTimer3 calls PrinterData.
Imports System.Timers
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Controls1
Imports System.Drawing.Printing
Imports System.Management

Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    REM PRINTER //*******************************************************************************************************************************************
    REM *********************************************************************************************************************************************************
    Private Sub PrinterData2()

        ' The whole read is inside one Try, so an exception from GetPrinterSetting or from any
        ' property read part way through falls to the Catch. The Catch overwrites whatever had
        ' already been filled with the reset values, and nothing is rethrown.
        Try

            Dim PrinterSetting As PrinterSettings

            ' The printer name is whatever text coPrinter currently shows; a Nothing result is
            ' handled by the Else branch below rather than by the Catch.
            PrinterSetting = PrintFunctions.GetPrinterSetting(coPrinter.Text)

            If Not PrinterSetting Is Nothing Then

                ' Only Horizontal and Vertical count as duplex, so Simplex and Default both leave
                ' the No button checked; both buttons are set explicitly in each branch so exactly
                ' one ends up checked.
                If PrinterSetting.Duplex = Duplex.Horizontal Or PrinterSetting.Duplex = Duplex.Vertical Then
                    Me.rbPrinterSettingsDublexYes.Checked = True
                    Me.rbPrinterSettingsDublexNo.Checked = False
                Else
                    Me.rbPrinterSettingsDublexYes.Checked = False
                    Me.rbPrinterSettingsDublexNo.Checked = True
                End If

                ' Landscape1 is checked when the default page is not landscape and Landscape2 when
                ' it is, so the pair is always opposite; the colour pair below follows the same
                ' pattern.
                Me.rbPrinterSettingsLandscape1.Checked = Not (PrinterSetting.DefaultPageSettings.Landscape)
                Me.rbPrinterSettingsLandscape2.Checked = (PrinterSetting.DefaultPageSettings.Landscape)

                Me.rbPrinterSettingsColorYes.Checked = PrinterSetting.DefaultPageSettings.Color
                Me.rbPrinterSettingsColorNo.Checked = Not (PrinterSetting.DefaultPageSettings.Color)

                ' PaperSize Width and Height are in hundredths of an inch; each is multiplied by
                ' the factor and the result is labelled mm. The "####0" format rounds to a whole
                ' number, so a width of 850 gives about 215.84 and shows as 216.
                Me.dfPrinterSettingsPaperSizes.Text = PrinterSetting.DefaultPageSettings.PaperSize.PaperName & " " & (PrinterSetting.DefaultPageSettings.PaperSize.Width * 0.2539298669891173).ToString("####0") & " x " & (PrinterSetting.DefaultPageSettings.PaperSize.Height * 0.2539298669891173).ToString("####0") & " mm"

                ' Custom resolutions carry explicit dot counts and are shown as X x Y DPI, for
                ' example 600 x 600 DPI; other kinds show only the enum name such as High. The
                ' combo list below uses the same two formats so this text can be matched against
                ' it later.
                If PrinterSetting.DefaultPageSettings.PrinterResolution.Kind = PrinterResolutionKind.Custom Then
                    Me.dfPrinterSettingsResolution.Text = PrinterSetting.DefaultPageSettings.PrinterResolution.X.ToString & " x " & PrinterSetting.DefaultPageSettings.PrinterResolution.Y.ToString & " DPI"
                Else
                    Me.dfPrinterSettingsResolution.Text = PrinterSetting.DefaultPageSettings.PrinterResolution.Kind.ToString
                End If

                Me.dfPrinterSettingsPaperSource.Text = PrinterSetting.DefaultPageSettings.PaperSource.SourceName

                ' Margins are also in hundredths of an inch and use the same factor, but "0.##"
                ' keeps up to two decimals, so a left margin of 100 shows as 25.39.
                Me.dfPrinterSettingsMarginsLeft.Text = (PrinterSetting.DefaultPageSettings.Margins.Left * 0.2539298669891173).ToString("0.##")
                Me.dfPrinterSettingsMarginsBottom.Text = (PrinterSetting.DefaultPageSettings.Margins.Bottom * 0.2539298669891173).ToString("0.##")
                Me.dfPrinterSettingsMarginsRight.Text = (PrinterSetting.DefaultPageSettings.Margins.Right * 0.2539298669891173).ToString("0.##")
                Me.dfPrinterSettingsMarginsTop.Text = (PrinterSetting.DefaultPageSettings.Margins.Top * 0.2539298669891173).ToString("0.##")

                ' These buttons describe what the printer can do, while the rbPrinterSettings
                ' buttons above describe its current default page settings; a printer may support
                ' duplex yet default to single-sided.
                Me.rbPrinterDublexYes.Checked = PrinterSetting.CanDuplex
                Me.rbPrinterDublexNo.Checked = Not (PrinterSetting.CanDuplex)

                Me.rbPrinterColorYes.Checked = PrinterSetting.SupportsColor
                Me.rbPrinterColorNo.Checked = Not (PrinterSetting.SupportsColor)

                Me.dfPrinterMaxCopies.Text = PrinterSetting.MaximumCopies.ToString
                Me.dfPrinterLandscapeAngle.Text = PrinterSetting.LandscapeAngle.ToString

                Me.coPrinterPaperSizes.Items.Clear()
                ' The list is rebuilt from scratch on each call, so switching printers leaves no
                ' names from the previous one; duplicate paper names are added as separate items.
                For Each tPaperSize As System.Drawing.Printing.PaperSize In PrinterSetting.PaperSizes
                    Me.coPrinterPaperSizes.Items.Add(tPaperSize.PaperName)
                Next tPaperSize
                ' Sorting is switched on after filling, which in Windows Forms sorts the items
                ' already present; the paper source list below stays in the order the driver
                ' reports.
                Me.coPrinterPaperSizes.Sorted = True

                ' Setting Text to the default paper name selects the matching item when one
                ' exists; the empty Catch means a failure here leaves the combo as it is and does
                ' not reach the outer reset.
                Try
                    Me.coPrinterPaperSizes.Text = PrinterSetting.DefaultPageSettings.PaperSize.PaperName
                Catch
                End Try

                Me.coPrinterPaperSource.Items.Clear()
                For Each tPaperSource As System.Drawing.Printing.PaperSource In PrinterSetting.PaperSources
                    Me.coPrinterPaperSource.Items.Add(tPaperSource.SourceName)
                Next tPaperSource

                Try
                    Me.coPrinterPaperSource.Text = PrinterSetting.DefaultPageSettings.PaperSource.SourceName
                Catch
                End Try

                Me.coPrinterResolutions.Items.Clear()
                For Each tPrinterResolution As System.Drawing.Printing.PrinterResolution In PrinterSetting.PrinterResolutions
                    If tPrinterResolution.Kind = PrinterResolutionKind.Custom Then
                        Me.coPrinterResolutions.Items.Add(tPrinterResolution.X.ToString & " x " & tPrinterResolution.Y.ToString & " DPI")
                    Else
                        Me.coPrinterResolutions.Items.Add(tPrinterResolution.Kind.ToString)
                    End If
                Next tPrinterResolution

                ' The resolution combo is aligned by copying the text already built for
                ' dfPrinterSettingsResolution, which matches a list item only because both use
                ' identical formatting.
                Try
                    Me.coPrinterResolutions.Text = Me.dfPrinterSettingsResolution.Text
                Catch
                End Try

            Else

                ' No settings object: the buttons fall back to no duplex, not landscape and no
                ' colour, and every text field and combo list handled here is emptied, mirroring
                ' the Catch branch.
                Me.rbPrinterSettingsDublexYes.Checked = False
                Me.rbPrinterSettingsDublexNo.Checked = True

                Me.rbPrinterSettingsLandscape1.Checked = True
                Me.rbPrinterSettingsLandscape2.Checked = False

                Me.rbPrinterSettingsColorYes.Checked = False
                Me.rbPrinterSettingsColorNo.Checked = True

                Me.dfPrinterSettingsPaperSizes.Text = ""
                Me.dfPrinterSettingsResolution.Text = ""
                Me.dfPrinterSettingsPaperSource.Text = ""

                Me.rbPrinterDublexYes.Checked = False
                Me.rbPrinterDublexNo.Checked = True

                Me.rbPrinterColorYes.Checked = False
                Me.rbPrinterColorNo.Checked = True

                Me.dfPrinterMaxCopies.Text = ""
                Me.dfPrinterLandscapeAngle.Text = ""

                Me.coPrinterPaperSizes.Items.Clear()
                Me.coPrinterPaperSizes.Text = ""

                Me.coPrinterPaperSource.Items.Clear()
                Me.coPrinterPaperSource.Text = ""

                Me.coPrinterResolutions.Items.Clear()
                Me.coPrinterResolutions.Text = ""

            End If

        Catch

            ' Same reset as the Nothing branch, so a failed read and a missing printer look
            ' identical on screen.
            Me.rbPrinterSettingsDublexYes.Checked = False
            Me.rbPrinterSettingsDublexNo.Checked = True

            Me.rbPrinterSettingsLandscape1.Checked = True
            Me.rbPrinterSettingsLandscape2.Checked = False

            Me.rbPrinterSettingsColorYes.Checked = False
            Me.rbPrinterSettingsColorNo.Checked = True

            Me.dfPrinterSettingsPaperSizes.Text = ""
            Me.dfPrinterSettingsResolution.Text = ""
            Me.dfPrinterSettingsPaperSource.Text = ""

            Me.rbPrinterDublexYes.Checked = False
            Me.rbPrinterDublexNo.Checked = True

            Me.rbPrinterColorYes.Checked = False
            Me.rbPrinterColorNo.Checked = True

            Me.dfPrinterMaxCopies.Text = ""
            Me.dfPrinterLandscapeAngle.Text = ""

            Me.coPrinterPaperSizes.Items.Clear()
            Me.coPrinterPaperSizes.Text = ""

            Me.coPrinterPaperSource.Items.Clear()
            Me.coPrinterPaperSource.Text = ""

            Me.coPrinterResolutions.Items.Clear()
            Me.coPrinterResolutions.Text = ""

        End Try

    End Sub

    Private Sub bgwPrinter_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwPrinter.DoWork

    End Sub

    Private Sub bgwPrinter_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwPrinter.RunWorkerCompleted

    End Sub

    Private Sub dtTimer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTimer3.Tick
        ' Each tick re-runs PrinterData; how often depends on the Interval of dtTimer3.
        PrinterData()

    End Sub

    ''' <summary>
    ''' Structure fields start at their defaults: Nothing for the lists, arrays and strings, and
    ''' False for the Boolean flags, so each List must be created before Add is called. Assigning a
    ''' structure copies its fields, but the copied lists and arrays still refer to the same
    ''' objects.
    ''' </summary>
    Private Structure tDatabase
        Public lstDSN As List(Of String)
        Public lstDatabase As List(Of String)
        Public sDatabase As String
        Public sDatabaseServer As String
        Public sDatabaseConnection As String
        Public sDatabaseUser As String
        Public bODBC As Boolean
        Public bNetProvider As Boolean
        Public sDatabaseType As String
        Public sDataSource As String
        Public sDatabaseName As String
        Public sDatabaseLogFile As String
        Public sDatabaseSize As String
        Public sDatabaseLogFileSize As String
        Public sDatabaseCreateDate As String
        Public sDatabaseLogFileCreateDate As String
        Public asDatabaseTables() As String
        Public asDatabaseViews() As String
    End Structure

    ''' <summary>
    ''' Groups the general system fields; its three lists, like every reference field in these
    ''' structures, are Nothing until assigned.
    ''' </summary>
    Private Structure tGenerally
        Public sModus As String
        Public sOperationSystem As String
        Public sOperationSystemInstallationDate As String
        Public sFramework As String
        Public sApplicationPath As String
        Public sPCUser As String
        Public sPCName As String
        Public sLanguage As String
        Public sApplicationName As String
        Public sProgramm As String
        Public sProgrammDate As String
        Public sAdmin As String
        Public sPdf As String
        Public sWord As String
        Public sWordNew As String
        Public sOO As String
        Public sBrowser As String
        Public sZip As String
        Public sEMail As String
        Public sInstaller As String
        Public lstNet As List(Of String)
        Public lstJava As List(Of String)
        Public lstMono As List(Of String)
    End Structure

    Private Structure tGraphic
        Public bGlass As Boolean
        Public lstName As List(Of String)
    End Structure

    ''' <summary>
    ''' The processor lists are separate List objects, so nothing here keeps their counts in step;
    ''' code filling them must add one entry to each per processor if they are read side by side.
    ''' </summary>
    Private Structure tHardware
        Public sPCManufacturer As String
        Public sPCModel As String
        Public sDomain As String
        Public bDomain As Boolean
        Public bWorkgroup As Boolean
        Public sRealCPU As String
        Public sHTCpu As String
        Public sCPUCount As String
        Public sCPUCoreCount As String
        Public sRam As String
        Public sVirtualRam As String
        Public sPageFile As String
        Public sFreePageFile As String
        Public sBiosManufacturer As String
        Public sBiosVersion As String
        Public sBiosReleaseDate As String
        Public sBiosName As String
        Public sBiosID As String
        Public sManufacturer As String
        Public lstProcessorName As List(Of String)
        Public lstProcessorId As List(Of String)
        Public lstProcessorDescription As List(Of String)
        Public lstProcessorManufacturer As List(Of String)
        Public lstSocketDesignation As List(Of String)
        Public lstMaxClockSpeed As List(Of String)
        Public lstCurrentClockSpeed As List(Of String)
        Public bIsMouseWeel As Boolean
        Public lstParallelPorts As List(Of String)
        Public lstSerialPorts As List(Of String)
        Public lstOpticalDrives As List(Of String)
        Public lstDrives As List(Of String)
    End Structure

    ''' <summary>
    ''' Five separate adapter lists; nothing in the structure ties an entry in one list to the entry
    ''' at the same index in another.
    ''' </summary>
    Private Structure tNetwork
        Public lstNAProductName As List(Of String)
        Public lstNAManufacturer As List(Of String)
        Public lstNAMACAddress As List(Of String)
        Public lstNAAdapterType As List(Of String)
        Public lstNAIPAddress As List(Of String)
    End Structure

    ''' <summary>
    ''' A newly declared tUpdate has nStat at 0, both TextAlign flags False and lstDrives Nothing,
    ''' so the list needs creating before use.
    ''' </summary>
    Private Structure tUpdate
        Public sFirewall As String
        Public lstDrives As List(Of String)
        Public nStat As Integer
        Public sPowerLineStatus As String
        Public bBatteryLifeRemainingTextAlign As Boolean
        Public sBatteryLifeRemaining As String
        Public sBatteryChargeStatus As String
        Public bBatteryFullLifetimeTextAlign As Boolean
        Public sBatteryFullLifetime As String
    End Structure

End Class
