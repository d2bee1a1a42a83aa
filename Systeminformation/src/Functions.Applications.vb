Option Explicit On
Option Strict On

Imports Microsoft.Win32
Imports System.Drawing
Imports System.CodeDom.Compiler
Imports System.Security.Cryptography
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Partial Friend Class Functions

#Region " Screen to Bitmap "

	''' <summary>
	''' Converts screen dump to bitmap.
	''' </summary>
	''' <param name="oForm">Form to make screen dump on.</param>
	''' <param name="oGrid">Optional DataGridView control.</param>
	''' <param name="sFile">Optional location of file.</param>
	''' <param name="oFormat">Optional image format (default is Bitmap)</param>
	''' <returns>Bitmaped control view or nothing if error.</returns>
	''' <remarks>
	''' 29.09.2008 - Corrected bug with full screen shot.
	'''</remarks>
	Public Shared Function ScreenShot(ByVal oForm As System.Windows.Forms.Form, ByVal oGrid As System.Windows.Forms.DataGridView, Optional ByVal sFile As String = "", Optional ByVal oFormat As System.Drawing.Imaging.ImageFormat = Nothing) As System.Drawing.Bitmap

		' The bitmap has the grid's size, but the copy starts at the form's left edge plus the
		' grid's Left, and at the top of the client area below the caption. The grid's Top is
		' added as well. Example: a form at 100,50 with grid Left 10 and Top 0, a 2x2 3D border and a 22 caption
		' gives the source point 112,74.
		Dim oBmp As New System.Drawing.Bitmap(oGrid.Width, oGrid.Height)
		Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(oBmp)
        g.CopyFromScreen(oForm.Left + oGrid.Left + Windows.Forms.SystemInformation.Border3DSize.Width, oForm.Top + oGrid.Top + Windows.Forms.SystemInformation.Border3DSize.Height + Windows.Forms.SystemInformation.CaptionHeight, 0, 0, oBmp.Size)

		' The Graphics is released before saving. The returned bitmap belongs to the caller.
		g.Dispose()
		If (sFile.Trim.Length > 0) Then
			' Without a format the file is written as BMP, whatever its extension.
			If (oFormat Is Nothing) Then oFormat = System.Drawing.Imaging.ImageFormat.Bmp
			oBmp.Save(sFile, oFormat)
		End If
		Return oBmp

	End Function

#End Region

#Region "Open Applications"

	''' <summary>
	''' Opens file in windows startup application.
	''' </summary>
	''' <param name="sFile">File to open.</param>
	''' <returns>True if operation was successful.</returns>
	<Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.LinkDemand, Flags:=Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
	Public Shared Function OpenApplication(ByVal sFile As String) As Boolean

		Dim sPath As String = sFile
		' Any exception in this first attempt, including one from splitting the command, moves on
		' to the second attempt.
		Try

			' Open with normal location
			Using p As Process = New Process
				' A command starting with a quote is split at the closing quote. For example,
				' "c:\p\r.exe" "d:\a.txt" gives FileName c:\p\r.exe and Arguments "d:\a.txt" with
				' a leading space. A program file comes back unchanged and is started as it is; any
				' other unquoted command is split at its first space.
				sFile = Functions.CreateOpenString(sFile)
				If (sFile.StartsWith(Chr(34))) Then
					sFile = sFile.Substring(1)
					p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(Chr(34)))
					p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(Chr(34)) + 1)
				ElseIf sFile = sPath Then
					p.StartInfo.FileName = sFile
				Else
					p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(" "))
					p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(" ") + 1)
				End If
				p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
				p.Start()
			End Using

		Catch
			' Open with bounds to application
			Try
				Using p As Process = New Process
					' The second attempt asks for application number 1, the second registered
					' program.
					sFile = Functions.CreateOpenString(sPath, 1)
					If (sFile.StartsWith(Chr(34))) Then
						sFile = sFile.Substring(1)
						p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(Chr(34)))
						p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(Chr(34)) + 1)
					Else
						p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(" "))
						p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(" ") + 1)
					End If

					p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
					p.Start()
				End Using
			Catch
				' False is returned only after both attempts have thrown.
				Return False
			End Try
		End Try

		Return True

	End Function

	''' <summary>
	''' Opens file in windows startup application in given window.
	''' </summary>
	''' <param name="sFile">File to open.</param>
	''' <param name="oWinStyle">Window style.</param>
	''' <returns>True if operation was successful.</returns>
	<Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.LinkDemand, Flags:=Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
	Public Shared Function OpenApplication(ByVal sFile As String, ByVal oWinStyle As System.Diagnostics.ProcessWindowStyle) As Boolean

		Dim sPath As String = sFile
		Try

			' Open with normal location
			Using p As Process = New Process
				sFile = Functions.CreateOpenString(sFile)
				If (sFile.StartsWith(Chr(34))) Then
					sFile = sFile.Substring(1)
					p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(Chr(34)))
					p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(Chr(34)) + 1)
				ElseIf sFile = sPath Then
					p.StartInfo.FileName = sFile
				Else
					p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(" "))
					p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(" ") + 1)
				End If
				' The caller's window style is used in both attempts.
				p.StartInfo.WindowStyle = oWinStyle
				p.Start()
			End Using


		Catch
			' Open with bounds to application
			Try
				Using p As Process = New Process
					sFile = Functions.CreateOpenString(sPath, 1)
					If (sFile.StartsWith(Chr(34))) Then
						sFile = sFile.Substring(1)
						p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(Chr(34)))
						p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(Chr(34)) + 1)
					Else
						p.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(" "))
						p.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(" ") + 1)
					End If
					p.StartInfo.WindowStyle = oWinStyle
					p.Start()
				End Using
			Catch
				Return False
			End Try

		End Try

		Return True

	End Function

	''' <summary>
	''' Creates command for opening specific file in windows 
	''' </summary>
	''' <param name="sPath">Path to the file.</param>
	''' <param name="nApplicationNumber">Application number to make link to or select application type.</param>
	''' <returns>Command for opening file with attached application.</returns>
	''' <remarks> 
	''' 28.04.2008 - Added support for opening file not attached to application, enhanced search for closes extension.
	''' 28.04.2008 - Added support for long application name in quotes.
	''' 24.05.2008 - Added callback string. Bug fix for two paths on one line.
	''' 10.08.2008 - Added support for exe, com and bat files.
	''' </remarks>
	Public Shared Function CreateOpenString(ByVal sPath As String, Optional ByVal nApplicationNumber As Integer = -1) As String

		' Programs and batch files run themselves, so their path is returned unchanged as the
		' command.
		Dim e As String = Files.GetFileExtension(sPath).ToLower
		Dim sResult As String
		If (e.ToLower = ".exe") Or (e.ToLower = ".com") Or (e.ToLower = ".bat") Then
			Return sPath
		End If

		' Only the registry command is lowered. The path is inserted afterwards and keeps its
		' case.
		sResult = Functions.ReadApplication(e, nApplicationNumber).ToLower
		' Quoted placeholders are tried first so the path takes the quotes already there. Bare
		' ones get the path wrapped in quotes with a space on each side. The tests are greater
		' than zero, so a placeholder at position 0 is not matched. Example: "c:\r\r.exe" "%1"
		' with d:\a b.pdf gives "c:\r\r.exe" "d:\a b.pdf".
		If sResult.IndexOf("""%1""") > 0 Then
			sResult = sResult.Replace("%1", sPath)
		ElseIf sResult.IndexOf("""%*""") > 0 Then
			sResult = sResult.Replace("%*", sPath)
		ElseIf sResult.IndexOf("%1") > 0 Then
			sResult = sResult.Replace("%1", " """ + sPath + """ ")
		ElseIf sResult.IndexOf("%*") > 0 Then
			sResult = sResult.Replace("%*", " """ + sPath + """ ")
		ElseIf sResult.IndexOf("""/dde""") > 0 Then
			sResult = sResult.Replace("/dde", sPath)
		ElseIf sResult.IndexOf("/dde") > 0 Then
			sResult = sResult.Replace("/dde", " """ + sPath + """ ")
		Else
			' With no placeholder the quoted path is appended. For example, c:\r.exe becomes
			' c:\r.exe "d:\a.txt" followed by a trailing space.
			sResult = sResult + " """ + sPath + """ "
		End If

		' A %* left over after %1 was replaced is dropped, so "x.exe" "%1" %* ends as "x.exe"
		' "path".
		If (sResult.IndexOf("%*") > 0) Then sResult = sResult.Replace("%*", "").Trim
		Return sResult

	End Function

	''' <summary>
	''' Creates command for opening specific file in windows 
	''' </summary>
	''' <param name="sPath">Path to the file.</param>
	''' <returns>Commands for opening file with attached application.</returns>
	''' <remarks> 
	''' 24.05.2008 - Created function.
	''' </remarks>
	Public Shared Function CreateOpenStringList(ByVal sPath As String) As String()

		' Stays Nothing when no program qualifies, so callers get Nothing rather than an empty
		' array.
		Dim af() As String = Nothing
		Dim s As String
		Dim sExt As String = Files.GetFileExtension(sPath)

		Dim nCount As Integer = Functions.GetNumberOfApplication(sExt)

		Dim fl As New Generic.Dictionary(Of String, String)

		Dim j As Integer = 0

		' The loop runs to nCount inclusive, one index past the counted entries.
		For i As Integer = 0 To nCount

			' Stripping placeholders and quotes leaves the program path. It is used both for the
			' existence check and as the duplicate key.
			s = Functions.ReadApplication(sExt, i)
			s = s.Replace("%1", "")
			s = s.Replace("%*", "")
			s = s.Replace("/dde", "")
			s = s.Replace("""", "")

			If Not String.IsNullOrEmpty(s) Then

				If Files.ExistFile(s) Then
					' A program registered under several ProgIDs is listed once, with the command
					' of its first index.
					If Not fl.ContainsKey(s) Then

						ReDim Preserve af(j)
						af(j) = Functions.CreateOpenString(sPath, i)
						fl.Add(s, s)
						j += 1

					End If


				End If

			End If
		Next

		Return af

	End Function

	''' <summary>
	''' Gets list of applications attached to specific file extension.
	''' </summary>
	''' <param name="sExtention">Extension to use for getting list of application</param>
	''' <returns>List of applications attached to specific file extension.</returns>
	''' <remarks></remarks>
	Public Shared Function GetApplicationList(ByVal sExtention As String) As String()

		' Stays Nothing when no existing program is found.
		Dim af() As String = Nothing
		Dim s As String
		Dim fl As New Generic.Dictionary(Of String, String)

		Dim nCount As Integer = Functions.GetNumberOfApplication(sExtention)
		Dim j As Integer = 0
		For i As Integer = 0 To nCount

			s = Functions.ReadApplication(sExtention, i)
			s = s.Replace("%1", "")
			s = s.Replace("%*", "")
			s = s.Replace("/dde", "")
			s = s.Replace("""", "")

			If Not String.IsNullOrEmpty(s) Then

				If Files.ExistFile(s) Then
					If Not fl.ContainsKey(s) Then

						ReDim Preserve af(j)
						af(j) = s
						fl.Add(s, s)
						j += 1

					End If

				End If
			End If
		Next

		Return af

	End Function

	''' <summary>
	''' Gets number of applications.
	''' </summary>
	''' <param name="sExtention">Extension to check.</param>
	''' <returns>Number of applications or zero if error.</returns>
    Public Shared Function GetNumberOfApplication(ByVal sExtention As String) As Integer

        Dim l1() As String = Nothing
        Dim l2() As String = Nothing

        ' A missing key makes OpenSubKey return Nothing, and the call on it throws. The catch
        ' leaves that list as Nothing, which counts as zero.
        Try
            l1 = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False).GetValueNames()
        Catch
        End Try
        Try
            l2 = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithProgids", False).GetValueNames()
        Catch
        End Try

		' Names present in both lists are counted twice. The list builders remove such duplicates
		' later.
		Dim nCount As Integer = 0
		If Not l1 Is Nothing Then nCount += l1.Length
		If Not l2 Is Nothing Then nCount += l2.Length

		Return nCount

	End Function

	''' <summary>
	''' Opens PDF page, with specific reader(s).
	''' </summary>
	''' <param name="sFile">File to open.</param>
	''' <param name="nPageNumber">Page number to open.</param>
	''' <param name="sReaderName">Reader or part of the path to the reader to find.</param>
	''' <remarks></remarks>
	<Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.LinkDemand, Flags:=Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
	Public Shared Sub OpenPdfPage(ByVal sFile As String, ByVal nPageNumber As Integer, Optional ByVal sReaderName As String = "")

		Dim a() As String = Functions.GetApplicationList(".pdf")
		' The reader name is lowered to match the lowered paths, so matching ignores case.
		If Not String.IsNullOrEmpty(sReaderName) Then sReaderName = sReaderName.ToLower
		If a Is Nothing Then Return
		For Each s As String In a
			' With no reader given, the first listed program whose path holds adobe, sumatra or
			' foxit is used. Other programs are passed over.
			If String.IsNullOrEmpty(sReaderName) Then
				If s.ToLower.IndexOf("adobe") > -1 Then
					Using p As Process = New Process
						p.StartInfo.FileName = s
						' Each reader gets its own argument layout. Foxit takes the file before
						' the page option.
						p.StartInfo.Arguments = " /A page=" & nPageNumber.ToString & " """ & sFile & """"
						p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
						p.Start()
					End Using
					' Only one reader is started. If none matches, nothing happens and no error is
					' raised.
					Exit For
					' sumatra pdf.
				ElseIf s.ToLower.IndexOf("sumatra") > -1 Then
					Using p As Process = New Process
						p.StartInfo.FileName = s
						p.StartInfo.Arguments = " -reuse-instance -page " & nPageNumber.ToString & " """ & sFile & """"
						p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
						p.Start()
					End Using
					Exit For
				ElseIf s.ToLower.IndexOf("foxit") > -1 Then
					Using p As Process = New Process
						p.StartInfo.FileName = s
						p.StartInfo.Arguments = " """ & sFile & """ /A page=" & nPageNumber.ToString
						p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
						p.Start()
					End Using
					Exit For
				End If
			Else
				' Asking for acro still requires adobe in the program path.
				If (sReaderName.IndexOf("adobe") > -1) Or (sReaderName.IndexOf("acro") > -1) Then
					If s.ToLower.IndexOf("adobe") > -1 Then
						Using p As Process = New Process
							p.StartInfo.FileName = s
							p.StartInfo.Arguments = " /A page=" & nPageNumber.ToString & " """ & sFile & """"
							p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
							p.Start()
						End Using
						Exit For
					End If
				ElseIf sReaderName.IndexOf("sumatra") > -1 Then
					If s.ToLower.IndexOf("sumatra") > -1 Then
						Using p As Process = New Process
							p.StartInfo.FileName = s
							p.StartInfo.Arguments = " -reuse-instance -page " & nPageNumber.ToString & " """ & sFile & """"
							p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
							p.Start()
						End Using
						Exit For
					End If
				ElseIf (sReaderName.IndexOf("foxit") > -1) Then
					If s.ToLower.IndexOf("foxit") > -1 Then
						Using p As Process = New Process
							p.StartInfo.FileName = s
							p.StartInfo.Arguments = " """ & sFile & """ /A page=" & nPageNumber.ToString
							p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
							p.Start()
						End Using
						Exit For
					End If
				End If
			End If

		Next

	End Sub

	''' <summary>
	''' Opens PDF page, with specific reader(s).
	''' </summary>
	''' <param name="sFile">File to open.</param>
	''' <param name="sSearch">String to search for.</param>
	''' <param name="sReaderName">Reader or part of the path to the reader to find.</param>
	''' <remarks></remarks>
	<Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.LinkDemand, Flags:=Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
	Public Shared Sub OpenPdfPage(ByVal sFile As String, ByVal sSearch As String, Optional ByVal sReaderName As String = "")

		Dim a() As String = Functions.GetApplicationList(".pdf")
		If Not String.IsNullOrEmpty(sReaderName) Then sReaderName = sReaderName.ToLower
		If a Is Nothing Then Return
		For Each s As String In a
			If Not String.IsNullOrEmpty(sReaderName) Then
				' Any reader whose path contains the given name receives the same /A search
				' arguments.
				If s.ToLower.IndexOf(sReaderName) > -1 Then
					Using p As Process = New Process
						p.StartInfo.FileName = s
						p.StartInfo.Arguments = " /A search=""" & sSearch & """ """ & sFile & """"
						p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
						p.Start()
					End Using
					Exit For
				End If
			Else
				' Without a name, only a path containing adobe or acro is used.
				If (s.ToLower.IndexOf("adobe") > -1) Or (s.ToLower.IndexOf("acro") > -1) Then
					Using p As Process = New Process
						p.StartInfo.FileName = s
						p.StartInfo.Arguments = " /A search=""" & sSearch & """ """ & sFile & """"
						p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
						p.Start()
					End Using
					Exit For
				End If
			End If

		Next

	End Sub

	''' <summary>
	''' Gets application icon.
	''' </summary>
	''' <param name="sExtention">Extension to check.</param>
	''' <param name="nApplicationNumber">Application extension to read.</param>
	''' <returns>Icon.</returns>
	''' <remarks>28.05.2008 - Icon not always in first element of array.</remarks>
	Public Shared Function GetApplicationIcon(ByVal sExtention As String, Optional ByVal nApplicationNumber As Integer = 1) As Icon

		' A quoted command gives the text between the first two quotes, an unquoted one the text
		' up to its first space. The default number 1 means the second registered
		' program.
		Dim sCommand As String = Functions.ReadApplication(sExtention, nApplicationNumber).Trim
		If String.IsNullOrEmpty(sCommand) Then Return Nothing
		If sCommand.IndexOf(Chr(34)) < 0 Then Return Icon.ExtractAssociatedIcon(sCommand.Split(" "c)(0))
		Return Icon.ExtractAssociatedIcon(sCommand.Split(Chr(34))(1))

	End Function

	''' <summary>
	''' Reads script based on extension.
	''' </summary>
	''' <param name="sExtention">Extension to check.</param>
	''' <returns>Slash made script</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function ReadApplicationExtention(ByVal sExtention As String) As String

		' -1 asks for the default open command.
		Return Functions.ReadApplication(sExtention, -1)

	End Function

	''' <summary>
	''' Reads version of the windows.
	''' </summary>
	''' <returns>Version number or empty string no access.</returns>
	''' <remarks></remarks>
	Private Shared Function GetWindowsVersion() As String

		Try
			' A missing key or failed access yields an empty string.
			Return Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion", False).GetValue("CurrentVersion", "").ToString
		Catch
		End Try

		Return ""

	End Function

	''' <summary>
	''' Reads script based on extension.
	''' </summary>
	''' <param name="sExtention">Extension to check.</param>
	''' <param name="nApplicationNumber">Application extension to read.</param>
	''' <returns>Slash made script</returns>
	''' <remarks>
	''' 21.06.2008
	''' 20.06.2008 - Number of application support for custom defined extensions.
	''' 28.05.2008 - Icon not always in first element of array.
	'''</remarks>
	Private Overloads Shared Function ReadApplication(ByVal sExtention As String, Optional ByVal nApplicationNumber As Integer = -1) As String

		Dim so As String
		Dim st As String
		Try

			' get main extension command.
            so = Registry.GetValue("HKEY_CLASSES_ROOT\" & sExtention, "", Nothing).ToString
			' A missing extension key makes the ToString above throw, which ends in the outer
			' catch with an empty string.
			If String.IsNullOrEmpty(so) Then Return ""

			st = Registry.GetValue(String.Concat("HKEY_CLASSES_ROOT\", so, "\shell\Open\", "command"), "", Nothing).ToString

			' Only whether this key exists matters. When it is absent and a default command
			' exists, every application number returns that default command.
			Dim s As Object = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False)
			If Not s Is Nothing Then DirectCast(s, RegistryKey).Close()

			' Try to get default command
			If (nApplicationNumber = -1) AndAlso (Not String.IsNullOrEmpty(st)) Then Return st

			' Read number of application
			If (String.IsNullOrEmpty(st)) Or (Not s Is Nothing) Then
				' One index runs over the machine-wide list and then the per-user list. This is
				' the same order GetNumberOfApplication counts them in, so numbers 0 to count-1
				' address the same entries in both places.
				Dim nCount As Integer = 0
				Try
					Using oProgIds As RegistryKey = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False)
					For Each sk As String In oProgIds.GetValueNames()

                        st = CStr(Registry.GetValue(String.Concat("HKEY_CLASSES_ROOT\", sk, "\shell\Open\", "command"), "", Nothing))

						' Commands naming a DLL are never returned, but the index still moves past
						' them. A number that lands on one finds no match in this loop.
						If (Not st Is Nothing) AndAlso (st.ToLower.IndexOf(".dll") < 0) AndAlso (nCount = nApplicationNumber) Then
							Return st
						End If
						nCount += 1
					Next
					End Using

					' A missing per-user key throws here and ends the search.
					Using oProgIds As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithProgids", False)
					For Each sk As String In oProgIds.GetValueNames()

                        st = CStr(Registry.GetValue(String.Concat("HKEY_CLASSES_ROOT\", sk, "\shell\Open\", "command"), "", Nothing))

                        If (Not st Is Nothing) AndAlso (st.ToLower.IndexOf(".dll") < 0) AndAlso (nCount = nApplicationNumber) Then
							Return st
						End If
						nCount += 1
					Next
					End Using
				Catch
				End Try

				Try
                    If String.IsNullOrEmpty(st) Then Return ""
                    st = Registry.GetValue(String.Concat("HKEY_CLASSES_ROOT\", st, "\shell\Open\", "command"), "", Nothing).ToString
                    If (String.IsNullOrEmpty(st)) Then Return ""
				Catch
					Return ""
				End Try

            End If

		Catch
			Return ""
		End Try
		Return st

    End Function


#End Region

#Region "Using Compiler"

	''' <summary>
	''' Compiler type.
	''' </summary>
    Public Enum eCompilerType
        VisualBasic
        CSharp
    End Enum

	''' <summary>
	''' Test the code compilation 
	''' </summary>
	''' <param name="sCode">Code to compile.</param>
	''' <param name="tCompilerType">Type of compiler to use.</param>
	''' <param name="asReferences">References to use.</param>
	''' <returns>Code info as string</returns>
	''' <remarks>
	''' 14.12.2012 
	''' </remarks>
	<Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.LinkDemand, Flags:=Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
	Public Shared Function CodeGenerationTestCode(ByVal sCode As String, ByVal tCompilerType As Functions.eCompilerType, Optional ByVal asReferences() As String = Nothing) As String

        Dim results As CompilerResults = Nothing
        Dim provider As CodeDomProvider = Nothing
        Dim compilerParameters As CompilerParameters

        ' Build the parameters for source compilation.
        Try

            ' Any other value leaves provider as Nothing, so compiling throws and the inner catch
            ' returns.
            Select Case tCompilerType
                Case Functions.eCompilerType.VisualBasic
                    provider = New Microsoft.VisualBasic.VBCodeProvider()
                Case Functions.eCompilerType.CSharp
                    provider = New Microsoft.CSharp.CSharpCodeProvider()
            End Select

            Try

                compilerParameters = New CompilerParameters()

                ' Add an assembly reference.
                compilerParameters.GenerateInMemory = True
                ' At this warning level, warnings also go into results.Errors. Code that only
                ' warns still yields a message list here.
                compilerParameters.TreatWarningsAsErrors = False
                compilerParameters.WarningLevel = 4

				' Without references, every loaded assembly with a file on disk is referenced.
				' Assemblies loaded from bytes have an empty Location and are left out.
				If asReferences Is Nothing Then
					Dim afs As New List(Of String)
					For Each a As System.Reflection.Assembly In System.AppDomain.CurrentDomain.GetAssemblies()
						If Not String.IsNullOrEmpty(a.Location) Then
							If System.IO.File.Exists(a.Location) Then afs.Add(a.Location)
						End If
					Next
					compilerParameters.ReferencedAssemblies.AddRange(afs.ToArray)
				Else
					compilerParameters.ReferencedAssemblies.AddRange(asReferences)
				End If

                ' Compile the source file.
                results = provider.CompileAssemblyFromSource(compilerParameters, sCode)

            Catch
                ' Any exception while setting up or compiling also returns an empty string, which
                ' is the same value as a clean compile.
                Return ""
            End Try

        Catch
            If Not provider Is Nothing Then provider.Dispose()
        End Try

        If results.Errors.Count = 0 Then Return ""

        ' Create error string
        Dim s As String = ""
        For Each er As CompilerError In results.Errors
            ' Each error becomes one line, for example: Line number 3, Error Number: CS1002, ';
            ' expected;
            s &= "Line number " & er.Line & ", Error Number: " & er.ErrorNumber & ", '" & er.ErrorText & ";" & Environment.NewLine
        Next

        Return s

    End Function

    ''' <summary>
    ''' Start to compiler code with setted compiler.
    ''' </summary>
    ''' <param name="sCode">Code to compile.</param>
    ''' <param name="tCompilerType">Type of compiler.</param>
    ''' <param name="asReferences">Array of references.</param>
    ''' <returns>Assembly or null if error.</returns>
    ''' <remarks></remarks>
	<Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.LinkDemand, Flags:=Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
	Public Shared Function CodeGeneration(ByVal sCode As String, ByVal tCompilerType As Functions.eCompilerType, Optional ByVal asReferences() As String = Nothing) As System.Reflection.Assembly

        Dim results As CompilerResults = Nothing
        Dim provider As CodeDomProvider = Nothing
        Dim compilerParameters As CompilerParameters

        ' Build the parameters for source compilation.
        Try

            Select Case tCompilerType
                Case Functions.eCompilerType.VisualBasic
                    provider = New Microsoft.VisualBasic.VBCodeProvider()
                Case Functions.eCompilerType.CSharp
                    provider = New Microsoft.CSharp.CSharpCodeProvider()
            End Select

            Try

                compilerParameters = New CompilerParameters()

                ' Add an assembly reference.
                compilerParameters.GenerateInMemory = True
                compilerParameters.TreatWarningsAsErrors = False
                compilerParameters.WarningLevel = 4

				If asReferences Is Nothing Then
					Dim afs As New List(Of String)
					For Each a As System.Reflection.Assembly In System.AppDomain.CurrentDomain.GetAssemblies()
						If Not String.IsNullOrEmpty(a.Location) Then
							If System.IO.File.Exists(a.Location) Then afs.Add(a.Location)
						End If
					Next
					compilerParameters.ReferencedAssemblies.AddRange(afs.ToArray)
				Else
					compilerParameters.ReferencedAssemblies.AddRange(asReferences)
				End If

                ' Compile the source file.
                results = provider.CompileAssemblyFromSource(compilerParameters, sCode)

            Catch
                Return Nothing
            End Try

        Catch
            If Not provider Is Nothing Then provider.Dispose()
        End Try

        ' Any entry in Errors that is not a warning returns Nothing.
        If Not results.Errors.HasErrors Then
            Return results.CompiledAssembly
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Create compiled class instance.
    ''' </summary>
    ''' <param name="sClassName">Class to return name.</param>
    ''' <param name="oAssembly">Assembly object.</param>
    ''' <returns>Instance of the class object.</returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function CodeGenerationCreateClassInstance(ByVal sClassName As String, ByVal oAssembly As System.Reflection.Assembly) As Object

        Try

            ' Needs the full type name and a public parameterless constructor. An unknown type
            ' name gives Nothing.
            Return oAssembly.CreateInstance(sClassName)

        Catch
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Calls script function.
    ''' </summary>
    ''' <param name="sClassName">Name of the class to call.</param>
    ''' <param name="sFunctionName">Name of the function to call.</param>
    ''' <param name="asArguments">Arguments to put into the class.</param>
    ''' <param name="oAssembly">Assembly of the existing compiled script. See CodeGeneration function.</param>
    ''' <returns>Value from called function or nothing.</returns>
    ''' <remarks></remarks>
	Public Shared Function CodeGenerationCallFunction(ByVal sClassName As String, ByVal sFunctionName As String, ByVal asArguments() As Object, ByVal oAssembly As Assembly, Optional ByVal oInstance As Object = Nothing) As Object

        If (oAssembly Is Nothing) Then Return Nothing

        Try

            ' Create the type instance.
            Dim p1 As Type = oAssembly.GetType(sClassName)

			' Without a passed instance, a new one is made on each call. State set through another
			' call is seen only if the same instance is passed.
			If oInstance Is Nothing Then oInstance = oAssembly.CreateInstance(sClassName)

			' Only public instance members are found. An unknown type or member, or an exception
			' inside the call, returns Nothing, which cannot be told apart from a Nothing result.
			Return p1.InvokeMember(sFunctionName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.InvokeMethod, Nothing, oInstance, asArguments)

        Catch
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sets script property.
    ''' </summary>
    ''' <param name="sClassName">Name of the class to call.</param>
    ''' <param name="sPropertyName">Name of the property to call.</param>
    ''' <param name="asArguments">Arguments to put into the class.</param>
    ''' <param name="oAssembly">Assembly of the existing compiled script. See CodeGeneration function.</param>
    ''' <returns>Value from called function or nothing.</returns>
    ''' <remarks></remarks>
	Public Shared Function CodeGenerationSetProperty(ByVal sClassName As String, ByVal sPropertyName As String, ByVal asArguments() As Object, ByVal oAssembly As Assembly, Optional ByVal oInstance As Object = Nothing) As Boolean

        If oAssembly Is Nothing Then Return False

        Try

            ' Create the type instance.
            Dim p1 As Type = oAssembly.GetType(sClassName)

			If oInstance Is Nothing Then oInstance = oAssembly.CreateInstance(sClassName)

			' False covers an unknown type, an unknown property and an exception from the setter.
			p1.InvokeMember(sPropertyName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.SetProperty, Nothing, oInstance, asArguments)

            Return True

        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Gets script property.
    ''' </summary>
    ''' <param name="sClassName">Name of the class to call.</param>
    ''' <param name="sPropertyName">Name of the property to call.</param>
    ''' <param name="oAssembly">Assembly of the existing compiled script. See CodeGeneration function.</param>
    ''' <returns>Value from called property or nothing.</returns>
    ''' <remarks></remarks>
	Public Shared Function CodeGeneratrionGetProperty(ByVal sClassName As String, ByVal sPropertyName As String, ByVal oAssembly As Assembly, Optional ByVal oInstance As Object = Nothing) As Object

        If (oAssembly Is Nothing) Then Return Nothing

        Try

            ' Create the type instance.
            Dim p1 As Type = oAssembly.GetType(sClassName)

			If oInstance Is Nothing Then oInstance = oAssembly.CreateInstance(sClassName)

			' A new instance made here returns the property's initial value, not one set earlier.
			Return p1.InvokeMember(sPropertyName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.GetProperty, Nothing, oInstance, Nothing)

        Catch
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Gets script property.
    ''' </summary>
    ''' <param name="sClassName">Name of the class to call.</param>
    ''' <param name="sFunctionName">Name of the function to call.</param>
    ''' <param name="asArguments">Arguments to put into the class.</param>
    ''' <param name="oAssembly">Assembly of the existing compiled script. See CodeGeneration function.</param>
    ''' <returns>Value from called property or nothing.</returns>
    ''' <remarks>Not tested yet.</remarks>
	Public Shared Function CodeGenerationCallStaticFunction(ByVal sClassName As String, ByVal sFunctionName As String, ByVal asArguments() As Object, ByVal oAssembly As Assembly) As Object

        If (oAssembly Is Nothing) Then Return Nothing

        ' Only public static methods are found, and no instance is created.
        Try

            ' Create the type instance.
            Return oAssembly.GetType(sClassName).InvokeMember(sFunctionName, BindingFlags.Static Or BindingFlags.Public Or BindingFlags.InvokeMethod, Nothing, Nothing, asArguments)

        Catch
            Return Nothing
        End Try

    End Function

#End Region

End Class
