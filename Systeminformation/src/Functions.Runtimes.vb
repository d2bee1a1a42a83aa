Imports System
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Partial Class Functions

    Public Shared Function GetNetRuntime() As List(Of String)
        Dim ret As New List(Of String)
        Dim sp As String
        Dim v As String
        Try
            Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\Full", False).GetSubKeyNames()
            For Each k As String In arrayKeyNames
                If k.IndexOf("v1.") >= 0 Then ret.Add(k.Replace("v", ""))
            Next
        Catch
        End Try
        Try
            Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP", False).GetSubKeyNames()
            For Each k As String In arrayKeyNames
                If k.IndexOf(".") > 0 AndAlso (k.Substring(1, 1) = "1" Or k.Substring(1, 1) = "2" Or k.Substring(1, 1) = "3") Then
                    Try
                        Using rkv As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\NET Framework Setup\NDP\" & k, False)
                            v = rkv.GetValue("Version").ToString()
                        End Using
                    Catch
                        v = k.Replace("v", "")
                    End Try
                    If String.IsNullOrEmpty(v) Then v = k.Replace("v", "")
                    Try
                        Using rksp As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\NET Framework Setup\NDP\" & k, False)
                            sp = rksp.GetValue("SP").ToString()
                        End Using
                    Catch
                        sp = ""
                    End Try
                    If sp = "0" OrElse String.IsNullOrEmpty(sp) Then
                        ret.Add(v)
                    Else
                        If v.StartsWith("2.1.") Then
                            v = v.Replace("2.1.", "2.0.")
                        ElseIf v.StartsWith("2.2.") Then
                            v = v.Replace("2.2.", "2.0.")
                        ElseIf v.StartsWith("3.1.") Then
                            v = v.Replace("3.1.", "3.0.")
                        ElseIf v.StartsWith("3.2") Then
                            v = v.Replace("3.2.", "3.0.")
                        End If
                        ret.Add(v & " SP" & sp)
                    End If
                Else
                    Try
                        Using rkv As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\NET Framework Setup\NDP\" & k & "\Client", False)
                            v = rkv.GetValue("Version").ToString()
                        End Using
                    Catch
                        v = k.Replace("v", "")
                    End Try
                    Try
                        Using rksp As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\NET Framework Setup\NDP\" & k & "\Client", False)
                            sp = rksp.GetValue("SP").ToString()
                        End Using
                    Catch
                        sp = ""
                    End Try
                    If v.IndexOf(".") > 0 Then
                        If sp = "0" OrElse String.IsNullOrEmpty(sp) Then
                            If v.StartsWith("4.0.0") OrElse Not v.StartsWith("4.0") OrElse v = "4.0" Then
                                Continue For
                            Else
                                ret.Add(v)
                                Continue For
                            End If
                        End If
                    End If
                    If v.IndexOf(".") > 0 AndAlso Not v = "4.0.0" AndAlso Not v.StartsWith("4.0.0") AndAlso v.StartsWith("4.0") AndAlso Not v = "4.0" Then
                        ret.Add(v & " SP" & sp)
                    End If
                End If
            Next
            'v4 full
            Try
                v = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full\", False).GetValue("Release").ToString.Trim
                Dim version_key As Integer = 0
                If Integer.TryParse(v, version_key) Then
                    ' 4.0
                    ' 4.5
                    If version_key >= 378389 Then
                        ret.Add("4.0.30319." & v)
                        ret.Add("4.5.30319." & v)
                    End If
                    ' 4.5.1 
                    If version_key >= 378675 Then
                        ret.Add("4.5.1.30319." & v)
                    End If
                    ' 4.5.2
                    If version_key >= 379893 Then
                        ret.Add("4.5.2.30319." & v)
                    End If
                    ' 4.6
                    If version_key >= 393295 Then
                        ret.Add("4.6.0.30319." & v)
                    End If
                    ' 4.6.1
                    If version_key >= 394254 Then
                        ret.Add("4.6.1.30319." & v)
                    End If
                    ' 4.6.2
                    If version_key >= 394802 Then
                        ret.Add("4.6.2.30319." & v)
                    End If
                    ' 4.7
                    If version_key >= 460798 Then
                        ret.Add("4.7.0.30319." & v)
                    End If
                    ' 4.7.1
                    If version_key >= 461308 Then
                        ret.Add("4.7.1.30319." & v)
                    End If
                    ' 4.7.2
                    If version_key >= 461808 Then
                        ret.Add("4.7.2.30319." & v)
                    End If
                    ' 4.8
                    If version_key > 461814 Then
                        ret.Add("4.8.0.30319." & v)
                    End If
                End If
            Catch
            End Try
        Catch
        End Try
        Return ret
    End Function

    Public Shared Function GetMonoRuntime() As List(Of String)
        Dim ret As New List(Of String)
        Try
            Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\Novell\Mono", False).GetSubKeyNames()
            For Each k As String In arrayKeyNames
                If k.Length >= 3 Then
                    If Is64BitOperationSystem() Then
                        ret.Add(k & " (64-Bit)")
                    Else
                        ret.Add(k)
                    End If
                End If
            Next
        Catch
        End Try
        Try
            If Is64BitOperationSystem() Then
                Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Novell\Mono", False).GetSubKeyNames()
                For Each k As String In arrayKeyNames
                    If k.Length >= 3 Then
                        If Is64BitOperationSystem() Then
                            ret.Add(k & " (32-Bit)")
                        Else
                            ret.Add(k)
                        End If
                    End If
                Next
            End If
        Catch
        End Try
        Return ret
    End Function

    Public Shared Function GetJavaRuntime() As List(Of String)
        Dim ret As New List(Of String)
        Try
            Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\JavaSoft\Java Runtime Environment", False).GetSubKeyNames()
            For Each k As String In arrayKeyNames
                If k.Length > 3 Then
                    If Is64BitOperationSystem() Then
                        ret.Add(k.Replace("_", ".") & " (64-Bit)")
                    Else
                        ret.Add(k.Replace("_", "."))
                    End If
                End If
            Next
        Catch
        End Try
        Try
            If Is64BitOperationSystem() Then
                Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\JavaSoft\Java Runtime Environment", False).GetSubKeyNames()
                For Each k As String In arrayKeyNames
                    If k.Length > 3 Then
                        If Is64BitOperationSystem() Then
                            ret.Add(k.Replace("_", ".") & " (32-Bit)")
                        Else
                            ret.Add(k.Replace("_", "."))
                        End If
                    End If
                Next
            End If
        Catch
        End Try
        Try
            Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\JavaSoft\Java Development Kit", False).GetSubKeyNames()
            For Each k As String In arrayKeyNames
                If k.Length > 3 Then
                    If Is64BitOperationSystem() Then
                        ret.Add(k.Replace("_", ".") & " JDK (64-Bit)")
                    Else
                        ret.Add(k.Replace("_", "."))
                    End If
                End If
            Next
        Catch
        End Try
        Try
            If Is64BitOperationSystem() Then
                Dim arrayKeyNames() As String = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\JavaSoft\Java Development Kit", False).GetSubKeyNames()
                For Each k As String In arrayKeyNames
                    If k.Length > 3 Then
                        If Is64BitOperationSystem() Then
                            ret.Add(k.Replace("_", ".") & " JDK (32-Bit)")
                        Else
                            ret.Add(k.Replace("_", "."))
                        End If
                    End If
                Next
            End If
        Catch
        End Try
        Return ret
    End Function

    Public Shared Function GetFirefoxVersion() As String
        Try
            Return Registry.CurrentUser.OpenSubKey("SOFTWARE\Mozilla\Mozilla Firefox", False).GetValue("CurrentVersion").ToString()
        Catch
        End Try
        Return ""
    End Function

    Public Shared Function GetFirefoxInstallPath() As String
        Try
            Return Registry.CurrentUser.OpenSubKey("SOFTWARE\Mozilla\Mozilla Firefox\" & GetFirefoxVersion() & "\Main", False).GetValue("Install Directory").ToString()
        Catch
        End Try
        Return ""
    End Function

    Public Shared Function GetTesseractVersion() As String
        Try
            Dim rk As Microsoft.Win32.RegistryKey
            rk = Registry.CurrentUser.OpenSubKey("SOFTWARE\Tesseract-OCR\", False)
            Try
                Return rk.GetValue("CurrentVersion").ToString()
            Catch
                If Is64BitProgramm() Then
                    rk = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Tesseract-OCR\", False)
                    Return rk.GetValue("CurrentVersion").ToString()
                End If
            End Try
        Catch
        End Try
        Return ""
    End Function

    Public Shared Function GetTesseractInstallPath() As String
        Try
            Dim rk As Microsoft.Win32.RegistryKey
            rk = Registry.CurrentUser.OpenSubKey("SOFTWARE\Tesseract-OCR\" & GetTesseractVersion() & "\Main", False)
            Try
                Return rk.GetValue("Install Directory").ToString()
            Catch
                If Is64BitProgramm() Then
                    rk = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Tesseract-OCR\" & GetTesseractVersion() & "\Main", False)
                    Return rk.GetValue("Install Directory").ToString()
                End If
            End Try
        Catch
        End Try
        Return ""
    End Function

    Public Shared Function GetGnuPGInstallPath() As String
        Try
            Dim rk As Microsoft.Win32.RegistryKey
            rk = Registry.LocalMachine.OpenSubKey("SOFTWARE\GNU\GnuPG\", False)
            Try
                Return rk.GetValue("Install Directory").ToString()
            Catch
                If Is64BitProgramm() Then
                    rk = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\GNU\GnuPG\", False)
                    Return rk.GetValue("Install Directory").ToString()
                End If
            End Try
        Catch
        End Try
        Return ""
    End Function

    Public Shared Function IsMono() As Boolean
        Return Type.[GetType]("Mono.Runtime") IsNot Nothing
    End Function

    Public Shared Function GetMonoRuntimeVersion() As String
        If IsMono() Then
            Dim displayName As String = Type.[GetType]("Mono.Runtime").GetMethod("GetDisplayName", (Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)).Invoke(Nothing, Nothing).ToString()
            If displayName.ToUpper.IndexOf("MONO") < 0 Then
                displayName = "Mono " & displayName
            End If
            Return displayName
        Else
            Return ""
        End If
    End Function

    Public Shared Function GetDisplayVersion() As String
        'https://msdn.microsoft.com/en-us/library/windows/desktop/dd145015(v=vs.85).aspx
        Dim sHeight As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Height
        Dim sWidth As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Width

        Select Case sWidth
            Case 160
                If sHeight = 120 Then Return "QQVGA"
            Case 240
                If sHeight = 160 Then Return "HQVGA"
                If sHeight = 180 Then Return "1/8 VGA"
            Case 320
                If sHeight = 240 Then Return "QVGA"
            Case 400, 384
                If sHeight = 240 Then Return "WQVGA"
            Case 432
                If sHeight = 240 Then Return "FWQVGA"
            Case 480
                If sHeight = 320 Then Return "HVGA"
            Case 640
                If sHeight = 360 Then Return "nHD"
                If sHeight = 480 Then Return "VGA"
            Case 720
                If sHeight = 480 Then Return "NTSC"
            Case 768
                If sHeight = 576 Then Return "PAL"
            Case 800
                If sHeight = 480 Then Return "WVGA"
                If sHeight = 600 Then Return "SVGA"
            Case 854
                If sHeight = 480 Then Return "FWVGA"
            Case 960
                If sHeight = 540 Then Return "qHD"
                If sHeight = 640 Then Return "DVGA"
                If sHeight = 720 Then Return "DVGA"
            Case 1024, 1072
                If sHeight = 600 Then Return "WSVGA"
                If sHeight = 768 Then Return "XGA"
            Case 1152
                If sHeight = 768 Then Return "XGA+"
            Case 1280
                If sHeight = 1024 Then Return "SXGA"
                If sHeight = 960 Or sHeight = 990 Then Return "SXGA-"
                If sHeight = 800 Or sHeight = 768 Then Return "WXGA"
                If sHeight = 720 Then Return "HD"
            Case 1366
                If sHeight = 768 Then Return "WXGA"
            Case 1400
                If sHeight = 1050 Then Return "SXGA+"
            Case 1440
                If sHeight = 960 Or sHeight = 900 Then Return "WXGA+"
            Case 1600
                If sHeight = 900 Then Return "HD+"
                If sHeight = 1200 Then Return "UXGA"
            Case 1680
                If sHeight = 1050 Then Return "WSXGA+"
            Case 1828
                If sHeight = 1556 Then Return "2K Cinemascope"
            Case 1920
                If sHeight = 1200 Then Return "WUXGA"
                If sHeight = 1080 Then Return "FHD"
            Case 2048
                If sHeight = 1152 Then Return "QWXGA"
                If sHeight = 1536 Then Return "QXGA"
            Case 2560
                If sHeight = 1440 Then Return "QHD"
                If sHeight = 1600 Then Return "WQXGA"
                If sHeight = 2048 Then Return "QSXGA"
            Case 3200
                If sHeight = 2048 Then Return "WQSXGA"
                If sHeight = 2400 Then Return "QUXGA"
                If sHeight = 1800 Then Return "QHD+"
            Case 3656
                If sHeight = 3112 Then Return "4K Cinemascope"
            Case 3840
                If sHeight = 2400 Then Return "WQUXGA"
                If sHeight = 2160 Then Return "QFHD"
            Case 4096
                If sHeight = 3072 Then Return "HXGA"
                If sHeight = 3112 Then Return "4K Digital Cinema"
            Case 5120
                If sHeight = 3200 Then Return "WHXGA"
                If sHeight = 4096 Then Return "HSXGA"
            Case 6400
                If sHeight = 4096 Then Return "WHSXGA"
                If sHeight = 4800 Then Return "HUXGA"
            Case 7312
                If sHeight = 6224 Then Return "8K Cinemascope"
            Case 7680
                If sHeight = 4800 Then Return "WHUXGA"
                If sHeight = 4320 Then Return "UHD"
            Case 8000
                If sHeight = 6000 Then Return "IMAX DMR"
            Case 15360
                If sHeight = 8640 Then Return "8640p UHTV"
        End Select
        Return "unkown"
    End Function

    Public Shared Sub MaximizeVirtualMonitor(oForm As Form)
        Dim sHeight As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Width
        Dim sWidth As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Height
        Try
            For Each oScreen As Screen In Screen.AllScreens
                If oScreen.Bounds.Size.Height < sWidth Then sWidth = oScreen.Bounds.Size.Height
                If Not oScreen.Primary Then
                    If oScreen.Bounds.Location.X = 0 Then
                        If oScreen.Bounds.Location.Y = 0 Then
                            If oScreen.Bounds.Size.Width < sHeight Then
                                sHeight = oScreen.Bounds.Size.Width
                                Continue For
                            End If
                        End If
                    End If
                End If
                If oScreen.Bounds.Size.Height > System.Windows.Forms.SystemInformation.WorkingArea.Height Then sWidth = System.Windows.Forms.SystemInformation.WorkingArea.Height
            Next
        Catch
        End Try

        Dim p As New Point
        p.X = 0
        p.Y = 0
        oForm.Location = p
        oForm.StartPosition = FormStartPosition.Manual
        oForm.Width = sHeight
        oForm.Height = sWidth
    End Sub

    Public Shared Function VirtualMonitorArragement() As String
        Dim sWidth As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Width
        Dim sHeight As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Height
        Dim sText As String = "Einzelbildschirm"
        Try
            Dim oScreens() As Screen = Screen.AllScreens()
            If System.Windows.Forms.SystemInformation.MonitorCount > 1 Then sText = "Bildschirmverbreiterung"
            For Each oScreen As Screen In oScreens
                If Not oScreen.Primary Then
                    If oScreen.Bounds.Location.X = 0 Then
                        If oScreen.Bounds.Location.Y = 0 Then
                            sText = "Bildschirmverdoppelung"
                        End If
                    End If
                End If
            Next
        Catch
        End Try
        Return sText
    End Function

    Public Shared Function GetDisplayFormat() As String
        Dim sHeight As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Height
        Dim sWidth As Integer = System.Windows.Forms.SystemInformation.VirtualScreen.Width
        Dim divisor As Integer = ggT(sHeight, sWidth)
        Dim sWidth2 As Double = sWidth / divisor
        Dim sHeight2 As Double = sHeight / divisor
        Return sWidth2.ToString & ":" & sHeight2.ToString
    End Function

    Public Shared Function ggT(n1 As Integer, n2 As Integer) As Integer
        While n2 <> 0
            If n1 > n2 Then
                n1 -= n2
            Else
                n2 -= n1
            End If
        End While
        Return n1
    End Function

    Public Shared Function KillBadHTMLScripts(stext As String) As String
        stext = KillBadHTMLScripts(stext, "script", "script")
        stext = KillBadHTMLScripts(stext, "applet", "applet")
        stext = KillBadHTMLScripts(stext, "object", "object")
        stext = KillBadHTMLScripts(stext, "embed", "")
        stext = KillBadHTMLScripts(stext, "style", "style")
        stext = KillBadHTMLScripts(stext, "iframe", "iframe")
        stext = KillBadHTMLScripts(stext, "link", "")
        stext = KillBadHTMLScripts(stext, "dialog", "dialog")
        stext = KillBadHTMLScripts(stext, "command", "command")
        stext = KillBadHTMLScripts(stext, "menu", "menu")
        stext = KillBadHTMLScripts(stext, "audio", "audio")
        stext = KillBadHTMLScripts(stext, "video", "video")
        stext = KillBadHTMLScripts(stext, "https:")
        stext = KillBadHTMLScripts(stext, "http:")
        stext = KillBadHTMLScripts(stext, "ftp:")
        stext = KillBadHTMLScripts(stext, "sftp:")
        stext = KillBadHTMLScripts(stext, "mailto:")
        stext = KillBadHTMLScripts(stext, "file:")
        stext = KillBadHTMLScripts(stext, "gopher:")
        stext = KillBadHTMLScripts(stext, "telnet:")
        stext = KillBadHTMLScripts(stext, "wais:")
        stext = KillBadHTMLScripts(stext, "rlogin:")
        stext = KillBadHTMLScripts(stext, "tn3270:")
        stext = KillBadHTMLScripts(stext, "javascript:")
        Return KillHTMLEventHandlers(stext)
    End Function

    ' Removes event-handler attributes such as onclick from tags. Only whole attributes of a
    ' tag are walked, so text outside tags and quoted attribute values stay as they are.
    Private Shared Function KillHTMLEventHandlers(sText As String) As String
        Dim sPrev As String
        Do
            sPrev = sText
            sText = Regex.Replace(sText, "(<[a-z][^\s/>]*(?:[\s/]+[^\s/=>]+(?>\s*=\s*(?>""[^""]*""|'[^']*'|[^\s>""'][^\s>]*))?)*?)[\s/]+on\w+\s*=\s*(""[^""]*""|'[^']*'|[^\s>]*)", "$1", RegexOptions.IgnoreCase)
        Loop While sText <> sPrev
        Return sText
    End Function

    Public Shared Function KillBadHTMLScriptsWithoutLinks(stext As String) As String
        stext = KillBadHTMLScripts(stext, "script", "script")
        stext = KillBadHTMLScripts(stext, "applet", "applet")
        stext = KillBadHTMLScripts(stext, "object", "object")
        stext = KillBadHTMLScripts(stext, "embed", "")
        stext = KillBadHTMLScripts(stext, "style", "style")
        stext = KillBadHTMLScripts(stext, "iframe", "iframe")
        stext = KillBadHTMLScripts(stext, "dialog", "dialog")
        stext = KillBadHTMLScripts(stext, "command", "command")
        stext = KillBadHTMLScripts(stext, "menu", "menu")
        stext = KillBadHTMLScripts(stext, "audio", "audio")
        stext = KillBadHTMLScripts(stext, "video", "video")

        stext = KillBadHTMLScripts(stext, "gopher:")
        stext = KillBadHTMLScripts(stext, "telnet:")
        stext = KillBadHTMLScripts(stext, "wais:")
        stext = KillBadHTMLScripts(stext, "rlogin:")
        stext = KillBadHTMLScripts(stext, "tn3270:")
        stext = KillBadHTMLScripts(stext, "javascript:")
        Return KillHTMLEventHandlers(stext)
    End Function

    Private Shared Function KillBadHTMLScripts(sText As String, sTag As String, sEndTag As String) As String
        sTag = sTag.ToLower.Trim
        While sText.ToLower.IndexOf("<" & sTag) >= 0
            If sText.ToLower.IndexOf("<" & sTag) >= 0 Then
                'alles vor script tag
                Dim sTag1st As String = sText.Substring(0, sText.ToLower.IndexOf("<" & sTag))
                'Von script an
                Dim sTagText As String = sText.Substring(sText.ToLower.IndexOf("<" & sTag), sText.Length - sText.ToLower.IndexOf("<" & sTag))
                If String.IsNullOrEmpty(sEndTag) Then
                    'solange bis beendigendes ">" Zeichen
                    sTagText = If(sTagText.IndexOf(">") < 0, "", sTagText.Substring(sTagText.ToLower.IndexOf(">") + 1, sTagText.Length - sTagText.ToLower.IndexOf(">") - 1).Trim)
                Else
                    sTagText = sTagText.Substring(sTagText.ToLower.IndexOf("</" & sEndTag) + sEndTag.Length + 2, sTagText.Length - sTagText.ToLower.IndexOf("</" & sEndTag) - sEndTag.Length - 2).Trim
                    If sTagText.Length > 0 AndAlso sTagText.Substring(0, 1) = ">" Then sTagText = sTagText.Substring(1, sTagText.Length - 1)
                End If

                'Verbinden ohne den Script-Teil
                sText = sTag1st & sTagText
            End If
        End While
        Return sText
    End Function

    Private Shared Function KillBadHTMLScripts(sText As String, sTag As String) As String
        sTag = sTag.ToLower.Trim
        While sText.ToLower.IndexOf(sTag) >= 0
            If sText.ToLower.IndexOf(sTag) >= 0 Then
                'alles vor script tag
                Dim sTag1st As String = sText.Substring(0, sText.ToLower.IndexOf(sTag))
                'Von script an
                Dim sTagText As String = sText.Substring(sText.ToLower.IndexOf(sTag) + sTag.Length, sText.Length - sText.ToLower.IndexOf(sTag) - sTag.Length)

                'Verbinden ohne den Script-Teil
                sText = sTag1st & "secure:" & sTagText
            End If
        End While
        Return sText
    End Function

    Public Shared Function GetNetServicePackNumber() As Integer
        Dim v As String
        Dim sp As Object
        Try
            Dim runtimeVersion As Version = Environment.Version()
            v = "v" & runtimeVersion.Major.ToString & "." & runtimeVersion.Minor.ToString & "." & runtimeVersion.Build.ToString
            runtimeVersion = Nothing
            sp = Registry.LocalMachine.OpenSubKey("Software\Microsoft\NET Framework Setup\NDP\" & v, False).GetValue("SP")
        Catch
            sp = 0
        End Try
        Return CInt(sp)
    End Function

End Class
