' Detects desktop display scaling and lists the Windows database connectivity that the registry
' shows as installed: ODBC data source names, Jet and ACE OLE DB providers, and the installed .NET
' SDKs. Almost every probe opens a registry key read-only inside its own Try, so a missing key
' throws a NullReferenceException that is swallowed and counts as "not found". The 32/64-bit split
' runs through Is64BitOperationSystem and Is64BitProgramm, which choose between the WOW6432Node
' view and the native view. Higher-level functions such as GetOLEDBProviderString and GetOLEDBList
' build on the small Is... probes further down, and none of them caches its result.
Imports Microsoft.Win32

Partial Friend Class Functions

#Region "Diverses"

    ''' <summary>
    ''' Return desktop DPI as percentage value
    ''' </summary>
    Public Shared Function DesktopDpiZoom() As Integer

        ' Baseline of 100 percent. Every per-monitor or override step below is added to or taken
        ' from this value, and it is what gets returned when nothing else matches.
        Dim iDpi As Integer = 100

        Try

            ' If the Desktop key is missing, regKey is Nothing and the next line throws. The outer
            ' Catch then falls through to the LogPixels path further down.
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)

            If regKey.GetValue("Win8DpiScaling") IsNot Nothing Then

                Dim iWin8DpiScaling As Integer = Convert.ToInt32(regKey.GetValue("Win8DpiScaling"))

                ' Only a Win8DpiScaling of 0 starts the resolution-based estimate. Any other value
                ' skips it and leaves iDpi at 100, which is then returned without ever reading
                ' LogPixels.
                If iWin8DpiScaling = 0 Then

                    ' 125%, 150% and 200% present a slight challenge to try and calculate.
                    Dim x As Single = System.Windows.Forms.SystemInformation.WorkingArea.Height
                    Dim y As Single = System.Windows.Forms.SystemInformation.WorkingArea.Width

                    ' Exact width/height pairs from the working area are mapped to a percentage;
                    ' for example, 2560 x 1440 gives 200. Any size not in this table leaves iDpi
                    ' at 100.
                    If y = 1920 And x = 1080 Then
                        iDpi = 125
                    ElseIf y = 1920 And x = 1200 Then
                        iDpi = 150
                    ElseIf y = 1920 And x = 1440 Then
                        iDpi = 150
                    ElseIf y = 2560 And x = 1440 Then
                        iDpi = 200
                    ElseIf y = 3200 And x = 1800 Then
                        iDpi = 200
                    ElseIf y = 3840 And x = 2160 Then
                        iDpi = 200
                    End If


                    ' Neues Format (Seit 8.1 - Win10 evtl. (Alles)... Pro Monitor (z.B. 1. Monitor 125%, 2. Monitor 100%, 3. Monitor 150% ...)

                    Try
                        ' The per-monitor settings adjust the estimate from the table rather than
                        ' replace it. For example, 125 from a 1920 x 1080 area plus a DpiValue of
                        ' 1 gives 150.
                        regKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\PerMonitorSettings", False)

                        Dim monitorNames As String() = Nothing
                        If regKey IsNot Nothing Then
                            monitorNames = regKey.GetSubKeyNames()
                        End If

                        ' Only the first monitor subkey is read. If PerMonitorSettings exists but
                        ' has no subkeys, monitorNames(0) throws, the inner Catch swallows it, and
                        ' the table estimate is kept.
                        If Not monitorNames Is Nothing Then
                            ' --- Monitor 1
                            regKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\PerMonitorSettings\" & monitorNames(0), False)

                            ' A missing DpiValue converts to 0, which matches no Case below, so
                            ' iDpi is left unchanged.
                            iWin8DpiScaling = Convert.ToInt32(regKey.GetValue("DpiValue"))
                            If regKey.GetValue("DpiValue") IsNot Nothing Then

                                ' Steps -3 to 3 map to -100, -50, -25, +25, +50 and +100
                                ' percentage points. Values outside that range are ignored.
                                Select Case iWin8DpiScaling
                                    Case -3
                                        iDpi -= 100
                                    Case -2
                                        iDpi -= 50
                                    Case -1
                                        iDpi -= 25
                                    Case 1
                                        iDpi += 25
                                    Case 2
                                        iDpi += 50
                                    Case 3
                                        iDpi += 100
                                End Select
                            End If

                        Else
                            ' Alt
                            Try
                                ' Used only when no PerMonitorSettings key exists; the same step
                                ' table is then applied to DesktopDPIOverride.
                                regKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
                                iWin8DpiScaling = Convert.ToInt32(regKey.GetValue("DesktopDPIOverride"))
                                If regKey.GetValue("DesktopDPIOverride") IsNot Nothing Then

                                    Select Case iWin8DpiScaling
                                        Case -3
                                            iDpi -= 100
                                        Case -2
                                            iDpi -= 50
                                        Case -1
                                            iDpi -= 25
                                        Case 1
                                            iDpi += 25
                                        Case 2
                                            iDpi += 50
                                        Case 3
                                            iDpi += 100
                                    End Select
                                End If
                            Catch
                            End Try
                        End If
                    Catch
                    End Try

                End If

                ' Negative steps can push the value below 100 (125 with -3 gives 25), so it is
                ' clamped to 100 here.
                If iDpi < 100 Then
                    iDpi = 100
                End If

                ' Any path through the Win8DpiScaling branch returns here, so the LogPixels
                ' fallback runs only when that value is missing or an exception was thrown
                ' earlier.
                Return iDpi

            End If

        Catch
        End Try

        ' Alt
        Try
            ' Fallback path. LogPixels is a DPI value where 96 equals 100 percent.
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)

            Dim iLogPixels As Integer = Convert.ToInt32(regKey.GetValue("LogPixels"))

            Try
                If iLogPixels = 0 Then
                    Return 100
                Else
                    ' For example, 120 / 96 * 100 gives 125 and 144 gives 150. A missing LogPixels
                    ' converts to 0 and is handled by the branch above, which returns 100.
                    Return CInt(iLogPixels / 96.0 * 100)
                End If
            Catch
                Return 100
            End Try
        Catch
            Return 100
        End Try
    End Function
#End Region

#Region "ODBC - Open Database Connectivity"

    ''' <summary>
    ''' Get list of all datasource names
    ''' </summary>
    Public Shared Function GetODBC() As List(Of String)
        ' Only the simple variant is used, so no bitness suffixes are added.
        Return GetODBCSimple()
    End Function

    ''' <summary>
    ''' Get list of all datasource names
    ''' </summary>
    Public Shared Function GetFullODBC() As List(Of String)

        ' Each hive is read in its own Try, so a missing key skips only that hive. A name present
        ' in both HKCU and HKLM is added twice.
        Dim odbcList As List(Of String) = New List(Of String)

        ' --- Windows 64-Bit ---
        If Is64BitOperationSystem() = True _
        And Is64BitProgramm() = False Then

            ' 32 Bit Programm auf 64 Bit System
            Try
                ' This branch runs for a 32-bit process on a 64-bit OS. It lists the WOW6432Node
                ' entries first with a "(32-Bit)" suffix, then the native entries with "(64-Bit)".
                Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    ' In the user hive, the "ODBC Data Sources" and "ODBC" subkeys are bookkeeping
                    ' entries, not DSNs. The machine hive excludes "ODBC File DSN" instead, as the
                    ' next block shows.
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC" Then
                        odbcList.Add(SubKeyName & " (32-Bit)")
                    End If
                Next
            Catch
            End Try

            Try
                Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC File DSN" Then
                        odbcList.Add(SubKeyName & " (32-Bit)")
                    End If
                Next
            Catch
            End Try

            Try
                Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC" Then
                        odbcList.Add(SubKeyName & " (64-Bit)")
                    End If
                Next

            Catch
            End Try

            Try
                Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC File DSN" Then
                        odbcList.Add(SubKeyName & " (64-Bit)")
                    End If
                Next

            Catch
            End Try

        ElseIf Is64BitOperationSystem() = True _
        And Is64BitProgramm() = True Then

            ' 64 Bit Programm auf 64 Bit System
            Try
                ' For a 64-bit process the order is reversed: native "(64-Bit)" entries first,
                ' then WOW6432Node "(32-Bit)" entries.
                Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC" Then
                        odbcList.Add(SubKeyName & " (64-Bit)")
                    End If
                Next
            Catch
            End Try

            Try
                Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC File DSN" Then
                        odbcList.Add(SubKeyName & " (64-Bit)")
                    End If
                Next
            Catch
            End Try

            Try
                Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC" Then
                        odbcList.Add(SubKeyName & " (32-Bit)")
                    End If
                Next
            Catch
            End Try

            Try
                Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC File DSN" Then
                        odbcList.Add(SubKeyName & " (32-Bit)")
                    End If
                Next
            Catch
            End Try
        Else
            ' --- 32-Bit OS ---

            Try
                ' Both Is64 checks failed, so this is treated as a 32-bit OS. There is only one
                ' registry view there, so names are added without a suffix.
                Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC" Then
                        odbcList.Add(SubKeyName)
                    End If
                Next
            Catch
            End Try

            Try
                Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

                For Each SubKeyName As String In regKey.GetSubKeyNames
                    If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC File DSN" Then
                        odbcList.Add(SubKeyName)
                    End If
                Next
            Catch
            End Try

        End If

        ' An empty list means no hive could be read or none held data source subkeys.
        Return odbcList

    End Function

    ''' <summary>
    ''' Get list of all datasource names
    ''' </summary>
    Public Shared Function GetODBCSimple() As List(Of String)

        ' User DSNs are listed first, then system DSNs, with the same exclusions as GetFullODBC.
        ' Duplicates are kept.
        Dim odbcList As List(Of String) = New List(Of String)

        Try
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

            For Each SubKeyName As String In regKey.GetSubKeyNames
                If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC" Then
                    odbcList.Add(SubKeyName)
                End If
            Next
        Catch
        End Try

        Try
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False)

            For Each SubKeyName As String In regKey.GetSubKeyNames
                If Not SubKeyName = "ODBC Data Sources" And Not SubKeyName = "ODBC File DSN" Then
                    odbcList.Add(SubKeyName)
                End If
            Next
        Catch
        End Try

        Return odbcList

    End Function

    ''' <summary>
    ''' Return filepath of odbc datasource name
    ''' </summary>
    ''' <param name="sOdbcName">Datasource name</param>
    Public Shared Function GetOdbcFilepathSimple(ByVal sOdbcName As String) As String

        ' Under Mono no Windows registry lookup is attempted.
        If IsMono() Then
            Return ""
        End If

        Try
            ' System DSNs are searched before user DSNs, so when both define the same name the
            ' HKLM path wins.
            Dim subKeyNames As String() = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False).GetSubKeyNames
            ' --- System DSN ---
            For Each SubKeyName As String In subKeyNames
                ' The comparison ignores case and trims only the argument. The subkey is then
                ' opened with the lowercased name, which works because registry key names are
                ' case-insensitive.
                If SubKeyName.ToLower = sOdbcName.ToLower.Trim Then
                    ' DBQ holds the file path of file-based drivers such as Access. If it is
                    ' missing, ToString throws, the Catch leaves this block, and the search
                    ' continues in HKCU.
                    Return Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBC.INI\" & sOdbcName.ToLower.Trim, False).GetValue("DBQ").ToString
                End If
            Next

        Catch
        End Try

        Try
            Dim subKeyNames As String() = Registry.CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI", False).GetSubKeyNames
            ' --- User DSN ---
            For Each SubKeyName As String In subKeyNames
                If SubKeyName.ToLower = sOdbcName.ToLower.Trim Then
                    Return Registry.CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI\" & sOdbcName.ToLower.Trim, False).GetValue("DBQ").ToString
                End If
            Next

        Catch
        End Try

        ' Returned when the name is not found in either hive, when DBQ is absent, or when
        ' sOdbcName is Nothing and ToLower throws inside the loops.
        Return ""

    End Function

#End Region

#Region "OLEDB - Object Linking and Embedding Data Base"

    ''' <summary>
    ''' Get highest installed oledb provider by registry search
    ''' </summary>
    ''' <param name="bNewAccessFormat">True: Access New Format .accdb, False: Access 2007 file format(.mdb) </param>
    Public Shared Function GetOLEDBProviderString(ByVal bJetPrefer As Boolean, ByVal bNewAccessFormat As Boolean) As String

        ' An empty string is returned when no provider qualifies, so callers must check for it.
        Dim sProvider As String = ""

        ' Ace.OleDb.12.0 (No.1)
        If IsOLEDBProvider() = True Then
            sProvider = "Microsoft.ACE.OLEDB.12.0"
        End If

        ' With bJetPrefer, a 32-bit process replaces any ACE result with Jet. Jet 4.0 is checked
        ' last, so it wins when both Jet versions are present. A 64-bit process keeps ACE or an
        ' empty string.
        If bJetPrefer = True Then
            If Is64BitProgramm() = False Then

                ' Jet 3.51 overriding (No.0)
                If IsOLEDB351() = True Then
                    sProvider = "Microsoft.Jet.OLEDB.3.51"
                End If

                ' Jet 4 overriding (No.0)
                If IsOLEDB4() = True Then
                    sProvider = "Microsoft.Jet.OLEDB.4.0"
                End If
            End If

        Else

            ' Without bJetPrefer, Jet is only a fallback: it requires that no ACE was found, that
            ' the process is 32-bit, and that the old .mdb format was requested.
            If String.IsNullOrEmpty(sProvider) Then

                If Is64BitProgramm() = False _
                And bNewAccessFormat = False Then

                    ' Jet 3.51 (No.2)
                    If IsOLEDB351() = True Then
                        sProvider = "Microsoft.Jet.OLEDB.3.51"
                    End If

                    ' Jet 4 (No.2)
                    If IsOLEDB4() = True Then
                        sProvider = "Microsoft.Jet.OLEDB.4.0"
                    End If

                End If
            End If
        End If

        Return sProvider

    End Function

    ''' <summary>
    ''' Check if oledb provider is present by registry search
    ''' </summary>
    Public Shared Function IsOLEDBProvider() As Boolean

        ' Probes major versions 12 through 100 and stops at the first hit. The registry view is
        ' chosen by process bitness, so only providers the current process could load are counted.
        For vcnum As Integer = 12 To 100

            If Is64BitProgramm() = False Then
                ' 32-Bit programm on 32-Bit OS
                If IsOledb32(vcnum) = True Then
                    Return True
                End If
            Else
                ' 64-Bit programm on 64-Bit OS
                If IsOledb64(vcnum) = True Then
                    Return True
                End If

            End If

        Next

        Return False

    End Function

    ''' <summary>
    ''' Get all 32/64 database driver/providers
    ''' </summary>
    Public Shared Function GetOLEDBList() As List(Of String)

        Dim iList As New List(Of String)

        ' Jet is reported for both bitnesses, but in a 64-bit process it is labelled 32-Bit.
        If IsOLEDB351() = True Then
            If Is64BitProgramm() = False Then
                iList.Add("OLEDB 3.51")
            Else
                iList.Add("OLEDB 3.51 (32-Bit)")
            End If
        End If

        If IsOLEDB4() = True Then
            If Is64BitProgramm() = False Then
                iList.Add("OLEDB 4.0 (Access, Excel, ...)")
            Else
                iList.Add("OLEDB 4.0 (32-Bit) (Access, Excel, ...)")
            End If
        End If

        ' Labels are built from the version number; for example, 16 becomes "OLEDB 16.0 (Access,
        ' Excel, ...)". A 64-bit process checks both views per version and adds the 32-bit entry
        ' before the 64-bit one.
        For vcnum As Integer = 12 To 100
            If Is64BitProgramm() = False Then

                If IsOledb32(vcnum) = True Then
                    iList.Add("OLEDB " & vcnum.ToString & ".0" & " (Access, Excel, ...)")
                End If

            Else

                If IsOledb32(vcnum) = True Then
                    iList.Add("OLEDB " & vcnum.ToString & ".0 (32-Bit) (Access, Excel, ...)")
                End If

                If Is64BitProgramm() = True Then
                    If IsOledb64(vcnum) = True Then
                        iList.Add("OLEDB " & vcnum.ToString & ".0 (64-Bit) (Access, Excel, ...)")
                    End If
                End If

            End If

        Next

        Return iList

    End Function

    ''' <summary>
    ''' The check uses the WOW6432Node Office key on a 64-bit OS and the plain Office key otherwise.
    ''' </summary>
    Private Shared Function IsOledb32(ByVal nVersion As Integer) As Boolean

        ' --- 32 bit ---
        If Is64BitOperationSystem() = True Then

            Using regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\WOW6432Node\Microsoft\Office", False)


            Try
                For Each job In regKey.GetSubKeyNames()
                    ' A dotted subkey name only triggers the probe. The probed path is built from
                    ' nVersion alone, so the first dotted name already decides the result.
                    If job.IndexOf("."c) > 0 Then

                        Using rootKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\WOW6432Node\Microsoft\Office\" & nVersion.ToString & ".0\Access Connectivity Engine\InstallRoot", False)

                        Try

                            ' If the InstallRoot key or its Path value is missing, a
                            ' NullReferenceException is thrown and the Catch returns False. A
                            ' present Path returns True.
                            If rootKey.GetValue("Path").ToString IsNot Nothing Then
                                Return True
                            End If

                        Catch
                            Return False
                        End Try
                        End Using

                    End If
                Next

            Catch
                Return False
            End Try
            End Using

        Else
            ' --- 32 bit ---
            Using regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office", False)

            Try
                For Each job In regKey.GetSubKeyNames()
                    If job.IndexOf("."c) > 0 Then
                        Using rootKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office\" & nVersion.ToString & ".0\Access Connectivity Engine\InstallRoot", False)

                        Try

                            If rootKey.GetValue("Path").ToString IsNot Nothing Then
                                Return True
                            End If

                        Catch
                            Return False
                        End Try
                        End Using

                    End If
                Next
            Catch
                Return False
            End Try
            End Using
        End If

        ' Reached only when the Office key has no subkey containing a dot after its first
        ' character.
        Return False

    End Function

    ''' <summary>
    ''' Same probe as IsOledb32, but on the native Office key. It is always False on a 32-bit OS,
    ''' where no separate 64-bit view exists.
    ''' </summary>
    Private Shared Function IsOledb64(ByVal nVersion As Integer) As Boolean

        If Is64BitOperationSystem() = True Then

            Using regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office", False)

            Try
                For Each job In regKey.GetSubKeyNames()
                    Dim jobSub As String = job
                    If jobSub.IndexOf("."c) > 0 Then

                        Using rootKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office\" & nVersion.ToString & ".0\Access Connectivity Engine\InstallRoot", False)

                        Try

                            If rootKey.GetValue("Path").ToString IsNot Nothing Then
                                Return True   ' II. found
                            End If

                        Catch
                            ' Nix
                            Return False
                        End Try
                        End Using

                    End If
                Next
            Catch
                Return False
            End Try
            End Using
        Else
            ' Nix
            Return False
        End If

        Return False

    End Function

    ''' <summary>
    ''' Counts the ACE 12.0 ProgID as installed only if its HKCR key exists and has at least one
    ''' subkey. A missing key throws inside the Try and yields False.
    ''' </summary>
    Public Shared Function IsOLEDB12() As Boolean

        Try
            Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("Microsoft.ACE.OLEDB.12.0", False)

            For Each subKeyName As String In regKey.GetSubKeyNames()

                Return True

            Next

        Catch
        End Try

        Return False

    End Function

    Public Shared Function IsOLEDB14() As Boolean

        Try
            Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("Microsoft.ACE.ACERCLR.14.0", False)

            For Each subKeyName As String In regKey.GetSubKeyNames()
                ' A 32-bit process accepts the first subkey. A 64-bit process additionally needs a
                ' native ODBC driver whose name contains "access". That check repeats for every
                ' subkey, and failures are swallowed so the loop goes on.
                If Is64BitProgramm() = True Then

                    Try
                        Dim regKeyLM As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBCINST.INI\ODBC Drivers", False)

                        For Each VALUE_Name As String In regKeyLM.GetValueNames()
                            If VALUE_Name.ToLower.IndexOf("access") > -1 Then
                                Return True
                            End If

                        Next
                    Catch ex As Exception
                    End Try

                Else
                    Return True
                End If
            Next


        Catch
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Distinct from the IsOledb64(nVersion) overload: this one scans the native ODBC driver names
    ''' for "access", ignoring case.
    ''' </summary>
    Public Shared Function IsOledb64() As Boolean

        Try
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBCINST.INI\ODBC Drivers", False)


            For Each VALUE_Name As String In regKey.GetValueNames()
                If VALUE_Name.ToLower.IndexOf("access") > -1 Then
                    Return True
                End If

            Next

        Catch
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Same scan as the parameterless IsOledb64, but in the WOW6432Node driver list.
    ''' </summary>
    Public Shared Function IsOledb32() As Boolean

        Try
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBCINST.INI\ODBC Drivers", False)


            For Each VALUE_Name As String In regKey.GetValueNames()
                If VALUE_Name.ToLower.IndexOf("access") > -1 Then
                    Return True
                End If

            Next

        Catch
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Only a 32-bit process checks for the VFPOLEDB ProgID; a 64-bit process always gets False.
    ''' </summary>
    Public Shared Function IsVFPOLEDB() As Boolean

        If Is64BitProgramm() = False Then

            Try
                Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("VFPOLEDB", False)

                For Each strKey As String In regKey.GetSubKeyNames()

                    Return True

                Next

            Catch
            End Try
        End If

        Return False

    End Function

    ''' <summary>
    ''' True when the MSOLAP ProgID key exists with at least one subkey.
    ''' </summary>
    Public Shared Function IsMSOLAP() As Boolean

        Try
            Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("MSOLAP", False)

            For Each strKey As String In regKey.GetSubKeyNames()

                Return True

            Next

        Catch
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Used by GetOLEDBProviderString and GetOLEDBList. It needs the Jet 4.0 ProgID key with at
    ''' least one subkey.
    ''' </summary>
    Public Shared Function IsOLEDB4() As Boolean

        Try
            Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("Microsoft.Jet.OLEDB.4.0", False)

            For Each subKeyName As String In regKey.GetSubKeyNames()

                Return True

            Next

        Catch
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Same subkey-existence test as IsOLEDB4, for the Jet 3.51 ProgID.
    ''' </summary>
    Public Shared Function IsOLEDB351() As Boolean

        Try
            Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("Microsoft.Jet.OLEDB.3.51", False)

            For Each subKeyName As String In regKey.GetSubKeyNames()

                Return True

            Next

        Catch ex As Exception
        End Try

        Return False

    End Function
#End Region

#Region "Core Framework"

    ''' <summary>
    ''' Check if current runtime environment is core framework
    ''' </summary>
    Public Shared Function IsCoreFramework() As Boolean

        ' .NET Framework 4.x reports major version 4, so it returns False. Runtimes reporting 3 or
        ' 5 and above, for example 8, return True.
        If Environment.Version.Major = 3 Or Environment.Version.Major > 4 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Get all installed versions of the Microsoft .Net Core SDK
    ''' </summary>
    Public Shared Function GetCoreRuntime(Optional ByVal bAddCorePrefix As Boolean = False) As List(Of String)

        ' The list stays empty if the dotnet host cannot be started, for example when it is not on
        ' PATH, because Start throws into the outer Catch.
        Dim iList As New List(Of String)

        Try

            ' Shell execution is turned off because output redirection requires it. The process is
            ' disposed once its output has been read.
            Using p As New Process()
                p.StartInfo.FileName = "dotnet"
                p.StartInfo.Arguments = "--list-sdks"
                p.StartInfo.RedirectStandardOutput = True
                p.StartInfo.UseShellExecute = False
                p.Start()

                ' Reads until the redirected output stream ends, so the loop finishes when the
                ' process closes its output.
                Do Until p.StandardOutput.EndOfStream
                    Dim sLine As String = p.StandardOutput.ReadLine()

                    Try
                        If bAddCorePrefix Then
                            ' Each line looks like a version followed by a bracketed install path.
                            ' Only the text before the first space is kept; for example, "8.0.100
                            ' [path]" becomes "8.0.100", or "8.0.100 Core" with the prefix flag.
                            iList.Add(sLine.Split(" "c)(0) & " Core")
                        Else
                            iList.Add(sLine.Split(" "c)(0))
                        End If

                    Catch
                    End Try

                Loop
            End Using

        Catch
        End Try

        ' Entries appear in the order dotnet prints them, with no sorting or duplicate removal.
        Return iList

    End Function

#End Region

End Class
