Imports Systeminformation.Files
Imports Systeminformation.Directorys
Imports System.Windows.Forms
Imports System.IO

''' --------------------------------------------------------------------------------
''' <summary>
''' Log Klasse
''' </summary>
''' <remarks>
''' Erstes Anlegen eine LOG
''' </remarks>
''' --------------------------------------------------------------------------------
Public Class Log
    Implements IDisposable

    Private bDisposed As Boolean = False

    Private sFileNameStore As String
    Private nLogLevelStore As Integer
    Private bMultiLogStore As Boolean

    Private oWriteLogLine As ReadWriteLine
    Private oWriteLog As ReadWrite

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Neuanlegen einer Log-Datei
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Sub New()

        ' The default log sits in the base directory and is named after the product.
        sFileNameStore = Path.Combine(GetBaseDirectory, Application.ProductName & ".log")
        ' With level 1, only messages of level 1 or lower are written.
        nLogLevelStore = 1
        bMultiLogStore = False

        oWriteLogLine = New ReadWriteLine
        ' This constructor always keeps a running log. The file stays open in append mode for the
        ' object's whole lifetime.
        oWriteLogLine.OpenFile(sFileNameStore, ReadWriteLine.eFileType.Write_Append)

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Neuanlegen einer Log-Datei
    ''' </summary>
    ''' <param name="sFileName">Pfad und Dateiname</param>
    ''' <param name="nLogLevel">optional LogLevel, wenn nicht angegeben, LogLevel = 1</param>
    ''' <param name="bMultilog">optional Multilog, wenn nicht angegeben Log fortlaufend</param>
    ''' <remarks>
    '''		<example>
    '''			Dim oLog as new Log("c:\Work\Test.log", 3, True)
    '''			oLog.WriteLog("Test1", 2)
    '''			oLog.WriteLog("Test2", 3)
    '''			oLog.WriteLog("Test3", 4)'''
    ''' </example>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Sub New(ByVal sFileName As String, Optional nLogLevel As Integer = 1, Optional ByVal bMultilog As Boolean = True)

        ' A blank or all-space name falls back to the default log path.
        If sFileName.Trim = "" Then
            sFileName = Path.Combine(GetBaseDirectory, Application.ProductName & ".log")
        End If

        ' If the folder cannot be created, the same file name is used in the base directory
        ' instead.
        If CreateFolder(GetFileDirectory(sFileName)) = False Then
            sFileName = Path.Combine(GetBaseDirectory, GetFileName(sFileName) & GetFileExtension(sFileName))
        End If

        sFileNameStore = sFileName
        nLogLevelStore = nLogLevel
        bMultiLogStore = bMultilog

        ' Without bMultilog, this constructor uses timestamped entries, unlike the parameterless
        ' one. Each entry goes through a separate append call. The running log instead keeps one
        ' writer open.
        If bMultilog Then
            oWriteLog = New ReadWrite(sFileName)
        Else
            oWriteLogLine = New ReadWriteLine

            oWriteLogLine.OpenFile(sFileNameStore, ReadWriteLine.eFileType.Write_Append)
        End If

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Set LogLevel
    ''' </summary>
    ''' <param name="nLogLevel">Zahl, wobei kleiner, um so wichtiger</param>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Sub SetLogLevel(ByVal nLogLevel As Integer)
        nLogLevelStore = nLogLevel
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' schreiben eines Textes in die Logdatei
    ''' </summary>
    ''' <param name="sText">Text</param>
    ''' <param name="nLogLevel">optional LogLevel, wenn nicht angegeben, LogLevel = 1</param>
    ''' <returns>True, wenn Schreibvorgang erfolgreich ausgeführt wurde</returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function WriteLog(ByVal sText As String, Optional nLogLevel As Integer = 1) As Boolean

        ' Smaller numbers are more important. With a stored level of 3, levels 2 and 3 are written
        ' and level 4 is skipped. A skipped message still returns True.
        If nLogLevel <= nLogLevelStore Then
            If bMultiLogStore Then
                ' Each entry is the timestamp in the current culture's format, a line break, the
                ' text, and a trailing line break.
                Return oWriteLog.AppendStringToFile(sFileNameStore, DateTime.Now.ToString & Environment.NewLine & sText & Environment.NewLine)
            Else
                ' Running-log lines carry no timestamp.
                Return oWriteLogLine.WriteLine(sText)
            End If
        Else
            Return True
        End If

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Log Datei löschen
    ''' </summary>
    ''' <returns>True, wenn Löschvorgang erfolgreich oder Dateinicht gefunden</returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function DeleteLog() As Boolean
        Try
            If DeleteFile(sFileNameStore) Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    Protected Overridable Sub Dispose(bDisposing As Boolean)
        ' Only the writer created for the chosen mode exists; the other is Nothing.
        If Not bDisposed AndAlso bDisposing Then
            If oWriteLogLine IsNot Nothing Then
                oWriteLogLine.Dispose()
            End If
            If oWriteLog IsNot Nothing Then
                oWriteLog.Dispose()
            End If
        End If
        bDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
