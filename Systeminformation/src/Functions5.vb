' Builds plain-text diagnostic reports about the running application, the operating system,
' hardware, display scaling, network and database connectors, and classifies executable files by
' target architecture. Systeminformation, SysteminformationReduced and SysteminformationSmal each
' fill one StringBuilder section by section. They draw on helper classes, registry reads and
' Windows Forms system properties, and wrap most probes in Try blocks so that a failing probe
' leaves an empty or placeholder value while the report goes on. The reduced report keeps the same
' order but leaves out the user name and the per-adapter address lines; the small report keeps
' only the application and system headings. Default-application lines come from
' GetSystemInformationApplicationInfo, which turns the open command found by ReadApplication's
' registry search into a file name and version. Connector DLLs found beside the program are
' labelled through Is64BitDll, which calls DllTyp to read the file's PE headers.
Imports System.Globalization
Imports System.IO
Imports System.Security.Principal
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class Functions5

    ''' <summary>
    ''' Represents the target architecture
    ''' </summary>
    Public Enum DllFileType
        ''' <summary>
        ''' Chosen by DllTyp for a managed image with a 0x10B magic whose NetDirectory Flags have
        ''' bit 0 set and bit 1 clear. Is64BitDll prints it as "(32/64-Bit) " on a 64-bit system and
        ''' as nothing on a 32-bit one.
        ''' </summary>
        NetAny
        ''' <summary>
        ''' Returned for a managed image with a 0x10B magic when bit 0 of the Flags is clear, or
        ''' when bits 0 and 1 are both set.
        ''' </summary>
        Net32
        ''' <summary>
        ''' Returned for any managed image whose optional header magic is 0x20B; the Flags are not
        ''' examined in that case.
        ''' </summary>
        Net64
        ''' <summary>
        ''' Returned when the signature at the DOS header's PE offset reads "NE".
        ''' </summary>
        Win16
        ''' <summary>
        ''' Returned for a native image whose characteristics pass File32BitMachine and whose magic
        ''' is 0x10B.
        ''' </summary>
        Win32
        ''' <summary>
        ''' Returned for a native image whose characteristics fail File32BitMachine and whose magic
        ''' is 0x20B.
        ''' </summary>
        Win64
        ''' <summary>
        ''' Returned when the file starts with an MZ or ZM mark but has a zero PE offset, or the two
        ''' bytes found there are neither "PE" nor "NE".
        ''' </summary>
        DOS
        ''' <summary>
        ''' Used as spelled. It is the catch-all result, and is also reached when a PE image's magic
        ''' does not match the branch it falls into.
        ''' </summary>
        Unkown
    End Enum

    ''' <summary>
    ''' Gets the target architecture
    ''' </summary>
    ''' <param name="sFile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DllTyp(sFile As String) As DllFileType

        ' The Using block disposes the reader on every path, including the early Returns inside
        ' it. LoadExecutable must run before any header property is read, because every later test
        ' works on the structures it fills.
        Using oPEReader As New PEReader

            oPEReader.LoadExecutable(sFile)

            ' All header structures are copied into locals up front, even though a non-PE file
            ' needs only the DOS header; every test below reads from these copies.
            Dim DOSHeader As PEReader.IMAGE_DOS_HEADER = oPEReader.DOSHeader
            Dim NTHeader As PEReader.IMAGE_NT_HEADER = oPEReader.NTHeader
            Dim FileHeader As PEReader.IMAGE_FILE_HEADER = oPEReader.FileHeader
            Dim PEHeader As PEReader.IMAGE_OPTIONAL_HEADER = oPEReader.PEHeader
            Dim SectionHeaders() As PEReader.IMAGE_SECTION_HEADER = oPEReader.SectionHeaders
            Dim DataDirectory() As PEReader.IMAGE_DATA_DIRECTORY = oPEReader.DataDirectories
            Dim NetDirectory As PEReader.NET_DIRECTORY = oPEReader.NetDirectory


            ' Two header bytes are turned into characters and joined, so either byte order of the
            ' mark is accepted. A file without the mark skips every branch and reaches the Unkown
            ' return after the Using block.
            If (Convert.ToChar(DOSHeader.Magic1) & Convert.ToChar(DOSHeader.Magic2)) = "MZ" Or (Convert.ToChar(DOSHeader.Magic1) & Convert.ToChar(DOSHeader.Magic2)) = "ZM" Then
                ' A zero PE offset means the DOS header points at no further header, so such a
                ' file falls to the DOS result below and is never treated as PE.
                If DOSHeader.PEHeaderAddress <> 0 AndAlso (Convert.ToChar(NTHeader.Signatur1) & Convert.ToChar(NTHeader.Signatur2)) = "PE" Then
                    'Determine if it is a .NET assembly

                    If NetDirectory.Signatur1.ToString() = "72" AndAlso NetDirectory.Signatur2.ToString() = "0" AndAlso NetDirectory.Signatur3.ToString() = "0" AndAlso NetDirectory.Signatur4.ToString() = "0" Then 'Net Dll Id 72 0 0 0

                        ' 0x10B is the PE32 optional-header magic. For a managed PE32 image, the
                        ' low bits of the Flags decide between 32-bit only and any CPU.
                        If PEHeader.Magic = &H10B Then
                            ' Mod 2 isolates bit 0 of the Flags. Flags 1 gives NetAny; Flags 3
                            ' gives Net32 because bit 1 is also set; Flags 0 or 2 give Net32
                            ' through the Else branch.
                            If NetDirectory.Flags Mod 2 = 1 Then

                                ' Shifting right by one and taking Mod 2 isolates bit 1. For Flags
                                ' 9 this gives (9 >> 1) = 4 and 4 Mod 2 = 0, so the result is
                                ' NetAny.
                                If (NetDirectory.Flags >> 1) Mod 2 = 1 Then
                                    Return DllFileType.Net32
                                Else
                                    Return DllFileType.NetAny
                                End If
                            Else
                                Return DllFileType.Net32
                            End If
                        ElseIf PEHeader.Magic = &H20B Then
                            ' 0x20B is the PE32+ magic, and a managed image with it is always
                            ' Net64. Any other magic in the managed branch leaves the If and ends
                            ' at Unkown.
                            Return DllFileType.Net64
                        End If
                    Else
                        ' For native images, the machine test on the characteristics must agree
                        ' with the magic. A 32-bit machine with a 0x20B magic, or a non-32-bit one
                        ' with a 0x10B magic, returns nothing here and ends at Unkown.
                        If oPEReader.File32BitMachine(FileHeader.Characteristics) = True Then
                            If PEHeader.Magic = &H10B Then
                                Return DllFileType.Win32
                            End If
                        Else
                            If PEHeader.Magic = &H20B Then
                                Return DllFileType.Win64
                            End If
                        End If
                    End If
                ElseIf DOSHeader.PEHeaderAddress <> 0 AndAlso (Convert.ToChar(NTHeader.Signatur1) & Convert.ToChar(NTHeader.Signatur2)) = "NE" Then 'Win16
                    Select Case Convert.ToChar(NTHeader.Signatur1) & Convert.ToChar(NTHeader.Signatur2)
                        Case "NE"
                            Return DllFileType.Win16
                        Case "LE" 'Win16
                            Return DllFileType.Win16
                        Case "LX"
                            Return DllFileType.Unkown
                    End Select
                Else 'DOS
                    ' Reached for an MZ or ZM file whose PE offset is zero, or whose signature at
                    ' that offset is neither "PE" nor "NE".
                    Return DllFileType.DOS
                End If
            End If

        End Using
        ' Reached when the start-of-file mark is missing, or when a PE branch above found no
        ' matching magic.
        Return DllFileType.Unkown
    End Function

    ''' <summary>
    ''' Pack systeminformation to string
    ''' </summary>
    ''' <param name="nApplicationScaleFactor"></param>
    ''' <param name="nApplicationRealScaleFactor"></param>
    ''' <param name="nApplicationFontCorrection"></param>
    ''' <param name="sExtendedCommandLine">OPTIONAL : The extended command line string</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function Systeminformation(Optional ByVal nApplicationScaleFactor As Integer = 0, Optional ByVal nApplicationRealScaleFactor As Integer = 0, Optional ByVal nApplicationFontCorrection As Integer = 0, Optional ByVal sExtendedCommandLine As String = "") As String

        ' One StringBuilder collects the whole report. Sections are appended in a fixed order, and
        ' each heading is followed by the same dashed underline.
        Dim bi As New StringBuilder

        ' The build date counts the third ProductVersion part as days after the fixed base date
        ' and adds twice the fourth part as seconds. For version 1.2.7000.12345 that adds 7000
        ' days and 24690 seconds (6 h 51 min 30 s). A missing or non-numeric part is swallowed by
        ' the Catch and leaves the date as far as it got.
        Dim dtBuildDate As DateTime = New DateTime(2000, 1, 1)
        Try
            dtBuildDate = dtBuildDate.AddDays(CDbl(Application.ProductVersion.Split(CType(".", Char))(2)))
            dtBuildDate = dtBuildDate.AddSeconds(CDbl(Application.ProductVersion.Split(CType(".", Char))(3)) * 2)

        Catch
        End Try

        'Debug ? Or Debug
        Dim sAssembly As String = ""
        ' The label reads "Release" in both cases; only the " IDE" suffix shows that a debugger is
        ' attached.
        If Debugger.IsAttached Then
            sAssembly = "Release IDE"
        Else
            sAssembly = "Release"
        End If

        ' Under .NET Core the process bitness is written as x64 or x86, and under the Framework as
        ' Any CPU. In both cases the next block repeats the process bitness, for example "Release
        ' (Any CPU 64-Bit)".
        If Functions.IsCoreFramework = True Then
            If Functions.Is64BitProgramm() Then
                sAssembly = sAssembly & " (x64"
            Else
                sAssembly = sAssembly & " (x86"
            End If
        Else
            sAssembly = sAssembly & " (Any CPU"
        End If

        If Functions.Is64BitProgramm() Then
            sAssembly = sAssembly & " 64-Bit)"
        Else
            sAssembly = sAssembly & " 32-Bit)"
        End If

        'Add Uac to assembly string
        Dim nUac As Integer
        Try
            ' Elevation values 1, 2 and 3 map to Default, Full and Limited. Any other value, or an
            ' exception from the call, gives " UAC Disable". A 64-bit Framework process without a
            ' debugger and a value of 3 yields "Release (Any CPU 64-Bit) UAC Limited".
            nUac = API.GetElevationType()
            If nUac = 1 Then
                sAssembly += " UAC Default"
            ElseIf nUac = 2 Then
                sAssembly += " UAC Full"
            ElseIf nUac = 3 Then
                sAssembly += " UAC Limited"
            Else
                sAssembly += " UAC Disable"
            End If

        Catch
            sAssembly += " UAC Disable"
        End Try

        'Time Zone 
        Dim tsTimeSpan As New System.TimeSpan
        Dim dtCurDate As DateTime
        Try

            'get UCT Time
            tsTimeSpan = TimeZoneInfo.Local.GetUtcOffset(System.DateTime.Now)
            ' A TimeSpan's text has a leading minus only for negative offsets, so the plus sign is
            ' added by hand for zero and positive offsets. One hour prints "(UTC +01:00:00)", and
            ' minus five hours prints "(UTC -05:00:00)". The offset is fetched again for the text
            ' instead of reusing tsTimeSpan.
            If tsTimeSpan.ToString.IndexOf("-") = -1 Then
                dtCurDate = DateTime.Now
                bi.AppendLine(dtCurDate.ToString() & " (UTC +" & TimeZoneInfo.Local.GetUtcOffset(System.DateTime.Now).ToString & ")")
            Else
                dtCurDate = DateTime.Now
                bi.AppendLine(dtCurDate.ToString() & " (UTC " & TimeZoneInfo.Local.GetUtcOffset(System.DateTime.Now).ToString & ")")
            End If
        Catch
        End Try

        '--------------------------------------------------------------------------------
        ' Application
        '--------------------------------------------------------------------------------   
        bi.AppendLine()
        bi.AppendLine("Application")
        bi.AppendLine("--------------------------------------------------")

        ' The version and revision come from splitting ProductVersion on dots. This block has no
        ' Try, so a ProductVersion with fewer than four parts throws out of the method.
        bi.Append(Application.ProductName)
        bi.Append(" Version ")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(0))
        bi.Append(".")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(1))
        bi.Append(" Revision ")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(2))
        bi.Append(".")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(3))
        bi.AppendLine()
        bi.Append("Build Date : ")
        bi.AppendLine(dtBuildDate.ToString)
        bi.Append("Startup Path : ")
        bi.AppendLine(Directorys.GetBaseDirectory)
        bi.Append("Command Line : ")
        Dim sParam As String
        ' GetCommandLineArgs includes the program path as its first element, and every element,
        ' the last included, is followed by a space.
        For Each sParam In System.Environment.GetCommandLineArgs
            bi.Append(sParam & " ")
        Next
        bi.AppendLine()

        ' The extended command line is written only when the caller passes a non-empty string; the
        ' default "" leaves the line out.
        If sExtendedCommandLine <> "" Then
            bi.Append("Extended Command Line : ")
            bi.Append(sExtendedCommandLine)
            bi.AppendLine()
        End If

        bi.Append("Mode : ")
        bi.AppendLine(sAssembly)
        If Functions.IsCoreFramework = True Then
            bi.Append(".NET Core : ")
        Else
            bi.Append(".NET Framework : ")
        End If
        ' The runtime version comes from Environment.Version, not from the installed-framework
        ' lists printed further down.
        bi.Append(System.Environment.Version.ToString)
        Dim sServicePack As String
        ' The service-pack number is turned into text and then parsed back. A value of 0 or below
        ' ends the line without an SP suffix, and text that does not parse also just ends the
        ' line.
        sServicePack = Functions.GetNetServicePackNumber.ToString
        Try

            If Convert.ToInt32(sServicePack) > 0 Then
                bi.Append(" SP")
                bi.AppendLine(sServicePack)
            Else
                bi.AppendLine()
            End If
        Catch
            bi.AppendLine()
        End Try


        '--------------------------------------------------------------------------------
        ' UserSystemInformation
        '--------------------------------------------------------------------------------   
        bi.AppendLine()
        bi.AppendLine("System")
        bi.AppendLine("--------------------------------------------------")

        bi.Append(Functions.GetOperationSystem)
        bi.Append(" Release ")
        Dim sRelease As String = ""
        Try
            ' Registry.GetValue returns Nothing when the key is missing, and ToString then throws.
            ' The Catch then writes the same text as the empty-release branch: OS version, service
            ' pack and bitness. A present ReleaseId is written first, with the OS version in
            ' parentheses after it.
            sRelease = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ReleaseId", "").ToString
            If sRelease <> "" Then

                bi.Append(sRelease)
                bi.Append(" (")
                bi.Append(Functions.GetOperationSystemVersion)
                bi.Append(") ")
                bi.Append(System.Environment.OSVersion.ServicePack)

                ' This bitness belongs to the operating system, unlike the Mode line above, which
                ' shows the bitness of the process.
                If Functions.Is64BitOperationSystem() Then
                    bi.Append(" (64-Bit)")
                Else
                    bi.Append(" (32-Bit)")
                End If
            Else
                bi.Append(Functions.GetOperationSystemVersion)
                bi.Append(" ")
                bi.Append(System.Environment.OSVersion.ServicePack)


                If Functions.Is64BitOperationSystem() Then
                    bi.Append(" (64-Bit)")
                Else
                    bi.Append(" (32-Bit)")
                End If
            End If
        Catch
            bi.Append(Functions.GetOperationSystemVersion)
            bi.Append(" ")
            bi.Append(System.Environment.OSVersion.ServicePack)


            If Functions.Is64BitOperationSystem() Then
                bi.Append(" (64-Bit)")
            Else
                bi.Append(" (32-Bit)")
            End If
        End Try
        bi.AppendLine()
        bi.Append("Installation Date : ")
        bi.Append(Functions3.GetOperationSystemInstallationDate)
        bi.AppendLine()
        bi.Append("Computer Name : ")
        bi.Append(System.Windows.Forms.SystemInformation.ComputerName)
        bi.AppendLine()
        bi.Append("User Name : ")
        bi.Append(System.Windows.Forms.SystemInformation.UserName)
        bi.AppendLine()
        bi.Append("UserRole(s) : ")
        ' bSignRole stays True until the first matching role is written, so only the first role
        ' has no leading comma. A member of Users and Administrators prints "User, Administrator".
        ' Roles are always tested in this fixed order.
        Dim bSignRole As Boolean
        bSignRole = True
        Try
            ' If the identity or principal cannot be built, the Catch leaves the UserRole(s) value
            ' empty, but the line break after the block still runs.
            Dim wiCurrent As WindowsPrincipal = New WindowsPrincipal(WindowsIdentity.GetCurrent)

            If wiCurrent.IsInRole(WindowsBuiltInRole.Guest) Then
                If bSignRole = True Then
                    bi.Append("Guest")
                    bSignRole = False
                Else
                    bi.Append(", Guest")
                End If

            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.User) Then
                If bSignRole = True Then
                    bi.Append("User")
                    bSignRole = False
                Else
                    bi.Append(", User")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.PowerUser) Then
                If bSignRole = True Then
                    bi.Append("PowerUser")
                    bSignRole = False
                Else
                    bi.Append(", PowerUser ")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.SystemOperator) Then
                If bSignRole = True Then
                    bi.Append("SystemOperator")
                    bSignRole = False
                Else
                    bi.Append(", SystemOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.AccountOperator) Then
                If bSignRole = True Then
                    bi.Append("AccountOperator")
                    bSignRole = False
                Else
                    bi.Append(", AccountOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.BackupOperator) Then
                If bSignRole = True Then
                    bi.Append("BackupOperator")
                    bSignRole = False
                Else
                    bi.Append(", BackupOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.PrintOperator) Then
                If bSignRole = True Then
                    bi.Append("PrintOperator")
                    bSignRole = False
                Else
                    bi.Append(", PrintOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.Replicator) Then
                If bSignRole = True Then
                    bi.Append("Replicator")
                    bSignRole = False
                Else
                    bi.Append(", Replicator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.Administrator) Then
                If bSignRole = True Then
                    bi.Append("Administrator")
                    bSignRole = False
                Else
                    bi.Append(", Administrator")
                End If
            End If
        Catch
        End Try
        bi.AppendLine()
        bi.Append("Culture : ")
        ' The report uses the installed UI culture, not the current thread culture: its numeric
        ' LCID, its native name and its English name.
        bi.Append(CultureInfo.InstalledUICulture.LCID.ToString)
        bi.Append(" ")
        bi.Append(CultureInfo.InstalledUICulture.NativeName)
        bi.Append(", ")
        bi.Append(CultureInfo.InstalledUICulture.EnglishName)
        bi.AppendLine()

        '--------------------------------------------------------------------------------
        'Installed Frameworks
        '--------------------------------------------------------------------------------   
        bi.AppendLine()
        bi.AppendLine("Installed Frameworks")
        bi.AppendLine("--------------------------------------------------")
        ' Each runtime list is printed one entry per line, so an empty list adds nothing below the
        ' heading. These loops have no Try, so an exception from a list call leaves the method.
        For Each sNet As String In Functions.GetNetRuntime()
            bi.AppendLine(".Net Framework : " & sNet)
        Next

        For Each sNet As String In Functions.GetCoreRuntime(False)
            bi.AppendLine(".Net Core : " & sNet)
        Next


        For Each sMono As String In Functions.GetMonoRuntime()
            bi.AppendLine("Mono Framework : " & sMono)
        Next

        For Each sJava As String In Functions.GetJavaRuntime()
            bi.AppendLine("Java Framework : " & sJava)
        Next

        '--------------------------------------------------------------------------------
        ' Default Applications
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        ' sMailto and sTemp are used only by the E-Mail line further down.
        Dim sMailto As String = ""
        Dim sTemp As String = ""
        bi.AppendLine("Default Applications")
        bi.AppendLine("--------------------------------------------------")

        ' Each default-application line passes an extension to
        ' GetSystemInformationApplicationInfo. "-" is printed only when that call throws; a call
        ' that returns an empty string prints an empty value.
        bi.Append("PDF Viewer : ")
        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".pdf"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Word : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".doc"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Word (New Format) : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".docx"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Writer : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".odt"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Excel : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".xls"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Excel (New Format) : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".xlsx"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Calc : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".ods"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Access : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".mdb"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Access (New Format) : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".accdb"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Zip : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".zip"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("Browser : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".html"))
        Catch
            bi.AppendLine("-")
        End Try
        bi.Append("E-Mail : ")


        Try
            ' The mail command is read in three ways: the text between the first pair of double
            ' quotes, then the text before the first space, then the whole string. Each failing
            ' step drops to the next; an unquoted command, for example, makes index 1 out of
            ' range. If the last step fails too, sTemp is left empty.
            sMailto = Functions.GetMailTo.Split(CType(Chr(34), Char))(1)
            sTemp = Files.GetFileName(sMailto) & " " & Files.GetFileVersion(sMailto)

        Catch
            Try
                sMailto = Functions.GetMailTo.Split(CType(" ", Char))(0)
                sTemp = Files.GetFileName(sMailto) & " " & Files.GetFileVersion(sMailto)

            Catch
                Try
                    sTemp = Files.GetFileName(Functions.GetMailTo) & " " & Files.GetFileVersion(Functions.GetMailTo)
                Catch
                    sTemp = ""
                End Try
            End Try
        End Try

        ' An empty result, or one naming rundll32, is replaced by the program associated with .eml
        ' files. If that lookup fails as well, the value is empty.
        If sTemp = "" OrElse sTemp.ToLower.IndexOf("rundll32") > -1 Then
            Try
                sTemp = GetSystemInformationApplicationInfo(".eml")
            Catch
                sTemp = ""
            End Try
        End If
        bi.AppendLine(sTemp)

        bi.Append("Windows Installer : ")
        bi.Append(Functions.GetInstallerVersion)
        bi.AppendLine()
        '--------------------------------------------------------------------------------
        ' Hardware 
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Hardware")
        bi.AppendLine("--------------------------------------------------")
        Dim sPcManufacturer As String = ""
        Dim sPcModel As String = ""
        Dim sDomain As String = ""
        Dim bInDomain As Boolean = False

        ' When several computer-system entries are returned, only the last entry's values survive
        ' the loop. The domain flag is set again for each entry, so it too comes from the last
        ' one.
        Try
            For Each tComputerSystem As Functions3.tComputerSystemParam In Functions3.GetComputerSystemParam()
                sPcManufacturer = tComputerSystem.sManufacturer
                sPcModel = tComputerSystem.sModel
                sDomain = tComputerSystem.sDomain
                If tComputerSystem.bInDomain = True Then
                    bInDomain = True
                Else
                    bInDomain = False
                End If
            Next
        Catch
        End Try

        Dim sBiosManufacturer As String = ""
        Dim sBiosVersion As String = ""
        Dim sBiosReleaseDate As String = ""
        Dim sBiosName As String = ""
        Dim sBiosSerialNumber As String = ""
        Dim sBaseBordManufacturer As String = ""

        ' As in the computer-system loop, the last BIOS entry and the last base-board entry win.
        ' These two loops have no Try around them.
        For Each tBios As Functions3.tBiosParam In Functions3.GetBiosParam()
            sBiosManufacturer = tBios.sManufacturer
            sBiosVersion = tBios.sVersion
            sBiosReleaseDate = tBios.sReleaseDate
            sBiosName = tBios.sName
            sBiosSerialNumber = tBios.sSerialNumber
        Next
        For Each tBaseBoard As Functions3.tBaseBordParam In Functions3.GetBaseBoardParam()
            sBaseBordManufacturer = tBaseBoard.sManufacturer
        Next

        bi.Append("PC Manufacturer : ")
        bi.AppendLine(sPcManufacturer)
        bi.Append("PC Model : ")
        bi.AppendLine(sPcModel)
        bi.Append("Main board Manufacturer : ")
        bi.AppendLine(sBaseBordManufacturer)
        bi.Append("Bios Manufacturer : ")
        bi.AppendLine(sBiosManufacturer)
        bi.Append("Bios Name : ")
        bi.AppendLine(sBiosName)
        bi.Append("Bios Serial : ")
        bi.AppendLine(sBiosSerialNumber)
        bi.Append("Bios Version : ")
        bi.AppendLine(sBiosVersion)
        bi.Append("Bios Release Date : ")
        bi.AppendLine(sBiosReleaseDate)

        bi.Append("RAM : ")
        Try
            ' Only the total physical memory read is guarded, and a failure leaves the RAM line
            ' empty. The free and virtual memory reads below have no guard and throw out of the
            ' method.
            bi.AppendLine(Functions.DiskSizeI(API.TotalPhysicalMemory))
        Catch
            bi.AppendLine()
        End Try
        bi.Append("Free RAM : ")
        bi.AppendLine(Functions.DiskSizeI(API.AvailablePhysicalMemory))
        bi.Append("Virtual RAM : ")
        bi.AppendLine(Functions.DiskSizeI(API.TotalVirtualMemory))
        bi.Append("Free Virtual RAM : ")
        bi.AppendLine(Functions.DiskSizeI(API.AvailableVirtualMemory))
        Dim nCurCommitment As ULong
        Dim nLimitCommitment As ULong
        Try
            ' PagingFiles fills both values by reference. If it throws, both lines are written as
            ' "unknown", so the section keeps the same lines.
            API.PagingFiles(nCurCommitment, nLimitCommitment)
            bi.Append("Paging File : ")
            bi.AppendLine(Functions.DiskSizeI(nCurCommitment))
            bi.Append("Free Paging File : ")
            bi.AppendLine(Functions.DiskSizeI(nLimitCommitment))
        Catch
            bi.AppendLine("Paging File : unknown")
            bi.AppendLine("Free Paging File : unknown")
        End Try
        ' The processor list is read twice: here to count the entries and total their core and
        ' HT-core figures, and again below to print each processor.
        Dim nCount As Integer = 0
        Dim nCores As Integer = 0
        Dim nHTCores As Integer = 0
        Dim tProcessor As Functions3.tProcessorParam
        For Each tProcessor In Functions3.GetProcessorParam()
            nCores = nCores + tProcessor.nCores
            nHTCores = nHTCores + tProcessor.nHTCores
            nCount = nCount + 1
        Next

        bi.AppendLine()
        bi.AppendLine("Processors")
        bi.AppendLine("--------------------------------------------------")
        bi.Append("Count : ")
        bi.Append(nCount.ToString)
        bi.Append(" Cores : ")
        ' "Cores" is Environment.ProcessorCount, the logical processors the process sees, while
        ' "Real Cores" and "HT Cores" are sums over the processor list. Two processors each
        ' reporting 4 cores and 8 HT cores give Real Cores 8 and HT Cores 16.
        bi.Append(System.Environment.ProcessorCount.ToString)
        bi.Append(" Real Cores : ")
        bi.Append(nCores.ToString)
        bi.Append(" HT Cores : ")
        bi.AppendLine(nHTCores.ToString)
        bi.AppendLine()

        For Each tProcessor In Functions3.GetProcessorParam()
            bi.AppendLine("Name : " & tProcessor.sName)
            bi.AppendLine("Description : " & tProcessor.sDescription)
            bi.AppendLine("Id : " & tProcessor.sProcessorId)
            bi.AppendLine("Socket Designation : " & tProcessor.sSocketDesignation)
            bi.AppendLine("Manufacturer : " & tProcessor.sManufacturer)
            bi.AppendLine("Max Clock Speed: " & tProcessor.sMaxClockSpeed & " MHz")
            bi.AppendLine("Current Clock Speed : " & tProcessor.sCurrentClockSpeed & " MHz")
            bi.AppendLine()
        Next

        '--------------------------------------------------------------------------------
        ' Hardware / Info Port And Device
        '-------------------------------------------------------------------------------- 
        bi.AppendLine("Ports and Storage media")
        bi.AppendLine("--------------------------------------------------")

        For Each sParPort As String In Functions3.GetParallelPorts()
            bi.AppendLine("Parallel Port : " & sParPort)
        Next
        For Each sSerPort As String In Functions3.GetSerialPorts()
            bi.AppendLine("Serial Port : " & sSerPort)
        Next
        bi.AppendLine()
        For Each sCD As String In Functions3.GetCDRomDriveParam()
            bi.AppendLine("Optical Drive : " & sCD)
        Next
        bi.AppendLine()
        Dim tDiskDrive As Functions3.tDiskDriveParam
        For Each tDiskDrive In Functions3.GetDiskDriveParam()
            bi.Append("Drive : ")
            ' The media size string is converted with CULng and shown through both DiskSizeI and
            ' DiskSize. An empty or non-numeric size throws, and no Try guards this loop.
            bi.AppendLine(Functions.DiskSizeI(CULng(tDiskDrive.sMaxMediaSize)) & " (" & Functions.DiskSize(CULng(tDiskDrive.sMaxMediaSize)) & ") " & tDiskDrive.sModel)
        Next
        bi.AppendLine()

        '--------------------------------------------------------------------------------
        ' Hardware / GPU
        '-------------------------------------------------------------------------------- 
        bi.AppendLine("GPU")
        bi.AppendLine("--------------------------------------------------")
        Dim tVideoController As Functions3.tVideoControllerParam
        Try
            ' One failing adapter stops the remaining adapters but keeps the lines already
            ' written. An adapter without a known RAM size comes with "0".
            For Each tVideoController In Functions3.GetVideoControllerParam()
                bi.AppendLine("Name : " & tVideoController.sName)
                bi.AppendLine("Adapter Compatibility : " & tVideoController.sAdapterCompatibility)
                bi.AppendLine("Driver Version : " & tVideoController.sDriverVersion)
                bi.AppendLine("Driver Date : " & tVideoController.sDriverDate)
                bi.AppendLine("Video Processor : " & tVideoController.sVideoProcessor)
                bi.AppendLine("Adapter DAC Type : " & tVideoController.sAdapterDACType)
                bi.AppendLine("Adapter RAM : " & Functions.DiskSizeI(CULng(tVideoController.sAdapterRAM)))
                bi.AppendLine("Video Memory Type : " & tVideoController.sVideoMemoryType)
                bi.AppendLine("Video Mode Description : " & tVideoController.sVideoModeDescription)
                bi.AppendLine("Video Architecture : " & tVideoController.sVideoArchitecture)
                ' " Hz" is appended only to a non-empty rate, so a missing rate prints as a bare
                ' label. The same test is repeated for the minimum and maximum rates.
                If tVideoController.sCurrentRefreshRate <> "" Then
                    bi.AppendLine("Current Refresh Rate : " & tVideoController.sCurrentRefreshRate & " Hz")
                Else
                    bi.AppendLine("Current Refresh Rate : " & tVideoController.sCurrentRefreshRate)
                End If
                If tVideoController.sMinRefreshRate <> "" Then
                    bi.AppendLine("Min Refresh Rate : " & tVideoController.sMinRefreshRate & " Hz")
                Else
                    bi.AppendLine("Min Refresh Rate : " & tVideoController.sMinRefreshRate)
                End If
                If tVideoController.sMaxRefreshRate <> "" Then
                    bi.AppendLine("Max Refresh Rate  : " & tVideoController.sMaxRefreshRate & " Hz")
                Else
                    bi.AppendLine("Max Refresh Rate  : " & tVideoController.sMaxRefreshRate)
                End If
            Next
        Catch
        End Try
        bi.AppendLine()


        '--------------------------------------------------------------------------------
        ' Hardware / Primary Monitor
        '-------------------------------------------------------------------------------- 
        bi.AppendLine("Primary Monitor")
        bi.AppendLine("--------------------------------------------------")
        bi.AppendLine("Monitor Count : " & System.Windows.Forms.SystemInformation.MonitorCount.ToString)

        Dim tDisplay As Functions3.tDisplayParam
        ' Only the first display entry is used. An empty list throws here, and this section has no
        ' Try around it.
        tDisplay = CType(Functions3.GetDisplayParam()(0), Functions3.tDisplayParam)

        bi.AppendLine("Description : " & tDisplay.sDescription)
        bi.AppendLine("Display Version : " & Functions.GetDisplayVersion)
        bi.AppendLine("Monitor Type : " & tDisplay.sMonitorType)
        bi.AppendLine("Manufacturer : " & tDisplay.sMonitorManufacturer)
        bi.AppendLine("Pixel Per X Logical Inch : " & tDisplay.sPixelPerXLogicalInch)
        bi.AppendLine("Pixel Per Y Logical Inch : " & tDisplay.sPixelPerYLogicalInch)
        bi.AppendLine("Virtual Screen : " & System.Windows.Forms.SystemInformation.VirtualScreen.Width & " x " & System.Windows.Forms.SystemInformation.VirtualScreen.Height)
        bi.AppendLine("Display Format : " & Functions.GetDisplayFormat())
        bi.AppendLine("High Contrast : " & System.Windows.Forms.SystemInformation.HighContrast.ToString)
        bi.AppendLine("Font Smoothing : " & System.Windows.Forms.SystemInformation.IsFontSmoothingEnabled.ToString)
        bi.AppendLine("UI Effects : " & System.Windows.Forms.SystemInformation.UIEffectsEnabled.ToString)

        ' Width divided by height is a floating-point division, and a ratio above 1.4 counts as
        ' wide. 1920 x 1080 gives about 1.78, so True; 1280 x 1024 gives 1.25, so False.
        If ((System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width / System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Height) > 1.4) = True Then
            bi.AppendLine("Width Screen : True")
        Else
            bi.AppendLine("Width Screen : False")
        End If

        Dim screens() As Screen = Screen.AllScreens()
        Dim oScreen As Screen
        Dim sMonitor As String
        For Each oScreen In screens
            ' The monitor number is the text after the first "y" of the lower-cased device name.
            ' \\.\DISPLAY2 becomes \\.\display2, splits into "\\.\displa" and "2", and yields
            ' "Monitor2". A name without a "y" throws on index 1.
            sMonitor = "Monitor" & oScreen.DeviceName.ToLower().Split(CType("y", Char))(1)
            sMonitor = sMonitor & " : Resolution " & oScreen.Bounds.Size.Width.ToString & "x" & oScreen.Bounds.Size.Height.ToString
            sMonitor = sMonitor & " Location " & oScreen.Bounds.Location.X.ToString & "x" & oScreen.Bounds.Location.Y.ToString
            bi.AppendLine(sMonitor)
        Next


        '--------------------------------------------------------------------------------
        ' Hardware / Scaling
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Scaling")
        bi.AppendLine("--------------------------------------------------")
        bi.AppendLine("Desktop Zoom : " & Functions.DesktopDpiZoom.ToString & "%")

        Try
            Dim SubKey As RegistryKey
            ' OpenSubKey returns Nothing for a missing key, and the GetValue after it then throws.
            ' The Catch at the end then skips all remaining registry lines of this block, so those
            ' lines are missing rather than showing "Unavailable".
            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
            If SubKey.GetValue("Win8DpiScaling") IsNot Nothing Then
                ' A stored 0 is reported as a separate factor per display; any other integer is
                ' reported as one factor for all displays.
                If Convert.ToInt32(SubKey.GetValue("Win8DpiScaling")) = 0 Then
                    bi.AppendLine("Scaling mode : Different scale factors for each display")
                Else
                    bi.AppendLine("Scaling mode : Same scale factor is applied to all displays")
                End If
            Else
                bi.AppendLine("Scaling mode : Unavailable")
            End If
            SubKey.Close()

            ' Each subkey under PerMonitorSettings stands for one monitor, and its DpiValue is
            ' printed as stored. A missing PerMonitorSettings key, or a monitor subkey without
            ' DpiValue, throws and ends the whole registry block at the Catch.
            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\PerMonitorSettings", False)
            Dim sRegKey() As String = SubKey.GetSubKeyNames
            SubKey.Close()

            If sRegKey IsNot Nothing Then
                For Each sKey As String In sRegKey
                    SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\PerMonitorSettings\" & sKey, False)
                    bi.AppendLine("Monitor " & sKey & " scaling override factor : " & SubKey.GetValue("DpiValue").ToString)
                    SubKey.Close()
                Next
            Else
                bi.AppendLine("Monitor scaling override factor : Unavailable")
            End If

            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
            If SubKey.GetValue("DesktopDPIOverride") IsNot Nothing Then
                bi.AppendLine("Desktop DPI Override factor : " & SubKey.GetValue("DesktopDPIOverride").ToString)
            Else
                bi.AppendLine("Desktop DPI Override factor : Unavailable")
            End If
            SubKey.Close()

            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
            If SubKey.GetValue("LogPixels") IsNot Nothing Then
                Dim nLogPixels As Integer
                ' LogPixels is turned into a percentage of 96: 96 gives 100%, 120 gives 125% and
                ' 144 gives 150%. Convert.ToInt32 rounds the Double to the nearest even integer on
                ' a tie, so 108 gives 112.5, shown as 112%.
                nLogPixels = Convert.ToInt32(SubKey.GetValue("LogPixels"))
                ' A stored 0 is shown as 100% instead of going through the division.
                If nLogPixels = 0 Then
                    bi.AppendLine("System-wide scale factor : 100%")
                Else
                    bi.AppendLine("System-wide scale factor : " & Convert.ToInt32((nLogPixels / 96) * 100).ToString & "%")
                End If
            Else
                bi.AppendLine("System-wide scale factor : Unavailable")
            End If
            SubKey.Close()
        Catch
        End Try

        ' The three application values come from the caller. 0, the default of each optional
        ' parameter, prints "Unavailable".
        If nApplicationScaleFactor <> 0 Then
            bi.AppendLine("Application scale factor : " & nApplicationScaleFactor.ToString & "%")
        Else
            bi.AppendLine("Application scale factor : Unavailable")
        End If

        If nApplicationRealScaleFactor <> 0 Then
            bi.AppendLine("Application real scale factor : " & nApplicationRealScaleFactor.ToString & "%")
        Else
            bi.AppendLine("Application real scale factor : Unavailable")
        End If

        If nApplicationFontCorrection <> 0 Then

            If nApplicationFontCorrection > Integer.MaxValue Then
                nApplicationFontCorrection = Integer.MaxValue
            End If

            ' The correction is printed negated: a value of 2 prints "Font size -2", and -1 prints
            ' "Font size 1".
            bi.AppendLine("Application font correction : Font size " & (nApplicationFontCorrection * -1).ToString)
        Else
            bi.AppendLine("Application font correction : Unavailable")
        End If

        '--------------------------------------------------------------------------------
        ' Network 
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Network")
        bi.AppendLine("--------------------------------------------------")
        ' sDomain and bInDomain come from the last computer-system entry read in the hardware
        ' section. If that read failed, the line shows "Workgroup : " with no name.
        If bInDomain Then
            bi.AppendLine("Domain : " & sDomain)
        Else
            bi.AppendLine("Workgroup : " & sDomain)
        End If
        bi.Append("Windows Firewall : ")

        ' From OS major version 6 upward, the domain, private and public firewall profiles are
        ' each reported. Below that, a single on/off state is written.
        If System.Environment.OSVersion.Version.Major >= 6 Then
            If Functions3.WindowsFirewallStateDomain() = True Then
                bi.Append("Domain: on ")
            Else
                bi.Append("Domain: off ")
            End If
            If Functions3.WindowsFirewallStatePrivate() = True Then
                bi.Append("Private: on ")
            Else
                bi.Append("Private: off ")
            End If
            If Functions3.WindowsFirewallStatePublic() = True Then
                bi.Append("Public: on")
            Else
                bi.Append("Public: off")
            End If

        Else
            If Functions3.WindowsFirewallState() = True Then
                bi.Append("on")
            Else
                bi.Append("off")
            End If
        End If
        bi.AppendLine()
        bi.AppendLine()

        Dim tNetworkAdapter As Functions3.tNetworkAdapterParam
        Dim sIPv4 As String
        Dim sIPv6 As String
        ' Only adapters with a non-empty address string are listed. Each can give an IPv4 line, an
        ' IPv6 line or both, followed by adapter type, product, manufacturer and MAC address in
        ' parentheses.
        For Each tNetworkAdapter In Functions3.GetNetworkAdapterParam()

            If tNetworkAdapter.sIPAddress <> "" Then
                sIPv4 = ""
                sIPv6 = ""
                Try
                    ' The address string has an optional "|" separator. With "a.b.c.d|x::y", the
                    ' first part contains a dot, so it becomes IPv4 and the second part IPv6. A
                    ' first part with a colon gives only IPv6, and one with neither gives the
                    ' second part as IPv4. Without a separator, a dot means IPv4 and anything else
                    ' IPv6.
                    If tNetworkAdapter.sIPAddress.IndexOf("|") > -1 Then
                        If tNetworkAdapter.sIPAddress.Split(CType("|", Char))(0).IndexOf(".") > -1 Then
                            sIPv4 = tNetworkAdapter.sIPAddress.Split(CType("|", Char))(0).Trim
                            sIPv6 = tNetworkAdapter.sIPAddress.Split(CType("|", Char))(1).Trim
                        ElseIf tNetworkAdapter.sIPAddress.Split(CType("|", Char))(0).IndexOf(":") > -1 Then
                            sIPv6 = tNetworkAdapter.sIPAddress.Split(CType("|", Char))(0).Trim
                        Else
                            sIPv4 = tNetworkAdapter.sIPAddress.Split(CType("|", Char))(1).Trim
                        End If
                    Else
                        If tNetworkAdapter.sIPAddress.IndexOf(".") > -1 Then
                            sIPv4 = tNetworkAdapter.sIPAddress.Trim
                        Else
                            sIPv6 = tNetworkAdapter.sIPAddress.Trim
                        End If
                    End If
                Catch
                End Try
                ' An empty string, including one left by a split error caught above, suppresses
                ' the matching line.
                If sIPv4 <> "" Then
                    bi.AppendLine("Host-IPv4 : " & sIPv4 & " (" & tNetworkAdapter.sAdapterType & " " & tNetworkAdapter.sProductName & " " & tNetworkAdapter.sManufacturer & " " & tNetworkAdapter.sMACAddress & ")")

                End If
                If sIPv6 <> "" Then
                    bi.AppendLine("Host-IPv6 : " & sIPv6 & " (" & tNetworkAdapter.sAdapterType & " " & tNetworkAdapter.sProductName & " " & tNetworkAdapter.sManufacturer & " " & tNetworkAdapter.sMACAddress & ")")

                End If
            End If
        Next

        '--------------------------------------------------------------------------------
        ' Network / Interface
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Network Interface")
        bi.AppendLine("--------------------------------------------------")
        Dim piCounter As PerformanceCounter
        Try
            ' A new counter is built and disposed for each interface. An exception for any
            ' interface ends the loop at the Catch; lines already written for earlier interfaces
            ' stay.
            For Each sNetworkInterface As String In Functions.GetNetworkAdapterNames
                bi.AppendLine("Network Interface " & sNetworkInterface)
                piCounter = New PerformanceCounter
                Functions.InitPerformanceCounter(piCounter, "Network Interface", "Current Bandwidth", sNetworkInterface)
                ' NextValue returns a Single, which is converted to UInt64 before DiskSize formats
                ' it. The counter is read only once per interface.
                bi.AppendLine("Current Bandwidth : " & Functions.DiskSize(Convert.ToUInt64(piCounter.NextValue())))
                piCounter.Dispose()
            Next
        Catch
        End Try
        '--------------------------------------------------------------------------------
        ' Network / Internet-Connection
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Internet")
        bi.AppendLine("--------------------------------------------------")
        ' Both internet values are written as returned, with no Try, so an exception here leaves
        ' the method.
        bi.AppendLine("Connected : " & Functions3.CheckInternetConnection.ToString)
        bi.AppendLine("Connection Type : " & Functions3.GetInternetConnectionType)

        '--------------------------------------------------------------------------------
        ' Databases
        '--------------------------------------------------------------------------------
        bi.AppendLine()
        bi.AppendLine("Databases")
        bi.AppendLine("--------------------------------------------------")
        Try
            Dim fviTemp As FileVersionInfo

            bi.Append("Database Connector : ")
            ' This SQL Server line is always written, and it shows the runtime version, not the
            ' version of a client library.
            bi.AppendLine("SQL Server " & Environment.Version.ToString)

            ' The Oracle line with the runtime version appears only on runtimes below major
            ' version 4.
            If System.Environment.Version.Major < 4 Then
                bi.Append("Database Connector : ")
                bi.AppendLine("Oracle " & Environment.Version.ToString)
            End If

            ' Each optional connector DLL is looked up in the program's base directory. When it is
            ' present, its line holds the product label, the bitness label from Is64BitDll with
            ' its own trailing space, and the FileVersion, for example "MySQL (64-Bit) " and then
            ' the version. If a step throws, the surrounding Try drops every later database line.
            If Files.ExistFile(Directorys.GetBaseDirectory & "\Oracle.DataAccess.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\Oracle.DataAccess.dll")
                bi.AppendLine("Oracle Native " & Is64BitDll(Directorys.GetBaseDirectory & "\Oracle.DataAccess.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\Npgsql.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\Npgsql.dll")
                bi.AppendLine("PostgreSQL " & Is64BitDll(Directorys.GetBaseDirectory & "\Npgsql.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\MySql.Data.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\MySql.Data.dll")
                bi.AppendLine("MySQL " & Is64BitDll(Directorys.GetBaseDirectory & "\MySql.Data.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\IBM.Data.DB2.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\IBM.Data.DB2.dll")
                bi.AppendLine("DB2 " & Is64BitDll(Directorys.GetBaseDirectory & "\IBM.Data.DB2.dll") & fviTemp.FileVersion.ToString)
            End If


            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SQLite.DLL") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SQLite.DLL")
                bi.AppendLine("SQLite " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SQLite.DLL") & fviTemp.FileVersion.ToString)
            End If

            ' The SQLite DLL is also probed in a SQLite64 subfolder, whose path is built with
            ' Path.Combine. Both copies can be listed, each with its own bitness label.
            If Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, Path.Combine("SQLite64", "System.Data.SQLite.DLL"))) Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Path.Combine(Directorys.GetBaseDirectory, Path.Combine("SQLite64", "System.Data.SQLite.DLL")))
                bi.AppendLine("SQLite " & Is64BitDll(Path.Combine(Directorys.GetBaseDirectory, Path.Combine("SQLite64", "System.Data.SQLite.DLL"))) & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 2.0.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 2.0.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 2.0.dll") & fviTemp.FileVersion.ToString)
            End If

            ' The existence test and the version and bitness reads all use GetBaseDirectory.
            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.0.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.0.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.0.dll") & fviTemp.FileVersion.ToString)
            End If
            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.5.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.5.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.5.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\FirebirdSql.Data.FirebirdClient.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\FirebirdSql.Data.FirebirdClient.dll")
                bi.AppendLine("Firebird " & Is64BitDll(Directorys.GetBaseDirectory & "\FirebirdSql.Data.FirebirdClient.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\VistaDB.NET20.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\VistaDB.NET20.dll")
                bi.AppendLine("Vista DB " & Is64BitDll(Directorys.GetBaseDirectory & "\VistaDB.NET20.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\Microsoft.AnalysisServices.AdomdClient.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\Microsoft.AnalysisServices.AdomdClient.dll")
                bi.AppendLine("ADOMD " & Is64BitDll(Directorys.GetBaseDirectory & "\Microsoft.AnalysisServices.AdomdClient.dll") & fviTemp.FileVersion.ToString)
            End If

            ' The FoxPro and MSOLAP lines depend only on the two detection calls and, like the SQL
            ' Server line, show the runtime version.
            If Functions.IsVFPOLEDB Then
                bi.Append("Database Connector : ")
                bi.AppendLine("FoxPro " & Environment.Version.ToString)
            End If

            If Functions.IsMSOLAP Then
                bi.Append("Database Connector : ")
                bi.AppendLine("MSOLAP " & Environment.Version.ToString)
            End If

            Dim sName As String
            ' Each entry of the OLE DB list becomes its own connector line, written as returned.
            Dim lsDbList As List(Of String) = Functions.GetOLEDBList()

            For Each sName In lsDbList
                bi.Append("Database Connector : ")
                bi.AppendLine(sName)
            Next
        Catch
        End Try

        bi.AppendLine()
        '--------------------------------------------------------------------------------
        ' ODBC
        '-------------------------------------------------------------------------------- 
        Dim lsDSN As New List(Of String)
        ' Each ODBC entry gets one line. A failure while reading the list drops the whole ODBC
        ' part, and the report is still returned.
        Try
            lsDSN = Functions.GetFullODBC()
            For Each sDSN As String In lsDSN
                bi.AppendLine("ODBC : " & sDSN)
            Next
        Catch
        End Try

        Return (bi.ToString)

    End Function

    ''' <summary>
    ''' Pack systeminformation to string (reduced / personal setting excluded)
    ''' </summary>
    ''' <param name="nApplicationScaleFactor"></param>
    ''' <param name="nApplicationRealScaleFactor"></param>
    ''' <param name="nApplicationFontCorrection"></param>
    ''' <param name="sExtendedCommandLine">OPTIONAL : The extended command line string</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)>
    Public Shared Function SysteminformationReduced(Optional ByVal nApplicationScaleFactor As Integer = 0, Optional ByVal nApplicationRealScaleFactor As Integer = 0, Optional ByVal nApplicationFontCorrection As Integer = 0, Optional ByVal sExtendedCommandLine As String = "") As String
        ' Builds the same report as Systeminformation, with these differences: no User Name line,
        ' no per-adapter IPv4/IPv6 lines, no blank line before the Network Interface heading, and
        ' interface names without a prefix. In the E-Mail lookup, the last fallbacks are not
        ' wrapped in Try, so their errors leave the method.
        Dim bi As New StringBuilder

        Dim dtBuildDate As DateTime = New DateTime(2000, 1, 1)
        Try
            dtBuildDate = dtBuildDate.AddDays(CDbl(Application.ProductVersion.Split(CType(".", Char))(2)))
            dtBuildDate = dtBuildDate.AddSeconds(CDbl(Application.ProductVersion.Split(CType(".", Char))(3)) * 2)

        Catch
        End Try

        'Debug ? Or Debug
        Dim sAssembly As String = ""
        If Debugger.IsAttached Then
            sAssembly = "Release IDE"
        Else
            sAssembly = "Release"
        End If

        ' The Mode text is built as in the full report. A Core x86 process without a debugger and
        ' an elevation value of 2 gives "Release (x86 32-Bit) UAC Full".
        If Functions.IsCoreFramework = True Then
            If Functions.Is64BitProgramm() Then
                sAssembly = sAssembly & " (x64"
            Else
                sAssembly = sAssembly & " (x86"
            End If
        Else
            sAssembly = sAssembly & " (Any CPU"
        End If

        If Functions.Is64BitProgramm() Then
            sAssembly = sAssembly & " 64-Bit)"
        Else
            sAssembly = sAssembly & " 32-Bit)"
        End If

        'Add Uac to assembly string
        Dim nUac As Integer
        Try
            nUac = API.GetElevationType()
            If nUac = 1 Then
                sAssembly += " UAC Default"
            ElseIf nUac = 2 Then
                sAssembly += " UAC Full"
            ElseIf nUac = 3 Then
                sAssembly += " UAC Limited"
            Else
                sAssembly += " UAC Disable"
            End If

        Catch
            sAssembly += " UAC Disable"
        End Try

        'Time Zone 
        Dim tsTimeSpan As New System.TimeSpan
        Dim dtCurDate As DateTime
        Try

            'get UCT Time
            tsTimeSpan = TimeZoneInfo.Local.GetUtcOffset(System.DateTime.Now)
            ' The offset text follows the full report's rule, so an offset of zero prints "(UTC
            ' +00:00:00)".
            If tsTimeSpan.ToString.IndexOf("-") = -1 Then
                dtCurDate = DateTime.Now
                bi.AppendLine(dtCurDate.ToString() & " (UTC +" & TimeZoneInfo.Local.GetUtcOffset(System.DateTime.Now).ToString & ")")
            Else
                dtCurDate = DateTime.Now
                bi.AppendLine(dtCurDate.ToString() & " (UTC " & TimeZoneInfo.Local.GetUtcOffset(System.DateTime.Now).ToString & ")")
            End If
        Catch
        End Try

        '--------------------------------------------------------------------------------
        ' Application
        '--------------------------------------------------------------------------------   
        bi.AppendLine()
        bi.AppendLine("Application")
        bi.AppendLine("--------------------------------------------------")

        bi.Append(Application.ProductName)
        bi.Append(" Version ")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(0))
        bi.Append(".")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(1))
        bi.Append(" Revision ")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(2))
        bi.Append(".")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(3))
        bi.AppendLine()
        bi.Append("Build Date : ")
        bi.AppendLine(dtBuildDate.ToString)
        bi.Append("Startup Path : ")
        bi.AppendLine(Directorys.GetBaseDirectory)
        bi.Append("Command Line : ")
        Dim sParam As String
        For Each sParam In System.Environment.GetCommandLineArgs
            bi.Append(sParam & " ")
        Next
        bi.AppendLine()

        If sExtendedCommandLine <> "" Then
            bi.Append("Extended Command Line : ")
            bi.Append(sExtendedCommandLine)
            bi.AppendLine()
        End If

        bi.Append("Mode : ")
        bi.AppendLine(sAssembly)
        If Functions.IsCoreFramework = True Then
            bi.Append(".NET Core : ")
        Else
            bi.Append(".NET Framework : ")
        End If
        bi.Append(System.Environment.Version.ToString)
        Dim sServicePack As String
        ' A service-pack number of 1 appends " SP1"; 0 or text that does not parse just ends the
        ' line.
        sServicePack = Functions.GetNetServicePackNumber.ToString
        Try

            If Convert.ToInt32(sServicePack) > 0 Then
                bi.Append(" SP")
                bi.AppendLine(sServicePack)
            Else
                bi.AppendLine()
            End If
        Catch
            bi.AppendLine()
        End Try


        '--------------------------------------------------------------------------------
        ' UserSystemInformation
        '--------------------------------------------------------------------------------   
        bi.AppendLine()
        bi.AppendLine("System")
        bi.AppendLine("--------------------------------------------------")

        bi.Append(Functions.GetOperationSystem)
        bi.Append(" Release ")
        Dim sRelease As String = ""
        Try
            ' A present ReleaseId is followed by the OS version in parentheses. When ReleaseId is
            ' missing or empty, only the version, service pack and OS bitness follow " Release ".
            sRelease = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ReleaseId", "").ToString
            If sRelease <> "" Then

                bi.Append(sRelease)
                bi.Append(" (")
                bi.Append(Functions.GetOperationSystemVersion)
                bi.Append(") ")
                bi.Append(System.Environment.OSVersion.ServicePack)

                If Functions.Is64BitOperationSystem() Then
                    bi.Append(" (64-Bit)")
                Else
                    bi.Append(" (32-Bit)")
                End If
            Else
                bi.Append(Functions.GetOperationSystemVersion)
                bi.Append(" ")
                bi.Append(System.Environment.OSVersion.ServicePack)


                If Functions.Is64BitOperationSystem() Then
                    bi.Append(" (64-Bit)")
                Else
                    bi.Append(" (32-Bit)")
                End If
            End If
        Catch
            bi.Append(Functions.GetOperationSystemVersion)
            bi.Append(" ")
            bi.Append(System.Environment.OSVersion.ServicePack)


            If Functions.Is64BitOperationSystem() Then
                bi.Append(" (64-Bit)")
            Else
                bi.Append(" (32-Bit)")
            End If
        End Try
        bi.AppendLine()
        bi.Append("Installation Date : ")
        bi.Append(Functions3.GetOperationSystemInstallationDate)
        bi.AppendLine()
        ' The computer name is kept, but unlike the full report no User Name line follows it.
        bi.Append("Computer Name : ")
        bi.Append(System.Windows.Forms.SystemInformation.ComputerName)
        bi.AppendLine()
        bi.Append("UserRole(s) : ")
        Dim bSignRole As Boolean
        bSignRole = True
        Try
            ' Roles use the same order and comma rule as the full report; an account that is only
            ' a guest prints just "Guest".
            Dim wiCurrent As WindowsPrincipal = New WindowsPrincipal(WindowsIdentity.GetCurrent)

            If wiCurrent.IsInRole(WindowsBuiltInRole.Guest) Then
                If bSignRole = True Then
                    bi.Append("Guest")
                    bSignRole = False
                Else
                    bi.Append(", Guest")
                End If

            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.User) Then
                If bSignRole = True Then
                    bi.Append("User")
                    bSignRole = False
                Else
                    bi.Append(", User")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.PowerUser) Then
                If bSignRole = True Then
                    bi.Append("PowerUser")
                    bSignRole = False
                Else
                    bi.Append(", PowerUser ")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.SystemOperator) Then
                If bSignRole = True Then
                    bi.Append("SystemOperator")
                    bSignRole = False
                Else
                    bi.Append(", SystemOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.AccountOperator) Then
                If bSignRole = True Then
                    bi.Append("AccountOperator")
                    bSignRole = False
                Else
                    bi.Append(", AccountOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.BackupOperator) Then
                If bSignRole = True Then
                    bi.Append("BackupOperator")
                    bSignRole = False
                Else
                    bi.Append(", BackupOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.PrintOperator) Then
                If bSignRole = True Then
                    bi.Append("PrintOperator")
                    bSignRole = False
                Else
                    bi.Append(", PrintOperator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.Replicator) Then
                If bSignRole = True Then
                    bi.Append("Replicator")
                    bSignRole = False
                Else
                    bi.Append(", Replicator")
                End If
            End If
            If wiCurrent.IsInRole(WindowsBuiltInRole.Administrator) Then
                If bSignRole = True Then
                    bi.Append("Administrator")
                    bSignRole = False
                Else
                    bi.Append(", Administrator")
                End If
            End If
        Catch
        End Try
        bi.AppendLine()
        bi.Append("Culture : ")
        bi.Append(CultureInfo.InstalledUICulture.LCID.ToString)
        bi.Append(" ")
        bi.Append(CultureInfo.InstalledUICulture.NativeName)
        bi.Append(", ")
        bi.Append(CultureInfo.InstalledUICulture.EnglishName)
        bi.AppendLine()

        '--------------------------------------------------------------------------------
        'Installed Frameworks
        '--------------------------------------------------------------------------------   
        bi.AppendLine()
        bi.AppendLine("Installed Frameworks")
        bi.AppendLine("--------------------------------------------------")
        For Each sNet As String In Functions.GetNetRuntime()
            bi.AppendLine(".Net Framework : " & sNet)
        Next

        For Each sNet As String In Functions.GetCoreRuntime(False)
            bi.AppendLine(".Net Core : " & sNet)
        Next


        For Each sMono As String In Functions.GetMonoRuntime()
            bi.AppendLine("Mono Framework : " & sMono)
        Next

        For Each sJava As String In Functions.GetJavaRuntime()
            bi.AppendLine("Java Framework : " & sJava)
        Next

        '--------------------------------------------------------------------------------
        ' Default Applications
        '--------------------------------------------------------------------------------
        bi.AppendLine()
        Dim sMailto As String = ""
        Dim sTemp As String = ""
        bi.AppendLine("Default Applications")
        bi.AppendLine("--------------------------------------------------")
        bi.Append("PDF Viewer : ")

        ' Default-application lines behave as in the full report: "-" appears only when the lookup
        ' throws.
        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".pdf"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Word : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".doc"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Word (New Format) : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".docx"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Writer : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".odt"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Excel : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".xls"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Excel (New Format) : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".xlsx"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Calc : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".ods"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Access : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".mdb"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Access (New Format) : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".accdb"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Zip : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".zip"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("Browser : ")

        Try
            bi.AppendLine(GetSystemInformationApplicationInfo(".html"))
        Catch
            bi.AppendLine("-")
        End Try

        bi.Append("E-Mail : ")

        Try
            ' The mail command is parsed in the same three steps as in the full report. Here the
            ' last step has no Catch, so a command that cannot be resolved makes the exception
            ' leave SysteminformationReduced.
            sMailto = Functions.GetMailTo.Split(CType(Chr(34), Char))(1)
            sTemp = Files.GetFileName(sMailto) & " " & Files.GetFileVersion(sMailto)

        Catch
            Try
                sMailto = Functions.GetMailTo.Split(CType(" ", Char))(0)
                sTemp = Files.GetFileName(sMailto) & " " & Files.GetFileVersion(sMailto)

            Catch
                sTemp = Files.GetFileName(Functions.GetMailTo) & " " & Files.GetFileVersion(Functions.GetMailTo)
            End Try
        End Try

        ' The .eml fallback runs without a Try in this report, so a lookup that throws ends the
        ' method instead of leaving the value empty.
        If sTemp = "" OrElse sTemp.ToLower.IndexOf("rundll32") > -1 Then
            sTemp = GetSystemInformationApplicationInfo(".eml")
        End If
        bi.AppendLine(sTemp)

        bi.Append("Windows Installer : ")
        bi.Append(Functions.GetInstallerVersion)
        bi.AppendLine()
        '--------------------------------------------------------------------------------
        ' Hardware 
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Hardware")
        bi.AppendLine("--------------------------------------------------")
        Dim sPcManufacturer As String = ""
        Dim sPcModel As String = ""
        Dim sDomain As String = ""
        Dim bInDomain As Boolean = False

        ' Here too the last computer-system entry supplies the domain used in the network section.
        Try
            For Each tComputerSystem As Functions3.tComputerSystemParam In Functions3.GetComputerSystemParam()
                sPcManufacturer = tComputerSystem.sManufacturer
                sPcModel = tComputerSystem.sModel
                sDomain = tComputerSystem.sDomain
                If tComputerSystem.bInDomain = True Then
                    bInDomain = True
                Else
                    bInDomain = False
                End If
            Next
        Catch
        End Try

        Dim sBiosManufacturer As String = ""
        Dim sBiosVersion As String = ""
        Dim sBiosReleaseDate As String = ""
        Dim sBiosName As String = ""
        Dim sBiosSerialNumber As String = ""
        Dim sBaseBordManufacturer As String = ""

        For Each tBios As Functions3.tBiosParam In Functions3.GetBiosParam()
            sBiosManufacturer = tBios.sManufacturer
            sBiosVersion = tBios.sVersion
            sBiosReleaseDate = tBios.sReleaseDate
            sBiosName = tBios.sName
            sBiosSerialNumber = tBios.sSerialNumber
        Next
        For Each tBaseBoard As Functions3.tBaseBordParam In Functions3.GetBaseBoardParam()
            sBaseBordManufacturer = tBaseBoard.sManufacturer
        Next

        bi.Append("PC Manufacturer : ")
        bi.AppendLine(sPcManufacturer)
        bi.Append("PC Model : ")
        bi.AppendLine(sPcModel)
        bi.Append("Main board Manufacturer : ")
        bi.AppendLine(sBaseBordManufacturer)
        bi.Append("Bios Manufacturer : ")
        bi.AppendLine(sBiosManufacturer)
        bi.Append("Bios Name : ")
        bi.AppendLine(sBiosName)
        bi.Append("Bios Serial : ")
        bi.AppendLine(sBiosSerialNumber)
        bi.Append("Bios Version : ")
        bi.AppendLine(sBiosVersion)
        bi.Append("Bios Release Date : ")
        bi.AppendLine(sBiosReleaseDate)

        bi.Append("RAM : ")
        Try
            bi.AppendLine(Functions.DiskSizeI(API.TotalPhysicalMemory))
        Catch
            bi.AppendLine()
        End Try
        bi.Append("Free RAM : ")
        bi.AppendLine(Functions.DiskSizeI(API.AvailablePhysicalMemory))
        bi.Append("Virtual RAM : ")
        bi.AppendLine(Functions.DiskSizeI(API.TotalVirtualMemory))
        bi.Append("Free Virtual RAM : ")
        bi.AppendLine(Functions.DiskSizeI(API.AvailableVirtualMemory))
        Dim nCurCommitment As ULong
        Dim nLimitCommitment As ULong
        Try
            ' Both paging values are filled together; on failure both lines print "unknown".
            API.PagingFiles(nCurCommitment, nLimitCommitment)
            bi.Append("Paging File : ")
            bi.AppendLine(Functions.DiskSizeI(nCurCommitment))
            bi.Append("Free Paging File : ")
            bi.AppendLine(Functions.DiskSizeI(nLimitCommitment))
        Catch
            bi.AppendLine("Paging File : unknown")
            bi.AppendLine("Free Paging File : unknown")
        End Try
        Dim nCount As Integer = 0
        Dim nCores As Integer = 0
        Dim nHTCores As Integer = 0
        Dim tProcessor As Functions3.tProcessorParam
        ' With one processor reporting 6 cores and 12 HT cores, the summary shows Count 1, Real
        ' Cores 6 and HT Cores 12, while Cores comes from Environment.ProcessorCount.
        For Each tProcessor In Functions3.GetProcessorParam()
            nCores = nCores + tProcessor.nCores
            nHTCores = nHTCores + tProcessor.nHTCores
            nCount = nCount + 1
        Next

        bi.AppendLine()
        bi.AppendLine("Processors")
        bi.AppendLine("--------------------------------------------------")
        bi.Append("Count : ")
        bi.Append(nCount.ToString)
        bi.Append(" Cores : ")
        bi.Append(System.Environment.ProcessorCount.ToString)
        bi.Append(" Real Cores : ")
        bi.Append(nCores.ToString)
        bi.Append(" HT Cores : ")
        bi.AppendLine(nHTCores.ToString)
        bi.AppendLine()

        For Each tProcessor In Functions3.GetProcessorParam()
            bi.AppendLine("Name : " & tProcessor.sName)
            bi.AppendLine("Description : " & tProcessor.sDescription)
            bi.AppendLine("Id : " & tProcessor.sProcessorId)
            bi.AppendLine("Socket Designation : " & tProcessor.sSocketDesignation)
            bi.AppendLine("Manufacturer : " & tProcessor.sManufacturer)
            bi.AppendLine("Max Clock Speed: " & tProcessor.sMaxClockSpeed & " MHz")
            bi.AppendLine("Current Clock Speed : " & tProcessor.sCurrentClockSpeed & " MHz")
            bi.AppendLine()
        Next

        '--------------------------------------------------------------------------------
        ' Hardware / Info Port And Device
        '-------------------------------------------------------------------------------- 
        bi.AppendLine("Ports and Storage media")
        bi.AppendLine("--------------------------------------------------")

        For Each sParPort As String In Functions3.GetParallelPorts()
            bi.AppendLine("Parallel Port : " & sParPort)
        Next
        For Each sSerPort As String In Functions3.GetSerialPorts()
            bi.AppendLine("Serial Port : " & sSerPort)
        Next
        bi.AppendLine()
        For Each sCD As String In Functions3.GetCDRomDriveParam()
            bi.AppendLine("Optical Drive : " & sCD)
        Next
        bi.AppendLine()
        Dim tDiskDrive As Functions3.tDiskDriveParam
        For Each tDiskDrive In Functions3.GetDiskDriveParam()
            bi.Append("Drive : ")
            ' Both size formats are applied to the same converted media size. A size that cannot
            ' be converted throws out of the method, because this loop has no Try.
            bi.AppendLine(Functions.DiskSizeI(CULng(tDiskDrive.sMaxMediaSize)) & " (" & Functions.DiskSize(CULng(tDiskDrive.sMaxMediaSize)) & ") " & tDiskDrive.sModel)
        Next
        bi.AppendLine()

        '--------------------------------------------------------------------------------
        ' Hardware / GPU
        '-------------------------------------------------------------------------------- 
        bi.AppendLine("GPU")
        bi.AppendLine("--------------------------------------------------")
        Dim tVideoController As Functions3.tVideoControllerParam
        Try
            For Each tVideoController In Functions3.GetVideoControllerParam()
                bi.AppendLine("Name : " & tVideoController.sName)
                bi.AppendLine("Adapter Compatibility : " & tVideoController.sAdapterCompatibility)
                bi.AppendLine("Driver Version : " & tVideoController.sDriverVersion)
                bi.AppendLine("Driver Date : " & tVideoController.sDriverDate)
                bi.AppendLine("Video Processor : " & tVideoController.sVideoProcessor)
                bi.AppendLine("Adapter DAC Type : " & tVideoController.sAdapterDACType)
                bi.AppendLine("Adapter RAM : " & Functions.DiskSizeI(CULng(tVideoController.sAdapterRAM)))
                bi.AppendLine("Video Memory Type : " & tVideoController.sVideoMemoryType)
                bi.AppendLine("Video Mode Description : " & tVideoController.sVideoModeDescription)
                bi.AppendLine("Video Architecture : " & tVideoController.sVideoArchitecture)
                ' As in the full report, " Hz" is appended only when the rate text is not empty.
                If tVideoController.sCurrentRefreshRate <> "" Then
                    bi.AppendLine("Current Refresh Rate : " & tVideoController.sCurrentRefreshRate & " Hz")
                Else
                    bi.AppendLine("Current Refresh Rate : " & tVideoController.sCurrentRefreshRate)
                End If
                If tVideoController.sMinRefreshRate <> "" Then
                    bi.AppendLine("Min Refresh Rate : " & tVideoController.sMinRefreshRate & " Hz")
                Else
                    bi.AppendLine("Min Refresh Rate : " & tVideoController.sMinRefreshRate)
                End If
                If tVideoController.sMaxRefreshRate <> "" Then
                    bi.AppendLine("Max Refresh Rate  : " & tVideoController.sMaxRefreshRate & " Hz")
                Else
                    bi.AppendLine("Max Refresh Rate  : " & tVideoController.sMaxRefreshRate)
                End If
            Next
        Catch
        End Try
        bi.AppendLine()


        '--------------------------------------------------------------------------------
        ' Hardware / Primary Monitor
        '--------------------------------------------------------------------------------
        bi.AppendLine("Primary Monitor")
        bi.AppendLine("--------------------------------------------------")
        bi.AppendLine("Monitor Count : " & System.Windows.Forms.SystemInformation.MonitorCount.ToString)
        Dim tDisplay As Functions3.tDisplayParam
        ' Only the first display entry is read, and an empty list throws out of the method.
        tDisplay = CType(Functions3.GetDisplayParam()(0), Functions3.tDisplayParam)

        bi.AppendLine("Description : " & tDisplay.sDescription)
        bi.AppendLine("Display Version : " & Functions.GetDisplayVersion)
        bi.AppendLine("Monitor Type : " & tDisplay.sMonitorType)
        bi.AppendLine("Manufacturer : " & tDisplay.sMonitorManufacturer)
        bi.AppendLine("Pixel Per X Logical Inch : " & tDisplay.sPixelPerXLogicalInch)
        bi.AppendLine("Pixel Per Y Logical Inch : " & tDisplay.sPixelPerYLogicalInch)
        bi.AppendLine("Virtual Screen : " & System.Windows.Forms.SystemInformation.VirtualScreen.Width & " x " & System.Windows.Forms.SystemInformation.VirtualScreen.Height)
        bi.AppendLine("Display Format : " & Functions.GetDisplayFormat())
        bi.AppendLine("High Contrast : " & System.Windows.Forms.SystemInformation.HighContrast.ToString)
        bi.AppendLine("Font Smoothing : " & System.Windows.Forms.SystemInformation.IsFontSmoothingEnabled.ToString)
        bi.AppendLine("UI Effects : " & System.Windows.Forms.SystemInformation.UIEffectsEnabled.ToString)

        ' 1680 x 1050 gives a ratio of 1.6, so True; 1024 x 768 gives about 1.33, so False.
        If ((System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width / System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Height) > 1.4) = True Then
            bi.AppendLine("Width Screen : True")
        Else
            bi.AppendLine("Width Screen : False")
        End If

        Dim screens() As Screen = Screen.AllScreens()
        Dim oScreen As Screen
        Dim sMonitor As String
        For Each oScreen In screens
            ' The monitor number is the text after the first "y" of the lower-cased device name;
            ' \\.\DISPLAY1 gives "Monitor1".
            sMonitor = "Monitor" & oScreen.DeviceName.ToLower().Split(CType("y", Char))(1)
            sMonitor = sMonitor & " : Resolution " & oScreen.Bounds.Size.Width.ToString & "x" & oScreen.Bounds.Size.Height.ToString
            sMonitor = sMonitor & " Location " & oScreen.Bounds.Location.X.ToString & "x" & oScreen.Bounds.Location.Y.ToString
            bi.AppendLine(sMonitor)
        Next


        '--------------------------------------------------------------------------------
        ' Hardware / Scaling
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Scaling")
        bi.AppendLine("--------------------------------------------------")
        bi.AppendLine("Desktop Zoom : " & Functions.DesktopDpiZoom.ToString & "%")

        Try
            Dim SubKey As RegistryKey
            ' The registry scaling block matches the full report. Any missing key or value that
            ' makes GetValue or ToString throw ends the rest of the block silently.
            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
            If SubKey.GetValue("Win8DpiScaling") IsNot Nothing Then
                If Convert.ToInt32(SubKey.GetValue("Win8DpiScaling")) = 0 Then
                    bi.AppendLine("Scaling mode : Different scale factors for each display")
                Else
                    bi.AppendLine("Scaling mode : Same scale factor is applied to all displays")
                End If
            Else
                bi.AppendLine("Scaling mode : Unavailable")
            End If
            SubKey.Close()

            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\PerMonitorSettings", False)
            Dim sRegKey() As String = SubKey.GetSubKeyNames
            SubKey.Close()

            If sRegKey IsNot Nothing Then
                For Each sKey As String In sRegKey
                    SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\PerMonitorSettings\" & sKey, False)
                    bi.AppendLine("Monitor " & sKey & " scaling override factor : " & SubKey.GetValue("DpiValue").ToString)
                    SubKey.Close()
                Next
            Else
                bi.AppendLine("Monitor scaling override factor : Unavailable")
            End If

            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
            If SubKey.GetValue("DesktopDPIOverride") IsNot Nothing Then
                bi.AppendLine("Desktop DPI Override factor : " & SubKey.GetValue("DesktopDPIOverride").ToString)
            Else
                bi.AppendLine("Desktop DPI Override factor : Unavailable")
            End If
            SubKey.Close()

            SubKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
            If SubKey.GetValue("LogPixels") IsNot Nothing Then
                Dim nLogPixels As Integer
                ' LogPixels 192 gives 192 / 96 * 100 = 200%.
                nLogPixels = Convert.ToInt32(SubKey.GetValue("LogPixels"))
                If nLogPixels = 0 Then
                    bi.AppendLine("System-wide scale factor : 100%")
                Else
                    bi.AppendLine("System-wide scale factor : " & Convert.ToInt32((nLogPixels / 96) * 100).ToString & "%")
                End If
            Else
                bi.AppendLine("System-wide scale factor : Unavailable")
            End If
            SubKey.Close()
        Catch
        End Try

        ' A caller that leaves the optional values at 0 gets "Unavailable" for each of the three
        ' application lines.
        If nApplicationScaleFactor <> 0 Then
            bi.AppendLine("Application scale factor : " & nApplicationScaleFactor.ToString & "%")
        Else
            bi.AppendLine("Application scale factor : Unavailable")
        End If

        If nApplicationRealScaleFactor <> 0 Then
            bi.AppendLine("Application real scale factor : " & nApplicationRealScaleFactor.ToString & "%")
        Else
            bi.AppendLine("Application real scale factor : Unavailable")
        End If

        If nApplicationFontCorrection <> 0 Then

            If nApplicationFontCorrection > Integer.MaxValue Then
                nApplicationFontCorrection = Integer.MaxValue
            End If

            ' The correction is printed negated, so 3 becomes "Font size -3".
            bi.AppendLine("Application font correction : Font size " & (nApplicationFontCorrection * -1).ToString)
        Else
            bi.AppendLine("Application font correction : Unavailable")
        End If

        '--------------------------------------------------------------------------------
        ' Network 
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Network")
        bi.AppendLine("--------------------------------------------------")
        ' The domain or workgroup name comes from the last computer-system entry; a failed read
        ' gives "Workgroup : " with no name.
        If bInDomain Then
            bi.AppendLine("Domain : " & sDomain)
        Else
            bi.AppendLine("Workgroup : " & sDomain)
        End If
        bi.Append("Windows Firewall : ")

        ' The three firewall profiles are reported from OS major version 6 upward, and a single
        ' state below it.
        If System.Environment.OSVersion.Version.Major >= 6 Then
            If Functions3.WindowsFirewallStateDomain() = True Then
                bi.Append("Domain: on ")
            Else
                bi.Append("Domain: off ")
            End If
            If Functions3.WindowsFirewallStatePrivate() = True Then
                bi.Append("Private: on ")
            Else
                bi.Append("Private: off ")
            End If
            If Functions3.WindowsFirewallStatePublic() = True Then
                bi.Append("Public: on")
            Else
                bi.Append("Public: off")
            End If

        Else
            If Functions3.WindowsFirewallState() = True Then
                bi.Append("on")
            Else
                bi.Append("off")
            End If
        End If
        ' Only one line break follows the firewall line here, and no per-adapter address lines are
        ' written before the interface section.
        bi.AppendLine()

        '--------------------------------------------------------------------------------
        ' Network / Interface
        '-------------------------------------------------------------------------------- 
        bi.AppendLine("Network Interface")
        bi.AppendLine("--------------------------------------------------")
        Dim piCounter As PerformanceCounter
        Try
            For Each sNetworkInterface As String In Functions.GetNetworkAdapterNames
                ' The interface name is written alone on its line, without the "Network Interface
                ' " prefix used in the full report.
                bi.AppendLine(sNetworkInterface)
                piCounter = New PerformanceCounter
                Functions.InitPerformanceCounter(piCounter, "Network Interface", "Current Bandwidth", sNetworkInterface)
                ' The counter is read once and disposed right away. An exception for any interface
                ' stops the loop, and the lines written so far stay.
                bi.AppendLine("Current Bandwidth : " & Functions.DiskSize(Convert.ToUInt64(piCounter.NextValue())))
                piCounter.Dispose()
            Next
        Catch
        End Try

        '--------------------------------------------------------------------------------
        ' Network / Internet-Connection
        '-------------------------------------------------------------------------------- 
        bi.AppendLine()
        bi.AppendLine("Internet")
        bi.AppendLine("--------------------------------------------------")
        ' Both internet values are written without a Try, so an exception here leaves the method.
        bi.AppendLine("Connected : " & Functions3.CheckInternetConnection.ToString)
        bi.AppendLine("Connection Type : " & Functions3.GetInternetConnectionType)

        '--------------------------------------------------------------------------------
        ' Databases
        '--------------------------------------------------------------------------------
        bi.AppendLine()
        bi.AppendLine("Databases")
        bi.AppendLine("--------------------------------------------------")
        Try
            Dim fviTemp As FileVersionInfo

            bi.Append("Database Connector : ")
            ' The SQL Server line is always present and shows the runtime version.
            bi.AppendLine("SQL Server " & Environment.Version.ToString)

            If System.Environment.Version.Major < 4 Then
                bi.Append("Database Connector : ")
                bi.AppendLine("Oracle " & Environment.Version.ToString)
            End If

            ' Connector detection follows the full report: the file must exist in the base
            ' directory, and its line combines label, bitness label and FileVersion.
            If Files.ExistFile(Directorys.GetBaseDirectory & "\Oracle.DataAccess.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\Oracle.DataAccess.dll")
                bi.AppendLine("Oracle Native " & Is64BitDll(Directorys.GetBaseDirectory & "\Oracle.DataAccess.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\Npgsql.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\Npgsql.dll")
                bi.AppendLine("PostgreSQL " & Is64BitDll(Directorys.GetBaseDirectory & "\Npgsql.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\MySql.Data.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\MySql.Data.dll")
                bi.AppendLine("MySQL " & Is64BitDll(Directorys.GetBaseDirectory & "\MySql.Data.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\IBM.Data.DB2.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\IBM.Data.DB2.dll")
                bi.AppendLine("DB2 " & Is64BitDll(Directorys.GetBaseDirectory & "\IBM.Data.DB2.dll") & fviTemp.FileVersion.ToString)
            End If


            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SQLite.DLL") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SQLite.DLL")
                bi.AppendLine("SQLite " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SQLite.DLL") & fviTemp.FileVersion.ToString)
            End If

            ' The SQLite64 subfolder copy is checked separately and can appear next to the
            ' base-directory copy.
            If Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, Path.Combine("SQLite64", "System.Data.SQLite.DLL"))) Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Path.Combine(Directorys.GetBaseDirectory, Path.Combine("SQLite64", "System.Data.SQLite.DLL")))
                bi.AppendLine("SQLite " & Is64BitDll(Path.Combine(Directorys.GetBaseDirectory, Path.Combine("SQLite64", "System.Data.SQLite.DLL"))) & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 2.0.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 2.0.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 2.0.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.0.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.0.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.0.dll") & fviTemp.FileVersion.ToString)
            End If
            If Files.ExistFile(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.5.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.5.dll")
                bi.AppendLine("SQL Server CE " & Is64BitDll(Directorys.GetBaseDirectory & "\System.Data.SqlServerCe 3.5.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\FirebirdSql.Data.FirebirdClient.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\FirebirdSql.Data.FirebirdClient.dll")
                bi.AppendLine("Firebird " & Is64BitDll(Directorys.GetBaseDirectory & "\FirebirdSql.Data.FirebirdClient.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\VistaDB.NET20.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\VistaDB.NET20.dll")
                bi.AppendLine("Vista DB " & Is64BitDll(Directorys.GetBaseDirectory & "\VistaDB.NET20.dll") & fviTemp.FileVersion.ToString)
            End If

            If Files.ExistFile(Directorys.GetBaseDirectory & "\Microsoft.AnalysisServices.AdomdClient.dll") Then
                bi.Append("Database Connector : ")
                fviTemp = FileVersionInfo.GetVersionInfo(Directorys.GetBaseDirectory & "\Microsoft.AnalysisServices.AdomdClient.dll")
                bi.AppendLine("ADOMD " & Is64BitDll(Directorys.GetBaseDirectory & "\Microsoft.AnalysisServices.AdomdClient.dll") & fviTemp.FileVersion.ToString)
            End If

            If Functions.IsVFPOLEDB Then
                bi.Append("Database Connector : ")
                bi.AppendLine("FoxPro " & Environment.Version.ToString)
            End If

            If Functions.IsMSOLAP Then
                bi.Append("Database Connector : ")
                bi.AppendLine("MSOLAP " & Environment.Version.ToString)
            End If

            Dim sName As String
            Dim lsDbList As List(Of String) = Functions.GetOLEDBList()

            For Each sName In lsDbList
                bi.Append("Database Connector : ")
                bi.AppendLine(sName)
            Next
        Catch
        End Try

        bi.AppendLine()
        '--------------------------------------------------------------------------------
        ' ODBC
        '-------------------------------------------------------------------------------- 
        Dim lsDSN As New List(Of String)
        Try
            ' ODBC entries are listed one per line; a failing list call leaves the ODBC part
            ' empty.
            lsDSN = Functions.GetFullODBC()
            For Each sDSN As String In lsDSN
                bi.AppendLine("ODBC : " & sDSN)
            Next
        Catch
        End Try

        ' The text ends with whatever the last section appended; with no ODBC entries, it ends
        ' with the blank line after the database section.
        Return bi.ToString
    End Function

    ''' <summary>
    ''' Produces a short report: the application section with name, version, revision, start path,
    ''' command line, mode and runtime, and the system section with computer and user name. It has
    ''' no build date, UTC line or service-pack suffix, and the text ends right after the user name
    ''' with no line break.
    ''' </summary>
    Public Shared Function SysteminformationSmal() As String

        Dim bi As New StringBuilder

        'Debug ? Or Debug
        Dim sAssembly As String = ""
        If Debugger.IsAttached Then
            sAssembly = "Release IDE"
        Else
            sAssembly = "Release"
        End If

        If Functions.IsCoreFramework = True Then
            If Functions.Is64BitProgramm() Then
                sAssembly = sAssembly & " (x64"
            Else
                sAssembly = sAssembly & " (x86"
            End If
        Else
            sAssembly = sAssembly & " (Any CPU"
        End If

        If Functions.Is64BitProgramm() Then
            sAssembly = sAssembly & " 64-Bit)"
        Else
            sAssembly = sAssembly & " 32-Bit)"
        End If

        'Add Uac to assembly string
        Dim nUac As Integer
        Try
            ' Elevation values 1 to 3 map to Default, Full and Limited, and anything else or an
            ' exception gives " UAC Disable", exactly as in the longer reports.
            nUac = API.GetElevationType()
            If nUac = 1 Then
                sAssembly += " UAC Default"
            ElseIf nUac = 2 Then
                sAssembly += " UAC Full"
            ElseIf nUac = 3 Then
                sAssembly += " UAC Limited"
            Else
                sAssembly += " UAC Disable"
            End If

        Catch
            sAssembly += " UAC Disable"
        End Try

        '--------------------------------------------------------------------------------
        ' Application
        '--------------------------------------------------------------------------------   
        bi.AppendLine("Application")
        bi.AppendLine("--------------------------------------------------")

        bi.Append(Application.ProductName)
        bi.Append(" Version ")
        ' ProductVersion must have four dot-separated parts; with fewer, these indexers throw out
        ' of the method, because nothing here is guarded.
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(0))
        bi.Append(".")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(1))
        bi.Append(" Revision ")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(2))
        bi.Append(".")
        bi.Append(Application.ProductVersion.Split(CType(".", Char))(3))
        bi.AppendLine()
        bi.Append("Startup Path : ")
        bi.AppendLine(Directorys.GetBaseDirectory)
        bi.Append("Command Line : ")
        Dim sParam As String
        For Each sParam In System.Environment.GetCommandLineArgs
            bi.Append(sParam & " ")
        Next
        bi.AppendLine()

        bi.Append("Mode : ")
        bi.AppendLine(sAssembly)
        If Functions.IsCoreFramework() Then
            bi.Append(".NET Core : ")
        Else
            bi.Append(".NET Framework : ")
        End If
        bi.Append(System.Environment.Version.ToString)

        ' The first AppendLine ends the runtime line, and the second leaves one blank line before
        ' the System heading.
        bi.AppendLine()
        bi.AppendLine()
        '--------------------------------------------------------------------------------
        ' UserSystemInformation
        '--------------------------------------------------------------------------------   
        bi.AppendLine("System")
        bi.AppendLine("--------------------------------------------------")

        bi.Append("Computer Name : ")
        bi.Append(System.Windows.Forms.SystemInformation.ComputerName)
        bi.AppendLine()
        bi.Append("User Name : ")
        ' No AppendLine follows, so a caller joining this text to other text has to add its own
        ' line break.
        bi.Append(System.Windows.Forms.SystemInformation.UserName)

        Return bi.ToString

    End Function

    ''' <summary>
    ''' Get information about the application on the system
    ''' </summary>
    ''' <param name="sApplication">The filetype extension / sample: html | ofdpdf | ofdexls</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function GetSystemInformationApplicationInfo(ByVal sApplication As String) As String
        ' sPdf holds the path cut out of the open command for whatever extension is passed.
        Dim sPdf As String
        Dim sReturn As String

        Try
            ' A command such as "C:\Apps\app.exe" "%1" splits on double quotes into an empty first
            ' part, the path, a separator and "%1", so index 1 is the path. A command with no
            ' quotes has only index 0, so index 1 throws and the outer Catch takes over.
            sPdf = ReadApplication(sApplication).Split(CType(Chr(34), Char))(1)
            sReturn = Files.GetFileName(sPdf) & " " & Files.GetFileVersion(sPdf)

            ' When index 1 is a placeholder, as in C:\Apps\app.exe "%1" where index 1 is "%1", the
            ' path is taken instead as the text before the first space. If that also throws, the
            ' whole command is used as the path.
            If sPdf.IndexOf("%") > -1 Then
                Try
                    sPdf = ReadApplication(sApplication).Split(CType(" ", Char))(0)
                    sReturn = Files.GetFileName(sPdf) & " " & Files.GetFileVersion(sPdf)
                Catch
                    sReturn = Files.GetFileName(ReadApplication(sApplication)) & " " & Files.GetFileVersion(ReadApplication(sApplication))
                End Try
            End If
        Catch
            ' For an unquoted command, index 0 of the split is the whole string and is used as the
            ' path. If the file name or version call still throws, the whole ReadApplication
            ' result is tried once more, and only then is an empty string returned.
            Try
                sPdf = ReadApplication(sApplication).Split(CType(Chr(34), Char))(0)
                sReturn = Files.GetFileName(sPdf) & " " & Files.GetFileVersion(sPdf)
            Catch
                Try
                    sReturn = Files.GetFileName(ReadApplication(sApplication)) & " " & Files.GetFileVersion(ReadApplication(sApplication))
                Catch
                    sReturn = ""
                End Try
            End Try
        End Try
        ' ReadApplication is called again in several fallbacks, so one lookup can run the registry
        ' search up to three times.
        Return sReturn
    End Function

    ''' <summary>
    ''' Turns DllTyp's result into a bitness label that ends with a space, or into an empty string.
    ''' On a 64-bit system every known type is labelled, NetAny as "(32/64-Bit) ". On a 32-bit
    ''' system, Win32, Net32 and NetAny print nothing, so only 16-bit and 64-bit files stand out.
    ''' Unkown always gives an empty label.
    ''' </summary>
    Private Shared Function Is64BitDll(ByVal sFile As String) As String
        Dim sOut As String

        If Functions.Is64BitOperationSystem() = True Then
            ' DllTyp is an instance method, so a new instance is created only to call it; each
            ' call opens the file again through PEReader.
            Dim fc As Functions5 = New Functions5
            Select Case fc.DllTyp(sFile)
                Case DllFileType.Win16
                    sOut = "(16-Bit) "
                Case DllFileType.Win32
                    sOut = "(32-Bit) "
                Case DllFileType.Win64
                    sOut = "(64-Bit) "
                Case DllFileType.DOS
                    sOut = "(16-Bit) "
                Case DllFileType.Net32
                    sOut = "(32-Bit) "
                Case DllFileType.Net64
                    sOut = "(64-Bit) "
                Case DllFileType.NetAny
                    sOut = "(32/64-Bit) "
                Case Else
                    sOut = ""
            End Select
            Return sOut

        End If

        If Functions.Is64BitOperationSystem() = False Then
            Dim fc As Functions5 = New Functions5
            Select Case fc.DllTyp(sFile)
                Case DllFileType.Win16
                    sOut = "(16-Bit) "
                Case DllFileType.Win32
                    sOut = ""
                Case DllFileType.Win64
                    sOut = "(64-Bit) "
                Case DllFileType.DOS
                    sOut = "(16-Bit) "
                Case DllFileType.Net32
                    sOut = ""
                Case DllFileType.Net64
                    sOut = "(64-Bit) "
                Case DllFileType.NetAny
                    sOut = ""
                Case Else
                    sOut = ""
            End Select
            Return sOut

        End If

        Return ""

    End Function


#Region "Application / Associations"

    ''' <summary>
    ''' Returns the open command registered for a file extension. With nApplicationNumber at its
    ''' default of -1, it tries the UserChoice ProgId, the OpenWithProgids list and the first
    ''' OpenWithList entry, keeping any result in sBug. It then reads the extension's class
    ''' association and returns that command only when it contains sBug. Any other number selects a
    ''' handler by position from OpenWithProgids. A missing registry value surfaces as an exception
    ''' from ToString on Nothing, and each Catch moves on to the next source.
    ''' </summary>
    Public Shared Function ReadApplication(ByVal sExtention As String, Optional ByVal nApplicationNumber As Integer = -1) As String

        Dim sPath32 As String
        Dim sPath As String = ""
        ' sBug carries the command found by the per-user search into the class-association stage
        ' and the final comparison. It stays empty when that search finds nothing or is skipped.
        Dim sBug As String = ""

        If nApplicationNumber = -1 Then

            Try
                sPath32 = ""
                Try

                    ' Registry.GetValue returns Nothing for a missing key or value, so ToString
                    ' throws. The Catch below then empties sPath and the OpenWithProgids search
                    ' runs next.
                    sPath32 = Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\UserChoice", "ProgId", Nothing).ToString

                    Try
                        ' The ProgId's command is looked up first under the per-user Classes key
                        ' and, if that throws, under HKEY_CLASSES_ROOT.
                        sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & sPath32 & "\shell\Open\command", "", Nothing).ToString

                    Catch
                        sPath = Registry.GetValue("HKEY_CLASSES_ROOT\" & sPath32 & "\shell\Open\command", "", Nothing).ToString
                    End Try

                    ' A non-empty command from the user's explicit choice is returned at once,
                    ' skipping every later source.
                    If sPath IsNot Nothing AndAlso sPath <> "" Then
                        Return sPath
                    End If

                Catch
                    sPath = ""
                End Try

                Try

                    If sPath = "" Then

                        ' Each value name under OpenWithProgids is a ProgId, and the first one
                        ' with a non-empty open command is returned. A missing key makes
                        ' OpenSubKey return Nothing, and GetValueNames then throws into the Catch.
                        Dim arrValueNames() As String = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithProgids", False).GetValueNames()
                        For Each sProg As String In arrValueNames
                            Try
                                sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & sProg & "\shell\Open\command", "", Nothing).ToString
                            Catch
                                sPath = Registry.GetValue("HKEY_CLASSES_ROOT\" & sProg & "\shell\Open\command", "", Nothing).ToString
                            End Try
                            If sPath <> "" Then
                                Return sPath
                            End If
                        Next
                    End If
                Catch
                    sPath = ""
                End Try

                Try

                    sPath32 = Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithList", "MRUList", Nothing).ToString
                    ' The result is discarded. The call throws on an empty MRUList, which sends
                    ' control to the Catch and leaves sPath empty.
                    sPath32.Substring(0, 1)
                    ' The first character of MRUList names the value holding the most recently
                    ' used application; with MRUList "ca", value "c" is read.
                    sPath32 = Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithList", sPath32.Substring(0, 1), Nothing).ToString

                    Try
                        ' A hit under the per-user Applications key is returned at once. Otherwise
                        ' the machine-wide Applications key and then App Paths are tried, and
                        ' their result is not returned here but passes to the class stage as sBug.
                        sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\Applications\" & sPath32 & "\shell\Open\command", "", Nothing).ToString
                        Return sPath
                    Catch
                    End Try

                    Try
                        sPath = Registry.GetValue("HKEY_CLASSES_ROOT\Applications\" & sPath32 & "\shell\Open\command", "", Nothing).ToString
                    Catch
                        Try
                            sPath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & sPath32, "", Nothing).ToString
                        Catch
                            sPath = ""
                        End Try
                    End Try
                Catch
                    sPath = ""
                End Try

            Catch
                sPath = ""
            End Try

        End If

        ' Whatever the per-user search left in sPath, empty or a command, becomes the reference
        ' for the rest of the method.
        sBug = sPath

        Try
            ' The extension's default value is read as a class name. When it is empty, the
            ' PersistentHandler default is used instead as the class for the command lookup.
            sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & sExtention, "", Nothing).ToString

            If sPath = "" Then
                Try
                    sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & sExtention & "\PersistentHandler", "", Nothing).ToString
                Catch
                    sPath = ""
                End Try
            End If

            ' A missing class or command makes this read throw, which sends the whole stage to the
            ' HKEY_CLASSES_ROOT version of the same steps in the Catch.
            sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & sPath & "\shell\Open\command", "", Nothing).ToString

            Dim handlerblock As Microsoft.Win32.RegistryKey
            ' handlerblock only shows whether the extension has an OpenWithProgids key under
            ' HKEY_CLASSES_ROOT; it gates the handler enumeration below.
            handlerblock = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False)

            If nApplicationNumber = -1 AndAlso sPath <> "" Then

                ' String.IndexOf with an empty string returns 0, so an empty sBug always lets the
                ' class command through. Otherwise the class command wins only if it contains
                ' sBug. A class command "C:\Apps\app.exe /x" containing sBug "app.exe" is
                ' returned; a command without it gives sBug.
                If sPath.IndexOf(sBug) > -1 Then

                    Return sPath

                Else


                    If sBug <> "" Then

                        Return sBug

                    Else

                        Return sPath
                    End If

                End If

            Else

                ' Reached when a handler number was requested, or when the class command came back
                ' empty; enumeration runs if sPath is empty or the OpenWithProgids key exists.
                If sPath = "" Or handlerblock IsNot Nothing Then

                    Dim nKey As Integer = 0

                    Try

                        Dim arrValueNames() As String = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False).GetValueNames()

                        For Each valuename As String In arrValueNames

                            nKey += 1

                            'ID comes by counter, not by name
                            sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & valuename & "\shell\Open\command", "", Nothing).ToString

                            ' Commands containing ".dll" are never returned but still advance
                            ' nKey. With nApplicationNumber 2 and handlers A (dll), B and C, the
                            ' counter reaches 2 at B, so B's command is returned. If B also named
                            ' a dll, C at count 3 would be returned.
                            If sPath.ToLower.IndexOf(".dll") < 0 Then
                                If nKey >= nApplicationNumber Then

                                    Return sPath
                                End If
                            End If
                        Next

                    Catch

                    End Try

                    Try

                        ' If the enumeration returned nothing, the last command read is used as a
                        ' class name for one more open-command lookup. Empty input, an empty
                        ' result or a thrown lookup returns an empty string.
                        If sPath = "" Then
                            Return ""
                        Else

                            sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & sPath & "\shell\Open\command", "", Nothing).ToString

                            If sPath = "" Then
                                Return ""
                            End If
                        End If

                    Catch
                        Return ""
                    End Try

                End If

            End If

        Catch ex As Exception

            ' This stage runs when any unguarded per-user class read above threw; it repeats the
            ' same steps against HKEY_CLASSES_ROOT.
            Try

                Dim handlerblock As Object

                Try
                    ' Unlike the per-user stage, the class-name read is guarded here, so a missing
                    ' extension key gives an empty name and moves on to the PersistentHandler.
                    sPath = Registry.GetValue("HKEY_CLASSES_ROOT\" & sExtention, "", Nothing).ToString
                Catch
                    sPath = ""
                End Try

                If sPath = "" Then
                    Try
                        sPath = Registry.GetValue("HKEY_CLASSES_ROOT\" & sExtention & "\PersistentHandler", "", Nothing).ToString
                    Catch
                        sPath = ""
                    End Try
                End If

                ' This command read has no guard; if it throws, the outer Catch resolves the
                ' OpenWithList value "a" through App Paths.
                sPath = Registry.GetValue("HKEY_CLASSES_ROOT\" & sPath & "\shell\Open\command", "", Nothing).ToString

                handlerblock = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False)

                If nApplicationNumber = -1 AndAlso sPath <> "" Then

                    ' The same preference rule as in the per-user stage applies: the class command
                    ' is returned when it contains sBug or when sBug is empty.
                    If sPath.IndexOf(sBug) > -1 Then

                        Return sPath

                    Else
                        If sBug <> "" Then

                            Return sBug

                        Else

                            Return sPath


                        End If

                    End If

                Else

                    If sPath = "" Or handlerblock IsNot Nothing Then

                        Dim nKey As Integer = 0

                        Try

                            Dim arrValueNames() As String = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False).GetValueNames()

                            For Each valuename As String In arrValueNames

                                nKey += 1

                                'ID comes by counter, not by name
                                sPath = Registry.GetValue("HKEY_CLASSES_ROOT\" & valuename & "\shell\Open\command", "", Nothing).ToString

                                ' Counting and .dll skipping work as in the per-user stage, but
                                ' the commands are read from HKEY_CLASSES_ROOT.
                                If sPath.ToLower.IndexOf(".dll") < 0 Then

                                    If nKey >= nApplicationNumber Then

                                        Return sPath
                                    End If
                                End If
                            Next

                        Catch

                        End Try

                        Try

                            If sPath = "" Then
                                Return ""
                            Else

                                sPath = Registry.GetValue("HKEY_CLASSES_ROOT\" & sPath & "\shell\Open\command", "", Nothing).ToString

                                If sPath = "" Then
                                    Return ""

                                End If
                            End If
                        Catch

                            Try
                                ' The value named "a" in OpenWithList is taken as an application
                                ' name and looked up under App Paths, whose default value becomes
                                ' sPath. A failure at either step returns an empty string.
                                sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithList", "a", Nothing).ToString
                                sPath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & sPath, "", Nothing).ToString
                            Catch
                                Return ""
                            End Try

                        End Try

                    End If

                End If

            Catch

                Try
                    ' Reached when the HKEY_CLASSES_ROOT stage threw outside its guarded reads.
                    ' The same OpenWithList to App Paths lookup supplies sPath, or an empty string
                    ' is returned.
                    sPath = Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithList", "a", Nothing).ToString
                    sPath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & sPath, "", Nothing).ToString
                Catch
                    Return ""
                End Try

            End Try

        End Try


        ' Every path that did not return earlier ends here. sPath is kept when it contains sBug or
        ' when sBug is empty; otherwise sBug is returned. Both empty gives an empty string.
        If sPath.IndexOf(sBug) > -1 Then
            Return sPath
        ElseIf sBug <> "" Then
            Return sBug
        Else
            Return sPath
        End If

    End Function


#End Region

End Class
