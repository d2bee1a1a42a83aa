' Implements a container control that can be switched at run time into an edit mode, where it
' turns light green, offers a context menu for adding child controls, and can be moved, resized,
' copied, cut, pasted and deleted with mouse and keyboard. The Editable, TextOnlyEditable and
' ReducedEditable setters decide which context menu is installed and whether the options entries
' are visible, and the mouse and key handlers read the same flags. A drag runs across three
' handlers: hovering in OnMouseMove sets the edge flags, OnMouseDown turns them into a move or a
' resize, OnMouseMove applies it, and OnMouseUp snaps the result to the grid and ends it. Menu
' texts live in an index-keyed dictionary that the constructors fill from the menu items or take
' from an enclosing Frame, and its setter writes the texts back onto the items.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' Shown in the toolbox with the Panel.png bitmap stored next to this type. Its Controls collection
''' receives the children that the add handlers create, and it is the collection passed to
''' GetControlFromClipBoard.
''' </summary>
<ToolboxBitmap(GetType(Panel), "Panel.png")> _
Public Class Panel

  ' Nested Types 
    Public Class Settings


        ' Properties
        <Category("Layout")> _
  Public Property Anchor() As AnchorStyles
    Get
            ' The Settings properties are copied in from the panel before the options dialog opens
            ' and are read back after it closes. The Layout category groups them in the property
            ' grid.
            Return _Anchor


    End Get
    Set(ByVal value As AnchorStyles)
            _Anchor = value


    End Set
  End Property
  <Category("Layout")> _
  Public Property Location() As Point
    Get
            Return _Location


    End Get
    Set(ByVal value As Point)
            _Location = value


    End Set
  End Property
  <Category("Layout")> _
  Public Property Size() As Size
    Get
            Return _Size


    End Get
    Set(ByVal value As Size)
            _Size = value


    End Set
  End Property


        ' Fields
        Private _Anchor As AnchorStyles
        Private _Location As Point
        Private _Size As Size
    End Class
    Public Class SettingsText

    End Class
    ''' <summary>
    ''' Same as Settings without Anchor. It is used for the dialog that a right click opens in
    ''' reduced mode.
    ''' </summary>
    Public Class SettingsReduced
        ' Properties
        <Category("Layout")> _
      Public Property Location() As Point
        Get
            Return _Location


        End Get
        Set(ByVal value As Point)
            _Location = value


        End Set
      End Property
      <Category("Layout")> _
      Public Property Size() As Size
        Get
            Return _Size


        End Get
        Set(ByVal value As Size)
            _Size = value


        End Set
      End Property


        ' Fields
        Private _Location As Point
        Private _Size As Size
    End Class

    ' Methods 
    Public Sub New()
        InitializeComponent()


        ' Starts outside edit mode, with no grid snapping. TextOnlyEditable and ReducedEditable
        ' are set while Editable is still False, so their setters change no menu.
        TextOnlyEditable = False
        ReducedEditable = False
        ' An empty question makes the Delete key remove the panel without asking, as handled in
        ' OnKeyDown.
        TranslateDeleteQuestion = ""


        ' Fills the translation dictionary from the current menu item texts, so the getter returns
        ' real labels even before any translation is applied.
        InitContextMenuOptionsText()


        FitToGrid = False
        ' The panel has no parent yet, so the Editable setter takes its Else path and hides the
        ' options entries.
        Editable = False
        Root = False


        ' The cursor in place now is the one that OnMouseUp and the Editable setter put back after
        ' a drag.
        oCursorStore = Me.Cursor
        ' The grid cell is 10 wide and 23 high. With it, the Location setter turns X 47 into 50
        ' and Y 35 into 46.
        FitToGridSize = New Point(10, 23)


    End Sub
    ''' <summary>
    ''' Creates a panel directly inside a running edit surface. It adds itself to oParent, takes the
    ''' menu texts and delete question from a Frame parent, starts in edit mode with grid snapping,
    ''' and is then selected and brought to the front.
    ''' </summary>
    Public Sub New(ByVal oParent As System.Windows.Forms.Control)
        InitializeComponent()


        TextOnlyEditable = False
        ReducedEditable = False
        ' A GUID name is given before the panel is added, because the select step at the end finds
        ' the panel in the parent's Controls collection by this key.
        If String.IsNullOrEmpty(Me.Name) Then Me.Name = System.Guid.NewGuid().ToString()
        FitToGridSize = New Point(10, 23)


        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        Try
            ' The parent is matched by its full type name string, so only a direct Frame parent
            ' hands over translations. For any other parent the dictionary stays empty and
            ' TranslateDeleteQuestion stays Nothing, which OnKeyDown treats like an empty
            ' question.
            If Me.Parent.GetType().ToString() = "Controls1.Frame" Then
                ' The setter keeps the Frame's own dictionary object, so panel and Frame share one
                ' dictionary. The setter also relabels the menu items.
                Me.TranslateContextMenuOptions = CType(Me.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent, Frame).TranslateDeleteQuestion
            End If
        Catch
            ' If anything fails, the panel falls back to no delete question and its own menu
            ' texts.
            TranslateDeleteQuestion = ""
            InitContextMenuOptionsText()
        End Try
        Root = False
        FitToGrid = True
        ' Editable is set after the parent is known, so its setter can test the parent's ToString
        ' prefix and show the options entries for a Controls1 parent.
        Editable = True
        oCursorStore = Me.Cursor
        ' The panel is looked up by the GUID name set above and selected among its new siblings.
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()

    End Sub
    ''' <summary>
    ''' Creates a panel that fills a tab page. It searches the page and up to two of its ancestors
    ''' for a Frame that supplies menu texts and the delete question, and it starts in edit mode
    ''' with grid snapping.
    ''' </summary>
    Public Sub New(ByVal oParent As System.Windows.Forms.TabPage)
        InitializeComponent()
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        Try

            ' The search checks three levels: the page, its parent and that parent's parent. If an
            ' ancestor is missing, GetType on Nothing throws, and the Catch resets the texts.
            If Me.Parent.GetType().ToString() = "Controls1.Frame" Then
                Me.TranslateContextMenuOptions = CType(Me.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent, Frame).TranslateDeleteQuestion
            ElseIf Me.Parent.Parent.GetType().ToString() = "Controls1.Frame" Then
                Me.TranslateContextMenuOptions = CType(Me.Parent.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent.Parent, Frame).TranslateDeleteQuestion
            ElseIf Me.Parent.Parent.Parent.GetType().ToString() = "Controls1.Frame" Then
                Me.TranslateContextMenuOptions = CType(Me.Parent.Parent.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent.Parent.Parent, Frame).TranslateDeleteQuestion
            End If

        Catch
            TranslateDeleteQuestion = ""
            InitContextMenuOptionsText()
        End Try
        Root = False
        FitToGrid = True
        Editable = True
        ' Fill docking makes the panel cover the whole page.
        Me.Dock = DockStyle.Fill
        ' Here the name is assigned after the panel has been added to the page, but still before
        ' the lookup on the next line needs it.
        If String.IsNullOrEmpty(Me.Name) Then Me.Name = System.Guid.NewGuid().ToString()
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Writes each menu item's current text under a fixed index, from 0 for the button item to 17
    ''' for the toggle switch. The TranslateContextMenuOptions setter uses the same index-to-item
    ''' mapping, so the two must be changed together. Each key is removed before Add because
    ''' Dictionary.Add throws on an existing key, which lets the method run again, as it does in the
    ''' constructors' Catch blocks.
    ''' </summary>
    Private Sub InitContextMenuOptionsText()
        If dicTranslateContextMenuOptions.ContainsKey(0) Then dicTranslateContextMenuOptions.Remove(0)
        dicTranslateContextMenuOptions.Add(0, mnuButton.Text)
        If dicTranslateContextMenuOptions.ContainsKey(1) Then dicTranslateContextMenuOptions.Remove(1)
        dicTranslateContextMenuOptions.Add(1, mnuCheckbox.Text)
        If dicTranslateContextMenuOptions.ContainsKey(2) Then dicTranslateContextMenuOptions.Remove(2)
        dicTranslateContextMenuOptions.Add(2, mnuComboBox.Text)
        If dicTranslateContextMenuOptions.ContainsKey(3) Then dicTranslateContextMenuOptions.Remove(3)
        dicTranslateContextMenuOptions.Add(3, mnuCopy.Text)
        If dicTranslateContextMenuOptions.ContainsKey(4) Then dicTranslateContextMenuOptions.Remove(4)
        dicTranslateContextMenuOptions.Add(4, mnuCut.Text)
        If dicTranslateContextMenuOptions.ContainsKey(5) Then dicTranslateContextMenuOptions.Remove(5)
        dicTranslateContextMenuOptions.Add(5, mnuDatafield.Text)
        If dicTranslateContextMenuOptions.ContainsKey(6) Then dicTranslateContextMenuOptions.Remove(6)
        dicTranslateContextMenuOptions.Add(6, mnuDatafield2.Text)
        If dicTranslateContextMenuOptions.ContainsKey(7) Then dicTranslateContextMenuOptions.Remove(7)
        dicTranslateContextMenuOptions.Add(7, mnuDate.Text)
        If dicTranslateContextMenuOptions.ContainsKey(8) Then dicTranslateContextMenuOptions.Remove(8)
        dicTranslateContextMenuOptions.Add(8, mnuUpDown.Text)
        If dicTranslateContextMenuOptions.ContainsKey(9) Then dicTranslateContextMenuOptions.Remove(9)
        dicTranslateContextMenuOptions.Add(9, mnuFrame.Text)
        If dicTranslateContextMenuOptions.ContainsKey(10) Then dicTranslateContextMenuOptions.Remove(10)
        dicTranslateContextMenuOptions.Add(10, mnuImageBox.Text)
        If dicTranslateContextMenuOptions.ContainsKey(11) Then dicTranslateContextMenuOptions.Remove(11)
        dicTranslateContextMenuOptions.Add(11, mnuLabel.Text)
        If dicTranslateContextMenuOptions.ContainsKey(12) Then dicTranslateContextMenuOptions.Remove(12)
        dicTranslateContextMenuOptions.Add(12, mnuOptions.Text)
        If dicTranslateContextMenuOptions.ContainsKey(13) Then dicTranslateContextMenuOptions.Remove(13)
        dicTranslateContextMenuOptions.Add(13, mnuPaste.Text)
        If dicTranslateContextMenuOptions.ContainsKey(14) Then dicTranslateContextMenuOptions.Remove(14)
        dicTranslateContextMenuOptions.Add(14, mnuRadioButton.Text)
        If dicTranslateContextMenuOptions.ContainsKey(15) Then dicTranslateContextMenuOptions.Remove(15)
        dicTranslateContextMenuOptions.Add(15, mnuRtf.Text)
        If dicTranslateContextMenuOptions.ContainsKey(16) Then dicTranslateContextMenuOptions.Remove(16)
        dicTranslateContextMenuOptions.Add(16, mnuTab.Text)
        If dicTranslateContextMenuOptions.ContainsKey(17) Then dicTranslateContextMenuOptions.Remove(17)
        dicTranslateContextMenuOptions.Add(17, mnuToggleSwitch.Text)

    End Sub
    ''' <summary>
    ''' Binds the window manager function DwmIsCompositionEnabled, which reports its answer through
    ''' the ByRef argument.
    ''' </summary>
    Private Declare Sub CheckGlassStyle Lib "dwmapi" Alias "DwmIsCompositionEnabled" (ByRef Enable As Boolean)
    ''' <summary>
    ''' Returns False when the call fails, for example where dwmapi cannot be loaded. In that case
    ''' the Paint handler draws nothing.
    ''' </summary>
    Private Function IsCompositionEnabled() As Boolean
        Try
            Dim ret As Boolean
            CheckGlassStyle(ret)
            Return ret
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Draws the panel's Text only when Glass is set, the OS major version is above 5 and
    ''' composition is on. The text is drawn six times in white, in two columns (xPos - 2 and xPos)
    ''' by three rows (-1, 0 and 1), and then once in ForeColor at xPos - 1, which leaves a white
    ''' halo. For example, xPos 8 puts the white copies at x 6 and 8 and the foreground at x 7.
    ''' </summary>
    Private Sub Frame_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If bGlass Then
            If System.Environment.OSVersion.Version.Major > 5 Then
                If IsCompositionEnabled() Then
                    Dim xPos As Integer = 8
                    If Me.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                        ' In right-to-left layout the text ends 5 pixels from the right edge. A
                        ' width of 200 with measured text of 60 gives xPos = 200 - 65 = 135.
                        xPos = Me.Width - CInt(e.Graphics.MeasureString(Me.Text, Me.Font).Width + 5)
                    End If
                    e.Graphics.DrawString(Me.Text, Me.Font, Brushes.White, New Point(xPos, 0))
                    e.Graphics.DrawString(Me.Text, Me.Font, Brushes.White, New Point(xPos - 2, 0))
                    e.Graphics.DrawString(Me.Text, Me.Font, Brushes.White, New Point(xPos, -1))
                    e.Graphics.DrawString(Me.Text, Me.Font, Brushes.White, New Point(xPos - 2, -1))
                    e.Graphics.DrawString(Me.Text, Me.Font, Brushes.White, New Point(xPos, 1))
                    e.Graphics.DrawString(Me.Text, Me.Font, Brushes.White, New Point(xPos - 2, 1))
                    ' Only the foreground brush is created here, so only it is disposed; the white
                    ' ones are shared system brushes.
                    Using oForeBrush As New SolidBrush(Me.ForeColor)
                        e.Graphics.DrawString(Me.Text, Me.Font, oForeBrush, New Point(xPos - 1, 0))
                    End Using
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the panel's anchor, position and size through a PropertyViewer dialog on a Settings
    ''' copy. The result of ShowDialog is not checked, so whatever the Settings object holds when
    ''' the dialog closes is applied.
    ''' </summary>
    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        Dim oSettings As New Settings

        oSettings.Anchor = Me.Anchor
        oSettings.Location = Me.Location
        oSettings.Size = Me.Size
        Using dlg As New PropertyViewer(oSettings)
            dlg.ShowDialog()
        End Using

        Me.Anchor = oSettings.Anchor
        ' Me.Location is the shadowed property, so the edited position is snapped when FitToGrid
        ' is on.
        Me.Location = oSettings.Location
        Me.Size = oSettings.Size
    End Sub

    ''' <summary>
    ''' Each add handler follows one pattern. The panel's BackColor goes back to the default while
    ''' the child is constructed with this panel as its argument. The child is then set to fit its
    ''' grid and placed at oActualMouseLocation, and the panel's edit-mode green is restored last.
    ''' </summary>
    Private Sub mnuLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLabel.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oLabel As New Label(Me)
        oLabel.FitToGrid = True
        oLabel.Text = "Label"
        ' oActualMouseLocation is in this panel's client coordinates and is recorded by
        ' OnMouseDown. Before any recorded click it is (0, 0).
        oLabel.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuDatafield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatafield.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oDataField As New DataField(Me)
        oDataField.FitToGrid = True
        oDataField.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub
    ''' <summary>
    ''' Same as the single-line data field handler, with Multiline also turned on.
    ''' </summary>
    Private Sub mnuDatafield2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatafield2.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oDataField As New DataField(Me)
        oDataField.FitToGrid = True
        oDataField.Multiline = True
        oDataField.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuRtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRtf.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oRichTextBoxPrintCtrl As New RichTextBoxPrintCtrl(Me)
        oRichTextBoxPrintCtrl.FitToGrid = True
        oRichTextBoxPrintCtrl.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuComboBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuComboBox.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oComboBox As New ComboBox(Me)
        oComboBox.FitToGrid = True
        oComboBox.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuCheckbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckbox.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oChkBox As New CheckBox(Me)
        oChkBox.FitToGrid = True
        oChkBox.Text = "CheckBox"
        oChkBox.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuToggleSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToggleSwitch.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oToggleSwitch As New ToggleSwitch(Me)
        oToggleSwitch.FitToGrid = True
        oToggleSwitch.Text = "ToggleSwitch"
        oToggleSwitch.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRadioButton.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oOptBox As New RadioButton(Me)
        oOptBox.FitToGrid = True
        oOptBox.Text = "RadioButton"
        oOptBox.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuUpDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpDown.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oNumericUpDown As New NumericUpDown(Me)
        oNumericUpDown.FitToGrid = True
        oNumericUpDown.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDate.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oDateTimePicker As New DateTimePicker(Me)
        oDateTimePicker.FitToGrid = True
        oDateTimePicker.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuButton.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oBtn As New PushButton(Me)
        oBtn.FitToGrid = True
        oBtn.Text = "PushButton"
        oBtn.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' A nested Frame receives the same dictionary object and delete question, so menus and delete
    ''' prompts inside it use this panel's texts.
    ''' </summary>
    Private Sub mnuFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFrame.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oFrame As New Frame(Me)
        oFrame.FitToGrid = True
        oFrame.Text = "Frame"
        oFrame.TranslateContextMenuOptions = Me.TranslateContextMenuOptions
        oFrame.TranslateDeleteQuestion = Me.TranslateDeleteQuestion
        oFrame.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    Private Sub mnuTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTab.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oTab As New Controls1.TabControl(Me)
        oTab.FitToGrid = True
        oTab.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' Unlike the other children added here, the image box is given a GUID name explicitly.
    ''' </summary>
    Private Sub mnuImageBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageBox.Click
        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Dim oImageBox As New Controls1.ImageBox(Me)
        oImageBox.Name = System.Guid.NewGuid().ToString
        oImageBox.FitToGrid = True
        oImageBox.Location = oActualMouseLocation
        Me.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' Copying works only in full edit mode. A parent whose ToString starts with Controls1 leads to
    ''' the one-argument call, while any other parent, or none, passes False as the second argument.
    ''' Exceptions are swallowed, so a failed copy shows no message.
    ''' </summary>
    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        If Editable = True Then
            If (TextOnlyEditable = False) AndAlso (ReducedEditable = False) Then
                Try
                    If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                        CopyControl2ClipBoard(Me)
                    Else
                        CopyControl2ClipBoard(Me, False)
                    End If

                Catch
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cut uses the same mode checks and the same choice of second argument as copy.
    ''' </summary>
    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        If Editable = True Then
            If (TextOnlyEditable = False) AndAlso (ReducedEditable = False) Then
                Try
                    If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                        MoveControl2ClipBoard(Me)
                    Else
                        MoveControl2ClipBoard(Me, False)
                    End If
                Catch
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Places the control returned by GetControlFromClipBoard at the point where the menu was
    ''' opened. When the call returns Nothing, no position is set.
    ''' </summary>
    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        If Editable = True Then
            If (TextOnlyEditable = False) AndAlso (ReducedEditable = False) Then
                Dim oTemp As Control = GetControlFromClipBoard(Me.Controls)
                If Not oTemp Is Nothing Then
                    oTemp.Location = oActualMouseLocation
                End If
            End If
        End If
    End Sub
    ' Properties
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage

        End Get
        Set(ByVal value As Boolean)
            bFixLanguage = value

        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
Public Property Glass() As Boolean
        Get
            ' Read only by the Paint handler. Changing it does not invalidate the panel, so the
            ' new look appears at the next repaint.
            Return bGlass

        End Get
        Set(ByVal value As Boolean)
            bGlass = value

        End Set
    End Property
    ''' <summary>
    ''' Turns edit mode on or off. The options entries are shown only when neither restricted mode
    ''' is set and the parent's ToString starts with Controls1. This check runs before the new value
    ''' is stored and also when switching off. Switching on saves the current context menu unless
    ''' cmsOptions is already installed, so setting True twice does not overwrite the saved menu
    ''' with cmsOptions. Switching off restores the saved menu only when cmsOptions is the current
    ''' one.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
      Public Property Editable() As Boolean
        Get
            Return bEditable


        End Get
        Set(ByVal value As Boolean)
            Try
                If (bTextOnlyEditable = False) AndAlso (bReducedEditable = False) AndAlso Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                    mnuOptions.Visible = True
                    tsOptions.Visible = True
                Else
                    mnuOptions.Visible = False
                    tsOptions.Visible = False
                End If
            Catch
            End Try
            bEditable = value
            If bEditable Then
                If Not Me.ContextMenuStrip Is cmsOptions Then oContextMenuStripStore = Me.ContextMenuStrip
                If (bTextOnlyEditable = False) AndAlso (bReducedEditable = False) Then Me.ContextMenuStrip = cmsOptions
                Me.BackColor = Color.LightGreen
            Else
                If Me.ContextMenuStrip Is cmsOptions Then Me.ContextMenuStrip = oContextMenuStripStore
                Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
            End If

            ' Any drag in progress is dropped and the cursor restored, so a drag started before a
            ' mode change does not resume afterwards.
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        End Set
    End Property

    ''' <summary>
    ''' True hides the options entries and puts back the menu saved by the Editable setter, which is
    ''' Nothing if edit mode was never switched on. False reinstalls cmsOptions only while Editable
    ''' is True and ReducedEditable is False, and it does not save the current menu first.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
      Public Property TextOnlyEditable() As Boolean
        Get
            Return bTextOnlyEditable

        End Get
        Set(ByVal value As Boolean)
            bTextOnlyEditable = value
            If bTextOnlyEditable = True Then
                mnuOptions.Visible = False
                tsOptions.Visible = False
                Me.ContextMenuStrip = oContextMenuStripStore
            Else
                If (bReducedEditable = False) Then
                    If Editable = True Then
                        Me.ContextMenuStrip = cmsOptions
                        If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                            mnuOptions.Visible = True
                            tsOptions.Visible = True
                        End If
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Mirrors TextOnlyEditable with the roles of the two flags swapped. In reduced mode,
    ''' OnMouseDown opens a SettingsReduced dialog on a right click.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable() As Boolean
        Get
            Return bReducedEditable

        End Get
        Set(ByVal value As Boolean)
            bReducedEditable = value
            If bReducedEditable = True Then
                mnuOptions.Visible = False
                tsOptions.Visible = False
                Me.ContextMenuStrip = oContextMenuStripStore
            Else
                If (bTextOnlyEditable = False) Then
                    If Editable = True Then
                        Me.ContextMenuStrip = cmsOptions
                        If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                            mnuOptions.Visible = True
                            tsOptions.Visible = True
                        End If
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Toggled by a Ctrl+left click in OnMouseDown.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
      Public Property Mark() As Boolean
        Get
            Return bMark


        End Get
        Set(ByVal value As Boolean)
            bMark = value


        End Set
  End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
Public Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(ByVal value As Boolean)
            _FitToGrid = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
Public Property FitToGridSize() As Point
        Get
            Return _FitToGridSize
        End Get
        Set(ByVal value As Point)
            _FitToGridSize = value
        End Set
    End Property

    ''' <summary>
    ''' Declared with Shadows, not Overrides, so code that holds this panel as a Control calls the
    ''' base Location and skips the snap. The same happens with MyBase.Location and with the Left
    ''' and Top changes in OnMouseMove.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As Point)
            If FitToGrid = True Then
                ' Math.Round on a Double rounds halves to even, so on a 10 pixel grid X 47 becomes
                ' 50 but X 45 becomes 40, because 4.5 rounds to 4. Y 35 / 23 is about 1.52, which
                ' rounds to 2 and gives 46. A zero grid dimension makes the quotient infinite or
                ' NaN, and the conversion to Integer throws.
                MyBase.Location = New Point(CType(Math.Round(value.X / FitToGridSize.X), Integer) * FitToGridSize.X, CType(Math.Round(value.Y / FitToGridSize.Y), Integer) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only stored here; the constructors set it to False.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Root() As Boolean
        Get
            Return _Root
        End Get
        Set(ByVal value As Boolean)
            _Root = value
        End Set
    End Property

    ''' <summary>
    ''' Text of the confirmation box shown for the Delete key. Nothing or an empty string removes
    ''' the panel without asking.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
Public Property TranslateDeleteQuestion() As String
        Get
            Return _TranslateDeleteQuestion
        End Get
        Set(ByVal value As String)
            _TranslateDeleteQuestion = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from designer serialization, so the designer does not write it into code. The getter
    ''' returns the live dictionary, not a copy. The setter ignores Nothing, keeps the given
    ''' dictionary object itself, and relabels each menu item whose index is present, while items
    ''' with a missing key keep their text.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property TranslateContextMenuOptions() As Dictionary(Of Integer, String)
        Get
            Return dicTranslateContextMenuOptions
        End Get
        Set(ByVal value As Dictionary(Of Integer, String))
            If Not value Is Nothing Then
                dicTranslateContextMenuOptions = value
                ' This index-to-item mapping must match InitContextMenuOptionsText.
                If dicTranslateContextMenuOptions.ContainsKey(0) = True Then mnuButton.Text = dicTranslateContextMenuOptions(0)
                If dicTranslateContextMenuOptions.ContainsKey(1) = True Then mnuCheckbox.Text = dicTranslateContextMenuOptions(1)
                If dicTranslateContextMenuOptions.ContainsKey(2) = True Then mnuComboBox.Text = dicTranslateContextMenuOptions(2)
                If dicTranslateContextMenuOptions.ContainsKey(3) = True Then mnuCopy.Text = dicTranslateContextMenuOptions(3)
                If dicTranslateContextMenuOptions.ContainsKey(4) = True Then mnuCut.Text = dicTranslateContextMenuOptions(4)
                If dicTranslateContextMenuOptions.ContainsKey(5) = True Then mnuDatafield.Text = dicTranslateContextMenuOptions(5)
                If dicTranslateContextMenuOptions.ContainsKey(6) = True Then mnuDatafield2.Text = dicTranslateContextMenuOptions(6)
                If dicTranslateContextMenuOptions.ContainsKey(7) = True Then mnuDate.Text = dicTranslateContextMenuOptions(7)
                If dicTranslateContextMenuOptions.ContainsKey(8) = True Then mnuUpDown.Text = dicTranslateContextMenuOptions(8)
                If dicTranslateContextMenuOptions.ContainsKey(9) = True Then mnuFrame.Text = dicTranslateContextMenuOptions(9)
                If dicTranslateContextMenuOptions.ContainsKey(10) = True Then mnuImageBox.Text = dicTranslateContextMenuOptions(10)
                If dicTranslateContextMenuOptions.ContainsKey(11) = True Then mnuLabel.Text = dicTranslateContextMenuOptions(11)
                If dicTranslateContextMenuOptions.ContainsKey(12) = True Then mnuOptions.Text = dicTranslateContextMenuOptions(12)
                If dicTranslateContextMenuOptions.ContainsKey(13) = True Then mnuPaste.Text = dicTranslateContextMenuOptions(13)
                If dicTranslateContextMenuOptions.ContainsKey(14) = True Then mnuRadioButton.Text = dicTranslateContextMenuOptions(14)
                If dicTranslateContextMenuOptions.ContainsKey(15) = True Then mnuRtf.Text = dicTranslateContextMenuOptions(15)
                If dicTranslateContextMenuOptions.ContainsKey(16) = True Then mnuTab.Text = dicTranslateContextMenuOptions(16)
                If dicTranslateContextMenuOptions.ContainsKey(17) = True Then mnuToggleSwitch.Text = dicTranslateContextMenuOptions(17)

            End If
        End Set
    End Property

    ' Methods 
    Protected Overrides Sub OnDragEnter(ByVal drgevent As System.Windows.Forms.DragEventArgs)
        ' In edit mode every drag is offered all effects. The base call then raises DragEnter,
        ' whose handlers can still change the effect.
        If bEditable = True Then
            drgevent.Effect = DragDropEffects.All

        End If
        MyBase.OnDragEnter(drgevent)
    End Sub
    ''' <summary>
    ''' In edit mode the base is not called, so MouseDown handlers are not notified. Text-only mode
    ''' does nothing beyond selecting the panel. Reduced mode opens a Location and Size dialog on a
    ''' right click and records every click point, while full mode records only right-click points,
    ''' which the add and paste items use.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If bEditable = True Then
            Me.Select()
            If TextOnlyEditable = False Then
                If ReducedEditable = True Then
                    If e.Button = Windows.Forms.MouseButtons.Right Then
                        Dim oSettings As New SettingsReduced

                        oSettings.Location = Me.Location
                        oSettings.Size = Me.Size
                        Using dlg As New PropertyViewer(oSettings)
                            dlg.ShowDialog()
                        End Using

                        ' The shadowed setter snaps the dialog's location when FitToGrid is on.
                        Me.Location = oSettings.Location
                        Me.Size = oSettings.Size
                    End If
                    oActualMouseLocation = e.Location
                    Try
                        ' Drags happen only inside a Controls1 control or a tab page, whose
                        ' ToString begins with TabPage. A panel with any other parent cannot be
                        ' dragged.
                        If (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1")) OrElse _
                            (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("TabPage")) Then
                            If e.Button = Windows.Forms.MouseButtons.Left Then
                                ' ModifierKeys must equal Control exactly, so a Ctrl+Shift click
                                ' skips the Mark toggle and starts a drag.
                                If Windows.Forms.Control.ModifierKeys = Keys.Control Then
                                    If Mark = True Then
                                        Mark = False
                                    Else
                                        Mark = True
                                    End If
                                Else
                                    ' This grab point, in the panel's own coordinates, serves
                                    ' OnMouseMove as the offset for a move and as the reference
                                    ' for resize deltas.
                                    oCursorOffset = e.Location
                                    ' The edge flags come from the last hover in OnMouseMove, so a
                                    ' resize starts only if the pointer was over an edge before
                                    ' the button went down.
                                    If (bLeftEdge = True) OrElse (bRightEdge = True) OrElse (bTopEdge = True) OrElse (bBottomEdge = True) Then
                                        ' Resize
                                        oActualSize = Me.Size
                                        bResizing = True
                                        bMoving = False
                                    Else
                                        ' Move
                                        oCursorStore = Me.Cursor
                                        ' The cursor in place before the move was saved just
                                        ' above, and OnMouseUp restores it.
                                        Me.Cursor = Cursors.SizeAll
                                        bMoving = True
                                        bResizing = False
                                    End If
                                End If

                            End If
                        End If
                    Catch

                    End Try
                Else
                    ' In full mode, right clicks record the point where the context menu opens.
                    ' Left clicks below behave as in reduced mode.
                    If e.Button = Windows.Forms.MouseButtons.Right Then
                        oActualMouseLocation = e.Location
                    End If
                    Try
                        If (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1")) OrElse _
                            (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("TabPage")) Then
                            If e.Button = Windows.Forms.MouseButtons.Left Then
                                If Windows.Forms.Control.ModifierKeys = Keys.Control Then
                                    If Mark = True Then
                                        Mark = False
                                    Else
                                        Mark = True
                                    End If
                                Else
                                    oCursorOffset = e.Location
                                    If (bLeftEdge = True) OrElse (bRightEdge = True) OrElse (bTopEdge = True) OrElse (bBottomEdge = True) Then
                                        ' Resize
                                        oActualSize = Me.Size
                                        bResizing = True
                                        bMoving = False
                                    Else
                                        ' Move
                                        oCursorStore = Me.Cursor
                                        Me.Cursor = Cursors.SizeAll
                                        bMoving = True
                                        bResizing = False
                                    End If
                                End If
                            End If
                        End If
                    Catch
                    End Try
                End If
            End If
        Else
            ' Outside edit mode the control behaves normally and raises MouseDown.
            MyBase.OnMouseDown(e)
        End If
    End Sub
    ''' <summary>
    ''' Ends any move or resize and restores the saved cursor. In edit mode the base is not called,
    ''' so MouseUp is not raised.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If (Me.Editable = True) Then
            If bMoving AndAlso FitToGrid Then
                Try
                    ' Only a finished move is snapped, and only when FitToGrid is set.
                    ' MyBase.Location is written directly, so the rounding is done here and not by
                    ' the shadowed setter. A zero grid size throws inside this Try, and the
                    ' dragged position is then kept.
                    MyBase.Location = New Point(CType(Math.Round(Me.Location.X / FitToGridSize.X), Integer) * FitToGridSize.X, CType(Math.Round(Me.Location.Y / FitToGridSize.Y), Integer) * FitToGridSize.Y)
                Catch
                End Try
            End If
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub
    ''' <summary>
    ''' Works in one of three states: moving, resizing, or hovering, where the edge flags and cursor
    ''' are updated. When the parent is a tab page, moves and resizes act on Parent.Parent instead
    ''' of the panel. Errors, such as a missing ancestor, are swallowed.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If (Me.Editable = True) Then
            Try
                ' DirectCast only changes the static type. ToString is still the parent's own,
                ' which for a TabPage begins with TabPage.
                If Not Me.Parent Is Nothing AndAlso DirectCast(Me.Parent, System.ComponentModel.Component).ToString().StartsWith("TabPage") Then
                    ' Tab page
                    If bMoving = True And bResizing = False Then
                        ' Move
                        Me.SendToBack()
                        ' The cursor position in the coordinates of Parent.Parent's container,
                        ' minus the grab offset. A cursor at (300, 200) with an offset of (20, 10)
                        ' places Parent.Parent at (280, 190).
                        Dim oCursorPosition As Point = Me.Parent.Parent.Parent.PointToClient(Cursor.Position)
                        Me.Parent.Parent.Location = New Point(oCursorPosition.X - oCursorOffset.X, oCursorPosition.Y - oCursorOffset.Y)

                    ElseIf bResizing = True Then
                        ' Resize
                        Me.SendToBack()

                        ' The edge arithmetic is the same as in the branch for other parents
                        ' below, applied to Parent.Parent.
                        If bLeftRightOnly Then
                            If bLeftEdge Then
                                Me.Parent.Parent.Width -= (e.X - oCursorOffset.X)
                                Me.Parent.Parent.Left += (e.X - oCursorOffset.X)
                            ElseIf bRightEdge Then
                                Me.Parent.Parent.Width = e.X - oCursorOffset.X + oActualSize.Width
                            End If
                        Else
                            If bLeftEdge Then
                                If bTopEdge Then
                                    Me.Parent.Parent.Width -= (e.X - oCursorOffset.X)
                                    Me.Parent.Parent.Left += (e.X - oCursorOffset.X)
                                    Me.Parent.Parent.Height -= (e.Y - oCursorOffset.Y)
                                    Me.Parent.Parent.Top += (e.Y - oCursorOffset.Y)
                                ElseIf bBottomEdge Then
                                    Me.Parent.Parent.Width -= (e.X - oCursorOffset.X)
                                    Me.Parent.Parent.Left += (e.X - oCursorOffset.X)
                                    Me.Parent.Parent.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                                Else
                                    Me.Parent.Parent.Width -= (e.X - oCursorOffset.X)
                                    Me.Parent.Parent.Left += (e.X - oCursorOffset.X)
                                End If
                            ElseIf bRightEdge Then
                                If bTopEdge Then
                                    Me.Parent.Parent.Width = e.X - oCursorOffset.X + oActualSize.Width
                                    Me.Parent.Parent.Height -= (e.Y - oCursorOffset.Y)
                                    Me.Parent.Parent.Top += (e.Y - oCursorOffset.Y)
                                ElseIf bBottomEdge Then
                                    Me.Parent.Parent.Width = e.X - oCursorOffset.X + oActualSize.Width
                                    Me.Parent.Parent.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                                Else
                                    Me.Parent.Parent.Width = e.X - oCursorOffset.X + oActualSize.Width
                                End If
                            ElseIf bTopEdge Then
                                Me.Parent.Parent.Height -= (e.Y - oCursorOffset.Y)
                                Me.Parent.Parent.Top += (e.Y - oCursorOffset.Y)
                            ElseIf bBottomEdge Then
                                Me.Parent.Parent.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                            End If
                        End If
                    Else
                        ' Work out which cursor to show
                        Dim p As Point = New Point(e.X, e.Y)

                        ' Edge zones reach 3 pixels from the left or top and 7 from the right or
                        ' bottom. With a width of 200, any x from 193 counts as the right edge,
                        ' and a corner sets two flags.
                        bLeftEdge = (Math.Abs(p.X) <= 3)
                        bRightEdge = (Math.Abs(p.X - Me.Width) <= 7)
                        bTopEdge = (Math.Abs(p.Y) <= 3)
                        bBottomEdge = (Math.Abs(p.Y - Me.Height) <= 7)

                        If bLeftRightOnly Then
                            If bLeftEdge Then
                                Me.Cursor = Cursors.SizeWE
                            ElseIf bRightEdge Then
                                Me.Cursor = Cursors.SizeWE
                            Else
                                Me.Cursor = Cursors.Default
                            End If
                        Else
                            If bLeftEdge Then
                                ' The top-left corner takes the same diagonal cursor as the
                                ' bottom-right one.
                                If bTopEdge Then
                                    Me.Cursor = Cursors.SizeNWSE
                                ElseIf bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf bRightEdge Then
                                If bTopEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                ElseIf bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNWSE
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf bTopEdge OrElse bBottomEdge Then
                                Me.Cursor = Cursors.SizeNS
                            Else
                                Me.Cursor = Cursors.Default
                            End If
                        End If
                    End If
                Else
                    If bMoving = True And bResizing = False Then
                        ' Move
                        Me.SendToBack()
                        Dim oCursorPosition As Point = Me.Parent.PointToClient(Cursor.Position)
                        ' MyBase.Location bypasses the snapping setter, so the panel follows the
                        ' pointer freely and is snapped once on mouse up.
                        MyBase.Location = New Point(oCursorPosition.X - oCursorOffset.X, oCursorPosition.Y - oCursorOffset.Y)
                    ElseIf bResizing = True Then
                        ' Resize
                        Me.SendToBack()

                        If bLeftRightOnly Then
                            If bLeftEdge Then
                                ' For the left edge, e.X - oCursorOffset.X is how far the pointer
                                ' has moved from the grab point. Width shrinks and Left grows by
                                ' that amount, so the right side stays in place. Grabbed at x 2
                                ' with the pointer now at x -8, the delta is -10, so width grows
                                ' by 10 and Left drops by 10.
                                Me.Width -= (e.X - oCursorOffset.X)
                                Me.Left += (e.X - oCursorOffset.X)
                            ElseIf bRightEdge Then
                                ' The right edge is computed absolutely from the size at mouse
                                ' down. A width of 200 grabbed at x 198, with the pointer now at x
                                ' 230, gives 230 - 198 + 200 = 232. The bottom edge works the same
                                ' way with heights.
                                Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            End If
                        Else
                            If bLeftEdge Then
                                If bTopEdge Then
                                    Me.Width -= (e.X - oCursorOffset.X)
                                    Me.Left += (e.X - oCursorOffset.X)
                                    Me.Height -= (e.Y - oCursorOffset.Y)
                                    Me.Top += (e.Y - oCursorOffset.Y)
                                ElseIf bBottomEdge Then
                                    Me.Width -= (e.X - oCursorOffset.X)
                                    Me.Left += (e.X - oCursorOffset.X)
                                    Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                                Else
                                    Me.Width -= (e.X - oCursorOffset.X)
                                    Me.Left += (e.X - oCursorOffset.X)
                                End If
                            ElseIf bRightEdge Then
                                If bTopEdge Then
                                    Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                                    Me.Height -= (e.Y - oCursorOffset.Y)
                                    Me.Top += (e.Y - oCursorOffset.Y)
                                ElseIf bBottomEdge Then
                                    Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                                    Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                                Else
                                    Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                                End If
                            ElseIf bTopEdge Then
                                ' The top edge works like the left one: height shrinks and Top
                                ' grows by the vertical delta, so the bottom stays in place.
                                Me.Height -= (e.Y - oCursorOffset.Y)
                                Me.Top += (e.Y - oCursorOffset.Y)
                            ElseIf bBottomEdge Then
                                Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                            End If
                        End If
                    Else
                        ' Work out which cursor to show
                        Dim p As Point = New Point(e.X, e.Y)

                        ' Same zones as in the tab page branch.
                        bLeftEdge = (Math.Abs(p.X) <= 3)
                        bRightEdge = (Math.Abs(p.X - Me.Width) <= 7)
                        bTopEdge = (Math.Abs(p.Y) <= 3)
                        bBottomEdge = (Math.Abs(p.Y - Me.Height) <= 7)

                        If bLeftRightOnly Then
                            If bLeftEdge Then
                                Me.Cursor = Cursors.SizeWE
                            ElseIf bRightEdge Then
                                Me.Cursor = Cursors.SizeWE
                            Else
                                Me.Cursor = Cursors.Default
                            End If
                        Else
                            If bLeftEdge Then
                                If bTopEdge Then
                                    Me.Cursor = Cursors.SizeNWSE
                                ElseIf bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf bRightEdge Then
                                If bTopEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                ElseIf bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNWSE
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf bTopEdge OrElse bBottomEdge Then
                                Me.Cursor = Cursors.SizeNS
                            Else
                                Me.Cursor = Cursors.Default
                            End If
                        End If
                    End If
                End If
            Catch
            End Try
        Else
            MyBase.OnMouseMove(e)
        End If

    End Sub
    ''' <summary>
    ''' Keyboard editing works only in full edit mode; otherwise the base raises KeyDown as usual.
    ''' Inside a Controls1 parent, Delete removes and disposes the panel, after confirmation when a
    ''' question is set, and Ctrl+C, Ctrl+X and Ctrl+V copy, cut and paste. With any other parent,
    ''' Delete is ignored, and copy and cut pass False and are skipped for a TabPage parent.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If (Editable = True) And ((TextOnlyEditable = False) AndAlso (ReducedEditable = False)) Then
            Try
                If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then

                    If e.KeyCode = Keys.Delete Then
                        ' In Visual Basic, Nothing compares equal to an empty string, so a Nothing
                        ' question also skips the confirmation.
                        If TranslateDeleteQuestion <> "" Then
                            ' Defaults to Cancel. A removed panel is disposed.
                            If MessageBox.Show(TranslateDeleteQuestion, Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                                Me.Parent.Controls.Remove(Me)
                                Me.Dispose()
                            End If
                        Else
                            Me.Parent.Controls.Remove(Me)
                            Me.Dispose()
                        End If
                        ' Handled is set even when the user cancels the deletion.
                        e.Handled = True
                    ElseIf (e.KeyCode = Keys.C) AndAlso Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        CopyControl2ClipBoard(Me)
                        e.Handled = True
                    ElseIf (e.KeyCode = Keys.X) AndAlso Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        MoveControl2ClipBoard(Me)
                        e.Handled = True
                    ElseIf (e.KeyCode = Keys.V) AndAlso Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        ' Unlike the Paste menu item, this path sets no location on the pasted
                        ' result.
                        GetControlFromClipBoard(Me.Controls)
                        e.Handled = True
                    End If
                Else
                    If (e.KeyCode = Keys.C) AndAlso Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        ' The check uses the short type name, so a class derived from TabPage does
                        ' not match.
                        If Not Me.Parent.GetType().Name = "TabPage" Then
                            CopyControl2ClipBoard(Me, False)
                        End If
                        e.Handled = True
                    ElseIf (e.KeyCode = Keys.X) AndAlso Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        If Not Me.Parent.GetType().Name = "TabPage" Then
                            MoveControl2ClipBoard(Me, False)
                        End If
                        e.Handled = True
                    ElseIf (e.KeyCode = Keys.V) AndAlso Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        GetControlFromClipBoard(Me.Controls)
                        e.Handled = True
                    End If
                End If

            Catch
            End Try
        Else
            MyBase.OnKeyDown(e)
        End If

    End Sub
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Editable = True Then
            ' In edit mode the panel selects itself, the same way as on mouse down.
            Me.Select()
        End If
        MyBase.OnGotFocus(e)

    End Sub

    ' Fields
    Private bFixLanguage As Boolean = False
    ''' <summary>
    ''' The cursor restored when a drag ends or edit mode changes.
    ''' </summary>
    Private oCursorStore As Cursor
    ''' <summary>
    ''' The grab point at mouse down, in the panel's own coordinates.
    ''' </summary>
    Private oCursorOffset As Point
    ''' <summary>
    ''' At most one of these is True, because every place that sets one to True sets the other to
    ''' False.
    ''' </summary>
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    Private bLeftRightOnly As Boolean = False
    ''' <summary>
    ''' The edge flags are written while hovering in OnMouseMove and read by OnMouseDown to choose
    ''' resize over move, and by the resize code for its direction.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' The size at the start of a resize, from which the right and bottom edges are computed.
    ''' </summary>
    Private oActualSize As Size


    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    ''' <summary>
    ''' The context menu in place before edit mode installed cmsOptions. It is restored when edit
    ''' mode or a restricted mode removes cmsOptions.
    ''' </summary>
    Private oContextMenuStripStore As ContextMenuStrip
    ''' <summary>
    ''' Maps each index to a menu text. It may be the same object as a parent Frame's dictionary.
    ''' </summary>
    Private dicTranslateContextMenuOptions As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)

    Private bTextOnlyEditable As Boolean
    Private bReducedEditable As Boolean
    Private _FitToGrid As Boolean
    ''' <summary>
    ''' Grid cell size, with X as the width and Y as the height. A zero value makes snapping throw.
    ''' </summary>
    Private _FitToGridSize As Point
    Private _Root As Boolean
    Private _TranslateDeleteQuestion As String

    Private bGlass As Boolean = False
    ''' <summary>
    ''' The last recorded mouse-down point, in this panel's client coordinates.
    ''' </summary>
    Private oActualMouseLocation As Point

End Class
