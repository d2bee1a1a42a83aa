' Stores and retrieves name=value entries in a text file, either at the top of the file without a
' section or under a "[section]" header. The path is fixed at construction and defaults to the
' product name plus ".ini" in the base directory. WriteIniFile reads the whole file through
' ReadWrite, may prepend a line or append a section, and writes it back. It then rewrites the file
' again, replacing the entry's line or inserting one right after the header located by
' FindKeyInGroup. ReadIniFile streams line by line through ReadWriteLine and compares headers and
' names without regard to case.
Imports Systeminformation.Directorys
Imports System.Windows.Forms
Imports Systeminformation.Files
Imports System.IO

''' --------------------------------------------------------------------------------
''' <remarks>
''' Ini Datei
''' </remarks>
''' --------------------------------------------------------------------------------
Public Class IniFile
    Private sFileNameStore As String

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' IniFile Neuanlegen
    ''' </summary>
    ''' <remarks>
    ''' Pfad ist identisch mit Programmpfad> 
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Sub New()

        sFileNameStore = Path.Combine(GetBaseDirectory, Application.ProductName & ".ini")

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' IniFile Neuanlegen
    ''' </summary>
    ''' <param name="sFileName">Pfad und IniFileName</param>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Sub New(ByVal sFileName As String)

        sFileNameStore = sFileName

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Schreibvorgang
    ''' </summary>
    ''' <param name="sName">Name</param>
    ''' <param name="sText">Text</param>
    ''' <param name="sGroup">optional, wenn nicht angegeben, wird ohne Gruppe geschrieben</param>
    ''' <returns>true, wenn Schreibvorgang erfolgreich oder False, wenn Schreibvorgang fehlschlug</returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function WriteIniFile(ByVal sName As String, ByVal sText As String, Optional ByVal sGroup As String = "") As Boolean
        Dim sReadText As String
        Dim sbyName() As String
        Dim sMoveText As String
        Dim nPos As Integer
        Dim sMoveString As String

        Dim sStartPart As String = ""
        Dim sEndPart As String = ""

        ' Group names are wrapped in brackets here, so every later search looks for the full
        ' header text; for example, "Net" becomes "[Net]".
        If sGroup <> "" Then
            sGroup = "[" & sGroup & "]"
        End If

        Using oReadWrite As New ReadWrite
        With oReadWrite
            sReadText = .ReadFileToString(sFileNameStore)
            ' Splitting on "[" drops the brackets, and the loop puts one back in front of each
            ' piece containing "]", so headers keep their opening bracket when the pieces are
            ' joined again below.
            sbyName = sReadText.Split("["c) 'Text zerlegen, um Collection der Gruppen-Überschriften zu erhalten
            For ni As Integer = 0 To sbyName.Length - 1     'Element in der Collection durchlaufen
                If sbyName(ni).IndexOf("]") > -1 Then       'Wenn Element in der Collection Kennzeichen eines Gruppennamen "]" besitzt
                    sbyName(ni) = "[" & sbyName(ni)         'dann Element in der Collection um oeffnende eckige Klammer ergaenzen
                End If
            Next

            ' Without a group, the entry goes before any section: when the text ahead of the first
            ' "[" has no bracket of its own, a new "name=text" line is put in front of the file.
            If sGroup = "" Then
                If sbyName(0).IndexOf("[") = -1 Then 'Schauen, ob am Anfang der Datei noch kein Eintrag angelegt wurde
                    sStartPart = sName & "=" & sText & Environment.NewLine
                End If
            Else

                ' Ends with sEndPart empty once any piece contains the header. Otherwise the last
                ' pass leaves a new header and entry to append, with a leading line break unless
                ' the file was empty; for example, file "a=1" and group "Net" give NewLine &
                ' "[Net]" & NewLine & "name=text".
                For nIndex As Integer = 0 To sbyName.Length - 1
                    If sbyName(nIndex).IndexOf(sGroup) <> -1 Then 'Schauen, ob der Gruppen-Name bereits eingetragen wurde 
                        sEndPart = ""
                        Exit For 'Schleife verlassen, da die Gruppe bereits gefunden wurde
                    Else
                        If sReadText = "" Then
                            sEndPart = sGroup & Environment.NewLine & sName & "=" & sText 'Anfuegen der Gruppe am Dateiende
                        Else
                            sEndPart = Environment.NewLine & sGroup & Environment.NewLine & sName & "=" & sText 'Anfuegen der Gruppe am Dateiende
                        End If
                    End If

                Next

            End If

            sReadText = ""

            For nCount As Integer = 0 To sbyName.Length - 1
                sReadText += sbyName(nCount)
            Next

            sReadText = sStartPart & sReadText & sEndPart

            ' This first write stores the rebuilt text with any prepended line or appended
            ' section, and the steps below work on this same text.
            .WriteStringToFile(sFileNameStore, sReadText)

            If sGroup <> "" Then
                If sReadText.IndexOf(sGroup) > -1 Then

                    ' The name is searched only among the lines of the group. A match there
                    ' updates that line instead of inserting.
                    Dim nKeyPos As Integer = FindKeyInGroup(sReadText, sName, sGroup)
                    ' With no entry of this name in the section, the new line goes directly after
                    ' the header, so "[Net]\r\nx=1" with name y and text 2 becomes
                    ' "[Net]\r\ny=2\r\nx=1".
                    If nKeyPos < 0 Then
                        nPos = sReadText.IndexOf(sGroup)

                        sMoveString = sReadText.Substring(0, nPos + sGroup.Length) & Environment.NewLine & sName & "=" & sText

                        Try
                            Dim nPos2 As Integer

                            nPos2 = nPos + sGroup.Length

                            ' Everything after the header is taken, including the header's own
                            ' line break, so the rest of the file follows the inserted line
                            ' unchanged.
                            sMoveText = sReadText.Substring(nPos2, sReadText.Length - nPos2)

                            sMoveString += sMoveText

                        Catch

                        End Try

                        .WriteStringToFile(sFileNameStore, sMoveString)

                    Else
                        ' Only the key's line is replaced, from its first character up to its line
                        ' break or the end of the text; for example, "x=1\r\n[B]" with text 5
                        ' becomes "x=5\r\n[B]".
                        Dim nLineEnd As Integer = sReadText.IndexOfAny(New Char() {ControlChars.Cr, ControlChars.Lf}, nKeyPos)
                        If nLineEnd < 0 Then nLineEnd = sReadText.Length

                        sMoveString = sReadText.Substring(0, nKeyPos) & sName & "=" & sText & sReadText.Substring(nLineEnd)

                        .WriteStringToFile(sFileNameStore, sMoveString)
                    End If

                Else
                    If sReadText.ToString <> "" Then
                        .AppendStringToFile(sFileNameStore, Environment.NewLine & sGroup & Environment.NewLine & sName & "=" & sText)
                    Else
                        .WriteStringToFile(sFileNameStore, sGroup & Environment.NewLine & sName & "=" & sText)
                    End If
                End If

            Else

                ' Without a group, the file is rewritten only when the name occurs nowhere in the
                ' text, and this is a plain substring test, so "ab" counts as present inside
                ' "tab=1".
                If sReadText.IndexOf(sName) = -1 Then
                    If sReadText.ToString <> "" Then
                        .WriteStringToFile(sFileNameStore, sName & "=" & sText & Environment.NewLine & sReadText)
                    Else
                        .WriteStringToFile(sFileNameStore, sName & "=" & sText)
                    End If
                Else

                    nPos = sReadText.IndexOf(sName)
                    sMoveString = sReadText.Substring(0, nPos + sName.Length) & Environment.NewLine & sName & "=" & sText

                End If

            End If

        End With
        End Using

        ' True is returned whenever the method completes and is not taken from the write calls.
        Return True

    End Function

    ''' <summary>
    ''' Returns where the line holding sName starts inside the first section headed by sGroup, or
    ''' -1. It scans the lines after the header until one starts with "[" and matches the trimmed
    ''' text before the first "=" without regard to case. For "[A]\r\nx=1", the scan starts at 3,
    ''' skips the empty piece between CR and LF because it has no "=", and returns 4.
    ''' </summary>
    Private Function FindKeyInGroup(ByVal sText As String, ByVal sName As String, ByVal sGroup As String) As Integer
        Dim nLineStart As Integer = sText.IndexOf(sGroup) + sGroup.Length
        Do While nLineStart < sText.Length
            Dim nLineEnd As Integer = sText.IndexOfAny(New Char() {ControlChars.Cr, ControlChars.Lf}, nLineStart)
            If nLineEnd < 0 Then nLineEnd = sText.Length
            Dim sLine As String = sText.Substring(nLineStart, nLineEnd - nLineStart)
            If sLine.Trim.StartsWith("[", StringComparison.Ordinal) Then Exit Do
            Dim nEq As Integer = sLine.IndexOf("=")
            If nEq > -1 AndAlso sLine.Substring(0, nEq).Trim.ToLower = sName.ToLower Then Return nLineStart
            nLineStart = nLineEnd + 1
        Loop
        Return -1
    End Function
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Eine Zeile Lesen
    ''' </summary>
    ''' <param name="sName">Name</param>
    ''' <param name="sGroup">optional, wenn nicht angegeben, wird ohne Gruppe geschrieben</param>
    ''' <returns>Wert oder bei nicht vorhanden String leer oder Nothing (File nicht vorhanden)</returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function ReadIniFile(ByVal sName As String, Optional ByVal sGroup As String = "") As String
        Dim sRead As String
        Dim sLine As String
        Dim sbyName() As String
        ' nLen is a flag that becomes 1 once the reader is inside the requested section, or on the
        ' first line when no group is given.
        Dim nLen As Integer

        If sGroup <> "" Then
            sGroup = "[" & sGroup & "]"
        End If

        ' The reader is disposed when the Using block is left, including on the jumps to ReadEnd.
        Using oRead As New ReadWriteLine


        If ExistFile(sFileNameStore) Then   'wenn Datei vorhanden ist

            oRead.OpenFile(sFileNameStore, ReadWriteLine.eFileType.Read)
            nLen = 0
            Do
                sLine = oRead.ReadLine
                If Not sLine Is Nothing Then

                    sbyName = sLine.Split("="c)

                    ' Once inside the section, the next header line ends the search with an empty
                    ' result, so a value is never taken from a later section.
                    If nLen = 1 Then
                        If sbyName(0).Trim.StartsWith("[", StringComparison.Ordinal) Then
                            nLen = 0
                            oRead.CloseFile()
                            sRead = ""
                            GoTo ReadEnd
                        End If
                    End If

                    If sGroup <> "" Then
                        ' A header counts only when the whole trimmed line equals "[group]"
                        ' ignoring case.
                        If sbyName(0).Trim.ToLower = sGroup.ToLower Then
                            nLen = 1
                        End If
                    Else
                        nLen = 1
                    End If

                    ' The value depends on how many "=" pieces there are: "k=v" gives "v", "k=v="
                    ' gives "v=", and anything else, such as "k=a=b", gives "". The value is not
                    ' trimmed, so "k= v" gives " v".
                    If sbyName(0).Trim.ToLower = sName.ToLower And nLen = 1 Then
                        If sbyName.Length - 1 = 1 Then
                            oRead.CloseFile()
                            sRead = sbyName(1)
                            GoTo ReadEnd
                        ElseIf sbyName.Length - 1 = 2 And sbyName(2) = "" Then
                            oRead.CloseFile()
                            sRead = sbyName(1) & "="
                            GoTo ReadEnd
                        Else
                            oRead.CloseFile()
                            sRead = ""
                            GoTo ReadEnd
                        End If

                    End If

                End If
            Loop Until sLine Is Nothing

        Else
            oRead.CloseFile()
            ' A missing file gives Nothing, which a caller can tell apart from the empty string
            ' returned for a missing name.
            sRead = Nothing
            GoTo ReadEnd
        End If

        End Using

        ' Reached when the file ends without a match.
        sRead = ""

ReadEnd:

        Return sRead

    End Function

End Class
