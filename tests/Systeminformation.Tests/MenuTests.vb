Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports System.Linq

''' <summary>
''' Systeminfo's menu items and selection boxes, each raised through its control as a
''' user's click or choice raises it.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub Beenden_ClosesTheWindow()
        Using oForm As Systeminfo = Ui.Start()
            Dim bClosed As Boolean = False
            AddHandler oForm.FormClosed, Sub() bClosed = True
            oForm.mnuClose.PerformClick()
            Ui.WaitFor(Function() False, 300)
            Assert.True(bClosed)
            Assert.False(oForm.Visible)
            Assert.Empty(Ui.lErrors)
        End Using
    End Sub

    <Fact>
    Public Sub Screenshot_SavesTheWindowAsImage()
        Dim sFolder As String = Ui.TempFolder()
        Dim sFile As String = Path.Combine(sFolder, "bild.png")
        Dim lProposed As New List(Of String)
        Try
            Using oForm As Systeminfo = Ui.Start()
                oForm.tbMain.SelectedIndex = 5
                Using oTimer = Ui.OnSaveDialog(oForm.ofdSave, sFile, lProposed)
                    oForm.mnuScreenshot.PerformClick()
                End Using
                Assert.Equal({"Systeminformation " & oForm.tpCulture.Text & " (" & File.GetLastWriteTime(Ui.ProgramFile()).ToString("yyyy-MM-dd") & ")"}, lProposed)
                Assert.True(File.Exists(sFile), "Kein Bild geschrieben")
                Using oImage As Image = Image.FromFile(sFile)
                    Assert.Equal(oForm.Size, oImage.Size)
                    Assert.Equal(ImageFormat.Png.Guid, oImage.RawFormat.Guid)
                End Using
            End Using
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Ueber_OpensTheAboutDialog()
        Using oForm As Systeminfo = Ui.Start()
            Dim oShown As About = Nothing
            Dim bModal As Boolean = False
            Dim bButton As Boolean = False
            Using oTimer = Ui.OnDialog(Function(o) TypeOf o Is About,
                                       Sub(o)
                                           oShown = o
                                           bModal = o.Modal
                                           bButton = oShown.pbOk.Visible
                                           oShown.pbOk.PerformClick()
                                       End Sub)
                oForm.mnuAbout.PerformClick()
            End Using
            Assert.NotNull(oShown)
            Assert.True(bModal)
            Assert.True(bButton)
            Assert.True(oShown.IsDisposed)
            Assert.True(oForm.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' The seven boxes hold one entry per processor. They get two processors' entries (a machine
    ''' may have one) as bgwHardware_RunWorkerCompleted fills them: bChange off, then on again as
    ''' after loading. The last choice also sets coProcessorName, whose tooltip follows its text.
    ''' </summary>
    <Fact>
    Public Sub Processor_ChoiceInOneBoxSelectsTheSameProcessorInTheOthers()
        Using oForm As Systeminfo = Ui.Start()
            Dim lBoxes() As Controls1.ComboBox = {oForm.coProcessorName, oForm.coProcessorId, oForm.coProcessorDescription, oForm.coProcessorManufacturer, oForm.coSocketDesignation, oForm.coMaxClockSpeed, oForm.coCurrentClockSpeed}
            Dim oChange = Ui.Field(oForm, "bChange")
            oChange.SetValue(oForm, False)
            For Each oBox As Controls1.ComboBox In lBoxes
                Dim sFirst As String = If(oBox.Items.Count > 0, oBox.Items(0).ToString, oBox.Name)
                oBox.DataSource = New List(Of String) From {sFirst & " #1", sFirst & " #2"}
                oBox.Text = oBox.Items(0).ToString
            Next
            oChange.SetValue(oForm, True)

            For Each oChosen As Controls1.ComboBox In lBoxes
                Dim nIndex As Integer = 1 - oChosen.SelectedIndex
                oChosen.SelectedIndex = nIndex
                For Each oBox As Controls1.ComboBox In lBoxes
                    Assert.True(nIndex = oBox.SelectedIndex, oChosen.Name & " → " & oBox.Name)
                Next
                Assert.True(oChange.GetValue(oForm))
            Next
            Assert.Equal(oForm.coProcessorName.Text, oForm.coProcessorName.ToolTipText)
        End Using
    End Sub

    <Fact>
    Public Sub Kultur_ChoiceShowsTheChosenCulture()
        Using oForm As Systeminfo = Ui.Start()
            Dim oChosen As CultureInfo = New CultureInfo(If(CultureInfo.InstalledUICulture.Name = "ja-JP", "fr-FR", "ja-JP"))
            oForm.coCInstalled.SelectedIndex = oForm.coCInstalled.Items.IndexOf(oChosen.DisplayName)
            Assert.Equal(oChosen.Name, oForm.dfCCultureShortName.Text)
            Assert.Equal(oChosen.NativeName, oForm.dfCName.Text)
            Assert.Equal(oChosen.DateTimeFormat.ShortDatePattern, oForm.dfCDate.Text)
            Assert.Equal(String.Join(", ", oChosen.DateTimeFormat.MonthNames.Where(Function(s) s <> "")), oForm.dfCMonth.Text)
            Assert.Equal(New RegionInfo(oChosen.LCID).CurrencySymbol, oForm.dfCCurrency.Text)
        End Using
    End Sub

End Class
