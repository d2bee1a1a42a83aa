' Gathers general system details on a BackgroundWorker thread and then shows them on the form.
' bgwGenerally_DoWork fills a single tGenerally record: operating system and framework text, user
' and machine names, the account's role, installed runtimes, the programs registered for several
' file types and mail, and the build and elevation mode. Each group sits in its own Try so that a
' failing probe leaves only its own fields unset. The record is passed through e.Result to
' bgwGenerally_RunWorkerCompleted, which runs on the UI thread, copies every field into the form's
' controls and only then starts both timers.
Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    Private Sub bgwGenerally_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGenerally.DoWork

        ' One record collects every value; it becomes e.Result at the end and is the only data the
        ' completion handler receives.
        Dim tData As New tGenerally

        ' The empty Catch of this block ends the rest of the block at the first failure, so every
        ' field after the failing step keeps its default value.
        Try

            Dim OSRelease As String = ""

            ' The text is built as "<name> Release <ReleaseId> (<version>) <service pack>" when
            ' ReleaseId exists, or as "<name> Release <version> <service pack>" when it does not.
            tData.sOperationSystem = Functions.GetOperationSystem & " Release "

            Try

                ' Registry.GetValue returns the default "" when the value is missing, but returns
                ' Nothing when the key is missing; ToString then throws and the Catch below adds
                ' the plain version.
                OSRelease = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ReleaseId", "").ToString

                If OSRelease <> "" Then
                    tData.sOperationSystem &= OSRelease
                    tData.sOperationSystem &= " (" & Functions.GetOperationSystemVersion & ") "
                    tData.sOperationSystem &= System.Environment.OSVersion.ServicePack
                Else
                    tData.sOperationSystem &= Functions.GetOperationSystemVersion
                    tData.sOperationSystem &= " " & System.Environment.OSVersion.ServicePack
                End If

            Catch exc As Exception
                tData.sOperationSystem &= Functions.GetOperationSystemVersion
                tData.sOperationSystem &= " " & System.Environment.OSVersion.ServicePack
            End Try

            ' The bitness suffix is appended on every path, whether or not the registry lookup
            ' worked.
            If Functions.Is64BitOperationSystem Then
                tData.sOperationSystem &= " (64-Bit)"
            Else
                tData.sOperationSystem &= " (32-Bit)"
            End If

            tData.sOperationSystemInstallationDate = Functions3.GetOperationSystemInstallationDate

            ' Under Mono the Mono version replaces the CLR version. Otherwise the text gets "
            ' Core" on .NET Core, or " SPn" on the full framework when the service pack number is
            ' above zero.
            If Functions.IsMono Then
                tData.sFramework = Functions.GetMonoRuntimeVersion
            Else
                tData.sFramework = System.Environment.Version.ToString

                If Functions.IsCoreFramework Then
                    tData.sFramework &= " Core"
                Else

                    Dim IntVersion As Integer = Functions.GetNetServicePackNumber
                    Dim SPVersion As String = IntVersion.ToString

                    If Convert.ToInt32(SPVersion) > 0 Then
                        tData.sFramework &= " SP" & SPVersion.ToString
                    End If
                End If

            End If

            tData.sApplicationPath = Directorys.GetBaseDirectory

            tData.sPCUser = System.Windows.Forms.SystemInformation.UserName
            tData.sPCName = System.Windows.Forms.SystemInformation.ComputerName
            tData.sLanguage = System.Globalization.CultureInfo.InstalledUICulture.NativeName
            tData.sApplicationName = System.Windows.Forms.Application.ProductName
            tData.sProgramm = System.Windows.Forms.Application.ProductVersion.ToString

            Dim dt20170707 As DateTime = New DateTime(630822816000000000)
            ' A version with fewer than three parts throws here and the outer Catch leaves
            ' sProgrammDate empty. When the third part is 0, the creation time of the assembly
            ' file is used instead.
            If CDbl(System.Windows.Forms.Application.ProductVersion.Split("."c)(2)) > 0 Then
                dt20170707 = dt20170707.AddDays(CDbl(System.Windows.Forms.Application.ProductVersion.Split("."c)(2)))

                dt20170707 = dt20170707.AddSeconds(CDbl(System.Windows.Forms.Application.ProductVersion.Split("."c)(3)) * 2)
            Else
                dt20170707 = System.IO.File.GetCreationTime(Me.GetType().Assembly.Location)
            End If

            tData.sProgrammDate = dt20170707.ToString

        Catch

        End Try

        Try

            ' The role checks below are not exclusive. Each match overwrites sAdmin, so the last
            ' matching role wins: Administrator over Replicator, and so on back to Guest. When no
            ' role matches, sAdmin keeps its default.
            Dim principal As New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent)

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.Guest) Then
                tData.sAdmin = "Gast"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.User) Then
                tData.sAdmin = "Benutzer"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.PowerUser) Then
                tData.sAdmin = "Hauptbenutzer"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.SystemOperator) Then
                tData.sAdmin = "System-Operator"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.AccountOperator) Then
                tData.sAdmin = "Benutzer-Operator"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.BackupOperator) Then
                tData.sAdmin = "Backup-Operator"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.PrintOperator) Then
                tData.sAdmin = "Drucker-Operator"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.Replicator) Then
                tData.sAdmin = "Datei-Replikator"
            End If

            If principal.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator) Then
                tData.sAdmin = "Administrator"
            End If

        Catch

        End Try

        Try
            ' The Core runtimes are appended to the list returned for .NET. If GetNetRuntime
            ' throws, lstNet stays at its default and the Core list is never added.
            tData.lstNet = Functions.GetNetRuntime
            tData.lstNet.AddRange(Functions.GetCoreRuntime(True))
        Catch
        End Try

        Try
            tData.lstJava = Functions.GetJavaRuntime
        Catch
        End Try

        Try
            tData.lstMono = Functions.GetMonoRuntime
        Catch
        End Try

        ' sPath is shared by every probe below. After each one it holds the last path tried, and
        ' the mail check further down reads it.
        Dim sPath As String = ""

        Try

            ' The handler command is expected in the form "\"path\" args". Splitting on the quote
            ' makes element 1 the quoted path. A command without quotes has no element 1, which
            ' throws and leads to the fallbacks.
            sPath = Functions5.ReadApplication(".pdf", -1).Split(""""c)(1)

            ' A quoted part containing "%" is taken to be an argument placeholder rather than the
            ' program path, so the command is split on spaces instead and its first token is used.
            If sPath.IndexOf("%") > -1 Then

                Try
                    sPath = Functions5.ReadApplication(".pdf", -1).Split(" "c)(0)

                    tData.sPdf = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                Catch
                    tData.sPdf = Files.GetFileName(Functions5.ReadApplication(".pdf", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".pdf", -1))
                End Try
            Else
                tData.sPdf = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            End If

        Catch ex As Exception

            ' The fallbacks run in this order: the first space-separated token, then the whole
            ' command string as the path, and finally "" if everything fails. The same order is
            ' repeated for each extension below.
            Try

                sPath = Functions5.ReadApplication(".pdf", -1).Split(" "c)(0)

                tData.sPdf = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            Catch

                Try
                    tData.sPdf = Files.GetFileName(Functions5.ReadApplication(".pdf", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".pdf", -1))
                Catch
                    tData.sPdf = ""
                End Try

            End Try

        End Try

        Try

            ' Unlike the .pdf block, the quoted result is assigned before the "%" check, so
            ' without a "%" this first value is the one that stays.
            sPath = Functions5.ReadApplication(".doc", -1).Split(""""c)(1)

            tData.sWord = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)

            If sPath.IndexOf("%") > -1 Then

                Try
                    sPath = Functions5.ReadApplication(".doc", -1).Split(" "c)(0)
                    tData.sWord = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                Catch
                    tData.sWord = Files.GetFileName(Functions5.ReadApplication(".doc", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".doc", -1))
                End Try
            End If

        Catch

            Try
                sPath = Functions5.ReadApplication(".doc", -1).Split(" "c)(0)

                tData.sWord = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            Catch

                Try
                    tData.sWord = Files.GetFileName(Functions5.ReadApplication(".doc", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".doc", -1))
                Catch
                    tData.sWord = ""
                End Try

            End Try

        End Try

        Try

            ' The same resolution as for .doc is applied to the handler of .docx.
            sPath = Functions5.ReadApplication(".docx", -1).Split(""""c)(1)

            tData.sWordNew = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)

            If sPath.IndexOf("%") > -1 Then

                Try
                    sPath = Functions5.ReadApplication(".docx", -1).Split(" "c)(0)
                    tData.sWordNew = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                Catch
                    tData.sWordNew = Files.GetFileName(Functions5.ReadApplication(".docx", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".docx", -1))
                End Try
            End If

        Catch

            Try
                sPath = Functions5.ReadApplication(".docx", -1).Split(" "c)(0)

                tData.sWordNew = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            Catch

                Try
                    tData.sWordNew = Files.GetFileName(Functions5.ReadApplication(".docx", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".docx", -1))
                Catch
                    tData.sWordNew = ""
                End Try

            End Try

        End Try

        Try

            ' The handler registered for .odt is resolved the same way.
            sPath = Functions5.ReadApplication(".odt", -1).Split(""""c)(1)

            tData.sOO = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)

            If sPath.IndexOf("%") > -1 Then

                Try
                    sPath = Functions5.ReadApplication(".odt", -1).Split(" "c)(0)
                    tData.sOO = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                Catch
                    tData.sOO = Files.GetFileName(Functions5.ReadApplication(".odt", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".odt", -1))
                End Try
            End If

        Catch

            Try
                sPath = Functions5.ReadApplication(".odt", -1).Split(" "c)(0)

                tData.sOO = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            Catch

                Try
                    tData.sOO = Files.GetFileName(Functions5.ReadApplication(".odt", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".odt", -1))
                Catch
                    tData.sOO = ""
                End Try

            End Try
        End Try

        Try

            ' The handler registered for .html is taken as the browser.
            sPath = Functions5.ReadApplication(".html", -1).Split(""""c)(1)

            tData.sBrowser = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)

            If sPath.IndexOf("%") > -1 Then

                Try
                    sPath = Functions5.ReadApplication(".html", -1).Split(" "c)(0)
                    tData.sBrowser = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                Catch
                    tData.sBrowser = Files.GetFileName(Functions5.ReadApplication(".html", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".html", -1))
                End Try
            End If

        Catch
            Try
                sPath = Functions5.ReadApplication(".html", -1).Split(" "c)(0)

                tData.sBrowser = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            Catch

                Try
                    tData.sBrowser = Files.GetFileName(Functions5.ReadApplication(".html", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".html", -1))
                Catch
                    tData.sBrowser = ""
                End Try
            End Try
        End Try

        Try

            ' The handler registered for .zip is resolved the same way.
            sPath = Functions5.ReadApplication(".zip", -1).Split(""""c)(1)

            tData.sZip = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)

            If sPath.IndexOf("%") > -1 Then

                Try
                    sPath = Functions5.ReadApplication(".zip", -1).Split(" "c)(0)
                    tData.sZip = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                Catch
                    tData.sZip = Files.GetFileName(Functions5.ReadApplication(".zip", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".zip", -1))
                End Try
            End If

        Catch

            Try
                sPath = Functions5.ReadApplication(".zip", -1).Split(" "c)(0)

                tData.sZip = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            Catch

                Try
                    tData.sZip = Files.GetFileName(Functions5.ReadApplication(".zip", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".zip", -1))
                Catch
                    tData.sZip = ""
                End Try
            End Try
        End Try

        Try

            ' The mailto command is resolved with the same quoted, space and whole-string
            ' fallbacks, but without the "%" check.
            sPath = Functions.GetMailTo().Split(""""c)(1)

            tData.sEMail = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)

        Catch

            Try
                sPath = Functions.GetMailTo().Split(" "c)(0)

                tData.sEMail = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
            Catch

                Try
                    tData.sEMail = Files.GetFileName(Functions.GetMailTo()) & " " & Files.GetFileVersion(Functions.GetMailTo())
                Catch
                    tData.sEMail = ""
                End Try

            End Try
        End Try

        ' An empty mail result, or a command run through rundll32, is replaced by the handler of
        ' .eml. The test reads sPath as the mail-to attempt left it.
        If tData.sEMail = "" OrElse sPath.ToLower.IndexOf("rundll32") > -1 Then

            Try

                sPath = Functions5.ReadApplication(".eml", -1).Split(""""c)(1)

                tData.sEMail = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)

                If sPath.IndexOf("%") > -1 Then

                    Try
                        sPath = Functions5.ReadApplication(".eml", -1).Split(" "c)(0)
                        tData.sEMail = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                    Catch
                        tData.sEMail = Files.GetFileName(Functions5.ReadApplication(".eml", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".eml", -1))
                    End Try
                End If

            Catch

                Try
                    sPath = Functions5.ReadApplication(".eml", -1).Split(" "c)(0)

                    tData.sEMail = Files.GetFileName(sPath) & " " & Files.GetFileVersion(sPath)
                Catch

                    Try
                        tData.sEMail = Files.GetFileName(Functions5.ReadApplication(".eml", -1)) & " " & Files.GetFileVersion(Functions5.ReadApplication(".eml", -1))
                    Catch
                        tData.sEMail = ""
                    End Try
                End Try
            End Try

        End If

        ' A failing lookup shows an empty installer field rather than stopping the worker.
        Try
            tData.sInstaller = Functions.GetInstallerVersion()

        Catch
            tData.sInstaller = ""
        End Try

        ' sModus is assembled in three parts: the mode, then the target and bitness, then the
        ' elevation. An example is "Release (Any CPU 64-Bit) UAC privilegiert".
        If Diagnostics.Debugger.IsAttached = True Then
            tData.sModus = "Release IDE"
        Else
            tData.sModus = "Release"
        End If

        ' On .NET Core the platform is given as x64 or x86 from the process bitness. Otherwise it
        ' is shown as "Any CPU". The bitness in the next step closes the bracket opened here.
        If Functions.IsCoreFramework Then

            If Functions.Is64BitProgramm Then
                tData.sModus &= " (x64"
            Else
                tData.sModus &= " (x86"
            End If
        Else
            tData.sModus &= " (Any CPU"
        End If

        If Functions.Is64BitProgramm() Then
            tData.sModus &= " 64-Bit)"
        Else
            tData.sModus &= " 32-Bit)"
        End If

        Try
            ' The values 1, 2 and 3 each map to their own text. Any other value, or a failing
            ' call, is shown as "Kein UAC".
            Dim elevationType As Integer = API.GetElevationType()

            If elevationType = 1 Then
                tData.sModus &= " UAC beschränkt/aus"
            ElseIf elevationType = 2 Then
                tData.sModus &= " UAC privilegiert"
            ElseIf elevationType = 3 Then
                tData.sModus &= " UAC erweitert"
            Else
                tData.sModus &= " Kein UAC"
            End If
        Catch
            tData.sModus &= " Kein UAC"
        End Try

        ' The whole record is handed to RunWorkerCompleted through the worker's result.
        e.Result = tData

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork and is the only place that writes the gathered values
    ''' into the form's controls.
    ''' </summary>
    Private Sub bgwGenerally_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGenerally.RunWorkerCompleted

        Dim tData As tGenerally

        ' A missing result is replaced by an empty record, so the assignments below get default
        ' values instead of failing on Nothing.
        If e.Result Is Nothing Then
            Dim data As New tGenerally
            tData = data
        Else
            tData = CType(e.Result, tGenerally)
        End If

        dfModus.Text = tData.sModus
        dfOperationSystem.Text = tData.sOperationSystem
        dfOperationSystemInstallationDate.Text = tData.sOperationSystemInstallationDate
        dfFramework.Text = tData.sFramework
        dfApplicationPath.Text = tData.sApplicationPath
        dfPCUser.Text = tData.sPCUser
        dfPCName.Text = tData.sPCName
        dfLanguage.Text = tData.sLanguage
        dfApplicationName.Text = tData.sApplicationName
        dfProgramm.Text = tData.sProgramm
        dfProgrammDate.Text = tData.sProgrammDate
        dfAdmin.Text = tData.sAdmin
        dfPdf.Text = tData.sPdf
        dfWord.Text = tData.sWord
        dfWordNew.Text = tData.sWordNew
        dfOO.Text = tData.sOO
        dfBrowser.Text = tData.sBrowser
        dfZip.Text = tData.sZip
        dfEMail.Text = tData.sEMail
        dfInstaller.Text = tData.sInstaller

        ' Each combo box is bound to its runtime list, and its text is then set to the first item.
        ' When a list is empty, Items(0) throws and the empty Catch leaves the text unchanged.
        coNet.DataSource = tData.lstNet

        Try
            coNet.Text = coNet.Items(0).ToString
        Catch
        End Try

        coJava.DataSource = tData.lstJava

        Try
            coJava.Text = coJava.Items(0).ToString
        Catch
        End Try

        coMono.DataSource = tData.lstMono

        Try
            coMono.Text = coMono.Items(0).ToString
        Catch
        End Try

        ' The form is repainted and the timers are started only after every field has been filled,
        ' so the timer handlers see the completed display.
        Refresh()

        dtTimer.Start()
        dtTimer2.Start()

    End Sub
End Class
