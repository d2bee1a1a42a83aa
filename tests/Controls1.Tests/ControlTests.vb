Imports System.Linq

''' <summary>Jobs 2, 4, 5, 6, 9, 10, 12 and 13: what each control does outside edit mode.</summary>
Public Class ControlTests

    ''' <summary>Heading makes the label bold at the same size, and turning it off gives the font back, also
    ''' after Heading was set True twice, as its dialog does when it closes unchanged.</summary>
    <Fact>
    Public Sub LabelHeadingTurnsBoldAndBack()
        Using oForm = Ui.NewForm()
            Dim oLabel As New Controls1.Label With {.Text = "Titel"}
            oForm.Controls.Add(oLabel)
            Dim oFont As Font = oLabel.Font
            oLabel.Heading = True
            Assert.True(oLabel.Font.Bold)
            Assert.Equal(oFont.Size, oLabel.Font.Size)
            oLabel.Heading = True
            oLabel.Heading = False
            Assert.Equal(oFont, oLabel.Font)
        End Using
    End Sub

    ''' <summary>
    ''' With AutoCompleteInList a typed key that no item continues is cut off, Enter takes
    ''' the first item that starts with the text; ReadOnly shows a DataField in its place.
    ''' </summary>
    <Fact>
    Public Sub ComboBoxKeepsToItsListAndShowsReadOnlyText()
        Using oForm = Ui.NewForm()
            Dim oCombo As New Controls1.ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .AutoCompleteMode = AutoCompleteMode.Append,
                .AutoCompleteSource = AutoCompleteSource.ListItems, .AutoCompleteInList = True, .Location = New Point(20, 20)}
            oForm.Controls.Add(oCombo)
            oCombo.Items.AddRange({"Bonn", "Berlin", "Bern"})
            oCombo.Text = "Berx"
            Ui.Press(oCombo, Keys.X)
            Assert.Equal("Ber", oCombo.Text)
            Ui.Press(oCombo, Keys.Enter)
            Assert.Equal("Berlin", oCombo.Text)
            Assert.Equal(1, oCombo.SelectedIndex)

            oCombo.ReadOnly = True
            Dim oShown = oForm.Controls.OfType(Of Controls1.DataField)().Single()
            Assert.False(oCombo.Visible)
            Assert.True(oShown.Visible)
            Assert.Equal("Berlin", oShown.Text)
            oCombo.SetReadOnlyText("Bonn")
            Assert.Equal("Bonn", oShown.Text)
            oCombo.ReadOnly = False
            Assert.True(oCombo.Visible)
            Assert.False(oShown.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' A CheckBox from the design menu has three states, the ToggleSwitch two (after its
    ''' settings dialog too), drawn as a knob left on grey or right on green; a new RadioButton
    ''' joins its sibling's group.
    ''' </summary>
    <Fact>
    Public Sub CheckBoxToggleSwitchAndRadioButtonStates()
        Using oForm = Ui.NewForm()
            Dim oCheck As New Controls1.CheckBox(oForm) With {.Editable = False}
            Dim oSwitch As New Controls1.ToggleSwitch(oForm) With {.Text = "Schalter", .Location = New Point(0, 50)}
            Using Ui.OnDialog(Of Controls1.PropertyViewer)(Sub(p) Return)
                Ui.Mouse(oSwitch, "OnMouseDown", MouseButtons.Right, 5, 5)
            End Using
            oSwitch.Editable = False
            Dim aCheck As New List(Of CheckState), aSwitch As New List(Of CheckState)
            For i = 1 To 3
                Ui.Raise(oCheck, "OnClick", EventArgs.Empty) : aCheck.Add(oCheck.CheckState)
                Ui.Raise(oSwitch, "OnClick", EventArgs.Empty) : aSwitch.Add(oSwitch.CheckState)
            Next
            Assert.Equal(3, aCheck.Distinct().Count())
            Assert.Equal("Checked Unchecked Checked", String.Join(" ", aSwitch))

            Dim nRow As Integer = (oSwitch.Height - 13) \ 2 + 6
            For Each bOn In {False, True}
                oSwitch.Checked = bOn
                Using oBitmap As New Bitmap(oSwitch.Width, oSwitch.Height), g = Graphics.FromImage(oBitmap)
                    Ui.Raise(oSwitch, "OnPaint", New PaintEventArgs(g, New Rectangle(Point.Empty, oBitmap.Size)))
                    Assert.Equal(If(bOn, Color.SeaGreen, Color.Gray).ToArgb, oBitmap.GetPixel(If(bOn, 1, 14), nRow).ToArgb)
                    Assert.Equal(Color.White.ToArgb, oBitmap.GetPixel(If(bOn, 10, 5), nRow).ToArgb)
                End Using
            Next

            Dim oFirst As New Controls1.RadioButton(oForm) With {.GroupName = "Zahlung"}
            Dim oSecond As New Controls1.RadioButton(oForm)
            Assert.Equal("Zahlung", oSecond.GroupName)
        End Using
    End Sub

    ''' <summary>
    ''' A stock Picture clears the caption and sizes the button 24 px (40 px for _Big);
    ''' None puts a caption back; TransparentColor clears that colour in the image.
    ''' </summary>
    <Fact>
    Public Sub PushButtonStockPictureAndTransparentColor()
        Using oForm = Ui.NewForm()
            Dim oButton As New Controls1.PushButton With {.Text = "Speichern", .Size = New Size(90, 30)}
            oForm.Controls.Add(oButton)
            oButton.Picture = Controls1.PushButton.ePicture.Save
            Assert.Equal(New Size(24, 24), oButton.Size)
            Assert.Equal("", oButton.Text)
            oButton.Picture = Controls1.PushButton.ePicture.Save_Big
            Assert.Equal(New Size(40, 40), oButton.Size)
            oButton.Picture = Controls1.PushButton.ePicture.None
            Assert.Equal("PushButton", oButton.Text)

            Dim oImage As New Bitmap(4, 4)
            oImage.SetPixel(0, 0, Color.Red) : oImage.SetPixel(1, 0, Color.Blue)
            oButton.Image = oImage
            oButton.TransparentColor = "#FF0000"
            Dim oResult = CType(oButton.Image, Bitmap)
            Assert.Equal(0, oResult.GetPixel(0, 0).A)
            Assert.Equal(Color.Blue.ToArgb, oResult.GetPixel(1, 0).ToArgb)
        End Using
    End Sub

    ''' <summary>
    ''' SelectedNodes selects several nodes at once; Insert adds a sub node, Delete removes
    ''' the node and selects the next, F2 starts a rename; SaveXml and LoadXml keep the tree.
    ''' </summary>
    <Fact>
    Public Sub TreeViewMultiselectEditingAndXml()
        Using oForm = Ui.NewForm()
            Dim oTree As New Controls1.TreeView With {.Size = New Size(200, 200)}
            oForm.Controls.Add(oTree)
            Dim oA = oTree.Nodes.Add("A"), oB = oTree.Nodes.Add("B"), oC = oTree.Nodes.Add("C")
            oTree.Multiselect = True
            oTree.SelectedNodes = New List(Of TreeNode) From {oA, oC}
            Assert.Equal({oA, oC}, oTree.SelectedNodes)
            Assert.Equal(SystemColors.Highlight, oA.BackColor)
            Assert.NotEqual(SystemColors.Highlight, oB.BackColor)
            Assert.Same(oC, oTree.SelectedNode)

            oTree.AllowUserNewSubNode = True
            Ui.Press(oTree, Keys.Insert)
            Assert.Equal("New", oC.Nodes.Cast(Of TreeNode).Single().Text)
            oTree.AllowUserDeleteNode = True
            oTree.SelectedNode = oA
            Ui.Press(oTree, Keys.Delete)
            Assert.Equal({"B", "C"}, oTree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Same(oB, oTree.SelectedNode)
            Dim oRenamed As TreeNode = Nothing
            AddHandler oTree.NodeBeginRename, Sub(ByRef s As Object, n As TreeNode) oRenamed = n
            oTree.AllowUserRenameNode = True
            oTree.SelectedNode = Nothing
            Ui.Raise(oTree, "OnDoubleClick", EventArgs.Empty)
            Assert.Null(oRenamed)
            oTree.SelectedNode = oB
            Ui.Press(oTree, Keys.End)
            Assert.Same(oC, oTree.SelectedNode)
            oTree.SelectedNode = oB
            Ui.Press(oTree, Keys.F2)
            Assert.Same(oB, oRenamed)
            Assert.True(oTree.LabelEdit)

            Dim sFile = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".xml")
            Assert.True(oTree.SaveXml(sFile))
            Dim oLoaded As New Controls1.TreeView
            oForm.Controls.Add(oLoaded)
            Assert.True(oLoaded.LoadXml(sFile))
            IO.File.Delete(sFile)
            Assert.Equal({"B", "C"}, oLoaded.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal("New", oLoaded.Nodes(1).Nodes(0).Text)
        End Using
    End Sub

    ''' <summary>GroupByGrid blanks a cell that repeats the one above it.</summary>
    <Fact>
    Public Sub DataGridViewGroupsRepeatedValues()
        Using oForm = Ui.NewForm()
            Dim oGrid As New Controls1.DataGridView With {.GroupByGrid = True}
            oForm.Controls.Add(oGrid)
            oGrid.Columns.Add("Ort", "Ort")
            For Each s In {"Bonn", "Bonn", "Bern"}
                oGrid.Rows.Add(s)
            Next
            Assert.Equal({"Bonn", "", "Bern"}, Enumerable.Range(0, 3).Select(Function(i) CStr(oGrid.Rows(i).Cells(0).FormattedValue)))
            ' The grid has no Name; releasing the mouse on it selects it all the same.
            Ui.Mouse(oGrid, "OnMouseUp", MouseButtons.Left, 5, 5)
            Assert.True(oGrid.Focused)
        End Using
    End Sub

    ''' <summary>With UserPaint the DateTimePicker paints its own BackColor and ForeColor.</summary>
    <Fact>
    Public Sub DateTimePickerUserPaintUsesItsColours()
        Using oForm = Ui.NewForm()
            Dim oPicker As New Controls1.DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = New Date(2024, 5, 1)}
            oForm.Controls.Add(oPicker)
            oPicker.UserPaint = True
            oPicker.BackColor = Color.Yellow
            oPicker.ForeColor = Color.Blue
            Using oBitmap As New Bitmap(oPicker.Width, oPicker.Height), g = Graphics.FromImage(oBitmap)
                Ui.Raise(oPicker, "OnPaint", New PaintEventArgs(g, New Rectangle(Point.Empty, oBitmap.Size)))
                Assert.Equal(Color.Yellow.ToArgb, oBitmap.GetPixel(oPicker.Width - 25, 1).ToArgb)
                Dim bText = Enumerable.Range(0, 60).Any(Function(x) Enumerable.Range(0, oPicker.Height).Any(
                    Function(y) oBitmap.GetPixel(x, y).B > 180 AndAlso oBitmap.GetPixel(x, y).R < 90 AndAlso oBitmap.GetPixel(x, y).G < 90))
                Assert.True(bText)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' ImageBoxOld opens a picture (a failed open keeps it) and DrawPixel writes into it;
    ''' ImageBoxSelect draws a selection, moves it, widens it and drops it on a click outside.
    ''' </summary>
    <Fact>
    Public Sub ImageBoxOldAndImageBoxSelect()
        Using oForm = Ui.NewForm()
            Dim sFile = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".png")
            Using oBitmap As New Bitmap(40, 30)
                oBitmap.Save(sFile, Imaging.ImageFormat.Png)
            End Using
#Disable Warning BC40008
            Dim oOld As New Controls1.ImageBoxOld With {.Size = New Size(200, 200)}
#Enable Warning BC40008
            oForm.Controls.Add(oOld)
            Assert.True(oOld.OpenPicture(sFile))
            Assert.False(oOld.OpenPicture(sFile & ".fehlt"))
            Assert.Equal(40, oOld.PictureWidth)
            Assert.Equal(30, oOld.PictureHeigth)
            oOld.DrawPixel(1, 1, Color.Red)
            Assert.Equal(Color.Red.ToArgb, oOld.ReplaceImage.GetPixel(1, 1).ToArgb)
            IO.File.Delete(sFile)

            Dim oSelect As New Controls1.ImageBoxSelect With {.SelectRectangle = True, .Image = New Bitmap(100, 100), .Size = New Size(200, 200), .Location = New Point(220, 0)}
            oForm.Controls.Add(oSelect)
            Ui.Drag(oSelect, New Point(10, 10), New Point(60, 40))
            Assert.Equal(New Rectangle(10, 10, 50, 30), oSelect.GetRect())
            Ui.Drag(oSelect, New Point(30, 20), New Point(40, 25))
            Assert.Equal(New Rectangle(20, 15, 50, 30), oSelect.GetRect())
            Ui.Drag(oSelect, New Point(68, 30), New Point(88, 30))
            Assert.Equal(New Rectangle(20, 15, 70, 30), oSelect.GetRect())
            ' The right edge pulled past the left one turns the selection round.
            Ui.Mouse(oSelect, "OnMouseDown", MouseButtons.Left, 88, 30)
            Ui.Mouse(oSelect, "OnMouseMove", MouseButtons.Left, 5, 30)
            Ui.Mouse(oSelect, "OnMouseMove", MouseButtons.Left, 10, 30)
            Ui.Mouse(oSelect, "OnMouseUp", MouseButtons.Left, 10, 30)
            Assert.Equal(New Rectangle(12, 15, 8, 30), oSelect.GetRect())
            Ui.Mouse(oSelect, "OnMouseClick", MouseButtons.Left, 150, 150)
            Assert.Equal(Rectangle.Empty, oSelect.GetRect())
        End Using
    End Sub

    ''' <summary>
    ''' Print hands the page to user32 SendMessage(EM_FORMATRANGE) between GetHdc and
    ''' ReleaseHdc. Mono answers SendMessageA with a stub that formats nothing and returns 0, so
    ''' Print reports 0 (the first character not printed) and the page's Graphics is free again.
    ''' </summary>
    <Fact>
    Public Sub RichTextBoxPrintEndsAtUser32()
        Using oForm = Ui.NewForm()
            Dim oRtf As New Controls1.RichTextBoxPrintCtrl With {.Text = "Seite eins"}
            oForm.Controls.Add(oRtf)
            Using oBitmap As New Bitmap(850, 1100), g = Graphics.FromImage(oBitmap)
                Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings())
                Assert.Equal(0, oRtf.Print(0, oRtf.TextLength, e))
                g.Clear(Color.White)
            End Using
        End Using
    End Sub

End Class
