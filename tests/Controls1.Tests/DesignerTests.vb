Imports System.Linq

''' <summary>Jobs 7, 8 and 14: the design menus of Frame and Panel, TabControl's page dialog, the property dialogs.</summary>
Public Class DesignerTests

    Private Shared Sub Click(ByVal oDialog As Form, ByVal sButton As String)
        Ui.Raise(Ui.Find(Of Control)(oDialog, sButton), "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Each insert item of the context menu creates its control, in edit mode, at the
    ''' point of the right click that opened the menu (snapped to the grid).
    ''' </summary>
    <Theory>
    <InlineData(GetType(Controls1.Panel))>
    <InlineData(GetType(Controls1.Frame))>
    Public Sub DesignMenuAddsEachControlAtTheMouse(ByVal tDesigner As Type)
        Using oForm = Ui.NewForm()
            Dim oHost As New Controls1.Panel With {.Dock = DockStyle.Fill}
            oForm.Controls.Add(oHost)
            Dim oDesigner = CType(Activator.CreateInstance(tDesigner, New Object() {oHost}), Control)
            oDesigner.Size = New Size(600, 450)
            Ui.Mouse(oDesigner, "OnMouseDown", MouseButtons.Right, 47, 50)
            Dim aItems As New Dictionary(Of String, Type) From {
                {"mnuLabel", GetType(Controls1.Label)}, {"mnuDatafield", GetType(Controls1.DataField)}, {"mnuDatafield2", GetType(Controls1.DataField)},
                {"mnuRtf", GetType(Controls1.RichTextBoxPrintCtrl)}, {"mnuComboBox", GetType(Controls1.ComboBox)}, {"mnuCheckbox", GetType(Controls1.CheckBox)},
                {"mnuRadioButton", GetType(Controls1.RadioButton)}, {"mnuToggleSwitch", GetType(Controls1.ToggleSwitch)}, {"mnuUpDown", GetType(Controls1.NumericUpDown)},
                {"mnuDate", GetType(Controls1.DateTimePicker)}, {"mnuButton", GetType(Controls1.PushButton)}, {"mnuImageBox", GetType(Controls1.ImageBox)},
                {"mnuFrame", GetType(Controls1.Frame)}, {"mnuTab", GetType(Controls1.TabControl)}}
            If tDesigner Is GetType(Controls1.Frame) Then aItems.Add("mnuPanel", GetType(Controls1.Panel))
            For Each oItem In aItems
                Dim aBefore = oDesigner.Controls.Cast(Of Control).ToList()
                oDesigner.ContextMenuStrip.Items(oItem.Key).PerformClick()
                Dim oNew As Object = oDesigner.Controls.Cast(Of Control).Except(aBefore).Single()
                Assert.IsType(oItem.Value, oNew)
                Assert.Equal(New Point(50, 46), oNew.Location)
                Assert.True(oNew.Editable, oItem.Key)
                If oItem.Key.StartsWith("mnuDatafield") Then Assert.Equal(oItem.Key.EndsWith("2"), oNew.Multiline)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Copy in one designer's menu and Paste in another's rebuilds the control with its
    ''' children at the mouse under a new name; Cut removes it and Paste brings it back by its name.
    ''' </summary>
    <Fact>
    Public Sub DesignMenuCutCopyPaste()
        Using oForm = Ui.NewForm()
            Dim oHost As New Controls1.Panel With {.Dock = DockStyle.Fill}
            oForm.Controls.Add(oHost)
            Dim oSource As New Controls1.Panel(oHost)
            Dim oLabel As New Controls1.Label(oSource) With {.Text = "Kind"}
            Dim oTarget As New Controls1.Frame(oHost) With {.Location = New Point(300, 0), .Size = New Size(300, 300)}
            Ui.Mouse(oTarget, "OnMouseDown", MouseButtons.Right, 47, 50)
            Dim Paste = Function() As Controls1.Panel
                            oTarget.ContextMenuStrip.Items("mnuPaste").PerformClick()
                            Return oTarget.Controls.OfType(Of Controls1.Panel).Last()
                        End Function

            oSource.ContextMenuStrip.Items("mnuCopy").PerformClick()
            Dim oCopy = Paste()
            Assert.Equal(New Point(47, 50), oCopy.Location)
            Assert.NotEqual(oSource.Name, oCopy.Name)
            Assert.True(oCopy.Editable)
            Assert.Equal("Kind", oCopy.Controls.OfType(Of Controls1.Label).Single().Text)

            oSource.ContextMenuStrip.Items("mnuCut").PerformClick()
            Assert.DoesNotContain(oSource, oHost.Controls.Cast(Of Control))
            Assert.Equal(oSource.Name, Paste().Name)
        End Using
    End Sub

    ''' <summary>
    ''' The right-click dialog of the TabControl adds a page (with its Frame), moves the
    ''' selected page one place right, and deletes the selected page.
    ''' </summary>
    <Fact>
    Public Sub TabControlPageDialog()
        Using oForm = Ui.NewForm()
            Dim oTab As New Controls1.TabControl(oForm)
            Dim Pages = Function() String.Join(" ", oTab.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
            Assert.Equal("TabPage1 TabPage2", Pages())
            Using Ui.OnDialog(Of Controls1.PropertyViewer)(Sub(p)
                                                               Click(p, "pbRight")
                                                               Click(p, "pbAddTabPage")
                                                           End Sub)
                Ui.Mouse(oTab, "OnMouseDown", MouseButtons.Right, 10, 5)
            End Using
            Assert.Equal("TabPage2 TabPage1 TabPage3", Pages())
            Assert.Equal(DockStyle.Fill, oTab.TabPages(2).Controls.OfType(Of Controls1.Frame).Single().Dock)

            oTab.SelectedIndex = 0
            Using Ui.OnDialog(Of Controls1.PropertyViewer)(Sub(p) Click(p, "pbDeleteAddTabPage"))
                Ui.Mouse(oTab, "OnMouseDown", MouseButtons.Right, 10, 5)
            End Using
            Assert.Equal("TabPage1 TabPage3", Pages())
        End Using
    End Sub

    ''' <summary>
    ''' Both dialogs show the object in their grid; PropertyViewer's arrows move the page
    ''' index within its bounds, its buttons set the clipboard flags and Add closes it;
    ''' PropertyViewer2's copy and cut exclude each other and Delete closes it.
    ''' </summary>
    <Fact>
    Public Sub PropertyViewersShowTheObjectAndSetTheirFlags()
        Dim oSettings As New Controls1.CheckBox.Settings
        Using oForm = Ui.NewForm(), oViewer As New Controls1.PropertyViewer(oSettings, 1, 3, "Seite"), oViewer2 As New Controls1.PropertyViewer2(oSettings)
            oViewer.Show(oForm)
            Assert.Same(oSettings, Ui.Find(Of PropertyGrid)(oViewer, "prgProperties").SelectedObject)
            Click(oViewer, "pbRight") : Click(oViewer, "pbRight")
            Assert.Equal(2, oViewer.ActualTabPageIndex)
            For i = 1 To 3 : Click(oViewer, "pbLeft") : Next
            Assert.Equal(0, oViewer.ActualTabPageIndex)
            Click(oViewer, "pbCut")
            Assert.True(oViewer.Move2Clipbopard AndAlso Not oViewer.CopyTabPage2Clipbopard AndAlso Not oViewer.Copy2Clipbopard)
            Click(oViewer, "pbCopy")
            Assert.True(oViewer.Copy2Clipbopard AndAlso Not oViewer.Move2Clipbopard AndAlso Not oViewer.CopyTabPage2Clipbopard)
            Click(oViewer, "pbAddTabPage")
            Assert.True(oViewer.AddTabPage)
            Assert.False(oViewer.Visible)

            oViewer2.Show(oForm)
            Assert.Same(oSettings, Ui.Find(Of PropertyGrid)(oViewer2, "prgProperties").SelectedObject)
            Click(oViewer2, "pbCopy")
            Click(oViewer2, "pbCut")
            Assert.True(oViewer2.Move2Clipbopard AndAlso Not oViewer2.Copy2Clipbopard)
            Click(oViewer2, "pbDelete")
            Assert.True(oViewer2.Delete AndAlso oViewer2.Move2Clipbopard)
            Assert.False(oViewer2.Visible)
        End Using
    End Sub

End Class
