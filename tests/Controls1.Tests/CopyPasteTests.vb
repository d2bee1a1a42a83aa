Imports System.Linq

''' <summary>The copy and paste round trip through the clipboard (CopyPasteControls with ControlStorage).</summary>
Public Class CopyPasteTests

    Private Shared Function RoundTrip(ByVal oControl As Control, ByVal oTarget As Control) As Control
        Controls1.CopyPasteControls.CopyControl2ClipBoard(oControl)
        Return Controls1.CopyPasteControls.GetControlFromClipBoard(oTarget.Controls)
    End Function

    ''' <summary>
    ''' A copied control tree (a Frame holding a Label, a ComboBox with items and a
    ''' TabControl with its pages and their Frames) is rebuilt under new names, in edit mode.
    ''' </summary>
    <Fact>
    Public Sub CopiedTreeIsRebuilt()
        Using oForm = Ui.NewForm()
            Dim oFrame As New Controls1.Frame(oForm) With {.Text = "Adresse", .Size = New Size(400, 300)}
            Dim oLabel As New Controls1.Label(oFrame) With {.Text = "Ort"}
            Dim oCombo As New Controls1.ComboBox(oFrame)
            oCombo.Items.AddRange({"Bonn", "Bern"})
            Dim oTab As New Controls1.TabControl(oFrame)
            Dim oTarget As New Controls1.Panel With {.Location = New Point(0, 320), .Size = New Size(400, 200)}
            oForm.Controls.Add(oTarget)

            Dim oCopy = Assert.IsType(Of Controls1.Frame)(RoundTrip(oFrame, oTarget))
            Assert.Same(oTarget, oCopy.Parent)
            Assert.Equal("Adresse", oCopy.Text)
            Assert.NotEqual(oFrame.Name, oCopy.Name)
            Assert.True(oCopy.Editable)
            Assert.Equal("Ort", oCopy.Controls.OfType(Of Controls1.Label).Single().Text)
            Dim oComboCopy = oCopy.Controls.OfType(Of Controls1.ComboBox).Single()
            Assert.Equal({"Bonn", "Bern"}, oComboCopy.Items.Cast(Of String))
            Assert.True(oComboCopy.Editable)
            Dim oTabCopy = oCopy.Controls.OfType(Of Controls1.TabControl).Single()
            Assert.Equal({"TabPage1", "TabPage2"}, oTabCopy.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
            Assert.All(oTabCopy.TabPages.Cast(Of TabPage), Sub(p) Assert.IsType(Of Controls1.Frame)(p.Controls.Cast(Of Control).Single()))
        End Using
    End Sub

    ''' <summary>
    ''' A pasted PushButton keeps its image, and the ImageBox in a pasted Panel its Bitmap and
    ''' Original, which ControlStorage carries as Base64.
    ''' </summary>
    <Fact>
    Public Sub ImagesSurvive()
        Using oForm = Ui.NewForm()
            Dim oButton As New Controls1.PushButton(oForm) With {.Text = "OK"}
            Dim oImage As New Bitmap(6, 5)
            oImage.SetPixel(2, 3, Color.Red)
            oButton.Image = oImage
            Dim oCopy = Assert.IsType(Of Controls1.PushButton)(RoundTrip(oButton, oForm))
            Assert.Equal("OK", oCopy.Text)
            Dim oCopyImage = Assert.IsAssignableFrom(Of Bitmap)(oCopy.Image)
            Assert.Equal(oImage.Size, oCopyImage.Size)
            Assert.Equal(Color.Red.ToArgb, oCopyImage.GetPixel(2, 3).ToArgb)

            Dim oPanel As New Controls1.Panel(oForm) With {.Location = New Point(200, 0)}
            Dim oBox As New Controls1.ImageBox(oPanel)
            oBox.Bitmap = oImage
            Dim oBoxCopy = RoundTrip(oPanel, oForm).Controls.OfType(Of Controls1.ImageBox).Single()
            For Each oCopyBitmap In {oBoxCopy.Original, oBoxCopy.Bitmap}
                Assert.Equal(oImage.Size, oCopyBitmap.Size)
                Assert.Equal(Color.Red.ToArgb, oCopyBitmap.GetPixel(2, 3).ToArgb)
            Next
        End Using
    End Sub

    ''' <summary>ToggleSwitch and NumericUpDown are re-created by their type name, with their state and Editable back.</summary>
    <Fact>
    Public Sub ToggleSwitchAndNumericUpDownComeBackByTypeName()
        Using oForm = Ui.NewForm()
            Dim oSwitch As New Controls1.ToggleSwitch(oForm) With {.Checked = True}
            Dim oUpDown As New Controls1.NumericUpDown(oForm) With {.Value = 7}
            Dim oSwitchCopy = Assert.IsType(Of Controls1.ToggleSwitch)(RoundTrip(oSwitch, oForm))
            Assert.True(oSwitchCopy.Checked)
            Assert.False(oSwitchCopy.ThreeState)
            Assert.True(oSwitchCopy.Editable)
            Dim oUpDownCopy = Assert.IsType(Of Controls1.NumericUpDown)(RoundTrip(oUpDown, oForm))
            Assert.Equal(7D, oUpDownCopy.Value)
            Assert.True(oUpDownCopy.Editable)
            Assert.Equal(Color.LightBlue, oUpDownCopy.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' With BaseControl False only the children are pasted and no control is returned; a moved
    ''' control leaves its parent and comes back under its own name.
    ''' </summary>
    <Fact>
    Public Sub ChildrenOnlyAndMove()
        Using oForm = Ui.NewForm()
            Dim oFrame As New Controls1.Frame(oForm)
            Dim oLabel As New Controls1.Label(oFrame) With {.Text = "Kind"}
            Dim oTarget As New Controls1.Panel With {.Location = New Point(300, 0)}
            oForm.Controls.Add(oTarget)
            Controls1.CopyPasteControls.CopyControl2ClipBoard(oFrame, False)
            Assert.Null(Controls1.CopyPasteControls.GetControlFromClipBoard(oTarget.Controls))
            Assert.Equal("Kind", oTarget.Controls.OfType(Of Controls1.Label).Single().Text)

            Controls1.CopyPasteControls.MoveControl2ClipBoard(oLabel)
            Assert.Empty(oFrame.Controls)
            Assert.Equal(oLabel.Name, Controls1.CopyPasteControls.GetControlFromClipBoard(oTarget.Controls).Name)
        End Using
    End Sub

End Class
