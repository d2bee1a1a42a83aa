' Event handlers for the main system-information form. A one-shot start timer sets up the window:
' it derives a date from the version number, appends it to the title, fills the printer list and
' starts the background workers. Two repeating timers then keep data fresh: one restarts the
' update worker, and one refreshes the current clock speed while the hardware tab is open. Groups
' of combo boxes hold parallel lists, where item i in each describes the same processor or network
' adapter. Their handlers keep those lists aligned, using the shared bChange flag to stop the
' handlers from re-entering one another. Menu handlers close the form, show the about dialog, save
' a screenshot and export a text report, and the last two use dtDate in their file names.
Imports Microsoft.Win32
Imports System
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Windows.Forms
Imports System.Printing

Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

#Region "DtTimerStart_Tick"
    ''' <summary>
    ''' Runs once at startup and does the work that follows the form's construction. The timer is
    ''' switched off first, so a later tick cannot repeat the setup or call RunWorkerAsync on
    ''' workers that are already running.
    ''' </summary>
    Private Sub DtTimerStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTimerStart.Tick

        ' Timer anhalten
        dtTimerStart.Stop()
        dtTimerStart.Enabled = False

        ' Any failure here, such as a version with fewer than four parts, is swallowed, and dtDate
        ' keeps whatever value it had reached at that point.
        Try
            ' Datum aus Version auslesen
            dtDate = dtDate.AddDays(Application.ProductVersion.Split(CChar("."))(2))
            ' The fourth part is doubled and added as seconds, so 600 adds 1200 seconds. This only
            ' shifts the time of day, unless the total passes midnight.
            dtDate = dtDate.AddSeconds(Application.ProductVersion.Split(CChar("."))(3) * 2)
        Catch : End Try

        ' The comparison is trimmed and case-insensitive, so "SystemInformation " also counts as
        ' the default name. In that case only the version and date are appended, because the name
        ' is assumed to be in the title already.
        If Application.ProductName.Trim.ToLower <> "systeminformation" Then
            Me.Text &= " " & Application.ProductName & " " & Application.ProductVersion.ToString & " (" & dtDate.ToShortDateString() & ")"
        Else
            Me.Text &= " " & Application.ProductVersion.ToString & " (" & dtDate.ToShortDateString() & ")"
        End If

        ' Textfelder zwischenspeichern
        sStoreText = frPrinterStat.Text
        ' Captures the three printer frame captions as they stand before any printer data is
        ' loaded.
        sStoreText2 = frPrintOptions.Text
        sStoreText3 = frPrinterPaperSetting.Text

        Try
            ' nIndex starts at 0, so if the default printer is not found in the XP branch, the
            ' first printer is selected.
            Dim nIndex As Integer = 0
            ' On Windows XP the list comes straight from PrinterSettings. A new PrinterSettings
            ' instance reports the system default printer, which is then matched against the
            ' installed printers to pick the selection.
            If Functions.GetOperationSystem2() = Functions.eOperationSystem.Windows_XP Then
                Dim oSettings As New PrinterSettings()
                ' Momentan Eingestellter Drucker
                dfDefaultPrinter.Text = oSettings.PrinterName

                coPrinter.Items.Clear()
                Dim nCount As Integer = 0
                For Each s As String In PrinterSettings.InstalledPrinters
                    coPrinter.Items.Add(s)
                    If s = dfDefaultPrinter.Text Then
                        nIndex = nCount
                    End If
                    nCount += 1
                Next
                ' If no printers are installed, setting index 0 on an empty combo box throws. The
                ' outer Catch absorbs this, and the workers below still start.
                coPrinter.SelectedIndex = nIndex
            Else
                ' On other systems the list comes from GetPrinterList. Items are added without
                ' clearing the combo box first.
                coPrinter.Items.AddRange(GetPrinterList("").ToArray())
                dfDefaultPrinter.Text = GetDefaultPrinter()


                ' The list is fetched a second time to find the default printer's position. This
                ' relies on both calls returning the same order. If there is no match, no item is
                ' selected.
                For Each sPrinterName As String In GetPrinterList("")
                    If sPrinterName = dfDefaultPrinter.Text Then
                        coPrinter.SelectedIndex = nIndex
                        Exit For
                    End If
                    nIndex += 1
                Next

                ' If GetPrinterList returned nothing, the code falls back to the PrinterSettings
                ' path used for XP.
                If coPrinter.Items.Count = 0 Then
                    Dim oSettings As New PrinterSettings()
                    ' Momentan Eingestellter Drucker
                    dfDefaultPrinter.Text = oSettings.PrinterName

                    coPrinter.Items.Clear()
                    Dim nCount As Integer = 0
                    For Each s As String In PrinterSettings.InstalledPrinters
                        coPrinter.Items.Add(s)
                        If s = dfDefaultPrinter.Text Then
                            nIndex = nCount
                        End If
                        nCount += 1
                    Next
                    coPrinter.SelectedIndex = nIndex

                End If
            End If
        Catch : End Try

        ' The workers run concurrently. The order in which they start here does not set the order
        ' in which they finish or report back.
        bgwGenerally.RunWorkerAsync()
        ' Hardware 2 - Prozessor Kurzinformationen
        bgwHardware.RunWorkerAsync()
        bgwCulture.RunWorkerAsync()
        bgwGrapic.RunWorkerAsync()
        ' Internet 1 - Netzwerkadaptoren aktualiseren
        bgwNetwork.RunWorkerAsync()

        ' Datenbank 1 - Benutzerdatenbank aktualisieren
        bgwDatabase.RunWorkerAsync()

    End Sub
#End Region

#Region "dtTimer_Tick"
    ''' <summary>
    ''' Starts the update worker with bUpdateUSBVol as its argument, but only when the previous run
    ''' has finished. RunWorkerAsync throws on a busy worker, so slow runs cause ticks to be skipped
    ''' instead of queued.
    ''' </summary>
    Private Sub dtTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dtTimer.Tick

        If Not bgwUpdate.IsBusy Then bgwUpdate.RunWorkerAsync(bUpdateUSBVol)

    End Sub
#End Region

#Region "dtTimer2_Tick"
    ''' <summary>
    ''' Polls the live clock speed, but only while the hardware tab (index 1) is shown, so the query
    ''' does not run for a hidden page.
    ''' </summary>
    Private Sub dtTimer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dtTimer2.Tick

        If tbMain.SelectedIndex = 1 Then
            Try
                Dim lClockSpeeds As New List(Of Object)
                ' GetCurrentClockSpeed returns one entry per list position. The entry used is the
                ' one at the index currently selected in coCurrentClockSpeed.
                lClockSpeeds = GetCurrentClockSpeed()

                Try
                    ' If nothing is selected, SelectedIndex is -1 and Item throws. The inner Catch
                    ' skips that tick.
                    Dim oP As Functions3.tProcessorParam = lClockSpeeds.Item(coCurrentClockSpeed.SelectedIndex)
                    ' Text is written and repainted only when the value changed, which avoids
                    ' needless redraws on every tick.
                    If coCurrentClockSpeed.Text <> (oP.ToString() & " MHz") Then
                        coCurrentClockSpeed.Text = (oP.ToString() & " MHz")
                        coCurrentClockSpeed.Refresh()
                    End If
                Catch : End Try
            Catch : End Try
        End If

    End Sub
#End Region

#Region "coProcessorName_SelectedIndexChanged"
    ''' <summary>
    ''' The six processor combo boxes are filled in parallel, so the same index refers to the same
    ''' processor in each. Choosing index 2 here makes each other box show its own item 2.
    ''' </summary>
    Private Sub coProcessorName_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorName.SelectedIndexChanged

        If bChange Then

            ' Assigning Text to another combo box can change its SelectedIndex and raise that
            ' box's handler. Clearing bChange makes those nested handlers do nothing, which
            ' prevents a cascade.
            bChange = False
            Try
                ' If one list is shorter than the selected index, the Catch stops the remaining
                ' assignments. The flag is still restored below because the exception is
                ' swallowed.
                coProcessorId.Text = coProcessorId.Items(coProcessorName.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coProcessorName.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coProcessorName.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorName.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorName.SelectedIndex).ToString
                ' This value is later replaced by the live reading from dtTimer2 while the
                ' hardware tab is visible.
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorName.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "coProcessorId_SelectedIndexChanged"
    ''' <summary>
    ''' Uses the same index-mirroring scheme as the processor-name handler, driven here by the
    ''' processor ID list.
    ''' </summary>
    Private Sub coProcessorId_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorId.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coProcessorId.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coProcessorId.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coProcessorId.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorId.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorId.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorId.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "coProcessorDescription_SelectedIndexChanged"
    ''' <summary>
    ''' Uses the same index-mirroring scheme, driven by the description list. Setting Text to a
    ''' value that appears twice selects its first occurrence, but the guard keeps that from
    ''' triggering further updates.
    ''' </summary>
    Private Sub coProcessorDescription_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorDescription.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coProcessorDescription.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coProcessorDescription.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coProcessorDescription.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorDescription.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorDescription.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorDescription.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If


    End Sub
#End Region

#Region "coProcessorManufacturer_SelectedIndexChanged"
    ''' <summary>
    ''' Uses the same index-mirroring scheme, driven by the manufacturer list.
    ''' </summary>
    Private Sub coProcessorManufacturer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorManufacturer.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coProcessorManufacturer.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coProcessorManufacturer.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coProcessorManufacturer.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorManufacturer.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorManufacturer.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorManufacturer.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "coSocketDesignation_SelectedIndexChanged"
    ''' <summary>
    ''' Uses the same index-mirroring scheme, driven by the socket list.
    ''' </summary>
    Private Sub coSocketDesignation_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coSocketDesignation.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coSocketDesignation.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coSocketDesignation.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coSocketDesignation.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coSocketDesignation.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coSocketDesignation.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coSocketDesignation.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If


    End Sub
#End Region

#Region "coMaxClockSpeed_SelectedIndexChanged"
    ''' <summary>
    ''' Uses the same index-mirroring scheme, driven by the maximum clock speed list.
    ''' </summary>
    Private Sub coMaxClockSpeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coMaxClockSpeed.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coMaxClockSpeed.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coMaxClockSpeed.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coMaxClockSpeed.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coMaxClockSpeed.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coMaxClockSpeed.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coMaxClockSpeed.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "coCurrentClockSpeed_SelectedIndexChanged"
    ''' <summary>
    ''' Uses the same index-mirroring scheme, driven by the current clock speed list. The timer's
    ''' Text updates do not come through here because they do not change the selection.
    ''' </summary>
    Private Sub coCurrentClockSpeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coCurrentClockSpeed.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coCurrentClockSpeed.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region


#Region "coNAAdapterType_SelectedIndexChanged"
    ''' <summary>
    ''' The five network adapter combo boxes are parallel lists, just like the processor boxes. A
    ''' selection in one makes the others show the item at the same index, and bChange blocks
    ''' re-entry.
    ''' </summary>
    Private Sub coNAAdapterType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNAAdapterType.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coNAIPAddress.Text = coNAIPAddress.Items(coNAAdapterType.SelectedIndex).ToString
                coNAMACAddress.Text = coNAMACAddress.Items(coNAAdapterType.SelectedIndex).ToString
                coNAManufacturer.Text = coNAManufacturer.Items(coNAAdapterType.SelectedIndex).ToString
                coNAProductName.Text = coNAProductName.Items(coNAAdapterType.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "coNAIPAddress_SelectedIndexChanged"
    ''' <summary>
    ''' Mirrors the selection for the adapter boxes, driven by the IP address list.
    ''' </summary>
    Private Sub coNAIPAddress_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNAIPAddress.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coNAAdapterType.Text = coNAAdapterType.Items(coNAIPAddress.SelectedIndex).ToString
                coNAMACAddress.Text = coNAMACAddress.Items(coNAIPAddress.SelectedIndex).ToString
                coNAManufacturer.Text = coNAManufacturer.Items(coNAIPAddress.SelectedIndex).ToString
                coNAProductName.Text = coNAProductName.Items(coNAIPAddress.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "coNAMACAddress_SelectedIndexChanged"
    ''' <summary>
    ''' Mirrors the selection for the adapter boxes, driven by the MAC address list.
    ''' </summary>
    Private Sub coNAMACAddress_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNAMACAddress.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coNAAdapterType.Text = coNAAdapterType.Items(coNAMACAddress.SelectedIndex).ToString
                coNAIPAddress.Text = coNAIPAddress.Items(coNAMACAddress.SelectedIndex).ToString
                coNAManufacturer.Text = coNAManufacturer.Items(coNAMACAddress.SelectedIndex).ToString
                coNAProductName.Text = coNAProductName.Items(coNAMACAddress.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If


    End Sub
#End Region

#Region "coNAManufacturer_SelectedIndexChanged"
    ''' <summary>
    ''' Mirrors the selection for the adapter boxes, driven by the manufacturer list.
    ''' </summary>
    Private Sub coNAManufacturer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNAManufacturer.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coNAAdapterType.Text = coNAAdapterType.Items(coNAManufacturer.SelectedIndex).ToString
                coNAIPAddress.Text = coNAIPAddress.Items(coNAManufacturer.SelectedIndex).ToString
                coNAMACAddress.Text = coNAMACAddress.Items(coNAManufacturer.SelectedIndex).ToString
                coNAProductName.Text = coNAProductName.Items(coNAManufacturer.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "CoNAProductName_SelectedIndexChanged"
    ''' <summary>
    ''' Mirrors the selection for the adapter boxes, driven by the product name list.
    ''' </summary>
    Private Sub CoNAProductName_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNAProductName.SelectedIndexChanged

        If bChange Then

            bChange = False
            Try
                coNAAdapterType.Text = coNAAdapterType.Items(coNAProductName.SelectedIndex).ToString
                coNAAdapterType.Text = coNAAdapterType.Items(coNAProductName.SelectedIndex).ToString
                coNAIPAddress.Text = coNAIPAddress.Items(coNAProductName.SelectedIndex).ToString
                coNAMACAddress.Text = coNAMACAddress.Items(coNAProductName.SelectedIndex).ToString
                coNAManufacturer.Text = coNAManufacturer.Items(coNAProductName.SelectedIndex).ToString
            Catch : End Try
            bChange = True

        End If

    End Sub
#End Region

#Region "BeendenToolStripMenuItem_Click"
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClose.Click

        ' Close runs the form's normal closing sequence, including any FormClosing handling.
        Close()

    End Sub
#End Region

#Region "HandbuchToolStripMenuItem_Click"
    ''' <summary>
    ''' Opens the administrator manual from the application's base directory if the file exists.
    ''' Otherwise it shows a message.
    ''' </summary>
    Private Sub HandbuchToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

        If ExistFile(Path.Combine(GetBaseDirectory(), "Administratorhandbuch.pdf")) Then

            Using p As New Process()
                ' Shell execution is needed to open a PDF through its file association. Without
                ' it, Start would try to run the file as a program.
                p.StartInfo.UseShellExecute = True
                p.StartInfo.FileName = Path.Combine(GetBaseDirectory(), "Administratorhandbuch.pdf")
                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                ' Disposing the Process object at the end of Using only releases the handle. The
                ' viewer that was opened keeps running.
                p.Start()
            End Using
        Else
            MessageBox.Show("Handbuch nicht installiert!")
        End If

    End Sub
#End Region

#Region "ÜberToolStripMenuItem_Click"
    Private Sub ÜberToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAbout.Click

        ' Shows the dialog modally. Using disposes it once the user closes it.
        Using a As New About(sLicense, False, nVersion)
            a.ShowDialog()
        End Using

    End Sub
#End Region

#Region "ExtrasToolStripMenuItem_Click"
    ''' <summary>
    ''' Saves an image of the whole form. The suggested file name combines the caption of the
    ''' selected tab with dtDate in yyyy-MM-dd format.
    ''' </summary>
    Private Sub ExtrasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuScreenshot.Click

        ' Bild speichern
        ofdSave.Filter = "PNG (*.png)|*.png|BMP (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg"
        ' ofdSave is shared with the text export, so Filter, Title and FileName are set again on
        ' each use.
        ofdSave.InitialDirectory = GetBaseDirectory()
        ofdSave.Title = Text & " als Bild speichern"

        ' For a tab index outside 0 to 6, FileName keeps whatever value it had before.
        Select Case tbMain.SelectedIndex
            Case 0
                ofdSave.FileName = "Systeminformation " & tpGenerally.Text & " (" & dtDate.ToString("yyyy-MM-dd") & ")"
            Case 1
                ofdSave.FileName = "Systeminformation " & tpHardware.Text & " (" & dtDate.ToString("yyyy-MM-dd") & ")"
            Case 2
                ofdSave.FileName = "Systeminformation " & tpGraphic.Text & " (" & dtDate.ToString("yyyy-MM-dd") & ")"
            Case 3
                ofdSave.FileName = "Systeminformation " & tpInternet.Text & " (" & dtDate.ToString("yyyy-MM-dd") & ")"
            Case 4
                ofdSave.FileName = "Systeminformation " & tpPrinter.Text & " (" & dtDate.ToString("yyyy-MM-dd") & ")"
            Case 5
                ofdSave.FileName = "Systeminformation " & tpCulture.Text & " (" & dtDate.ToString("yyyy-MM-dd") & ")"
            Case 6
                ofdSave.FileName = "Systeminformation " & tpDatabase.Text & " (" & dtDate.ToString("yyyy-MM-dd") & ")"
        End Select

        ' The form is rendered before the dialog opens, so the save dialog does not appear in the
        ' image. Width and Height include the window frame.
        Using bitmap As New Bitmap(Width, Height)
            ' Draw the form on the bitmap
            Dim rectangle__1 As New Rectangle(New Point(0, 0), New Size(Width, Height))
            DrawToBitmap(bitmap, rectangle__1)

            If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Save the file in the target bitmap
                Select Case ofdSave.FilterIndex
                    ' FilterIndex is 1-based and follows the order in the Filter string, so the
                    ' format is chosen by the selected filter, not by the extension the user
                    ' typed.
                    Case 1
                        bitmap.Save(ofdSave.FileName, Imaging.ImageFormat.Png)
                        Exit Select
                    Case 2
                        bitmap.Save(ofdSave.FileName, Imaging.ImageFormat.Bmp)
                        Exit Select
                    Case 3
                        bitmap.Save(ofdSave.FileName, Imaging.ImageFormat.Jpeg)
                        Exit Select
                End Select
            End If


        End Using

    End Sub
#End Region

#Region "mnuTextExport_Click"
    ''' <summary>
    ''' Writes the text report from Functions5.Systeminformation to the chosen file. The default
    ''' name includes the product name, the version and dtDate in yyyy-MM-dd format.
    ''' </summary>
    Private Sub mnuTextExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTextExport.Click

        ' Only Filter, Title and FileName are reset here. InitialDirectory keeps whatever an
        ' earlier use of the dialog left in it.
        ofdSave.Filter = "*.txt|*.txt"
        ofdSave.Title = "Systeminformationen als Textdatei"
        ofdSave.FileName = "Systeminformation " & Application.ProductName & " " & Application.ProductVersion.ToString & " (" & dtDate.ToString("yyyy-MM-dd") & ").txt"
        If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Using rw As ReadWrite = New ReadWrite()
                rw.WriteStringToFile(ofdSave.FileName, Functions5.Systeminformation(0, 0, 0, ""))
            End Using
        End If

    End Sub
#End Region

End Class
