' Extends the framework MaskedTextBox so that, once Editable is set, it acts as a layout element
' on its parent rather than a text field. In that mode mouse presses start a drag or an edge
' resize, right clicks open a PropertyViewer over a settings object and copy the edited values
' back, Ctrl+click toggles Mark, and keys can delete or copy it. The mouse handlers share state:
' OnMouseMove sets the edge flags while idle, OnMouseDown reads them to pick resize or move,
' OnMouseMove applies the drag, and OnMouseUp ends it and snaps to the grid. BackColor shows the
' state, and the color from before edit mode is kept in oBackColor. When Editable is False, every
' override just calls the base handler.
Option Strict Off

<System.Drawing.ToolboxBitmap(GetType(MaskedTextBox), "MaskedTextBox.png")> _
Public Class MaskedTextBox
    Inherits System.Windows.Forms.MaskedTextBox

#Region " private declarations "
    Private bLanguageBox As Boolean = False
    ''' <summary>
    ''' Lets the first ToolTipText assignment skip an existing tooltip. It is cleared after the
    ''' first set, so every later assignment applies.
    ''' </summary>
    Private bFirst As Boolean = True
    Private bFixLanguage As Boolean = False

    ''' <summary>
    ''' Cursor restored when a move, a resize or edit mode ends. OnMouseDown refreshes it just
    ''' before switching to SizeAll for a move.
    ''' </summary>
    Private oCursorStore As Cursor
    ''' <summary>
    ''' Point inside the control where the left button went down. Moves subtract it from the cursor
    ''' position; resizes measure mouse travel from it.
    ''' </summary>
    Private oCursorOffset As Point
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' True for single-line boxes: resizing then uses only the left and right edges, and top and
    ''' bottom are ignored. It is recomputed from Multiline at construction and, while editable, in
    ''' OnMultilineChanged.
    ''' </summary>
    Private bLeftRightOnly As Boolean = True
    ''' <summary>
    ''' The four edge flags are set by OnMouseMove only while neither moving nor resizing.
    ''' OnMouseDown uses them to choose resizing over moving.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' Size at the start of a resize. Right and bottom drags add mouse travel to it instead of to
    ''' the current size.
    ''' </summary>
    Private oActualSize As Size

    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    ''' <summary>
    ''' BackColor from before edit mode. Editable, Mark and the Settings flow restore it when
    ''' leaving edit or mark coloring.
    ''' </summary>
    Private oBackColor As Color

#End Region


#Region " constructor "

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Default construction leaves the control in normal text mode with no grid snapping. This
        ' is the state used when the control is placed at design time.
        ReducedEditable = False
        bLeftRightOnly = Not Me.Multiline
        Me.FitToGrid = False
        Editable = False

        oCursorStore = Cursor
        ' Grid cell of 10 by 23 pixels, used by the shadowed Location and by OnMouseUp for
        ' snapping.
        FitToGridSize = New Point(10, 23)
        OldName = ""
    End Sub

    ''' <summary>
    ''' Runtime construction: adds the control to oParent and starts it in edit mode with grid
    ''' snapping, ready to be moved or configured.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ReducedEditable = False
        bLeftRightOnly = Not Me.Multiline
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        ' FitToGrid is set before any Location assignment, so later positions are snapped.
        Me.FitToGrid = True
        ' Setting Editable here saves the current BackColor into oBackColor before switching to
        ' LightBlue.
        Editable = True

        oCursorStore = Cursor
        FitToGridSize = New Point(10, 23)
        OldName = ""

        ' A GUID name gives the control a non-empty key. The Controls(Me.Name) lookup below then
        ' resolves to this instance.
        If String.IsNullOrEmpty(Me.Name) Then
            Dim oName = Guid.NewGuid.ToString
            Me.Name = oName
        End If
        ' Selecting and raising the new control gives it focus, which makes it LightCoral through
        ' OnGotFocus because Editable is already True, and places it above its siblings.
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()
    End Sub
#End Region


#Region " Property's for designer "
    <System.ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibilityAttribute(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property OldName As String

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overloads Property ToolTipText() As String
        Get
            Return Me.ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal Value As String)
            ' A tooltip already present is kept on the first assignment. Example: an existing tip
            ' "A" survives a first set to "B", and a second set to "B" replaces it.
            If Not bFirst OrElse (String.IsNullOrEmpty(Me.ttToolTip.GetToolTip(Me))) Then
                Me.ttToolTip.SetToolTip(Me, Value)
            End If
            bFirst = False
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overloads Property ShowHelp() As Boolean
        Get
            Return Me.hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal Value As Boolean)
            Me.hpHelp.SetShowHelp(Me, Value)
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpString() As String
        Get
            Return Me.hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal Value As String)
            ' ShowHelp is True when either HelpString or HelpNamespace is non-empty. It becomes
            ' False only when the incoming value and the other property are both empty.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            Me.hpHelp.SetHelpString(Me, Value)
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpNamespace() As String
        Get
            Return Me.hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            ' Same rule as HelpString, checked against the current HelpString.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            Me.hpHelp.HelpNamespace = Value
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpNavigator() As HelpNavigator
        Get
            Return Me.hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal Value As HelpNavigator)
            Me.hpHelp.SetHelpNavigator(Me, Value)
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpKeyword() As String
        Get
            Return Me.hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal Value As String)
            Me.hpHelp.SetHelpKeyword(Me, Value)
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal Value As Boolean)
            bFixLanguage = Value
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property LanguageBox As Boolean
        Get
            Return bLanguageBox
        End Get
        Set(ByVal Value As Boolean)
            bLanguageBox = Value
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal Value As Boolean)
            Dim bWasEditable As Boolean = bEditable
            bEditable = Value
            If bEditable Then
                ' The current color is stored so it can be restored when edit mode ends. Setting
                ' True again while already editable keeps the stored color.
                If Not bWasEditable Then oBackColor = BackColor
                BackColor = Color.LightBlue
            Else
                Try
                    If Me.Parent IsNot Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                        BackColor = oBackColor
                    Else
                        BackColor = oBackColor
                    End If
                Catch
                    BackColor = oBackColor
                End Try
            End If
            bMoving = False
            bResizing = False
            Cursor = oCursorStore
        End Set
    End Property
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property TextOnlyEditable() As Boolean

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable() As Boolean

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal Value As Boolean)
            bMark = Value
            ' While editable, a marked control turns Blue and an unmarked one turns LightBlue.
            ' Outside edit mode the stored color returns.
            If bEditable And bMark Then
                BackColor = Color.Blue
            ElseIf bEditable Then
                BackColor = Color.LightBlue
            Else
                BackColor = oBackColor
            End If
        End Set
    End Property
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid() As Boolean

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize() As Point

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Shadows Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal Value As Point)
            If FitToGrid Then
                ' Rounds each coordinate to the nearest grid line. With 10 by 23, (27, 40) becomes
                ' (30, 46), since 2.7 rounds to 3 and 1.74 to 2. CInt rounds halves to even, so
                ' X=25 gives 20 and X=35 gives 40.
                MyBase.Location = New Point((CInt(Value.X / FitToGridSize.X) * FitToGridSize.X), (CInt(Value.Y / FitToGridSize.Y) * FitToGridSize.Y))
            Else
                MyBase.Location = Value
            End If
        End Set
    End Property

    <Global.System.ComponentModel.Category("Data")> _
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property PrimaryKey() As Boolean

    <Global.System.ComponentModel.Category("Data")> _
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property PrimaryKeyIndex() As Integer

    <Global.System.ComponentModel.Category("Data")> _
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Code() As String

#End Region


#Region " tooltip methods inherit "
    ''' <summary>
    ''' Owner-draw handler that paints background, border and text in the default way, in that order
    ''' so the text stays on top.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub
#End Region


#Region " settings class "
    ''' <summary>
    ''' Property bag for the full edit mode. Its Category attributes group the entries when it is
    ''' shown in a property grid, and Code gets a multiline string editor.
    ''' </summary>
    Class Settings
        <Global.System.ComponentModel.Category("Appearance")> _
        Property Name() As String
        <Global.System.ComponentModel.Category("Appearance")> _
        Property Text() As String
        <Global.System.ComponentModel.Category("Layout")> _
        Public Property Anchor() As System.Windows.Forms.AnchorStyles
        <Global.System.ComponentModel.Category("Layout")> _
        Public Property Location() As Point
        <Global.System.ComponentModel.Category("Layout")> _
        Public Property Size() As Size

        <Global.System.ComponentModel.Category("Data")> _
        Public Property PrimaryKey() As Boolean
        <Global.System.ComponentModel.Category("Data")> _
        Public Property PrimaryKeyIndex() As Integer
        <Global.System.ComponentModel.Category("Behavior")> _
        Property Mask() As String
        <Global.System.ComponentModel.Category("Data"), System.ComponentModel.Editor(GetType(ComponentModel.Design.MultilineStringEditor), GetType(Drawing.Design.UITypeEditor))> _
        Property Code() As String
    End Class
    ''' <summary>
    ''' Bag used when TextOnlyEditable is set; only the tooltip is exposed.
    ''' </summary>
    Class SettingsText
        <Global.System.ComponentModel.Category("Appearance")> _
        Property ToolTipText() As String
    End Class
    ''' <summary>
    ''' Bag used when ReducedEditable is set: tooltip, location and size.
    ''' </summary>
    Class SettingsReduced
        <Global.System.ComponentModel.Category("Appearance")> _
        Property ToolTipText() As String
        <Global.System.ComponentModel.Category("Layout")> _
        Public Property Location() As Point
        <Global.System.ComponentModel.Category("Layout")> _
        Public Property Size() As Size
    End Class
#End Region


#Region " mouse & keyboard evens "
    ''' <summary>
    ''' While editable, the base handler is not called, so subscribers to MouseDown are not notified
    ''' and the text box does not get the click.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            If TextOnlyEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim prop = New SettingsText
                    prop.ToolTipText = Me.ToolTipText
                    ' Values are copied into the bag, the dialog is shown and disposed, and the
                    ' bag's values are then copied back unconditionally, so a cancelled dialog
                    ' writes the unchanged values.
                    Dim sh As New PropertyViewer(prop)

                    sh.ShowDialog()
                    sh.Dispose()
                    Me.ToolTipText = prop.ToolTipText
                End If
            ElseIf ReducedEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim prop = New SettingsReduced
                    prop.ToolTipText = Me.ToolTipText
                    prop.Location = Me.Location
                    prop.Size = Me.Size

                    Dim sh As New PropertyViewer(prop)
                    sh.ShowDialog()
                    sh.Dispose()

                    Me.ToolTipText = prop.ToolTipText
                    ' Goes through the shadowed Location, so a typed position is snapped when
                    ' FitToGrid is set.
                    Me.Location = prop.Location
                    Me.Size = prop.Size
                End If
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Only Ctrl alone toggles Mark; Ctrl+Shift does not match. The early exit
                    ' keeps the click from starting a move.
                    If ModifierKeys = Keys.Control Then
                        If Mark Then
                            Mark = False
                        Else
                            Mark = True
                        End If
                        Exit Sub
                    End If

                    oCursorOffset = e.Location
                    ' The edge flags are still from the last idle OnMouseMove. A press on an edge
                    ' band resizes, anywhere else it moves.
                    If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                        oActualSize = Me.Size
                        bResizing = True
                        bMoving = False
                    Else
                        oCursorStore = Cursor
                        Cursor = Cursors.SizeAll
                        bMoving = True
                        bResizing = False
                    End If
                End If
            Else
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim prop As New Settings
                    prop.Name = Me.Name
                    prop.Text = Me.Text
                    prop.Anchor = Me.Anchor
                    prop.Location = Me.Location
                    prop.Size = Me.Size

                    prop.PrimaryKey = Me.PrimaryKey
                    prop.PrimaryKeyIndex = Me.PrimaryKeyIndex
                    prop.Mask = Me.Mask
                    prop.Code = Me.Code
                    Dim sh As New PropertyViewer(prop)

                    sh.ShowDialog()
                    sh.Dispose()

                    ' OldName is recorded before Name is overwritten, and only once, so it holds
                    ' the earliest name across several renames.
                    If Me.Name <> prop.Name AndAlso String.IsNullOrEmpty(OldName) Then OldName = Me.Name
                    Me.Name = prop.Name
                    Me.Text = prop.Text
                    Me.Anchor = prop.Anchor
                    ' Location is applied before Size, and the shadowed setter snaps it to the
                    ' grid.
                    Me.Location = prop.Location
                    Me.Size = prop.Size

                    Me.PrimaryKey = prop.PrimaryKey
                    Me.PrimaryKeyIndex = prop.PrimaryKeyIndex
                    Me.Mask = prop.Mask
                    Me.Code = prop.Code
                End If
                ' Same mark, move and resize start as in the reduced branch.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If ModifierKeys = Keys.Control Then
                        If Mark Then
                            Mark = False
                        Else
                            Mark = True
                        End If
                        Exit Sub
                    End If

                    oCursorOffset = e.Location
                    If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                        oActualSize = Me.Size
                        bResizing = True
                        bMoving = False
                    Else
                        oCursorStore = Cursor
                        Cursor = Cursors.SizeAll
                        bMoving = True
                        bResizing = False
                    End If
                End If
            End If
        Else
            MyBase.OnMouseDown(e)
        End If
    End Sub

    ''' <summary>
    ''' Without edit mode, the base handler runs so normal MouseUp handling is kept.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            ' A completed move is snapped to FitToGridSize when FitToGrid is set. This writes
            ' MyBase.Location and not the shadowed Location.
            If bMoving AndAlso FitToGrid Then MyBase.Location = New Point((CInt(Location.X / FitToGridSize.X) * FitToGridSize.X), (CInt(Location.Y / FitToGridSize.Y) * FitToGridSize.Y))
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    ''' <summary>
    ''' Does one of three things, in this order: drag the control, resize it from the recorded edge,
    ''' or, when idle, detect which edge band is under the cursor and show the matching cursor.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim oCursor As Point
        If Editable Then
            If bMoving And Not bResizing Then
                Me.BringToFront()
                ' Uses the screen cursor converted to parent coordinates, not e.Location, because
                ' e is relative to the control that is moving. Example: grabbed at (5, 6) with the
                ' cursor at parent (105, 206) gives location (100, 200).
                oCursor = Parent.PointToClient(System.Windows.Forms.Cursor.Position())
                ' Writes MyBase.Location to skip grid snapping during the drag; OnMouseUp snaps at
                ' the end.
                MyBase.Location = New Point(oCursor.X - oCursorOffset.X, oCursor.Y - oCursorOffset.Y)
            ElseIf bResizing Then
                Me.BringToFront()
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' Left edge: the width shrinks and Left grows by the same mouse travel, so
                        ' the right edge stays put. Example: pressed at X=2, now X=-8, travel -10,
                        ' so the control widens by 10 and moves 10 left.
                        Width = Width - (e.X - oCursorOffset.X)
                        Left = Left + (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        ' Right edge: the new width is the start width plus the travel from the
                        ' press point. Pressed at X=98 on width 100 and moved to X=120 gives width
                        ' 122.
                        Width = (e.X - oCursorOffset.X + oActualSize.Width)
                    End If
                Else
                    If bLeftEdge Then
                        If bTopEdge Then
                            Width = Width - (e.X - oCursorOffset.X)
                            Left = Left + (e.X - oCursorOffset.X)
                            ' Top changes mirror the left case: height changes by minus the travel
                            ' and Top by the travel, keeping the bottom fixed.
                            Height = Height - (e.Y - oCursorOffset.Y)
                            Top = Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Width = Width - (e.X - oCursorOffset.X)
                            Left = Left + (e.X - oCursorOffset.X)
                            ' Bottom edge: height is the start height plus vertical travel, like
                            ' the right edge for width.
                            Height = (e.Y - oCursorOffset.Y + oActualSize.Height)
                        Else
                            Width = Width - (e.X - oCursorOffset.X)
                            Left = Left + (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Width = (e.X - oCursorOffset.X + oActualSize.Width)
                            Height = Height - (e.Y - oCursorOffset.Y)
                            Top = Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Width = (e.X - oCursorOffset.X + oActualSize.Width)
                            Height = (e.Y - oCursorOffset.Y + oActualSize.Height)
                        Else
                            Width = (e.X - oCursorOffset.X + oActualSize.Width)
                        End If
                    Else
                        If bTopEdge Then
                            Height = Height - (e.Y - oCursorOffset.Y)
                            Top = Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Height = (e.Y - oCursorOffset.Y + oActualSize.Height)
                        End If
                    End If
                End If
            Else
                oCursor = New Point(e.X, e.Y)
                ' Edge bands: within 3 pixels of the left or top, and within 7 pixels of the right
                ' or bottom. Width 100 treats X from 93 to 107 as the right edge. On very narrow
                ' controls both side flags can be True; the left is then checked first.
                bLeftEdge = System.Math.Abs(oCursor.X) <= 3
                bRightEdge = System.Math.Abs((oCursor.X - Width)) <= 7
                bTopEdge = System.Math.Abs(oCursor.Y) <= 3
                bBottomEdge = System.Math.Abs((oCursor.Y - Height)) <= 7

                ' In single-line mode, only horizontal cursors appear, even when the mouse is near
                ' the top or bottom.
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        Cursor = Cursors.SizeWE
                    ElseIf bRightEdge Then
                        Cursor = Cursors.SizeWE
                    Else
                        Cursor = Cursors.Default
                    End If
                Else
                    If bLeftEdge Then
                        If bTopEdge Then
                            Cursor = Cursors.SizeNWSE
                        ElseIf bBottomEdge Then
                            ' Left-bottom and right-top are the anti-diagonal, hence SizeNESW;
                            ' left-top and right-bottom use SizeNWSE.
                            Cursor = Cursors.SizeNESW
                        Else
                            Cursor = Cursors.SizeWE
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Cursor = Cursors.SizeNESW
                        ElseIf bBottomEdge Then
                            Cursor = Cursors.SizeNWSE
                        Else
                            Cursor = Cursors.SizeWE
                        End If
                    Else
                        If bTopEdge OrElse bBottomEdge Then
                            Cursor = Cursors.SizeNS
                        Else
                            Cursor = Cursors.Default
                        End If
                    End If
                End If
            End If
        Else
            MyBase.OnMouseMove(e)
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Key commands are available only in the full edit mode, not in the text-only or reduced
        ' modes.
        If Editable And (Not TextOnlyEditable AndAlso Not ReducedEditable) Then
            If e.KeyCode = Keys.Delete Then
                ' The control is removed from its parent before disposal, and Handled is set while
                ' the instance is still live.
                Me.Parent.Controls.Remove(Me)
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso ModifierKeys = Keys.Control Then
                ' The control itself is passed to CopyPasteControls; Ctrl+X uses
                ' MoveControl2ClipBoard instead.
                CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X AndAlso ModifierKeys = Keys.Control Then
                CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    Protected Overrides Sub OnMultilineChanged(ByVal e As System.EventArgs)
        ' Outside edit mode the resize layout flag is left unchanged; it is updated the next time
        ' Multiline changes while editable.
        If Editable Then bLeftRightOnly = Not Me.Multiline
        MyBase.OnMultilineChanged(e)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Editable Then
            ' LightCoral marks the focused control and replaces any Mark color until focus is
            ' lost.
            Me.Select()
            BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        ' LightBlue is set regardless of Mark, so a marked control shows LightBlue after losing
        ' focus while Mark still returns True.
        If Editable Then Me.BackColor = Color.LightBlue
        MyBase.OnLostFocus(e)
    End Sub
#End Region

End Class
