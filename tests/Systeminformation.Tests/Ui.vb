Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What a user does with the program: its main window started and shown, Application.DoEvents
''' until a condition holds (always with a time limit), and timers that answer modal dialogs.
''' </summary>
Public Class Ui

    ''' <summary>Exceptions that reached the UI thread's message loop.</summary>
    Public Shared lErrors As New List(Of Exception)

    Shared Sub New()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(s, e) lErrors.Add(e.Exception)
    End Sub

    ''' <summary>
    ''' New Systeminfo shown as the start shows it, once its start timer has run and the background
    ''' workers have filled the Allgemein, Kultur, Grafik and Datenbank fields. RunWorkerCompleted
    ''' comes back to this thread through the WinForms context (xunit's own context is not one).
    ''' </summary>
    Public Shared Function Start() As Systeminfo
        lErrors.Clear()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim oForm As New Systeminfo() With {.StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0)}
        oForm.Show()
        Assert.True(WaitFor(Function() oForm.dfModus.Text <> "" AndAlso oForm.coCInstalled.Items.Count > 0 AndAlso oForm.coDatabase.Items.Count > 0 AndAlso oForm.coFonts.Items.Count > 0, 60000), "Die Hintergrundarbeiten füllen die Felder nicht")
        Return oForm
    End Function

    Public Shared Function WaitFor(ByVal fDone As Func(Of Boolean), Optional ByVal nMilliseconds As Integer = 10000) As Boolean
        Dim dtEnd As Date = Date.Now.AddMilliseconds(nMilliseconds)
        Do
            Application.DoEvents()
            If fDone() Then Return True
            Thread.Sleep(10)
        Loop While Date.Now < dtEnd
        Return False
    End Function

    ''' <summary>A private field of the program's object (as bChange) or of Mono's dialog.</summary>
    Public Shared Function Field(ByVal oObject As Object, ByVal sName As String) As FieldInfo
        Dim oType As Type = oObject.GetType()
        Do Until oType Is Nothing
            Dim oField As FieldInfo = oType.GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If oField IsNot Nothing Then Return oField
            oType = oType.BaseType
        Loop
        Throw New MissingFieldException(sName)
    End Function

    ''' <summary>
    ''' Starts a timer that waits for a shown form that fMatch accepts, hands it to oAction and
    ''' closes it if still open, so that the ShowDialog returns. After 20 s without it, every open
    ''' modal form is closed instead, so that no dialog blocks the run. Dispose the timer after the
    ''' call that opens the dialog.
    ''' </summary>
    Public Shared Function OnDialog(ByVal fMatch As Func(Of Form, Boolean), ByVal oAction As Action(Of Form)) As System.Windows.Forms.Timer
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim dtEnd As Date = Date.Now.AddSeconds(20)
        AddHandler oTimer.Tick, Sub()
                                    Dim lOpen As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(o) o.Visible).ToList()
                                    Dim oDialog As Form = lOpen.FirstOrDefault(fMatch)
                                    If oDialog IsNot Nothing Then
                                        oTimer.Stop()
                                        Try
                                            oAction(oDialog)
                                        Finally
                                            If oDialog.Visible Then oDialog.Close()
                                        End Try
                                    ElseIf Date.Now > dtEnd Then
                                        oTimer.Stop()
                                        lOpen.Where(Function(o) o.Modal).ToList().ForEach(Sub(o) o.Close())
                                    End If
                                End Sub
        oTimer.Start()
        Return oTimer
    End Function

    ''' <summary>
    ''' Answers the program's file dialog as a user would under Mono: the dialog's form (Mono's
    ''' CommonDialog.DialogForm) is found when it shows, sFile is typed into its file name box and
    ''' its Save button is clicked. lProposed gets the file name the program proposed.
    ''' </summary>
    Public Shared Function OnSaveDialog(ByVal oDialog As FileDialog, ByVal sFile As String, ByVal lProposed As List(Of String)) As System.Windows.Forms.Timer
        Return OnDialog(Function(oForm) oForm Is Field(oDialog, "form").GetValue(oDialog),
                        Sub(oForm)
                            Dim oName As ComboBox = Field(oDialog, "fileNameComboBox").GetValue(oDialog)
                            lProposed.Add(oName.Text)
                            oName.Text = sFile
                            CType(Field(oDialog, "openSaveButton").GetValue(oDialog), Button).PerformClick()
                        End Sub)
    End Function

    ''' <summary>
    ''' Writes registry values (full key name, value name, value), runs oAction and removes again
    ''' the uppermost key of each that did not exist before.
    ''' </summary>
    Public Shared Sub WithRegistry(ByVal sValues(,) As String, ByVal oAction As Action)
        Dim lRemove As New List(Of String)
        Try
            For nIndex As Integer = 0 To sValues.GetUpperBound(0)
                Dim sKey As String = sValues(nIndex, 0)
                Dim oRoot As RegistryKey = RootOf(sKey)
                Dim sParts() As String = sKey.Substring(sKey.IndexOf("\") + 1).Split("\"c)
                For nPart As Integer = 1 To sParts.Length
                    Dim sPart As String = String.Join("\", sParts, 0, nPart)
                    If oRoot.OpenSubKey(sPart) Is Nothing Then
                        oRoot.CreateSubKey(sPart).Close()
                        lRemove.Add(oRoot.Name & "\" & sPart)
                        Exit For
                    End If
                Next
                Registry.SetValue(sKey, sValues(nIndex, 1), sValues(nIndex, 2))
            Next
            oAction()
        Finally
            For Each sKey As String In lRemove
                RootOf(sKey).DeleteSubKeyTree(sKey.Substring(sKey.IndexOf("\") + 1), False)
            Next
        End Try
    End Sub

    Private Shared Function RootOf(ByVal sKey As String) As RegistryKey
        Return If(sKey.StartsWith("HKEY_CURRENT_USER"), Registry.CurrentUser, If(sKey.StartsWith("HKEY_LOCAL_MACHINE"), Registry.LocalMachine, Registry.ClassesRoot))
    End Function

    ''' <summary>The program's file as loaded; its write time is the build time.</summary>
    Public Shared Function ProgramFile() As String
        Return GetType(Systeminfo).Assembly.Location
    End Function

    Public Shared Function ProgramVersion() As String
        Return FileVersionInfo.GetVersionInfo(ProgramFile()).ProductVersion
    End Function

    Public Shared Function TempFolder() As String
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "sysinfo-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

End Class
