Imports System.IO
Imports System.Text

''' <summary>
''' The rules the jobs rest on, where a slip would show wrong text in a job.
''' </summary>
Public Class RuleTests

    ''' <summary>Hardware (memory, drives) and the report show sizes through these two.</summary>
    <Fact>
    Public Sub DiskSizes_SwitchUnitAtEachStepAndRoundToTwoPlaces()
        Assert.Equal("1023 Byte", Functions.DiskSizeI(1023))
        Assert.Equal("1 KiB", Functions.DiskSizeI(1024))
        Assert.Equal(1.33.ToString & " MiB", Functions.DiskSizeI(1398101))
        Assert.Equal("1 GiB", Functions.DiskSizeI(1073741824UL))
        Assert.Equal("16777216 TiB", Functions.DiskSizeI(ULong.MaxValue))
        Assert.Equal("999 Byte", Functions.DiskSize(999))
        Assert.Equal("1 KB", Functions.DiskSize(1000))
        Assert.Equal(1.5.ToString & " MB", Functions.DiskSize(1500000))
        Assert.Equal(2.35.ToString & " GB", Functions.DiskSize(2345678901UL))
        Assert.Equal("1 TB", Functions.DiskSize(1000000000000UL))
    End Sub

    ''' <summary>
    ''' Datenbank and the report label each provider DLL by Functions5.DllTyp (PEReader): files
    ''' built here with the headers it reads.
    ''' </summary>
    <Fact>
    Public Sub DllTyp_TellsTheKindOfEachImage()
        Dim sFolder As String = Ui.TempFolder()
        Try
            Dim oFunctions As New Functions5()
            Dim fKind = Function(bFile As Byte()) As Functions5.DllFileType
                            Dim sFile As String = Path.Combine(sFolder, Guid.NewGuid().ToString("N") & ".dll")
                            File.WriteAllBytes(sFile, bFile)
                            Return oFunctions.DllTyp(sFile)
                        End Function
            Assert.Equal(Functions5.DllFileType.NetAny, fKind(BuildPE(&H10B, &H102, 1)))
            Assert.Equal(Functions5.DllFileType.Net32, fKind(BuildPE(&H10B, &H102, 3)))
            Assert.Equal(Functions5.DllFileType.Net32, fKind(BuildPE(&H10B, &H102, 0)))
            Assert.Equal(Functions5.DllFileType.Net64, fKind(BuildPE(&H20B, &H22, 1)))
            Assert.Equal(Functions5.DllFileType.Win32, fKind(BuildPE(&H10B, &H102, -1)))
            Assert.Equal(Functions5.DllFileType.Win64, fKind(BuildPE(&H20B, &H22, -1)))
            Assert.Equal(Functions5.DllFileType.Unkown, fKind(BuildPE(&H20B, &H102, -1)))
            Dim bNE() As Byte = BuildPE(&H10B, &H102, -1)
            bNE(64) = AscW("N"c)
            Assert.Equal(Functions5.DllFileType.Win16, fKind(bNE))
            Assert.Equal(Functions5.DllFileType.DOS, fKind(Encoding.ASCII.GetBytes("MZ" & New String(" "c, 62)).Select(Function(b) If(b = 32, CByte(0), b)).ToArray()))
            Assert.Equal(Functions5.DllFileType.Unkown, fKind(Encoding.ASCII.GetBytes("kein Programm")))
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    ''' <summary>
    ''' Allgemein names a default program by Files.GetFileName and Files.GetFileVersion (which
    ''' scans a file without version resource for its ProductVersion text), and the text export
    ''' writes through ReadWrite.WriteStringToFile.
    ''' </summary>
    <Fact>
    Public Sub Files_NameVersionAndWrite()
        Dim sFolder As String = Ui.TempFolder()
        Try
            Assert.Equal("a.b", Files.GetFileName(Path.Combine(sFolder, "a.b.exe")))
            Assert.Equal("werkzeug", Files.GetFileName(Path.Combine(sFolder, "werkzeug")))
            Assert.Equal(FileVersionInfo.GetVersionInfo(Ui.ProgramFile()).FileVersion, Files.GetFileVersion(Ui.ProgramFile()))
            Dim sPlain As String = Path.Combine(sFolder, "ohne-ressource")
            File.WriteAllBytes(sPlain, Encoding.Unicode.GetBytes("xxProductVersion" & ChrW(0) & "2.5.1" & ChrW(0) & ChrW(0) & "Hallo"))
            Assert.Equal("2.5.1", Files.GetFileVersion(sPlain))

            Dim sReport As String = Path.Combine(sFolder, "neu", "bericht.txt")
            Using oWriter As New ReadWrite()
                Assert.True(oWriter.WriteStringToFile(sReport, "ein langer erster Bericht"))
                Assert.True(oWriter.WriteStringToFile(sReport, "kurz"))
            End Using
            Assert.Equal("kurz", File.ReadAllText(sReport))
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    ''' <summary>
    ''' ReadWrite on files: code lines counted from the first line on, a block reader opened for a
    ''' file given by name, and the code page of a missing file.
    ''' </summary>
    <Fact>
    Public Sub ReadWrite_LinesBlocksAndCodePages()
        Dim sFolder As String = Ui.TempFolder()
        Try
            Dim sCode As String = Path.Combine(sFolder, "code.vb")
            File.WriteAllText(sCode, "x = 1" & vbCrLf & "' Kommentar" & vbCrLf & "y = 2" & vbCrLf)
            Using oStored As New ReadWrite(sCode)
                Assert.Equal(2, oStored.CountLines("'", "", ""))
                Assert.Equal(2, oStored.CountLines(sCode, "'", "", ""))
            End Using
            Using oReader As New ReadWrite()
                Assert.True(oReader.OpenBlockReader(sCode, 3))
                Assert.Equal("x =", Encoding.ASCII.GetString(oReader.ReadByteBlock()))
                Assert.Equal(" 1", Encoding.ASCII.GetString(oReader.ReadByteBlock(2)))
                oReader.CloseBlockReader()
                Dim sMissing As String = Path.Combine(sFolder, "fehlt.txt")
                Assert.Equal(Encoding.Default, oReader.GetUnicodeCodePage(sMissing))
                Assert.Equal("ASCII", oReader.GetUnicodeCodePageName(sMissing))
            End Using
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    ''' <summary>
    ''' ReadWrite on the web, against a server on this machine: bytes come as sent, with and
    ''' without the proxy overload, and the size query closes its response and still gives the
    ''' size, with and without a user agent.
    ''' </summary>
    <Fact>
    Public Sub ReadWrite_DownloadsBytesAndSizes()
        Dim bBody() As Byte = {&H89, &H50, &H4E, &H47, &H0, &H80, &HFF, &HFE}
        Dim oProbe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oProbe.Start()
        Dim sURL As String = "http://127.0.0.1:" & CType(oProbe.LocalEndpoint, Net.IPEndPoint).Port & "/bild.png"
        oProbe.Stop()
        Using oServer As New Net.HttpListener()
            oServer.Prefixes.Add(sURL.Replace("bild.png", ""))
            oServer.Start()
            Dim oServe As New Threading.Thread(Sub()
                                                   Try
                                                       Do
                                                           Dim oContext = oServer.GetContext()
                                                           oContext.Response.ContentLength64 = bBody.Length
                                                           If oContext.Request.HttpMethod = "GET" Then oContext.Response.OutputStream.Write(bBody, 0, bBody.Length)
                                                           oContext.Response.Close()
                                                       Loop
                                                   Catch
                                                   End Try
                                               End Sub) With {.IsBackground = True}
            oServe.Start()
            Using oWeb As New ReadWrite()
                Assert.Equal(bBody, oWeb.ReadURLToByte(sURL, 10))
                Assert.Equal(bBody, oWeb.ReadURLToByte(sURL, "", 0, 10))
                Assert.Equal(CULng(bBody.Length), oWeb.GetURLSize(sURL))
                Assert.Equal(CULng(bBody.Length), oWeb.GetURLSize(sURL, "Test"))
            End Using
            oServer.Stop()
        End Using
    End Sub

    ''' <summary>
    ''' A minimal image: "MZ" pointing to "PE" at 64, file header (one section), optional header
    ''' of magic nMagic with 16 data directories, a section at RVA &amp;H1000 / file &amp;H200 and,
    ''' for nCliFlags &gt;= 0, a CLI header there (cb 72) with those flags.
    ''' </summary>
    Private Shared Function BuildPE(ByVal nMagic As Integer, ByVal nCharacteristics As Integer, ByVal nCliFlags As Integer) As Byte()
        Dim bFile(&H3FF) As Byte
        Dim fPut = Sub(nOffset As Integer, nValue As Integer) BitConverter.GetBytes(nValue).CopyTo(bFile, nOffset)
        Dim nOptionalSize As Integer = If(nMagic = &H20B, 240, 224)
        Dim nDirectories As Integer = 88 + If(nMagic = &H20B, 112, 96)
        Dim nSection As Integer = 88 + nOptionalSize
        fPut(0, &H5A4D) : fPut(&H3C, 64) : fPut(64, &H4550)
        fPut(70, 1) : fPut(84, nOptionalSize Or (nCharacteristics << 16))
        fPut(88, nMagic) : fPut(nDirectories - 4, 16)
        fPut(nSection + 8, &H200) : fPut(nSection + 12, &H1000) : fPut(nSection + 16, &H200) : fPut(nSection + 20, &H200)
        If nCliFlags >= 0 Then
            fPut(nDirectories + 14 * 8, &H1000) : fPut(nDirectories + 14 * 8 + 4, 72)
            fPut(&H200, 72) : fPut(&H200 + 16, nCliFlags)
        End If
        Return bFile
    End Function

End Class
