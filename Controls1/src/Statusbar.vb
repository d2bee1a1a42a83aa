' A progress-bar control that paints its own flat bar unless animation is on, and that also works
' as a layout element that can be edited at run time. When Editable is set, mouse and keyboard
' input is used to move, resize, mark, delete, copy or edit the control and does not reach the
' base class. OnMouseMove tracks which edge the pointer hovers over, OnMouseDown uses those flags
' to start a move or a resize, further moves apply it, and OnMouseUp ends it with an optional grid
' snap. A right click copies the current values into one of the nested settings classes, shows
' them in a PropertyViewer dialog and writes them back. The background colour shows the state:
' light blue when editable, blue when marked, light coral when focused, and the colour saved on
' entering edit mode returns when it ends.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing

<ToolboxBitmap(GetType(Statusbar), "Statusbar.png")> _
Public Class Statusbar
    Inherits ProgressBar

    Private bAnimaiton As Boolean = False
    ''' <summary>
    ''' Cleared by the first ToolTipText assignment; until then that setter will not overwrite
    ''' tooltip text that is already present.
    ''' </summary>
    Private bFirst As Boolean = True
    Private bFixLanguage As Boolean = False
    ''' <summary>
    ''' Cursor to restore when a drag ends or editing is switched; it is taken at construction and
    ''' again each time a move starts.
    ''' </summary>
    Private oCursorStore As Cursor
    ''' <summary>
    ''' Point inside the control, in client coordinates, where the left button went down; moves and
    ''' resizes are measured from it.
    ''' </summary>
    Private oCursorOffset As Point
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' When set, only the left and right edges act as resize handles; it starts True and nothing in
    ''' this class changes it.
    ''' </summary>
    Private bLeftRightOnly As Boolean = True
    ''' <summary>
    ''' The four edge flags are recomputed on every hover move while no drag runs, and OnMouseDown
    ''' reads them to choose a resize over a move.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' Size at the moment a resize started; right and bottom edge drags add the pointer's travel to
    ''' it.
    ''' </summary>
    Private oActualSize As Drawing.Size
    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    ''' <summary>
    ''' Background colour from before edit mode was entered, restored when editing or marking is
    ''' turned off.
    ''' </summary>
    Private oBackColor As Color

    ''' <summary>
    ''' Used by the designer and by plain code: the control starts not editable and without grid
    ''' snapping. Editable is set False here while oBackColor is still Color.Empty, so that is the
    ''' colour assigned at this point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False
        Me.FitToGrid = False

        Me.Editable = False

        Me.oCursorStore = Me.Cursor
        Me.FitToGridSize = New Point(10, 23)
    End Sub

    ''' <summary>
    ''' Creates the control at run time inside oParent, already in edit mode with grid snapping on,
    ''' then selects it and brings it to the front so it can be dragged at once.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False

        ' Parent must be set before the next lines, which reach the parent's Controls collection
        ' through it; with Nothing here, the next line throws a NullReferenceException.
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        ' Snapping is switched on before any Location is assigned, so later placements through the
        ' Location property are rounded to the grid.
        Me.FitToGrid = True

        Me.Editable = True

        Me.oCursorStore = Me.Cursor
        ' Grid step is 10 pixels across and 23 down; X serves as the column width and Y as the row
        ' height.
        Me.FitToGridSize = New Point(10, 23)
        ' The next line looks this control up in Parent.Controls by name, so the name must be
        ' non-empty.
        If String.IsNullOrEmpty(Me.Name) Then Me.Name = System.Guid.NewGuid().ToString
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()
    End Sub


    ''' <summary>
    ''' With animation on, UserPaint is cleared so the native progress bar draws and animates
    ''' itself; with it off, user painting and double buffering are enabled so OnPaint below draws a
    ''' static bar. The flag is stored first, and errors from SetStyle are ignored.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property Animation() As Boolean
        Set(ByVal Value As Boolean)
            bAnimaiton = Value
            Try
                If bAnimaiton Then
                    Me.SetStyle(ControlStyles.UserPaint, False)
                Else
                    Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                                ControlStyles.OptimizedDoubleBuffer Or _
                                ControlStyles.UserPaint, True)
                End If
            Catch
            End Try
        End Set
        Get
            Return bAnimaiton
        End Get
    End Property


    ''' <summary>
    ''' The first assignment is applied only if no tooltip text exists yet, so text set earlier is
    ''' kept; every later assignment overwrites. The value read back comes from the tooltip
    ''' component, not from a field.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property ToolTipText() As String
        Set(ByVal Value As String)
            If Not bFirst OrElse String.IsNullOrEmpty(Me.ttToolTip.GetToolTip(Me)) Then
                Me.ttToolTip.SetToolTip(Me, Value)
            End If
            bFirst = False
        End Set
        Get
            Return Me.ttToolTip.GetToolTip(Me)
        End Get
    End Property


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Overloads Property ShowHelp() As Boolean
        Set(ByVal Value As Boolean)
            Me.hpHelp.SetShowHelp(Me, Value)
        End Set
        Get
            Return Me.hpHelp.GetShowHelp(Me)
        End Get
    End Property


    ''' <summary>
    ''' Setting help text also switches ShowHelp: it is off only when both the new text and the
    ''' current HelpNamespace are empty. Example: with a namespace set, clearing HelpString leaves
    ''' ShowHelp True.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpString() As String
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpNamespace) Then
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            Me.hpHelp.SetHelpString(Me, Value)
        End Set
        Get
            Return Me.hpHelp.GetHelpString(Me)
        End Get
    End Property


    ''' <summary>
    ''' Mirror of HelpString: ShowHelp is turned off only when the new namespace and the current
    ''' help string are both empty. The namespace is a property of the help provider itself, so it
    ''' applies to every control that provider serves.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpNamespace() As String
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpString) Then
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            Me.hpHelp.HelpNamespace = Value
        End Set
        Get
            Return Me.hpHelp.HelpNamespace
        End Get
    End Property


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpNavigator() As HelpNavigator
        Set(ByVal Value As HelpNavigator)
            Me.hpHelp.SetHelpNavigator(Me, Value)
        End Set
        Get
            Return Me.hpHelp.GetHelpNavigator(Me)
        End Get
    End Property


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Overloads Property HelpKeyword() As String
        Set(ByVal Value As String)
            Me.hpHelp.SetHelpKeyword(Me, Value)
        End Set
        Get
            Return Me.hpHelp.GetHelpKeyword(Me)
        End Get
    End Property


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property FixLanguage() As Boolean
        Set(ByVal Value As Boolean)
            bFixLanguage = Value
        End Set
        Get
            Return bFixLanguage
        End Get
    End Property


    ''' <summary>
    ''' The pre-edit colour is captured only on a change from false to true, so setting True twice
    ''' cannot save light blue as the original. Switching either way abandons any move or resize in
    ''' progress and restores the stored cursor.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property Editable() As Boolean
        Set(ByVal Value As Boolean)
            Dim bWasEditable As Boolean = bEditable
            bEditable = Value
            If bEditable Then
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = Color.LightBlue
            Else
                Try
                    If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                        Me.BackColor = oBackColor
                    Else
                        Me.BackColor = oBackColor
                    End If
                Catch
                    Me.BackColor = oBackColor
                End Try
            End If
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        End Set
        Get
            Return bEditable
        End Get
    End Property


    ''' <summary>
    ''' Most restrictive edit mode: only a right-click dialog for text and tooltip, with no moving,
    ''' resizing, marking or keyboard commands. OnMouseDown tests it before ReducedEditable, so it
    ''' wins when both are set.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property TextOnlyEditable() As Boolean

    ''' <summary>
    ''' Middle edit mode: a dialog for text, tooltip, location and size, plus move, resize and
    ''' Ctrl+click marking, but no Delete, Ctrl+C or Ctrl+X.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property ReducedEditable() As Boolean

    ''' <summary>
    ''' Marking shows only as a colour: blue while editable, otherwise the saved pre-edit colour;
    ''' unmarking in edit mode goes back to light blue. The focus handlers set their own colours
    ''' without changing bMark.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property Mark() As Boolean
        Set(ByVal Value As Boolean)
            bMark = Value
            If Me.bEditable And Me.bMark Then
                Me.BackColor = Color.Blue
            Else
                If Me.bEditable Then
                    Me.BackColor = Color.LightBlue
                Else
                    Me.BackColor = oBackColor
                End If
            End If
        End Set
        Get
            Return bMark
        End Get
    End Property


    ''' <summary>
    ''' When set, the Location setter and the end of a drag round positions to multiples of
    ''' FitToGridSize.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property FitToGrid As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property FitToGridSize As Point

    ''' <summary>
    ''' Declared without Overrides, this property hides Control.Location, so it runs only when
    ''' called through a Statusbar reference; code that holds the control as Control, and
    ''' MyBase.Location in this class, place it without snapping.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property Location() As Point
        Set(ByVal Value As Point)
            If Me.FitToGrid Then
                ' Each coordinate is divided by the grid step and rounded with CInt, which rounds
                ' halves to even. With step 10: X=27 gives 2.7, then 3, then 30; X=15 gives 1.5,
                ' then 2, then 20; X=25 gives 2.5, then 2, then 20. With step 23, Y=35 gives about
                ' 1.52, then 2, then 46.
                MyBase.Location = New Point(CInt(CInt(Value.X / Me.FitToGridSize.X) * Me.FitToGridSize.X), _
                                            CInt(CInt(Value.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y))
            Else
                MyBase.Location = Value
            End If
        End Set
        Get
            Return MyBase.Location
        End Get
    End Property


    ''' <summary>
    ''' Runs the custom drawing when Animation is off and UserPaint is on; with Animation on it
    ''' passes painting to the base class.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Select Case Animation
            Case True
                MyBase.OnPaint(e)
            Case Else
                ' If Maximum is 0 the division gives NaN or infinity and CInt throws; the empty
                ' Catch then leaves only the track that was already drawn.
                Try
                    ' Draws the empty track first, then a chunk area whose width is the share
                    ' Value/Maximum of the client width, rounded down. Example: Value 30, Maximum
                    ' 100 and width 200 give 60, and Inflate(-1,-1) then leaves a chunk 58 wide,
                    ' inset by one pixel on each side.
                    ProgressBarRenderer.DrawHorizontalBar(e.Graphics, ClientRectangle)
                    Dim VRect As Rectangle = New Rectangle(ClientRectangle.X, ClientRectangle.Y, _
                                                           CInt(Math.Floor((Value / Maximum) * ClientRectangle.Width)), _
                                                           ClientRectangle.Height)
                    VRect.Inflate(-1, -1)
                    ProgressBarRenderer.DrawHorizontalChunks(e.Graphics, VRect)
                Catch
                End Try
        End Select
    End Sub


    ''' <summary>
    ''' Owner-draw handler for the tooltip that draws the standard background, border and text,
    ''' ignoring any drawing error. The Draw event is raised only when the tooltip is owner-drawn.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        Try
            e.DrawBackground()
            e.DrawBorder()
            e.DrawText()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' In edit mode the base handler is never called, so MouseDown subscribers get nothing. The
    ''' branch depends on the edit mode, tested in this order: TextOnlyEditable, then
    ''' ReducedEditable, then full editing.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            ' In text-only mode any button other than the right one does nothing.
            If Me.TextOnlyEditable Then
                If e.Button = MouseButtons.Right Then
                    Dim oSettings As New SettingsText
                    Dim oPropertyViewer As PropertyViewer
                    oSettings.Text = Me.Text
                    oSettings.ToolTipText = Me.ToolTipText
                    ' The settings object is a detached copy; values are written back after the
                    ' modal dialog closes, however it was closed, because the ShowDialog result is
                    ' not checked.
                    oPropertyViewer = New PropertyViewer(oSettings)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    Me.Text = oSettings.Text
                    Me.ToolTipText = oSettings.ToolTipText
                    Exit Sub
                End If
            ElseIf Me.ReducedEditable Then
                If e.Button = MouseButtons.Right Then
                    Dim oSettings As New SettingsReduced
                    Dim oPropertyViewer As PropertyViewer
                    oSettings.Text = Me.Text
                    oSettings.ToolTipText = Me.ToolTipText
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    oPropertyViewer = New PropertyViewer(oSettings)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    Me.Text = oSettings.Text
                    Me.ToolTipText = oSettings.ToolTipText
                    ' Assigning through the Location property snaps the entered position when
                    ' FitToGrid is on; Size is taken as entered.
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                End If
                If e.Button = MouseButtons.Left Then
                    ' Equality with Keys.Control means Ctrl alone, so Ctrl+Shift+click falls
                    ' through to the move or resize path.
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        ' The edge flags come from the last hover in OnMouseMove. A press on an
                        ' edge starts a resize from the current size; a press anywhere else starts
                        ' a move with the four-way cursor.
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Me.Size()
                            bResizing = True
                            bMoving = False
                        Else
                            oCursorStore = Cursor
                            Cursor = System.Windows.Forms.Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
                Exit Sub
            Else
                If e.Button = MouseButtons.Right Then
                    ' Full mode edits name, text, anchor, location and size, but not the tooltip.
                    Dim oSettings As New Settings
                    Dim oPropertyViewer As PropertyViewer

                    oSettings.Name = Me.Name
                    oSettings.Text = Me.Text
                    oSettings.Anchor = Me.Anchor
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    oPropertyViewer = New PropertyViewer(oSettings)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    ' The name is written back as entered in the dialog.
                    Me.Name = oSettings.Name
                    Me.Text = oSettings.Text
                    Me.Anchor = oSettings.Anchor
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                End If
                If e.Button = MouseButtons.Left Then
                    ' Same marking, move and resize handling as in the reduced mode above.
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Me.Size()
                            bResizing = True
                            bMoving = False
                        Else
                            oCursorStore = Cursor
                            Cursor = System.Windows.Forms.Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
                Exit Sub
            End If
        Else
            MyBase.OnMouseDown(e)
        End If
    End Sub


    ''' <summary>
    ''' Ends any drag in edit mode and keeps the event from the base handler; outside edit mode it
    ''' goes to the base handler.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            If bMoving AndAlso Me.FitToGrid Then
                ' The drop snaps to FitToGridSize when FitToGrid is set. It writes
                ' MyBase.Location, so the rounding is done here and not by the Location setter.
                MyBase.Location = New Point(CInt(CInt(Me.Location.X / Me.FitToGridSize.X) * Me.FitToGridSize.X), _
                                            CInt(CInt(Me.Location.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y))
            End If
            bMoving = False
            bResizing = False
            ' After a move this restores the cursor saved when the move started.
            Me.Cursor = oCursorStore
            Exit Sub
        End If
        MyBase.OnMouseUp(e)
    End Sub


    ''' <summary>
    ''' There are three states: a move drags the control after the pointer, a resize changes size
    ''' from the grabbed edge, and otherwise the pointer is tested against the edges to pick the
    ''' cursor and the flags the next press will use.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            Dim tempCursorStore As Point
            If bMoving And Not bResizing Then
                ' Brought to front on every move so the control stays above siblings it passes
                ' over.
                Me.BringToFront()
                ' Cursor.Position is in screen coordinates and is converted to the parent's client
                ' space; subtracting the grab offset keeps the grabbed point under the pointer.
                ' Example: grabbed at (12,5) with the pointer at (200,100) in the parent gives
                ' location (188,95).
                tempCursorStore = Me.Parent.PointToClient(System.Windows.Forms.Cursor.Position)
                MyBase.Location = New Point(tempCursorStore.X - oCursorOffset.X, tempCursorStore.Y - oCursorOffset.Y)

            ElseIf bResizing Then
                Me.BringToFront()
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' Left edge: e.X is relative to the current left side, which moves with
                        ' each step, so the change is applied in increments. Example: grabbed at
                        ' x=2, pointer moves to x=7, width drops by 5 and Left rises by 5; the
                        ' next event at the same screen point has e.X=2 again and changes nothing,
                        ' so the right side stays fixed.
                        Me.Width = Me.Width - (e.X - oCursorOffset.X)
                        Me.Left = Me.Left + (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        ' Right edge: the left side does not move, so width is the size at press
                        ' time plus the pointer's travel. Example: width 100, grabbed at x=98,
                        ' pointer at x=120 gives 122.
                        Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                    End If

                Else
                    ' Corner and vertical cases apply the same left/right and top/bottom rules on
                    ' both axes.
                    If bLeftEdge Then
                        If bTopEdge Then
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        Else
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                        End If

                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        Else
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                        End If

                    Else
                        If bTopEdge Then
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        End If
                    End If
                End If
            Else
                Dim ptCursorPosition = New Point(e.X, e.Y)
                ' Left and top count within 3 pixels of zero, right and bottom within 7 pixels of
                ' Width and Height. Example with Width 100: X from 0 to 3 is the left edge and X
                ' from 93 up is the right edge. At 10 pixels wide or less both can hold, and the
                ' checks below test the left edge first.
                bLeftEdge = Math.Abs(ptCursorPosition.X) <= 3
                bRightEdge = Math.Abs(ptCursorPosition.X - Me.Width) <= 7
                bTopEdge = Math.Abs(ptCursorPosition.Y) <= 3
                bBottomEdge = Math.Abs(ptCursorPosition.Y - Me.Height) <= 7
                ' With bLeftRightOnly set, only the horizontal edges change the cursor.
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
                    ElseIf bTopEdge OrElse bBottomEdge Then
                        Cursor = Cursors.SizeNS
                    Else
                        Cursor = Cursors.Default
                    End If
                End If
            End If
        Else
            MyBase.OnMouseMove(e)
        End If
    End Sub


    ''' <summary>
    ''' Keyboard commands exist only in full edit mode. There, every key is kept from the base
    ''' handler, and only Delete, Ctrl+C and Ctrl+X do anything.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If Me.Editable And Not (Me.TextOnlyEditable OrElse Me.ReducedEditable) Then
            If e.KeyCode = Keys.Delete Then
                ' The control is taken out of its parent before it is disposed, and e.Handled is
                ' set before Dispose; nothing touches the control after that.
                Me.Parent.Controls.Remove(Me)
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso Control.ModifierKeys = Keys.Control Then
                CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X AndAlso Control.ModifierKeys = Keys.Control Then
                CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub


    ''' <summary>
    ''' While editable, focus turns the control light coral, replacing light blue or the mark
    ''' colour. On losing focus it becomes light blue whether or not it is marked.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal E As System.EventArgs)
        If Me.Editable Then
            Me.Select()
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(E)
    End Sub


    Protected Overrides Sub OnLostFocus(ByVal E As System.EventArgs)
        If Me.Editable Then
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(E)
    End Sub


    ''' <summary>
    ''' Holds values for the full-edit dialog; OnMouseDown copies values into it and back out. The
    ''' Category attributes group the entries under Appearance and Layout in a property grid.
    ''' </summary>
    Public Class Settings
        Private _Name As String
        Private _Text As String
        Private _Anchor As AnchorStyles
        Private _Location As Point
        Private _Size As Drawing.Size

        <Category("Appearance")> _
        Public Property Name() As String
            Set(ByVal Value As String)
                _Name = Value
            End Set
            Get
                Return _Name
            End Get
        End Property

        <Category("Appearance")> _
        Public Property Text() As String
            Set(ByVal Value As String)
                _Text = Value
            End Set
            Get
                Return _Text
            End Get
        End Property

        <Category("Layout")> _
        Public Property Anchor() As AnchorStyles
            Set(ByVal Value As AnchorStyles)
                _Anchor = Value
            End Set
            Get
                Return _Anchor
            End Get
        End Property

        <Category("Layout")> _
        Public Property Location() As Point
            Set(ByVal Value As Point)
                _Location = Value
            End Set
            Get
                Return _Location
            End Get
        End Property

        <Category("Layout")> _
        Public Property Size() As Drawing.Size
            Set(ByVal Value As Drawing.Size)
                _Size = Value
            End Set
            Get
                Return _Size
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds values for text-only mode: only the two values that mode may change.
    ''' </summary>
    Public Class SettingsText
        Private _Text As String
        Private _ToolTipText As String

        <Category("Appearance")> _
        Public Property Text() As String
            Set(ByVal Value As String)
                _Text = Value
            End Set
            Get
                Return _Text
            End Get
        End Property

        <Category("Appearance")> _
        Public Property ToolTipText() As String
            Set(ByVal Value As String)
                _ToolTipText = Value
            End Set
            Get
                Return _ToolTipText
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds values for the reduced mode: text, tooltip, location and size, without name or anchor.
    ''' </summary>
    Public Class SettingsReduced
        Private _Text As String
        Private _ToolTipText As String
        Private _Location As Point
        Private _Size As Drawing.Size

        <Category("Appearance")> _
        Public Property Text() As String
            Set(ByVal Value As String)
                _Text = Value
            End Set
            Get
                Return _Text
            End Get
        End Property

        <Category("Appearance")> _
        Public Property ToolTipText() As String
            Set(ByVal Value As String)
                _ToolTipText = Value
            End Set
            Get
                Return _ToolTipText
            End Get
        End Property

        <Category("Layout")> _
        Public Property Location() As Point
            Set(ByVal Value As Point)
                _Location = Value
            End Set
            Get
                Return _Location
            End Get
        End Property

        <Category("Layout")> _
        Public Property Size() As Drawing.Size
            Set(ByVal Value As Drawing.Size)
                _Size = Value
            End Set
            Get
                Return _Size
            End Get
        End Property
    End Class
End Class
