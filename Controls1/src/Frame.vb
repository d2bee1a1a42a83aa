' Turns a GroupBox into a container that can be edited at run time. While Editable is set, the
' user can drag it, resize it from its edges, toggle a mark with Ctrl+click, delete it or copy,
' cut and paste it with keys, and add child controls from a context menu at the right-clicked
' point. Mouse editing runs in steps: OnMouseMove with no drag active records which edges are
' under the pointer, OnMouseDown picks resize or move from those flags and stores the grab offset,
' later OnMouseMove calls apply the drag, and OnMouseUp snaps to the grid and clears the state.
' When the parent is a TabPage, the move and resize go to the page's parent instead of the frame.
' Menu captions live in a dictionary keyed 0 to 18. A frame created inside another frame takes
' over its parent's dictionary and delete question.
Imports Controls1.Tlib, System.Runtime.InteropServices, System.ComponentModel

<ToolboxBitmap(GetType(Frame), "Frame.png")> _
Partial Public Class Frame
    Inherits GroupBox

    ''' <summary>
    ''' Parameterless constructor used by designers. The frame starts non-editable with no grid
    ''' snapping, and the caption dictionary is filled from the designer texts of the menu items.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False


        ' An empty question makes the Delete key in OnKeyDown remove the frame without asking.
        Me.TranslateDeleteQuestion = ""

        ' Reads the menu item captions, so it has to run after InitializeComponent has created the
        ' items.
        InitContextMenuOptionsText()

        Me.FitToGrid = False
        Me.Editable = False
        Me.Root = False

        ' Remembered so edit mode can put the normal cursor back after showing SizeAll or resize
        ' cursors.
        Me.oCursorStore = Me.Cursor
        ' Default grid cell is 10 pixels wide and 23 high. The Location setter and OnMouseUp
        ' divide by these values, so neither may be zero while FitToGrid is on.
        Me._FitToGridSize = New Point(10, 23)
    End Sub

    ''' <summary>
    ''' Constructor for frames created at run time, for example by mnuFrame_Click. The frame is
    ''' attached to oParent, starts editable with grid snapping, and is selected and brought to the
    ''' front.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)
        MyBase.New()
        InitializeComponent()
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False

        ' A GUID name is given when none is set because the Select call at the end looks the frame
        ' up in the parent's Controls by Name. Controls(name) returns the first child with that
        ' key, so a unique name keeps the lookup on this frame.
        If String.IsNullOrEmpty(Me.Name) Then
            Me.Name = Guid.NewGuid().ToString
        End If

        Me._FitToGridSize = New Point(10, 23)
        ' oParent must not be Nothing, because the Controls.Add call uses it before the null check
        ' below.
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        If Not Me.Parent Is Nothing Then
            ' Control.ToString starts with the full type name, so this prefix test matches
            ' Controls1.Panel and any type whose name begins with it.
            If Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                Me.BackColor = Control.DefaultBackColor
            End If
        End If
        Try
            ' Compares the exact type name, so a class derived from Frame does not match. When the
            ' parent is not a Frame the dictionary stays empty and the question stays Nothing. VB
            ' compares Nothing as equal to "", so the Delete key then removes without asking.
            If Me.Parent.GetType.ToString = "Controls1.Frame" Then
                ' The setter stores the parent's dictionary reference, so parent and child share
                ' one dictionary instance.
                Me.TranslateContextMenuOptions = CType(Me.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent, Frame).TranslateDeleteQuestion
            End If
        Catch
            Me.TranslateDeleteQuestion = ""
            InitContextMenuOptionsText()
        End Try

        ' These come after Parent is set because the Editable setter checks the parent's type to
        ' decide whether the Options entry is shown.
        Me.Root = False
        Me.FitToGrid = True
        Me.Editable = True

        Me.oCursorStore = Me.Cursor

        ' Selecting the frame sends keyboard input such as Delete and Ctrl+C to this new frame.
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Constructor for a frame that fills a TabPage. It looks for an enclosing Frame on three
    ''' levels (the page, the page's parent and that parent's parent) and takes its translations
    ''' from the first one found.
    ''' </summary>
    Public Sub New(ByVal oParent As TabPage)
        MyBase.New()
        InitializeComponent()
        Me._FitToGridSize = New Point(10, 23)
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        Try
            If Me.Parent.GetType.ToString = "Controls1.Frame" Then
                Me.TranslateContextMenuOptions = CType(Me.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent, Frame).TranslateDeleteQuestion
            ElseIf Me.Parent.Parent.GetType.ToString = "Controls1.Frame" Then
                Me.TranslateContextMenuOptions = CType(Me.Parent.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent.Parent, Frame).TranslateDeleteQuestion
            ElseIf Me.Parent.Parent.Parent.GetType.ToString = "Controls1.Frame" Then
                Me.TranslateContextMenuOptions = CType(Me.Parent.Parent.Parent, Frame).TranslateContextMenuOptions
                Me.TranslateDeleteQuestion = CType(Me.Parent.Parent.Parent, Frame).TranslateDeleteQuestion
            End If
        Catch
            Me.TranslateDeleteQuestion = ""
            InitContextMenuOptionsText()
        End Try
        Me.Root = False
        Me.FitToGrid = True
        Me.Editable = True
        ' The frame covers the whole page. In OnMouseMove, dragging a frame whose parent is a
        ' TabPage moves and resizes the page's parent rather than the frame.
        Me.Dock = DockStyle.Fill

        If String.IsNullOrEmpty(Me.Name) Then
            Me.Name = Guid.NewGuid().ToString
        End If

        ' The name is set before this lookup for the same reason as in the other constructor:
        ' Controls(name) must find this frame.
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()
    End Sub

#Region "Interna"
    ''' <summary>
    ''' Rebuilds keys 0 to 18 from the current menu captions. Each key is removed first because
    ''' Dictionary.Add throws on a duplicate key. The key numbers must match the
    ''' TranslateContextMenuOptions setter, which maps them back to the same items; for example key
    ''' 12 is the Options entry. Because the dictionary may be shared with a parent frame,
    ''' rebuilding it here also changes the parent's copy.
    ''' </summary>
    Private Sub InitContextMenuOptionsText()
        If Me.dicTranslateContextMenuOptions.ContainsKey(0) Then
            Me.dicTranslateContextMenuOptions.Remove(0)
        End If
        Me.dicTranslateContextMenuOptions.Add(0, Me.mnuButton.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(1) Then
            Me.dicTranslateContextMenuOptions.Remove(1)
        End If
        Me.dicTranslateContextMenuOptions.Add(1, Me.mnuCheckbox.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(2) Then
            Me.dicTranslateContextMenuOptions.Remove(2)
        End If
        Me.dicTranslateContextMenuOptions.Add(2, Me.mnuComboBox.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(3) Then
            Me.dicTranslateContextMenuOptions.Remove(3)
        End If
        Me.dicTranslateContextMenuOptions.Add(3, Me.mnuCopy.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(4) Then
            Me.dicTranslateContextMenuOptions.Remove(4)
        End If
        Me.dicTranslateContextMenuOptions.Add(4, Me.mnuCut.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(5) Then
            Me.dicTranslateContextMenuOptions.Remove(5)
        End If
        Me.dicTranslateContextMenuOptions.Add(5, Me.mnuDatafield.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(6) Then
            Me.dicTranslateContextMenuOptions.Remove(6)
        End If
        Me.dicTranslateContextMenuOptions.Add(6, Me.mnuDatafield2.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(7) Then
            Me.dicTranslateContextMenuOptions.Remove(7)
        End If
        Me.dicTranslateContextMenuOptions.Add(7, Me.mnuDate.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(8) Then
            Me.dicTranslateContextMenuOptions.Remove(8)
        End If
        Me.dicTranslateContextMenuOptions.Add(8, Me.mnuUpDown.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(9) Then
            Me.dicTranslateContextMenuOptions.Remove(9)
        End If
        Me.dicTranslateContextMenuOptions.Add(9, Me.mnuFrame.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(10) Then
            Me.dicTranslateContextMenuOptions.Remove(10)
        End If
        Me.dicTranslateContextMenuOptions.Add(10, Me.mnuImageBox.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(11) Then
            Me.dicTranslateContextMenuOptions.Remove(11)
        End If
        Me.dicTranslateContextMenuOptions.Add(11, Me.mnuLabel.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(12) Then
            Me.dicTranslateContextMenuOptions.Remove(12)
        End If
        ' Key 12 is the Options entry, whose visibility the Editable, TextOnlyEditable and
        ' ReducedEditable setters switch.
        Me.dicTranslateContextMenuOptions.Add(12, Me.mnuOptions.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(13) Then
            Me.dicTranslateContextMenuOptions.Remove(13)
        End If
        Me.dicTranslateContextMenuOptions.Add(13, Me.mnuPaste.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(14) Then
            Me.dicTranslateContextMenuOptions.Remove(14)
        End If
        Me.dicTranslateContextMenuOptions.Add(14, Me.mnuRadioButton.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(15) Then
            Me.dicTranslateContextMenuOptions.Remove(15)
        End If
        Me.dicTranslateContextMenuOptions.Add(15, Me.mnuRtf.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(16) Then
            Me.dicTranslateContextMenuOptions.Remove(16)
        End If
        Me.dicTranslateContextMenuOptions.Add(16, Me.mnuTab.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(17) Then
            Me.dicTranslateContextMenuOptions.Remove(17)
        End If
        Me.dicTranslateContextMenuOptions.Add(17, Me.mnuToggleSwitch.Text)

        If Me.dicTranslateContextMenuOptions.ContainsKey(18) Then
            Me.dicTranslateContextMenuOptions.Remove(18)
        End If
        Me.dicTranslateContextMenuOptions.Add(18, Me.mnuPanel.Text)
    End Sub

    ' Interne Variables
    Private bFixLanguage As Boolean = False
    ''' <summary>
    ''' oCursorOffset is the mouse-down point in frame client coordinates. OnMouseMove uses it as
    ''' the anchor for moves and as the base for resize deltas.
    ''' </summary>
    Private oCursorStore As Cursor, oCursorOffset As Point
    ''' <summary>
    ''' bMoving and bResizing hold the drag state: OnMouseDown sets them, and OnMouseUp and the
    ''' Editable setter clear them. The four edge flags are recalculated on each mouse move while no
    ''' drag is active. oActualSize is the frame size at the start of a resize, used for right and
    ''' bottom edges. When bLeftRightOnly is True, only the left and right edges resize.
    ''' </summary>
    Private bMoving As Boolean = False, bResizing As Boolean = False, bLeftRightOnly As Boolean, bLeftEdge As Boolean = False, bRightEdge As Boolean = False, bTopEdge As Boolean = False, bBottomEdge As Boolean = False, oActualSize As Size
    Private bEditable As Boolean = False
    ''' <summary>
    ''' Toggled by Ctrl+left-click in edit mode. This class only stores the value.
    ''' </summary>
    Private bMark As Boolean = False
    ''' <summary>
    ''' Holds the context menu that was in place before cmsOptions was swapped in. It is restored
    ''' when edit mode ends or a reduced mode is chosen.
    ''' </summary>
    Private oContextMenuStripStore As ContextMenuStrip
    ''' <summary>
    ''' Caption texts for the context menu items, keyed 0 to 18. See InitContextMenuOptionsText for
    ''' the key order.
    ''' </summary>
    Private dicTranslateContextMenuOptions As New Dictionary(Of Integer, String)
    Private bTextOnlyEditable As Boolean
    Private bReducedEditable As Boolean
    ''' <summary>
    ''' When set, Frame_Paint draws the caption itself, provided desktop composition is on.
    ''' </summary>
    Private bGlass As Boolean = False

    ''' <summary>
    ''' Binds the dwmapi export. The composition state is returned through the ByRef argument. On
    ''' systems without dwmapi the call throws, and IsCompositionEnabled catches that.
    ''' </summary>
    Private Declare Sub CheckGlassStyle Lib "dwmapi" Alias "DwmIsCompositionEnabled" (ByRef Enable As Boolean)
#End Region

#Region "# Properties"

    ''' <summary>
    ''' Only stored in this class; nothing here reads it.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return Me.bFixLanguage
        End Get
        Set(ByVal value As Boolean)
            Me.bFixLanguage = value
        End Set
    End Property


    ''' <summary>
    ''' No repaint is requested here, so a change takes effect the next time the frame paints.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Glass() As Boolean
        Get
            Return Me.bGlass
        End Get
        Set(ByVal value As Boolean)
            Me.bGlass = value
        End Set
    End Property

    ''' <summary>
    ''' Turning edit mode on saves the current context menu and puts cmsOptions in its place;
    ''' turning it off restores the saved one. The Options entry is shown only when the parent's
    ''' type name starts with Controls1. Note that this setter shows Options even when
    ''' TextOnlyEditable or ReducedEditable is set, so those flags have to be set after Editable to
    ''' keep Options hidden.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return Me.bEditable
        End Get
        Set(ByVal value As Boolean)
            ' Parent may be Nothing during construction. Any failure in this check is swallowed,
            ' and the old visibility stays.
            Try
                If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                    Me.mnuOptions.Visible = True
                    Me.tsOptions.Visible = True
                Else
                    Me.mnuOptions.Visible = False
                    Me.tsOptions.Visible = False
                End If
            Catch
            End Try

            Me.bEditable = value
            If Me.bEditable Then
                Me.oContextMenuStripStore = Me.ContextMenuStrip
                Me.ContextMenuStrip = Me.cmsOptions
            Else
                Me.ContextMenuStrip = Me.oContextMenuStripStore
                Try
                    If Not Me.Parent Is Nothing Then
                        If Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                            Me.BackColor = Control.DefaultBackColor
                        End If
                    End If
                Catch
                End Try
            End If
            ' Any change of mode cancels a drag in progress and puts the stored cursor back.
            Me.bMoving = False
            Me.bResizing = False
            Me.Cursor = Me.oCursorStore
        End Set
    End Property


    ''' <summary>
    ''' In this mode a right-click only opens a text dialog (see OnMouseDown), and moving, resizing
    ''' and keyboard editing are off. Turning the flag on hides Options and puts back the saved
    ''' menu. Turning it off shows Options again only when ReducedEditable is off, the frame is
    ''' editable and the parent is a Controls1 type; it does not reinstate cmsOptions as the context
    ''' menu.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property TextOnlyEditable() As Boolean
        Get
            Return Me.bTextOnlyEditable
        End Get
        Set(ByVal value As Boolean)
            Me.bTextOnlyEditable = value
            If Me.bTextOnlyEditable Then
                Me.mnuOptions.Visible = False
                Me.tsOptions.Visible = False
                Me.ContextMenuStrip = Me.oContextMenuStripStore
            Else
                If Not Me.bReducedEditable Then
                    If Me.Editable Then
                        If Not Me.Parent Is Nothing Then
                            If Me.Parent.ToString.StartsWith("Controls1") Then
                                Me.mnuOptions.Visible = True
                                Me.tsOptions.Visible = True
                            End If
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mirrors TextOnlyEditable. In this mode a right-click edits text, location and size, and the
    ''' frame can still be moved and resized with the mouse, but keyboard editing stays off.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable() As Boolean
        Get
            Return Me.bReducedEditable
        End Get
        Set(ByVal value As Boolean)
            Me.bReducedEditable = value
            If Me.bReducedEditable Then
                Me.mnuOptions.Visible = False
                Me.tsOptions.Visible = False
                Me.ContextMenuStrip = Me.oContextMenuStripStore
            Else
                If Not Me.bTextOnlyEditable Then
                    If Me.Editable Then
                        If Not Me.Parent Is Nothing Then
                            If Me.Parent.ToString.StartsWith("Controls1") Then
                                Me.mnuOptions.Visible = True
                                Me.tsOptions.Visible = True
                            End If
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return Me.bMark
        End Get
        Set(ByVal value As Boolean)
            Me.bMark = value
        End Set
    End Property

    ''' <summary>
    ''' Read by the Location setter and by OnMouseUp to decide whether positions are snapped to
    ''' FitToGridSize.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property FitToGrid() As Boolean


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property FitToGridSize() As Point

    ''' <summary>
    ''' Declared with Overloads, so snapping applies only when Location is set through a Frame-typed
    ''' reference; code that sets it through a Control reference, or through MyBase.Location, is not
    ''' snapped. Each coordinate is divided by the cell size and rounded with CInt, which rounds
    ''' halves to even. With a 10 by 23 grid, (47, 35) becomes (50, 46), X = 25 gives 20, and X = 35
    ''' gives 40. A zero cell size yields Infinity or NaN, and CInt then throws.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As Point)
            If Me.FitToGrid Then
                MyBase.Location = New Point(CInt(value.X / Me.FitToGridSize.X) * Me.FitToGridSize.X, CInt(value.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Only stored here. Every constructor sets it to False.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property Root() As Boolean

    ''' <summary>
    ''' Shown before the Delete key removes the frame. Empty or Nothing removes it with no prompt.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property TranslateDeleteQuestion() As String

    ''' <summary>
    ''' Hidden from designer serialization. The setter keeps the given instance, not a copy, and
    ''' applies each key that is present to its menu item's caption; missing keys leave captions
    ''' unchanged. For example, a dictionary holding only key 12 renames just the Options entry.
    ''' Nothing is ignored.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property TranslateContextMenuOptions() As Dictionary(Of Integer, String)
        Get
            Return Me.dicTranslateContextMenuOptions
        End Get
        Set(ByVal value As Dictionary(Of Integer, String))
            If Not value Is Nothing Then
                Me.dicTranslateContextMenuOptions = value
                If Me.dicTranslateContextMenuOptions.ContainsKey(0) Then
                    Me.mnuButton.Text = Me.dicTranslateContextMenuOptions.Item(0)
                End If

                If Me.dicTranslateContextMenuOptions.ContainsKey(1) Then
                    Me.mnuCheckbox.Text = Me.dicTranslateContextMenuOptions.Item(1)
                End If

                If Me.dicTranslateContextMenuOptions.ContainsKey(2) Then
                    Me.mnuComboBox.Text = Me.dicTranslateContextMenuOptions.Item(2)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(3) Then
                    Me.mnuCopy.Text = Me.dicTranslateContextMenuOptions.Item(3)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(4) Then
                    Me.mnuCut.Text = Me.dicTranslateContextMenuOptions.Item(4)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(5) Then
                    Me.mnuDatafield.Text = Me.dicTranslateContextMenuOptions.Item(5)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(6) Then
                    Me.mnuDatafield2.Text = Me.dicTranslateContextMenuOptions.Item(6)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(7) Then
                    Me.mnuDate.Text = Me.dicTranslateContextMenuOptions.Item(7)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(8) Then
                    Me.mnuUpDown.Text = Me.dicTranslateContextMenuOptions.Item(8)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(9) Then
                    Me.mnuFrame.Text = Me.dicTranslateContextMenuOptions.Item(9)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(10) Then
                    Me.mnuImageBox.Text = Me.dicTranslateContextMenuOptions.Item(10)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(11) Then
                    Me.mnuLabel.Text = Me.dicTranslateContextMenuOptions.Item(11)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(12) Then
                    Me.mnuOptions.Text = Me.dicTranslateContextMenuOptions.Item(12)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(13) Then
                    Me.mnuPaste.Text = Me.dicTranslateContextMenuOptions.Item(13)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(14) Then
                    Me.mnuRadioButton.Text = Me.dicTranslateContextMenuOptions.Item(14)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(15) Then
                    Me.mnuRtf.Text = Me.dicTranslateContextMenuOptions.Item(15)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(16) Then
                    Me.mnuTab.Text = Me.dicTranslateContextMenuOptions.Item(16)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(17) Then
                    Me.mnuToggleSwitch.Text = Me.dicTranslateContextMenuOptions.Item(17)
                End If
                If Me.dicTranslateContextMenuOptions.ContainsKey(18) Then
                    Me.mnuPanel.Text = Me.dicTranslateContextMenuOptions.Item(18)
                End If
            End If
        End Set
    End Property

#End Region

#Region "# Events"

    ''' <summary>
    ''' In edit mode any drop effect is allowed before the base method raises DragEnter, so
    ''' DragEnter handlers can still narrow it.
    ''' </summary>
    Protected Overrides Sub OnDragEnter(ByVal drgevent As System.Windows.Forms.DragEventArgs)
        If Me.bEditable Then
            drgevent.Effect = DragDropEffects.All
        End If
        MyBase.OnDragEnter(drgevent)
    End Sub

    ''' <summary>
    ''' In edit mode the base handler is not called, so MouseDown subscribers receive nothing. The
    ''' frame selects itself first.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            ' Selecting first sends later keystrokes (Delete, Ctrl+C and so on) to this frame.
            Me.Select()

            ' Text-only mode handles nothing but the right-click dialog and then returns, so no
            ' drag can start.
            If Me.TextOnlyEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' The dialog edits a separate settings object. Its values are copied back
                    ' after the dialog closes, whatever way it was closed.
                    Dim o As New SettingsText()
                    o.Text = Me.Text
                    Dim pv As New PropertyViewer(o)
                    pv.ShowDialog()
                    pv.Dispose()
                    Me.Text = o.Text
                End If
                Exit Sub
            ElseIf Me.ReducedEditable Then
                ' Reduced mode shows its dialog on right-click and then falls through to the same
                ' mark, move and resize logic as full edit mode.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim o As New SettingsReduced()
                    o.Text = Me.Text
                    o.Location = Me.Location
                    o.Size = Me.Size
                    Dim pv As New PropertyViewer(o)
                    pv.ShowDialog()
                    pv.Dispose()
                    Me.Text = o.Text
                    ' Goes through this class's Location setter, so the entered position is
                    ' snapped when FitToGrid is on.
                    Me.Location = o.Location
                    Me.Size = o.Size
                End If
                ' In reduced mode the click point is stored for any button. In full edit mode only
                ' a right-click stores it. The stored point is where the mnu*_Click handlers and
                ' paste place new controls.
                Me.oActualMouseLocation = e.Location
                Try
                    ' TabPage.ToString starts with "TabPage", and Controls1 controls report their
                    ' full type name. Any other parent, or no parent, makes the frame ignore
                    ' left-clicks.
                    If (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1")) OrElse (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("TabPage")) Then
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            ' ModifierKeys equals Keys.Control only when Ctrl is the sole modifier
                            ' held, so Ctrl+Shift+click neither marks nor drags.
                            If Control.ModifierKeys = Keys.Control Then
                                If Me.Mark Then
                                    Me.Mark = False
                                Else
                                    Me.Mark = True
                                End If
                            Else
                                Me.oCursorOffset = e.Location
                                ' The edge flags come from the last OnMouseMove made while no drag
                                ' was active. A press near any edge starts a resize; anywhere else
                                ' starts a move.
                                If Me.bLeftEdge OrElse Me.bRightEdge OrElse Me.bTopEdge OrElse Me.bBottomEdge Then
                                    Me.oActualSize = Me.Size
                                    Me.bResizing = True
                                    Me.bMoving = False
                                Else
                                    ' The cursor is saved before SizeAll is shown so that
                                    ' OnMouseUp can restore it.
                                    Me.oCursorStore = Me.Cursor
                                    Me.Cursor = Cursors.SizeAll
                                    Me.bMoving = True
                                    Me.bResizing = False
                                End If
                            End If
                        End If
                    End If
                Catch
                End Try
            Else
                ' Full edit mode. The same drag set-up as above, but the click point is stored
                ' only for right-clicks, since the context menu is what uses it.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Me.oActualMouseLocation = e.Location
                End If
                Try
                    If (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1")) OrElse (Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("TabPage")) Then
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            If Control.ModifierKeys = Keys.Control Then
                                If Me.Mark Then
                                    Me.Mark = False
                                Else
                                    Me.Mark = True
                                End If
                            Else
                                Me.oCursorOffset = e.Location
                                If Me.bLeftEdge OrElse Me.bRightEdge OrElse Me.bTopEdge OrElse Me.bBottomEdge Then
                                    Me.oActualSize = Me.Size
                                    Me.bResizing = True
                                    Me.bMoving = False
                                Else
                                    Me.oCursorStore = Me.Cursor
                                    Me.Cursor = Cursors.SizeAll
                                    Me.bMoving = True
                                    Me.bResizing = False
                                End If
                            End If
                        End If
                    End If
                Catch
                End Try
            End If
        Else
            ' Outside edit mode the base method runs, and MouseDown subscribers receive the event
            ' as usual.
            MyBase.OnMouseDown(e)
        End If
    End Sub

    ''' <summary>
    ''' Only a finished move is snapped to the grid; a resize keeps its position.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            If Me.bMoving AndAlso Me.FitToGrid Then
                Try
                    ' The final position after a drag is snapped with FitToGridSize when FitToGrid
                    ' is set. A failure here, such as a zero grid, is swallowed and leaves the
                    ' position unsnapped.
                    MyBase.Location = New Point(CInt(Me.Location.X / Me.FitToGridSize.X) * Me.FitToGridSize.X, CInt(Me.Location.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)
                Catch
                End Try
            End If
            ' Resetting the state here means the next mouse move goes back to edge detection.
            Me.bMoving = False
            Me.bResizing = False
            Me.Cursor = Me.oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    ''' <summary>
    ''' Three cases depending on drag state: move, resize, or (when no drag is active) detect edges
    ''' and set the cursor. Parent and grandparent references may be Nothing or of an unexpected
    ''' type; the surrounding Catch swallows any exception, so the event is then ignored.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            Try
                ' For a frame on a TabPage, moves and resizes are applied to the page's parent.
                ' Because the frame fills the page (see the TabPage constructor), dragging it
                ' drags the whole container.
                If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("TabPage") Then
                    If Me.bMoving And Not Me.bResizing Then
                        Me.SendToBack()
                        ' The page's parent positions itself in its own parent's coordinates, so
                        ' the cursor is converted there. Example: the cursor maps to (200, 150)
                        ' and the grab offset is (30, 10); the location becomes (170, 140), which
                        ' keeps the grabbed point under the pointer.
                        Dim p As Point = Me.Parent.Parent.Parent.PointToClient(Cursor.Position)
                        Me.Parent.Parent.Location = New Point(p.X - Me.oCursorOffset.X, p.Y - Me.oCursorOffset.Y)
                    ElseIf Me.bResizing Then
                        Me.SendToBack()
                        If Me.bLeftRightOnly Then
                            If Me.bLeftEdge Then
                                ' Left and top edges are adjusted by the change since the last
                                ' event. After Left moves by the delta, e.X is measured from the
                                ' new left edge, so the next delta starts near zero again.
                                ' Example: grabbed at x = 2, the pointer moves 5 pixels right, so
                                ' e.X = 7 and the delta is 5; the width shrinks by 5, Left grows
                                ' by 5, and the right edge stays put.
                                Me.Parent.Parent.Width -= (e.X - Me.oCursorOffset.X)
                                Me.Parent.Parent.Left += (e.X - Me.oCursorOffset.X)
                            ElseIf Me.bRightEdge Then
                                ' Right and bottom edges are set from the starting size instead.
                                ' Example: grabbed at x = 198 on a 200-wide control, with e.X =
                                ' 220 the width becomes 220 - 198 + 200 = 222.
                                Me.Parent.Parent.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                            End If
                        Else
                            If Me.bLeftEdge Then
                                If Me.bTopEdge Then
                                    Me.Parent.Parent.Width -= (e.X - Me.oCursorOffset.X)
                                    Me.Parent.Parent.Left += (e.X - Me.oCursorOffset.X)
                                    Me.Parent.Parent.Height -= (e.Y - Me.oCursorOffset.Y)
                                    Me.Parent.Parent.Top += (e.Y - Me.oCursorOffset.Y)
                                ElseIf Me.bBottomEdge Then
                                    Me.Parent.Parent.Width -= (e.X - Me.oCursorOffset.X)
                                    Me.Parent.Parent.Left += (e.X - Me.oCursorOffset.X)
                                    Me.Parent.Parent.Height = e.Y - Me.oCursorOffset.Y + Me.oActualSize.Height
                                Else
                                    Me.Parent.Parent.Width -= (e.X - Me.oCursorOffset.X)
                                    Me.Parent.Parent.Left += (e.X - Me.oCursorOffset.X)
                                End If
                            ElseIf Me.bRightEdge Then
                                If Me.bTopEdge Then
                                    Me.Parent.Parent.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                                    Me.Parent.Parent.Height -= (e.Y - Me.oCursorOffset.Y)
                                    Me.Parent.Parent.Top += (e.Y - Me.oCursorOffset.Y)
                                ElseIf Me.bBottomEdge Then
                                    Me.Parent.Parent.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                                    Me.Parent.Parent.Height = e.Y - Me.oCursorOffset.Y + Me.oActualSize.Height
                                Else
                                    Me.Parent.Parent.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                                End If
                            ElseIf Me.bTopEdge Then
                                Me.Parent.Parent.Height -= (e.Y - Me.oCursorOffset.Y)
                                Me.Parent.Parent.Top += (e.Y - Me.oCursorOffset.Y)
                            ElseIf Me.bBottomEdge Then
                                Me.Parent.Parent.Height = e.Y - Me.oCursorOffset.Y + Me.oActualSize.Height
                            End If
                        End If
                    Else
                        Dim oTest As New Point(e.X, e.Y)
                        ' Left and top count as edges within 3 pixels of zero; right and bottom
                        ' count within 7 pixels of Width or Height. With Width 200, x from 193 to
                        ' 199 marks the right edge. On a frame 10 pixels wide or less, a point can
                        ' match both the left and the right edge; left is tested first and wins.
                        Me.bLeftEdge = (oTest.X >= -3 And oTest.X <= 3)
                        Me.bRightEdge = (oTest.X - Me.Width >= -7 And oTest.X - Me.Width <= 7)
                        Me.bTopEdge = (oTest.Y >= -3 And oTest.Y <= 3)
                        Me.bBottomEdge = (oTest.Y - Me.Height >= -7 And oTest.Y - Me.Height <= 7)

                        If Me.bLeftRightOnly Then
                            If Me.bLeftEdge Then
                                Me.Cursor = Cursors.SizeWE
                            ElseIf Me.bRightEdge Then
                                Me.Cursor = Cursors.SizeWE
                            Else
                                Me.Cursor = Cursors.Default
                            End If
                        Else
                            If Me.bLeftEdge Then
                                If Me.bTopEdge Then
                                    ' The cursor shape follows the edge combination: top-left and
                                    ' bottom-right give SizeNWSE, the other two corners give
                                    ' SizeNESW, a side alone gives SizeWE or SizeNS.
                                    Me.Cursor = Cursors.SizeNWSE
                                ElseIf Me.bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf Me.bRightEdge Then
                                If Me.bTopEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                ElseIf Me.bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNWSE
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf Me.bTopEdge OrElse Me.bBottomEdge Then
                                Me.Cursor = Cursors.SizeNS
                            Else
                                Me.Cursor = Cursors.Default
                            End If
                        End If
                    End If
                Else
                    ' Any other parent: the frame itself is dragged or resized in its parent's
                    ' client coordinates.
                    If Me.bMoving And Not Me.bResizing Then
                        Me.SendToBack()
                        Dim p As Point = Me.Parent.PointToClient(Cursor.Position)
                        ' MyBase.Location skips the snapping in the Location setter, so the frame
                        ' follows the pointer freely during the drag and snaps only in OnMouseUp.
                        MyBase.Location = New Point(p.X - Me.oCursorOffset.X, p.Y - Me.oCursorOffset.Y)
                    ElseIf Me.bResizing Then
                        ' SendToBack runs on every drag step, keeping the frame behind its sibling
                        ' controls while it moves.
                        Me.SendToBack()
                        If Me.bLeftRightOnly Then
                            If Me.bLeftEdge Then
                                Me.Width -= (e.X - Me.oCursorOffset.X)
                                Me.Left += (e.X - Me.oCursorOffset.X)
                            ElseIf Me.bRightEdge Then
                                Me.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                            End If
                        Else
                            If Me.bLeftEdge Then
                                If Me.bTopEdge Then
                                    Me.Width -= (e.X - Me.oCursorOffset.X)
                                    Me.Left += (e.X - Me.oCursorOffset.X)
                                    Me.Height -= (e.Y - Me.oCursorOffset.Y)
                                    Me.Top += (e.Y - Me.oCursorOffset.Y)
                                ElseIf Me.bBottomEdge Then
                                    Me.Width -= (e.X - Me.oCursorOffset.X)
                                    Me.Left += (e.X - Me.oCursorOffset.X)
                                    Me.Height = e.Y - Me.oCursorOffset.Y + Me.oActualSize.Height
                                Else
                                    Me.Width -= (e.X - Me.oCursorOffset.X)
                                    Me.Left += (e.X - Me.oCursorOffset.X)
                                End If
                            ElseIf Me.bRightEdge Then
                                If Me.bTopEdge Then
                                    Me.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                                    Me.Height -= (e.Y - Me.oCursorOffset.Y)
                                    Me.Top += (e.Y - Me.oCursorOffset.Y)
                                ElseIf Me.bBottomEdge Then
                                    Me.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                                    Me.Height = e.Y - Me.oCursorOffset.Y + Me.oActualSize.Height
                                Else
                                    Me.Width = e.X - Me.oCursorOffset.X + Me.oActualSize.Width
                                End If
                            ElseIf Me.bTopEdge Then
                                Me.Height -= (e.Y - Me.oCursorOffset.Y)
                                Me.Top += (e.Y - Me.oCursorOffset.Y)
                            ElseIf Me.bBottomEdge Then
                                Me.Height = e.Y - Me.oCursorOffset.Y + Me.oActualSize.Height
                            End If
                        End If
                    Else
                        Dim oTest As New Point(e.X, e.Y)
                        Me.bLeftEdge = (oTest.X >= -3 And oTest.X <= 3)
                        Me.bRightEdge = (oTest.X - Me.Width >= -7 And oTest.X - Me.Width <= 7)
                        Me.bTopEdge = (oTest.Y >= -3 And oTest.Y <= 3)
                        Me.bBottomEdge = (oTest.Y - Me.Height >= -7 And oTest.Y - Me.Height <= 7)

                        If Me.bLeftRightOnly Then
                            If Me.bLeftEdge Then
                                Me.Cursor = Cursors.SizeWE
                            ElseIf Me.bRightEdge Then
                                Me.Cursor = Cursors.SizeWE
                            Else
                                Me.Cursor = Cursors.Default
                            End If
                        Else
                            If Me.bLeftEdge Then
                                If Me.bTopEdge Then
                                    Me.Cursor = Cursors.SizeNWSE
                                ElseIf Me.bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf Me.bRightEdge Then
                                If Me.bTopEdge Then
                                    Me.Cursor = Cursors.SizeNESW
                                ElseIf Me.bBottomEdge Then
                                    Me.Cursor = Cursors.SizeNWSE
                                Else
                                    Me.Cursor = Cursors.SizeWE
                                End If
                            ElseIf Me.bTopEdge OrElse Me.bBottomEdge Then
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
            ' Outside edit mode the base method runs, so MouseMove subscribers are served.
            MyBase.OnMouseMove(e)
        End If
    End Sub

    ''' <summary>
    ''' Keyboard editing needs full edit mode; text-only and reduced modes pass keys to the base
    ''' method. Delete works only when the parent is a Controls1 type. With any other parent, Ctrl+C
    ''' and Ctrl+X are passed False as a second argument and skipped altogether when the parent is a
    ''' TabPage, while Ctrl+V still pastes. With no parent, GetType throws and the key is ignored.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If Me.Editable And Not Me.TextOnlyEditable And Not Me.ReducedEditable Then
            Try
                If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                    If e.KeyCode = Keys.Delete Then
                        ' An empty question deletes without asking. The dialog defaults to Cancel.
                        ' A removed frame is disposed.
                        If Me.TranslateDeleteQuestion <> "" Then
                            If MessageBox.Show(Me.TranslateDeleteQuestion, Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                                Me.Parent.Controls.Remove(Me)
                                Me.Dispose()
                            End If
                        Else
                            Me.Parent.Controls.Remove(Me)
                            Me.Dispose()
                        End If
                        ' Marking the key handled keeps it from being processed further, which
                        ' matters after the frame has been disposed.
                        e.Handled = True
                    ElseIf e.KeyCode = Keys.C AndAlso Control.ModifierKeys = Keys.Control Then
                        CopyPasteControls.CopyControl2ClipBoard(Me)
                        e.Handled = True
                    ElseIf e.KeyCode = Keys.X AndAlso Control.ModifierKeys = Keys.Control Then
                        CopyPasteControls.MoveControl2ClipBoard(Me)
                        e.Handled = True
                    ElseIf e.KeyCode = Keys.V AndAlso Control.ModifierKeys = Keys.Control Then
                        ' The pasted control goes into this frame's own child collection. Unlike
                        ' mnuPaste_Click, it is not moved to the last right-click point.
                        CopyPasteControls.GetControlFromClipBoard(Me.Controls)
                        e.Handled = True
                    End If
                Else
                    If e.KeyCode = Keys.C AndAlso Control.ModifierKeys = Keys.Control Then
                        If Not Me.Parent.GetType.Name = "TabPage" Then
                            CopyPasteControls.CopyControl2ClipBoard(Me, False)
                        End If
                        e.Handled = True
                    ElseIf e.KeyCode = Keys.X AndAlso Control.ModifierKeys = Keys.Control Then
                        If Not Me.Parent.GetType.Name = "TabPage" Then
                            CopyPasteControls.MoveControl2ClipBoard(Me, False)
                        End If
                        e.Handled = True
                    ElseIf e.KeyCode = Keys.V AndAlso Control.ModifierKeys = Keys.Control Then
                        CopyPasteControls.GetControlFromClipBoard(Me.Controls)
                        e.Handled = True
                    End If
                End If
            Catch
            End Try
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    ''' <summary>
    ''' In edit mode the frame re-selects itself whenever it gets focus.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        ' Only calls Select in edit mode; the base method still raises GotFocus in both modes.
        If Me.Editable Then
            Me.Select()
        End If
        MyBase.OnGotFocus(e)
    End Sub

    ''' <summary>
    ''' Reports False both when composition is off and when the DWM call throws, for example where
    ''' dwmapi is not present.
    ''' </summary>
    Private Function IsCompositionEnabled() As Boolean
        Try
            Dim IsCompositionerEnabled As Boolean
            CheckGlassStyle(IsCompositionerEnabled)
            Return IsCompositionerEnabled
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Draws the caption itself only when Glass is set, the OS major version is above 5 (Vista and
    ''' later) and composition is on. The text is drawn in white at six positions (x from iPosition
    ''' - 2 to iPosition, y from -1 to 1), then once in ForeColor at iPosition - 1, giving a light
    ''' halo that stays readable on a glass background.
    ''' </summary>
    Private Sub Frame_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Me.bGlass AndAlso System.Environment.OSVersion.Version.Major > 5 AndAlso Me.IsCompositionEnabled() Then
            'Header-Text erzeugen
            Dim iPosition As Integer = 8
            If Me.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                ' Right-to-left frames right-align the caption. Example: width 300 and a text
                ' measuring 60.4 gives CInt(65.4) = 65, so x = 235.
                iPosition = Me.Width - CInt(e.Graphics.MeasureString(Me.Text, Me.Font).Width + 5)
            End If
            Dim brushWhite As SolidBrush = New SolidBrush(Color.White)
            e.Graphics.DrawString(Me.Text, Me.Font, brushWhite, New Point(iPosition, 0))

            e.Graphics.DrawString(Me.Text, Me.Font, brushWhite, New Point(iPosition - 2, 0))
            e.Graphics.DrawString(Me.Text, Me.Font, brushWhite, New Point(iPosition, 0 - 1))
            e.Graphics.DrawString(Me.Text, Me.Font, brushWhite, New Point(iPosition - 2, 0 - 1))
            e.Graphics.DrawString(Me.Text, Me.Font, brushWhite, New Point(iPosition, 0 + 1))
            e.Graphics.DrawString(Me.Text, Me.Font, brushWhite, New Point(iPosition - 2, 0 + 1))

            Dim brushBlack As SolidBrush = New SolidBrush(Me.ForeColor)
            e.Graphics.DrawString(Me.Text, Me.Font, brushBlack, New Point(iPosition - 1, 0))
            brushBlack.Dispose()
            brushWhite.Dispose()
        End If
    End Sub

#Region "ContextMenu"

    ''' <summary>
    ''' Set by OnMouseDown from the right-click position in this frame's client coordinates. New
    ''' children and pasted controls are placed here.
    ''' </summary>
    Private oActualMouseLocation As Point
    ''' <summary>
    ''' Plain value holder that PropertyViewer edits in place of the frame. The Category attributes
    ''' group its entries the way property grids do.
    ''' </summary>
    Public Class Settings
        Private _Text As String
        Private _Anchor As AnchorStyles
        Private _Location As Point
        Private _Size As Size

        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property

        <System.ComponentModel.Category("Layout")> _
        Public Property Anchor() As AnchorStyles
            Get
                Return Me._Anchor
            End Get
            Set(ByVal value As AnchorStyles)
                Me._Anchor = value
            End Set
        End Property

        <System.ComponentModel.Category("Layout")> _
        Public Property Location() As Point
            Get
                Return Me._Location
            End Get
            Set(ByVal value As Point)
                Me._Location = value
            End Set
        End Property

        <System.ComponentModel.Category("Layout")> _
        Public Property Size() As Size
            Get
                Return Me._Size
            End Get
            Set(ByVal value As Size)
                Me._Size = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Copies the frame's values into a Settings object, shows the dialog, then writes all four
    ''' values back. Location goes through the snapping setter; Size is applied as entered.
    ''' </summary>
    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        Dim o As New Settings()
        o.Text = Me.Text
        o.Anchor = Me.Anchor
        o.Location = Me.Location
        o.Size = Me.Size
        Dim pv As New PropertyViewer(o)
        pv.ShowDialog()
        pv.Dispose()
        Me.Text = o.Text
        Me.Anchor = o.Anchor
        Me.Location = o.Location
        Me.Size = o.Size
    End Sub

    ''' <summary>
    ''' Holder for the text-only right-click dialog, so only the caption can be changed.
    ''' </summary>
    Public Class SettingsText
        Private _Text As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Holder for the reduced-mode dialog: caption, location and size, but not Anchor.
    ''' </summary>
    Public Class SettingsReduced
        Private _Text As String
        Private _Location As Point
        Private _Size As Size

        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property

        <System.ComponentModel.Category("Layout")> _
        Public Property Location() As Point
            Get
                Return Me._Location
            End Get
            Set(ByVal value As Point)
                Me._Location = value
            End Set
        End Property

        <System.ComponentModel.Category("Layout")> _
        Public Property Size() As Size
            Get
                Return Me._Size
            End Get
            Set(ByVal value As Size)
                Me._Size = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Each of these handlers creates a child with this frame as its parent, turns on grid snapping
    ''' and places it at the last right-click point, oActualMouseLocation, in this frame's
    ''' coordinates.
    ''' </summary>
    Private Sub mnuLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLabel.Click
        Dim oCTRL As New Label(Me)
        oCTRL.FitToGrid = True
        oCTRL.Text = "Label"
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuDatafield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatafield.Click
        Dim oCTRL As New DataField(Me)
        oCTRL.FitToGrid = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuDatafield2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatafield2.Click
        Dim oCTRL As New DataField(Me)
        oCTRL.FitToGrid = True
        ' The second data-field entry differs from the first only in creating a multiline field.
        oCTRL.Multiline = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuRtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRtf.Click
        Dim oCTRL As New RichTextBoxPrintCtrl(Me)
        oCTRL.FitToGrid = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuComboBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuComboBox.Click
        Dim oCTRL As New ComboBox(Me)
        oCTRL.FitToGrid = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuCheckbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckbox.Click
        Dim oCTRL As New CheckBox(Me)
        oCTRL.FitToGrid = True
        oCTRL.Text = "CheckBox"
        oCTRL.Location = Me.oActualMouseLocation
    End Sub


    Private Sub mnuToggleSwitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToggleSwitch.Click
        Dim oCTRL As New ToggleSwitch(Me)
        oCTRL.FitToGrid = True
        oCTRL.Text = "ToggleSwitch"
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRadioButton.Click
        Dim oCTRL As New RadioButton(Me)
        oCTRL.FitToGrid = True
        oCTRL.Text = "RadioButton"
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuUpDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpDown.Click
        Dim oCTRL As New NumericUpDown(Me)
        oCTRL.FitToGrid = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDate.Click
        Dim oCTRL As New DateTimePicker(Me)
        oCTRL.FitToGrid = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuButton.Click
        Dim oCTRL As New PushButton(Me)
        oCTRL.FitToGrid = True
        oCTRL.Text = "PushButton"
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    ''' <summary>
    ''' The nested frame's constructor already takes translations from a parent whose type name is
    ''' exactly Controls1.Frame. Assigning them again here makes sure the child shares this frame's
    ''' dictionary and question.
    ''' </summary>
    Private Sub mnuFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFrame.Click
        Dim oCTRL As New Frame(Me)
        oCTRL.FitToGrid = True
        oCTRL.Text = "Frame"
        oCTRL.TranslateContextMenuOptions = Me.TranslateContextMenuOptions
        oCTRL.TranslateDeleteQuestion = Me.TranslateDeleteQuestion
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    ''' <summary>
    ''' Panels get the same caption dictionary and delete question as this frame, so nested editing
    ''' menus show the same wording.
    ''' </summary>
    Private Sub mnuPanel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPanel.Click
        Dim oCTRL As New Panel(Me)
        oCTRL.FitToGrid = True
        oCTRL.Text = "Panel"
        oCTRL.TranslateContextMenuOptions = Me.TranslateContextMenuOptions
        oCTRL.TranslateDeleteQuestion = Me.TranslateDeleteQuestion
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTab.Click
        Dim oCTRL As New TabControl(Me)
        oCTRL.FitToGrid = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    Private Sub mnuImageBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageBox.Click
        Dim oCTRL As New ImageBox(Me)
        ' ImageBox gets a unique GUID name here; the other child types are not renamed in this
        ' class.
        oCTRL.Name = Guid.NewGuid.ToString
        oCTRL.FitToGrid = True
        oCTRL.Location = Me.oActualMouseLocation
    End Sub

    ''' <summary>
    ''' Same guards as the keyboard shortcut: full edit mode only, and False is passed as a second
    ''' argument when the parent is not a Controls1 type. Unlike Ctrl+C, a TabPage parent is not
    ''' excluded here. Failures are swallowed.
    ''' </summary>
    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        If Me.Editable Then
            If Not Me.TextOnlyEditable Then
                If Not Me.ReducedEditable Then
                    Try
                        If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                            CopyPasteControls.CopyControl2ClipBoard(Me)
                        Else
                            CopyPasteControls.CopyControl2ClipBoard(Me, False)
                        End If
                    Catch
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors mnuCopy_Click with MoveControl2ClipBoard.
    ''' </summary>
    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        If Me.Editable Then
            If Not Me.TextOnlyEditable Then
                If Not Me.ReducedEditable Then
                    Try
                        If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1") Then
                            CopyPasteControls.MoveControl2ClipBoard(Me)
                        Else
                            CopyPasteControls.MoveControl2ClipBoard(Me, False)
                        End If
                    Catch
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pastes into this frame and moves the result to the last right-click point. No Try wraps this
    ''' call, so a failure from GetControlFromClipBoard reaches the caller.
    ''' </summary>
    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        If Me.Editable Then
            If Not Me.TextOnlyEditable Then
                If Not Me.ReducedEditable Then
                    Dim o As Control = CopyPasteControls.GetControlFromClipBoard(Me.Controls)
                    If Not o Is Nothing Then
                        o.Location = Me.oActualMouseLocation
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#End Region

End Class
