Imports System.Globalization
Imports System.IO
Imports System.Linq

''' <summary>
''' The program's jobs through its own classes, as the program joins them.
''' </summary>
Public Class JobTests

    ''' <summary>The build date and time, as the file was written (the version carries both).</summary>
    Private Shared ReadOnly dtBuilt As Date = File.GetLastWriteTime(Ui.ProgramFile())

    <Fact>
    Public Sub Start_ShowsTitleTabsAndFilledFields()
        Using oForm As Systeminfo = Ui.Start()
            Assert.True(oForm.Visible)
            Assert.Equal("Systeminformation " & Ui.ProgramVersion() & " (" & dtBuilt.ToShortDateString() & ")", oForm.Text)
            Assert.Equal({"Allgemein", "Hardware", "Grafik", "Netzwerk", "Drucker", "Kultur", "Datenbank"},
                         oForm.tbMain.TabPages.Cast(Of TabPage).Select(Function(o) o.Text.Split(","c)(0)).ToArray())
            Assert.True(Ui.WaitFor(Function() oForm.dfCPUCoreCount.Text <> ""), "Hardware bleibt leer")
            Assert.Equal(Environment.ProcessorCount.ToString, oForm.dfCPUCoreCount.Text)
            Assert.NotEqual("", oForm.dfRam.Text)
            Assert.Empty(Ui.lErrors)
        End Using
    End Sub

    <Fact>
    Public Sub Allgemein_ShowsSystemProgramRuntimesAndDefaultPrograms()
        Dim sExe As String = Ui.ProgramFile()
        Dim sUser As String = "HKEY_CURRENT_USER\Software\"
        Dim sValues(,) As String = {
            {sUser & "Microsoft\Windows\CurrentVersion\Explorer\FileExts\.pdf\UserChoice", "ProgId", "SysinfoTest.pdf"},
            {sUser & "Classes\SysinfoTest.pdf\shell\Open\command", "", """" & sExe & """ ""%1"""},
            {sUser & "Classes\.doc", "", "SysinfoTest.doc"},
            {sUser & "Classes\SysinfoTest.doc\shell\Open\command", "", sExe & " %1"},
            {"HKEY_LOCAL_MACHINE\SOFTWARE\Novell\Mono\9.8.7", "SdkInstallRoot", "x"}}
        Ui.WithRegistry(sValues, Sub()
                                     Using oForm As Systeminfo = Ui.Start()
                                         Dim sProgram As String = "Systeminformation " & FileVersionInfo.GetVersionInfo(sExe).FileVersion
                                         Assert.Equal(sProgram, oForm.dfPdf.Text)
                                         Assert.Equal(sProgram, oForm.dfWord.Text)
                                         Assert.Contains("9.8.7" & If(Environment.Is64BitOperatingSystem, " (64-Bit)", ""), oForm.coMono.Items.Cast(Of Object).Select(Function(o) o.ToString))
                                         Assert.NotEmpty(oForm.coNet.Items)

                                         Assert.Contains(" Release ", oForm.dfOperationSystem.Text)
                                         Assert.EndsWith(If(Environment.Is64BitOperatingSystem, "(64-Bit)", "(32-Bit)"), oForm.dfOperationSystem.Text)
                                         Assert.Equal(Environment.MachineName, oForm.dfPCName.Text)
                                         Assert.Equal(Environment.UserName, oForm.dfPCUser.Text)
                                         Assert.Equal(CultureInfo.InstalledUICulture.NativeName, oForm.dfLanguage.Text)
                                         Assert.NotEqual("", oForm.dfAdmin.Text)
                                         Assert.Equal(FileVersionInfo.GetVersionInfo(sExe).ProductName, oForm.dfApplicationName.Text)
                                         Assert.Equal(Ui.ProgramVersion(), oForm.dfProgramm.Text)
                                         Assert.InRange(Date.Parse(oForm.dfProgrammDate.Text), dtBuilt.AddMinutes(-10), dtBuilt)
                                         Assert.Equal(Directorys.GetBaseDirectory(), oForm.dfApplicationPath.Text)
                                         Assert.StartsWith("Release (Any CPU " & If(Environment.Is64BitProcess, "64", "32") & "-Bit) ", oForm.dfModus.Text)
                                         If Type.GetType("Mono.Runtime") IsNot Nothing Then Assert.StartsWith("Mono ", oForm.dfFramework.Text)
                                     End Using
                                 End Sub)
    End Sub

    <Fact>
    Public Sub Kultur_ShowsCultureFormatsAndCalendar()
        Using oForm As Systeminfo = Ui.Start()
            Dim oCulture As CultureInfo = CultureInfo.InstalledUICulture
            Assert.Equal(oCulture.DisplayName, oForm.coCInstalled.Text)
            Assert.True(oForm.coCInstalled.Items.Count > 1)
            Assert.Equal(oCulture.Name, oForm.dfCCultureShortName.Text)
            Assert.Equal(oCulture.NativeName, oForm.dfCName.Text)
            Assert.Equal(oCulture.DateTimeFormat.ShortDatePattern, oForm.dfCDate.Text)
            Assert.Equal(oCulture.NumberFormat.NumberDecimalSeparator, oForm.dfCDecimalSeparator.Text)
            Assert.Equal(String.Join(", ", oCulture.DateTimeFormat.MonthNames.Where(Function(s) s <> "")), oForm.dfCMonth.Text)
            Assert.Equal(oCulture.DateTimeFormat.GetDayName(oCulture.DateTimeFormat.FirstDayOfWeek), oForm.dfCFirstWeekday.Text)
            Assert.Contains(oCulture.Calendar.GetType().Name, oForm.dfCCalendarName.Text.Replace(" ", ""))
            Assert.Equal(New RegionInfo(oCulture.LCID).CurrencySymbol, oForm.dfCCurrency.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Datenbank_ListsOdbcSourcesAndProviders()
        Dim sValues(,) As String = {
            {"HKEY_CURRENT_USER\SOFTWARE\ODBC\ODBC.INI\SysinfoTest DSN", "Driver", "/usr/lib/sysinfotest.so"},
            {"HKEY_CLASSES_ROOT\MSOLAP\CurVer", "", "MSOLAP.8"}}
        Ui.WithRegistry(sValues, Sub()
                                     Using oForm As Systeminfo = Ui.Start()
                                         Assert.Equal({"sysinfotest dsn"}, oForm.coDSN.Items.Cast(Of Object).Select(Function(o) o.ToString.ToLower).ToArray())
                                         Assert.Equal(oForm.coDSN.Items(0).ToString, oForm.coDSN.Text)
                                         Dim lProviders = oForm.coDatabase.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
                                         Assert.Equal("SQL Server " & Environment.Version.ToString, lProviders(0))
                                         Assert.Contains("MSOLAP " & Environment.Version.ToString, lProviders)
                                     End Using
                                 End Sub)
    End Sub

    <Fact>
    Public Sub Textdatei_WritesWholeReport()
        Dim sFolder As String = Ui.TempFolder()
        Dim sFile As String = Path.Combine(sFolder, "bericht.txt")
        Dim lProposed As New List(Of String)
        Try
            Using oForm As Systeminfo = Ui.Start()
                Using oTimer = Ui.OnSaveDialog(oForm.ofdSave, sFile, lProposed)
                    oForm.mnuTextExport.PerformClick()
                End Using
            End Using
            Assert.Equal({"Systeminformation Systeminformation " & Ui.ProgramVersion() & " (" & dtBuilt.ToString("yyyy-MM-dd") & ").txt"}, lProposed)
            Dim lLines As List(Of String) = File.ReadAllLines(sFile).ToList()
            Dim nLast As Integer = -1
            For Each sSection As String In {"Application", "System", "Installed Frameworks", "Default Applications", "Hardware", "Processors", "Ports and Storage media", "GPU", "Primary Monitor", "Scaling", "Network", "Network Interface", "Internet", "Databases"}
                Dim nLine As Integer = lLines.IndexOf(sSection, nLast + 1)
                Assert.True(nLine > nLast, "Abschnitt fehlt: " & sSection)
                Assert.StartsWith("-----", lLines(nLine + 1))
                nLast = nLine
            Next
            Assert.Contains("Database Connector : SQL Server " & Environment.Version.ToString, lLines)
            Assert.InRange(Date.Parse(lLines.First(Function(s) s.StartsWith("Build Date : ")).Substring(13)), dtBuilt.AddMinutes(-10), dtBuilt)
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub About_ShowsNameVersionSystemRuntimeAndCopyright()
        Dim sLicense As String = Nothing
        Dim lTexts As New List(Of String)
        Dim sParts() As String = Ui.ProgramVersion().Split("."c)
        Using oTimer = Ui.OnDialog(Function(o) TypeOf o Is About,
                                   Sub(o)
                                       Dim oAbout As About = o
                                       lTexts.AddRange({oAbout.lbAppName.Text, oAbout.lbVersion.Text, oAbout.lbOS.Text, oAbout.lbNetVersion.Text, oAbout.lbCopyright.Text})
                                   End Sub)
            Using oAbout As New About(sLicense, False, 0)
                oAbout.ShowDialog()
            End Using
        End Using
        Assert.Equal(5, lTexts.Count)
        Assert.Equal(FileVersionInfo.GetVersionInfo(Ui.ProgramFile()).ProductName, lTexts(0))
        Assert.Contains(" " & sParts(0) & "." & sParts(1) & " ", lTexts(1))
        Assert.EndsWith(" " & sParts(2) & "." & sParts(3) & " ", lTexts(1))
        Assert.Contains(" Release ", lTexts(2))
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Assert.StartsWith("Mono ", lTexts(3)) Else Assert.Contains(Environment.Version.ToString, lTexts(3))
        Assert.EndsWith(dtBuilt.Year & " Max Mustermann", lTexts(4))
    End Sub

End Class
