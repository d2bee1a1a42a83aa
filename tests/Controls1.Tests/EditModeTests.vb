''' <summary>Edit mode of every control.</summary>
Public Class EditModeTests

    ''' <summary>
    ''' New(parent) puts the control on its parent in edit mode; Location and a drag end on the
    ''' 10 x 23 grid; a drag at the right edge widens it; the property dialog (right click, or
    ''' the Options menu of Frame and Panel) writes back.
    ''' </summary>
    <Theory>
    <InlineData(GetType(Controls1.Label))>
    <InlineData(GetType(Controls1.DataField))>
    <InlineData(GetType(Controls1.ComboBox))>
    <InlineData(GetType(Controls1.CheckBox))>
    <InlineData(GetType(Controls1.RadioButton))>
    <InlineData(GetType(Controls1.ToggleSwitch))>
    <InlineData(GetType(Controls1.PushButton))>
    <InlineData(GetType(Controls1.Frame))>
    <InlineData(GetType(Controls1.Panel))>
    <InlineData(GetType(Controls1.TabControl))>
    <InlineData(GetType(Controls1.TreeView))>
    <InlineData(GetType(Controls1.ListBox))>
    <InlineData(GetType(Controls1.CheckedListBox))>
    <InlineData(GetType(Controls1.DataGridView))>
    <InlineData(GetType(Controls1.MaskedTextBox))>
    <InlineData(GetType(Controls1.DateTimePicker))>
    <InlineData(GetType(Controls1.Statusbar))>
    <InlineData(GetType(Controls1.RichTextBoxPrintCtrl))>
    <InlineData(GetType(Controls1.ImageBox))>
    <InlineData(GetType(Controls1.NumericUpDown))>
    Public Sub NewOnParentIsEditableMovableAndSnaps(ByVal tControl As Type)
        Using oForm = Ui.NewForm()
            Dim oHost As New Controls1.Panel With {.Dock = DockStyle.Fill}
            oForm.Controls.Add(oHost)
            Dim oControl As Control = CType(Activator.CreateInstance(tControl, New Object() {oHost}), Control)
            Dim o As Object = oControl
            Assert.Same(oHost, oControl.Parent)
            Assert.True(o.Editable)

            o.Location = New Point(27, 35)
            Assert.Equal(New Point(30, 46), oControl.Location)
            ' NumericUpDown takes only New(parent), the grid and Editable from DateTimePicker.
            If tControl Is GetType(Controls1.NumericUpDown) Then Return

            ' ImageBox takes the mouse on its inner picture box.
            Dim oMouse As Control = If(TypeOf oControl Is Controls1.ImageBox, oControl.Controls(0), oControl)
            Application.DoEvents()
            Cursor.Position = oHost.PointToScreen(New Point(143, 120))
            Ui.Mouse(oMouse, "OnMouseDown", MouseButtons.Left, 5, 5)
            Ui.Mouse(oMouse, "OnMouseMove", MouseButtons.Left, 5, 5)
            Ui.Mouse(oMouse, "OnMouseUp", MouseButtons.Left, 5, 5)
            Assert.Equal(Ui.Snap(New Point(138, 115)), oControl.Location)

            Dim nWidth As Integer = oControl.Width
            Ui.Mouse(oMouse, "OnMouseMove", MouseButtons.None, nWidth - 2, 8)
            Ui.Mouse(oMouse, "OnMouseDown", MouseButtons.Left, nWidth - 2, 8)
            Ui.Mouse(oMouse, "OnMouseMove", MouseButtons.Left, nWidth + 28, 8)
            Ui.Mouse(oMouse, "OnMouseUp", MouseButtons.Left, nWidth + 28, 8)
            Assert.Equal(nWidth + 30, oControl.Width)

            Using Ui.OnDialog(Of Controls1.PropertyViewer)(Sub(p) p.Propertys.Location = New Point(200, 92))
                If TypeOf oControl Is Controls1.Frame OrElse TypeOf oControl Is Controls1.Panel Then
                    oControl.ContextMenuStrip.Items("mnuOptions").PerformClick()
                Else
                    Ui.Mouse(oMouse, "OnMouseDown", MouseButtons.Right, 5, 5)
                    Ui.Mouse(oMouse, "OnMouseUp", MouseButtons.Right, 5, 5)
                End If
            End Using
            Assert.Equal(New Point(200, 92), oControl.Location)
        End Using
    End Sub

    ''' <summary>
    ''' A control made in code has no name: in edit mode it still selects itself on focus, and
    ''' switching edit mode on twice keeps the colour that switching it off brings back.
    ''' </summary>
    <Theory>
    <InlineData(GetType(Controls1.Label))>
    <InlineData(GetType(Controls1.ComboBox))>
    <InlineData(GetType(Controls1.CheckBox))>
    <InlineData(GetType(Controls1.RadioButton))>
    <InlineData(GetType(Controls1.PushButton))>
    <InlineData(GetType(Controls1.TreeView))>
    <InlineData(GetType(Controls1.ListBox))>
    <InlineData(GetType(Controls1.CheckedListBox))>
    <InlineData(GetType(Controls1.DataGridView))>
    <InlineData(GetType(Controls1.MaskedTextBox))>
    <InlineData(GetType(Controls1.DateTimePicker))>
    <InlineData(GetType(Controls1.Statusbar))>
    <InlineData(GetType(Controls1.RichTextBoxPrintCtrl))>
    <InlineData(GetType(Controls1.ImageBox))>
    Public Sub MadeInCodeTakesFocusAndKeepsItsColour(ByVal tControl As Type)
        Using oForm = Ui.NewForm()
            Dim oControl As Control = CType(Activator.CreateInstance(tControl), Control)
            oForm.Controls.Add(oControl)
            Dim oColoured As Control = If(TypeOf oControl Is Controls1.ImageBox, oControl.Controls(0), oControl)
            Dim oColour As Color = oColoured.BackColor
            Dim o As Object = oControl
            o.Editable = True
            o.Editable = True
            Ui.Raise(oControl, "OnGotFocus", EventArgs.Empty)
            Assert.Equal(Color.LightCoral, oColoured.BackColor)
            o.Editable = False
            Assert.Equal(oColour, oColoured.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' The Frame on a TabControl page takes the reduced dialog's values, Location through the
    ''' grid like any other Frame.
    ''' </summary>
    <Fact>
    Public Sub FrameOnATabPageTakesTheReducedDialog()
        Using oForm = Ui.NewForm()
            Dim oTab As New Controls1.TabControl(oForm)
            Dim oFrame As Controls1.Frame = oTab.TabPages(0).Controls.OfType(Of Controls1.Frame).Single()
            oFrame.ReducedEditable = True
            Using Ui.OnDialog(Of Controls1.PropertyViewer)(Sub(p) p.Propertys.Text = "Seite")
                Ui.Mouse(oFrame, "OnMouseDown", MouseButtons.Right, 5, 5)
            End Using
            Assert.Equal("Seite", oFrame.Text)
        End Using
    End Sub

    ''' <summary>Delete removes a DataField in the full layout mode only, not while just its text or the reduced dialog is editable.</summary>
    <Fact>
    Public Sub DataFieldDeletesOnlyInFullLayoutMode()
        Using oForm = Ui.NewForm()
            Dim oField As New Controls1.DataField(oForm) With {.TextOnlyEditable = True}
            Ui.Press(oField, Keys.Delete)
            Assert.Same(oForm, oField.Parent)
            oField.TextOnlyEditable = False
            oField.ReducedEditable = True
            Ui.Press(oField, Keys.Delete)
            Assert.Same(oForm, oField.Parent)
            oField.ReducedEditable = False
            Ui.Press(oField, Keys.Delete)
            Assert.Null(oField.Parent)
        End Using
    End Sub

    ''' <summary>The full dialog of a MaskedTextBox shows its Code and writes it back.</summary>
    <Fact>
    Public Sub MaskedTextBoxDialogKeepsTheCode()
        Using oForm = Ui.NewForm()
            Dim oBox As New Controls1.MaskedTextBox(oForm) With {.Code = "PLZ"}
            Dim sShown As String = Nothing
            Using Ui.OnDialog(Of Controls1.PropertyViewer)(Sub(p)
                                                                sShown = p.Propertys.Code
                                                                p.Propertys.Code = "ORT"
                                                            End Sub)
                Ui.Mouse(oBox, "OnMouseDown", MouseButtons.Right, 5, 5)
            End Using
            Assert.Equal("PLZ", sShown)
            Assert.Equal("ORT", oBox.Code)
        End Using
    End Sub

End Class
