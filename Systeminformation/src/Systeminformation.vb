' Fills the display, font, culture and network panes of the system-information form from event
' handlers. Choosing a video controller re-reads that controller's entry and its list of display
' settings. InitFonts fills coFonts and the col collection, which DrawFont then reads to pick a
' drawable style for each family. InitCulture fills coCInstalled once, and
' coCInstalled_SelectedIndexChanged calls it again for one LCID, but only after bCulture shows
' that the first run succeeded. WndProc only raises the bUpdateUSBVol flag on device changes, and
' a background worker fetches the public IPv4 and IPv6 addresses as one pipe-joined string that
' the completion handler splits.
Imports System.Management
Imports System.Printing
Imports System.Globalization
Imports System.Text
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Math
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Management.ManagementClass
Imports Systeminformation.Functions3
Imports Systeminformation.modProcessor
Imports Systeminformation.GlobalMemoryStatusEx
Imports Systeminformation.Functions
Imports Systeminformation.Functions2


Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Überwacht windows nachrichten
    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode), _
     SecurityPermission(SecurityAction.InheritanceDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
     Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_DEVICECHANGE arrives when a device such as a USB volume is attached or removed. Here
        ' it only raises a flag and does not consume the message.
        If m.Msg = WM_DEVICECHANGE Then
            bUpdateUSBVol = True
        End If
        ' The base window procedure must still run for every message, including device changes, or
        ' the form would stop painting and handling input.
        MyBase.WndProc(m)
    End Sub

    Private Sub coName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles coName.SelectedIndexChanged
        Dim d As List(Of Object)
        Dim List As tVideoControllerParam
        Dim s As String
        Dim o As Object

        Try

            d = New List(Of Object)

            ' The entry is looked up by coName.SelectedIndex, which assumes this list is in the
            ' same order as the combo items. An index past the end throws, and the empty Catch
            ' then leaves the fields showing the previous controller's values.
            d = GetVideoControllerParam()
            o = d(coName.SelectedIndex)

            List = CType(o, tVideoControllerParam)

            dfAdapterCompatibility1.Text = List.sAdapterCompatibility
            dfDriverVersion1.Text = List.sDriverVersion
            dfDriverDate1.Text = List.sDriverDate
            dfVideoProcessor1.Text = List.sVideoProcessor
            dfAdapterDACType1.Text = List.sAdapterDACType
            ' An unknown RAM size comes as "0". CULng throws on a non-numeric RAM string, and
            ' the rest of this Try block is then skipped.
            dfAdapterRAM1.Text = DiskSizeI(CULng(List.sAdapterRAM))

            dfVideoMemoryType1.Text = List.sVideoMemoryType
            dfVideoModeDescription1.Text = List.sVideoModeDescription
            dfVideoArchitecture1.Text = List.sVideoArchitecture

            dfCurrentRefresh.Text = List.sCurrentRefreshRate
            ' " Hertz" is appended only when a rate was reported, so an empty or blank value stays
            ' empty instead of reading " Hertz".
            If dfCurrentRefresh.Text.Trim <> "" Then dfCurrentRefresh.Text = dfCurrentRefresh.Text + " Hertz"
            dfMinRefresh.Text = List.sMinRefreshRate
            If dfMinRefresh.Text.Trim <> "" Then dfMinRefresh.Text = dfMinRefresh.Text + " Hertz"
            dfMaxRefresh.Text = List.sMaxRefreshRate
            If dfMaxRefresh.Text.Trim <> "" Then dfMaxRefresh.Text = dfMaxRefresh.Text + " Hertz"

            dfVideoMode.Text = GetDisplayVersion()

            coSettings.Items.Clear()
            ' The settings combo is cleared and refilled for the chosen controller. If the list is
            ' empty, Items(0) throws after the clear, and coSettings stays empty with no text.
            d = GetVideoSettingsParam(coName.SelectedIndex)
            For Each s In d
                coSettings.Items.Add(s)
            Next
            coSettings.Text = coSettings.Items(0).ToString

        Catch
        End Try

        'Grafik Auflösung vervollständigen
        Try
            ' This fallback has its own Try so it still runs when the block above failed part-way.
            ' It fills the description only if it is blank, for example with "1920 x 1080" taken
            ' from the primary monitor size.
            If dfVideoModeDescription1.Text = "" Then dfVideoModeDescription1.Text = System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width & " x " & System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Height
        Catch
        End Try

    End Sub

    Private Sub InitFonts()
        Dim fontFamily As FontFamily

        Try
            ' Each family name maps in col to the first of Regular, Bold or Italic that the family
            ' supports. DrawFont later builds its sample font in that style. A family supporting
            ' none of the three gets no col entry but is still listed in coFonts. Any exception
            ' ends the loop, keeping the families added so far.
            For Each fontFamily In fontFamily.Families

                If (fontFamily.IsStyleAvailable(FontStyle.Regular)) Then
                    col.Add(fontFamily.Name, FontStyle.Regular)
                ElseIf (fontFamily.IsStyleAvailable(FontStyle.Bold)) Then
                    col.Add(fontFamily.Name, FontStyle.Bold)
                ElseIf (fontFamily.IsStyleAvailable(FontStyle.Italic)) Then
                    col.Add(fontFamily.Name, FontStyle.Italic)
                End If

                'add typeface name as a new string item 
                coFonts.Items.Add(fontFamily.Name)
            Next

            'Ersten Eintrag anzeigen
            coFonts.SelectedIndex = 0

            'Fonts zählen
            dfFontCount.Text = coFonts.Items.Count.ToString

        Catch
        End Try

    End Sub

    Private Sub DrawFont(e As DrawItemEventArgs)
        Try
            Dim testString As String = Nothing
            Dim g As Graphics = e.Graphics
            Dim bounds As Rectangle = e.Bounds
            ' The highlight rectangle is shrunk by one pixel on every side. The unselected branch
            ' fills the full e.Bounds so that any earlier highlight is painted over.
            bounds.Inflate(-1, -1)

            Dim itemSelected As Boolean = ((e.State And DrawItemState.Selected) <> 0)
            Dim isComboEditBox As Boolean = ((e.State And DrawItemState.ComboBoxEdit) <> 0)

            ' The edit portion of the combo is never highlighted; only items in the drop-down list
            ' are.
            If (itemSelected And (Not isComboEditBox)) Then

                Using b As SolidBrush = New SolidBrush(SystemColors.Highlight)

                    g.FillRectangle(b, bounds)
                End Using

            Else

                Using b As SolidBrush = New SolidBrush(SystemColors.Window)
                    g.FillRectangle(b, e.Bounds)
                End Using

            End If

            bounds = New Rectangle
            ' Text is drawn at x = 5, one pixel below the item's top edge.
            Dim y As Integer = e.Bounds.Top + 1
            Dim font As Font = Nothing
            Dim fontFamily As FontFamily = Nothing

            Try
                testString = coFonts.Items(e.Index).ToString
                fontFamily = New FontFamily(testString)
                ' The 9-point font uses the style InitFonts recorded for the family. If the family
                ' has no col entry, cannot be created, or e.Index is -1, the Catch uses the form's
                ' font and sets the text to Nothing instead.
                font = New Font(fontFamily, 9, CType(col(testString), FontStyle))


            Catch
                testString = Nothing
                font = Me.Font
            End Try

            Try
                g.DrawString(testString, font, Brushes.Black, 5, y)
            Finally
                ' The form's own Font is excluded because the form owns it. Only the font and
                ' family created for this item are disposed.
                If (font IsNot Nothing) AndAlso (font IsNot Me.Font) Then
                    font.Dispose()
                End If
                If (fontFamily IsNot Nothing) Then
                    fontFamily.Dispose()
                End If
            End Try

        Catch
        End Try
    End Sub

    Private Sub coFonts_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles coFonts.DrawItem
        DrawFont(e)
    End Sub

    Private Sub coFonts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles coFonts.SelectedIndexChanged
        ' There is no Try here, so a SelectedIndex of -1 throws when the Items lookup runs.
        coFonts.ToolTipText = coFonts.Items(coFonts.SelectedIndex).ToString
    End Sub

    Private Sub coProcessorName_SelectedIndexChanged1(sender As System.Object, e As System.EventArgs) Handles coProcessorName.SelectedIndexChanged
        coProcessorName.ToolTipText = coProcessorName.Text
    End Sub

    Private Sub coOpticalDrives_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coOpticalDrives.SelectedIndexChanged
        coOpticalDrives.ToolTipText = coOpticalDrives.Text
    End Sub

    Private Sub coDrives_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles coDrives.SelectedIndexChanged
        coDrives.ToolTipText = coDrives.Text
    End Sub

    Private Sub InitCulture(Optional sCulture As String = "")
        Dim culture As CultureInfo
        Dim region As RegionInfo

        'TimeZone
        If TimeZoneInfo.Local.GetUtcOffset(DateTime.Now).ToString.IndexOf("-") = -1 Then
            If TimeZoneInfo.Local.IsDaylightSavingTime(DateTime.Now) = True Then
                dfTimeZone.Text = TimeZoneInfo.Local.DaylightName & " (UTC +" & TimeZoneInfo.Local.GetUtcOffset(DateTime.Now).ToString & ")"
            Else
                dfTimeZone.Text = TimeZoneInfo.Local.StandardName & " (UTC +" & TimeZoneInfo.Local.GetUtcOffset(DateTime.Now).ToString & ")"
            End If
        Else
            If TimeZoneInfo.Local.IsDaylightSavingTime(DateTime.Now) = True Then
                dfTimeZone.Text = TimeZoneInfo.Local.DaylightName & " (UTC " & TimeZoneInfo.Local.GetUtcOffset(DateTime.Now).ToString & ")"
            Else
                dfTimeZone.Text = TimeZoneInfo.Local.StandardName & " (UTC " & TimeZoneInfo.Local.GetUtcOffset(DateTime.Now).ToString & ")"
            End If
        End If

        Try

            'Locale ID Globel
            If sCulture = "" Then
                For Each Ci As CultureInfo In CultureInfo.GetCultures(CultureTypes.AllCultures)
                    Try
                        culture = New CultureInfo(Ci.LCID)
                        region = New RegionInfo(Ci.LCID)

                        If Not region Is Nothing Then
                            coCInstalled.Items.Add(Ci.DisplayName)
                        End If
                    Catch : End Try
                Next
                culture = CultureInfo.InstalledUICulture
                region = RegionInfo.CurrentRegion
                coCInstalled.Sorted = True
                coCInstalled.Text = culture.DisplayName
                sCulture = culture.LCID.ToString
            End If

            Try

                ' sCulture holds a decimal LCID, either from the first fill or from the change
                ' handler. Any failure in this block blanks every culture field in the Catch
                ' below.
                culture = New CultureInfo(CInt(sCulture))

                dfCCultureID.Text = culture.LCID.ToString '= "0C07"
                dfCCultureShortName.Text = culture.Name '= "de-AT"
                dfCName.Text = culture.NativeName '= "Deutsch (Österreich)"
                dfCEnglishName.Text = culture.EnglishName '= "German (Austria)"
                ' Calendar.ToString gives the full type name, such as
                ' "System.Globalization.GregorianCalendar". The text after the last dot,
                ' "GregorianCalendar", becomes "Gregorian Calendar" through SeparateText.
                dfCCalendarName.Text = culture.DateTimeFormat.NativeCalendarName & " (" & SeparateText(culture.Calendar.ToString.Substring(culture.Calendar.ToString.LastIndexOf(".") + 1)) & ")"
                'Gregorian = twelfth-month cycle
                'ChineseLunar helps determine the Chinese New Year in the Gregorian calendar
                dfCCalendarType.Text = culture.Calendar.AlgorithmType.ToString
                dfCCalendarType.Text = SeparateText(dfCCalendarType.Text)
                dfCDate.Text = culture.DateTimeFormat.ShortDatePattern '= "dd.MM.yyyy"
                dfCTime.Text = culture.DateTimeFormat.LongTimePattern '= "HH:mm:ss"

                dfCSeparator.Text = culture.NumberFormat.NumberGroupSeparator '= "."
                dfCDecimalSeparator.Text = culture.NumberFormat.NumberDecimalSeparator '= "."
                cbRightToLeft.Checked = culture.TextInfo.IsRightToLeft

                ' Show the available month names for the selected culture.
                dfCMonth.Text = ""
                For Each element As String In culture.DateTimeFormat.MonthNames
                    ' A comma is added only when text already exists and the name is not empty.
                    ' For 12-month calendars, MonthNames ends with an empty 13th entry, so no
                    ' trailing comma appears.
                    If dfCMonth.Text <> "" And element <> "" Then dfCMonth.Text = dfCMonth.Text & ", "
                    dfCMonth.Text = dfCMonth.Text & element
                Next

                dfCWeek.Text = ""
                For Each element As String In culture.DateTimeFormat.DayNames
                    If dfCWeek.Text <> "" And element <> "" Then dfCWeek.Text = dfCWeek.Text & ", "
                    dfCWeek.Text = dfCWeek.Text & element
                Next

                dfCFirstWeekday.Text = culture.DateTimeFormat.GetDayName(culture.DateTimeFormat.FirstDayOfWeek())
                dfCEra.Text = culture.DateTimeFormat.GetEraName(culture.Calendar.GetEra(DateTime.Now))

                Try
                    ' The Date is built from the culture calendar's year, month and day. Both
                    ' parts therefore show those same numbers, first in the culture's short
                    ' pattern and then in the installed UI culture's pattern. A year or month that
                    ' no Date accepts throws and leaves the field blank.
                    Dim d As New Date(culture.Calendar.GetYear(DateTime.Now), culture.Calendar.GetMonth(DateTime.Now), culture.Calendar.GetDayOfMonth(DateTime.Now)) '= "12.10.2015 (15.10.2015)"    
                    dfCActualDate.Text = d.ToString(culture.DateTimeFormat.ShortDatePattern).Replace(".", culture.DateTimeFormat.DateSeparator) & " (" & d.ToString(CultureInfo.InstalledUICulture.DateTimeFormat.ShortDatePattern).Replace(".", CultureInfo.InstalledUICulture.DateTimeFormat.DateSeparator) & ")"
                Catch ex As Exception
                    dfCActualDate.Text = ""
                End Try

                'optional Calendars

                Try
                    ' Calendars are compared by type name, and the first optional calendar whose
                    ' name differs from the main one is shown. If a needed OptionalCalendars index
                    ' does not exist, the Catch blanks all three alternative-calendar fields.
                    If culture.Calendar.ToString <> culture.OptionalCalendars(0).ToString Then
                        dfCACalendar.Text = SeparateText(culture.OptionalCalendars(0).ToString.Substring(culture.OptionalCalendars(1).ToString.LastIndexOf(".") + 1))
                        dfCACalendarType.Text = SeparateText(culture.OptionalCalendars(0).AlgorithmType.ToString)
                        Dim d As New Date(culture.OptionalCalendars(0).GetYear(DateTime.Now), culture.OptionalCalendars(0).GetMonth(DateTime.Now), culture.OptionalCalendars(0).GetDayOfMonth(DateTime.Now)) '= "12.10.2015 (15.10.2015)"    
                        dfCAActualDate.Text = d.ToString(culture.DateTimeFormat.ShortDatePattern).Replace(".", culture.DateTimeFormat.DateSeparator) & " (" & d.ToString(CultureInfo.InstalledUICulture.DateTimeFormat.ShortDatePattern).Replace(".", CultureInfo.InstalledUICulture.DateTimeFormat.DateSeparator) & ")"
                    ElseIf culture.Calendar.ToString <> culture.OptionalCalendars(1).ToString Then
                        dfCACalendar.Text = SeparateText(culture.OptionalCalendars(1).ToString.Substring(culture.OptionalCalendars(1).ToString.LastIndexOf(".") + 1))
                        dfCACalendarType.Text = SeparateText(culture.OptionalCalendars(1).AlgorithmType.ToString)
                        Dim d As New Date(culture.OptionalCalendars(1).GetYear(DateTime.Now), culture.OptionalCalendars(1).GetMonth(DateTime.Now), culture.OptionalCalendars(1).GetDayOfMonth(DateTime.Now)) '= "12.10.2015 (15.10.2015)"    
                        dfCAActualDate.Text = d.ToString(culture.DateTimeFormat.ShortDatePattern).Replace(".", culture.DateTimeFormat.DateSeparator) & " (" & d.ToString(CultureInfo.InstalledUICulture.DateTimeFormat.ShortDatePattern).Replace(".", CultureInfo.InstalledUICulture.DateTimeFormat.DateSeparator) & ")"
                    End If
                Catch
                    dfCACalendar.Text = ""
                    dfCACalendarType.Text = ""
                    dfCAActualDate.Text = ""
                End Try

                'Währung
                Try
                    ' RegionInfo needs a specific culture. A neutral LCID throws here, and the
                    ' currency fields fall back to blank with metric checked.
                    region = New RegionInfo(CInt(sCulture))

                    dfCCurrencyName.Text = region.CurrencyNativeName & " (" & region.CurrencyEnglishName & ")" '= "Schillinge"
                    dfCCurrency.Text = region.CurrencySymbol '= "S"
                    cbMetric.Checked = region.IsMetric
                Catch
                    dfCCurrencyName.Text = ""
                    dfCCurrency.Text = ""
                    cbMetric.Checked = True
                End Try

            Catch ex As Exception
                dfCCultureID.Text = ""                          ' = "0C07"
                dfCCultureShortName.Text = ""                   ' = "de-AT"
                dfCName.Text = ""                               ' = "Deutsch (Österreich)"
                dfCEnglishName.Text = ""                        ' = "German (Austria)"
                dfCCalendarName.Text = ""
                'Gregorian = twelfth-month cycle
                'ChineseLunar helps determine the Chinese New Year in the Gregorian calendar
                dfCCalendarType.Text = ""
                dfCCalendarType.Text = ""
                dfCDate.Text = ""   '= "dd.MM.yyyy"
                dfCTime.Text = ""   '= "HH:mm:ss"
                dfCSeparator.Text = ""      '= "."
                dfCDecimalSeparator.Text = ""   '= "."
                cbRightToLeft.Checked = False

                ' Show the available month names for the selected culture.
                dfCMonth.Text = ""
                dfCWeek.Text = ""
                dfCFirstWeekday.Text = ""
                dfCEra.Text = ""
                dfCActualDate.Text = ""

                'optional Calendars
                dfCACalendar.Text = ""
                dfCACalendarType.Text = ""
                dfCAActualDate.Text = ""

                dfCCurrencyName.Text = "" '= "Schillinge"
                dfCCurrency.Text = "" '= "S"
                cbMetric.Checked = True

            End Try

            ' BodyName is the mail-body name of the default encoding, for example "iso-8859-1".
            dfCodePage.Text = Encoding.Default.BodyName

            ' Only after this succeeds does coCInstalled_SelectedIndexChanged react. An exception
            ' outside the inner Try blocks leaves bCulture False, and choosing another culture
            ' then does nothing.
            bCulture = True

        Catch
            bCulture = False
        End Try

    End Sub

    ''' <summary>
    ''' Puts a space before every uppercase letter, then trims the leading one. For example,
    ''' "SolarCalendar" becomes "Solar Calendar" and "UmAlQura" becomes "Um Al Qura". Consecutive
    ''' capitals are split singly, so "ABC" gives "A B C", and an empty input returns "".
    ''' </summary>
    Private Function SeparateText(sText As String) As String
        Dim Characters As Char() = sText.ToCharArray()
        sText = ""
        For Each element As Char In Characters
            If Char.IsUpper(element) = True Then
                sText = sText & " " & element.ToString
            Else
                sText = sText + element.ToString
            End If
        Next

        Return sText.Trim
    End Function

    Private Sub coCInstalled_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coCInstalled.SelectedIndexChanged
        'Combobox Install Information
        Try
            If bCulture = True Then
                ' The match is by display name across all cultures, so every culture with that
                ' name triggers InitCulture, and the last match's values remain on screen.
                For Each Ci As CultureInfo In CultureInfo.GetCultures(CultureTypes.AllCultures)
                    If coCInstalled.Text = Ci.DisplayName Then
                        InitCulture(Ci.LCID.ToString)
                    End If
                Next
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Turns the file type from Functions5.DllTyp into a label with a trailing space, ready to be
    ''' placed before a name. On a 64-bit system every known type is labelled. On a 32-bit system
    ''' the 32-bit and any-CPU cases return "", so only 16-bit and 64-bit files are marked.
    ''' </summary>
    Private Function Is64BitDll(sFile As String) As String
        If Is64BitOperationSystem() = True Then
            Dim d As New Functions5()

            Select Case d.DllTyp(sFile)
                Case Functions5.DllFileType.DOS
                    Return "(16-Bit) "
                Case Functions5.DllFileType.Net32
                    Return "(32-Bit) "
                Case Functions5.DllFileType.Net64
                    Return "(64-Bit) "
                Case Functions5.DllFileType.NetAny
                    Return "(32/64-Bit) "
                Case Functions5.DllFileType.Win16
                    Return "(16-Bit) "
                Case Functions5.DllFileType.Win32
                    Return "(32-Bit) "
                Case Functions5.DllFileType.Win64
                    Return "(64-Bit) "
                Case Else
                    Return ""
            End Select
        ElseIf Is64BitOperationSystem() = False Then
            Dim d As New Functions5()

            Select Case d.DllTyp(sFile)
                Case Functions5.DllFileType.DOS
                    Return "(16-Bit) "
                Case Functions5.DllFileType.Net32
                    Return ""
                Case Functions5.DllFileType.Net64
                    Return "(64-Bit) "
                Case Functions5.DllFileType.NetAny
                    Return ""
                Case Functions5.DllFileType.Win16
                    Return "(16-Bit) "
                Case Functions5.DllFileType.Win32
                    Return ""
                Case Functions5.DllFileType.Win64
                    Return "(64-Bit) "
                Case Else
                    Return ""
            End Select
        Else
            Return ""
        End If
    End Function

    Private Sub bgwIp_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwIp.DoWork
        Dim sIp As String

        Using ReadWrite1 As New ReadWrite()
            Try
                sIp = ReadWrite1.ReadURLToString("http://v4.ipv6-test.com/api/myip.php", "")
            Catch
                sIp = ""
            End Try

            Try
                sIp = sIp & "|" & ReadWrite1.ReadURLToString("http://v6.ipv6-test.com/api/myip.php", "")
            Catch
                sIp = sIp & "|"
            End Try
        End Using

        ' The pipe inserted above is always present, so splitting the result always yields an
        ' index 1 for the completion handler.
        e.Result = sIp

    End Sub

    Private Sub bgwIp_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwIp.RunWorkerCompleted
        ' Index 0 of the split is the IPv4 text and index 1 is the IPv6 text, each shown as
        ' received.
        dfIp4.Text = e.Result.ToString.Split(CType("|", Char))(0)
        dfIp6.Text = e.Result.ToString.Split(CType("|", Char))(1)
    End Sub


End Class
