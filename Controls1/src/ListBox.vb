' A Windows Forms list box that can switch into an edit mode, where it is dragged, resized at its
' edges, marked with Ctrl+click, edited through a property dialog on right click, and deleted,
' copied or cut with keys. Editable turns the mode on. While no button is held, mouse movement
' records which edges the pointer is near. A press then starts either a resize or a move, further
' movement applies it, and release snaps to the grid and clears the drag state. The background
' colour shows the state, and tooltip and help values are held by the ttToolTip and hpHelp
' components.
Imports System
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.Design


Imports System.Runtime.InteropServices


<ToolboxBitmap(GetType(ListBox), "ListBox.png")> _
Public Class ListBox
    Inherits System.Windows.Forms.ListBox

#Region "---Private Variables for Default Values---"

    ''' <summary>
    ''' Lets the first ToolTipText assignment keep a tooltip that is already present; see the
    ''' setter.
    ''' </summary>
    Private bFirst As Boolean = True
    Private bFixLanguage As Boolean = False
    ''' <summary>
    ''' Cursor put back when a drag ends or the edit mode changes; a move press overwrites it with
    ''' the cursor shown just before SizeAll.
    ''' </summary>
    Private oCursorStore As Cursor
    ''' <summary>
    ''' Pointer position inside the control at the press, in control coordinates; moving and
    ''' resizing measure against it.
    ''' </summary>
    Private oCursorOffset As Point
    ''' <summary>
    ''' bMoving and bResizing are set as an exclusive pair by OnMouseDown and both cleared on
    ''' release or when Editable is set.
    ''' </summary>
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' When set, resizing and the hover cursor only consider the left and right edges.
    ''' </summary>
    Private bLeftRightOnly As Boolean = False
    ''' <summary>
    ''' The four edge flags are recomputed on every mouse move while no drag is active, and decide
    ''' at the next press whether it resizes or moves.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' Size at the press; right and bottom resizing add the drag distance to it instead of
    ''' accumulating deltas.
    ''' </summary>
    Private oActualSize As Size
    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    ''' <summary>
    ''' Colour saved on entering edit mode and restored when leaving it or unmarking outside edit
    ''' mode.
    ''' </summary>
    Private oBackColor As Color

#End Region

#Region "---Special Constructor for Editable---"

    ''' <summary>
    ''' Default construction leaves the control outside edit mode with grid snapping off.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ReducedEditable = False
        FitToGrid = False
        Editable = False
        oCursorStore = Me.Cursor

        ' Grid cell of 10 pixels across and 23 down, used by the Location setter and on release.
        FitToGridSize = New Point(10, 23)
    End Sub

    ''' <summary>
    ''' Runtime construction inside a given parent: the control starts editable, snaps to the grid,
    ''' receives focus and sits above its siblings.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)
        MyBase.New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ReducedEditable = False
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        FitToGrid = True
        Editable = True
        oCursorStore = Me.Cursor

        FitToGridSize = New Point(10, 23)
        ' A unique name is needed because the control is found among its siblings by Name here.
        If String.IsNullOrEmpty(Me.Name) Then Me.Name = System.Guid.NewGuid.ToString
        Me.Parent.Controls.Item(Me.Name).Select()
        Me.BringToFront()
    End Sub

#End Region

#Region "---Properties---"

    '''<summary>Texteigenschaft</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipText() As String
        Get
            Return ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal value As String)
            ' The first assignment is skipped only when a tooltip already exists; every later
            ' assignment is applied, even an empty one.
            If Not bFirst OrElse String.IsNullOrEmpty(ttToolTip.GetToolTip(Me)) Then
                ttToolTip.SetToolTip(Me, value)
            End If
            bFirst = False
        End Set
    End Property

    '''<summary>Helpeigenschaft</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal value As Boolean)
            hpHelp.SetShowHelp(Me, value)
        End Set
    End Property

    '''<summary>Helpeigenschaft</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal value As String)
            ' Help stays on while either the help string or the namespace is non-empty; for
            ' example, an empty string with namespace "a.chm" still gives ShowHelp True. The check
            ' reads the other property's current value, so it must run before the new value is
            ' stored.
            If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, value)
        End Set
    End Property

    '''<summary>Helpeigenschaft</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace() As String
        Get
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal value As String)
            ' Same rule as HelpString, mirrored: ShowHelp turns off only when both values end up
            ' empty.
            If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.HelpNamespace = value
        End Set
    End Property

    '''<summary>Helpeigenschaft</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNavigator() As HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal value As HelpNavigator)
            hpHelp.SetHelpNavigator(Me, value)
        End Set
    End Property

    '''<summary>Helpeigenschaft</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal value As String)
            hpHelp.SetHelpKeyword(Me, value)
        End Set
    End Property

    '''<summary>Schreibeigenschaft</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal value As Boolean)
            bFixLanguage = value
        End Set
    End Property

    '''<summary>editable</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal value As Boolean)
            ' The colour is saved only on the step from not editable to editable, so setting True
            ' twice does not overwrite it with LightBlue.
            Dim bWasEditable As Boolean = bEditable
            bEditable = value
            If bEditable Then
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = Color.LightBlue
            Else
                Try
                    ' Both branches and the Catch restore the same saved colour.
                    If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                        Me.BackColor = oBackColor
                    Else
                        Me.BackColor = oBackColor
                    End If
                Catch
                    Me.BackColor = oBackColor

                End Try
            End If
            ' Any assignment, even of the same value, cancels a drag in progress and restores the
            ' stored cursor.
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        End Set
    End Property

    '''<summary>TextOnlyEditable</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property TextOnlyEditable() As Boolean

    '''<summary>ReducedEditable</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property ReducedEditable() As Boolean

    '''<summary>editable</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal value As Boolean)
            bMark = value
            ' While editing, a marked control is blue and an unmarked one light blue. Outside
            ' editing the stored colour comes back.
            If bEditable And bMark Then
                Me.BackColor = Color.Blue
            ElseIf bEditable Then
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property

    '''<summary>FitToGrid</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
       Property FitToGrid() As Boolean

    '''<summary>FitToGridSize</summary>
       <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
       Property FitToGridSize() As Point

    '''<summary>Code</summary>
    <Category("Data")> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Property Code() As String

    '''<summary>FitToGrid Location</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
       Overloads Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As Point)
            ' Rounds each coordinate to the nearest grid multiple with CInt, which rounds halves
            ' to even: X 27 with grid 10 gives 2.7, then 3, then 30; X 25 gives 2.5, then 2, then
            ' 20; Y 35 with grid 23 gives 1.52, then 2, then 46. Assignments through
            ' MyBase.Location bypass this.
            If FitToGrid Then
                MyBase.Location = New Point( _
                        CInt(value.X / FitToGridSize.X) * FitToGridSize.X, _
                        CInt(value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property

#End Region

#Region "---Mouse Events---"

    ''' <summary>
    ''' In edit mode the sub-mode chooses what a right click edits: text-only edits just the tooltip
    ''' and cannot be dragged, reduced adds text, location and size, and full also edits name,
    ''' anchor and code. MouseDown handlers are not raised in edit mode.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            If TextOnlyEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim Col As New SettingsText
                    Col.ToolTipText = Me.ToolTipText
                    Dim ProVi As New PropertyViewer(Col)
                    ProVi.ShowDialog()
                    ProVi.Dispose()
                    Me.ToolTipText = Col.ToolTipText
                End If

            ElseIf ReducedEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim Col As New SettingsReduced
                    Col.Text = Me.Text
                    Col.ToolTipText = Me.ToolTipText
                    ' Values are copied into a settings object, edited modally, then copied back;
                    ' writing Location goes through the snapping setter.
                    Col.Location = Me.Location
                    Col.Size = Me.Size
                    Dim ProVi As New PropertyViewer(Col)
                    ProVi.ShowDialog()
                    ProVi.Dispose()
                    Me.Text = Col.Text
                    Me.ToolTipText = Col.ToolTipText
                    Me.Location = Col.Location
                    Me.Size = Col.Size
                End If

                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Requires Ctrl alone; with Ctrl+Shift held, the press starts a move or resize
                    ' instead of toggling the mark.
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then Me.Mark = False Else Me.Mark = True
                    Else
                        oCursorOffset = e.Location
                        ' Edge flags come from the last hover, so pressing within a few pixels of
                        ' an edge resizes and pressing anywhere else moves.
                        If bLeftEdge Or bRightEdge Or bTopEdge Or bBottomEdge Then
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else
                            oCursorStore = Me.Cursor
                            Me.Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If

            Else
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim Col As New Settings
                    Col.Name = Me.Name
                    Col.Text = Me.Text
                    Col.Anchor = Me.Anchor
                    Col.Location = Me.Location
                    Col.Size = Me.Size
                    Col.Code = Me.Code
                    Dim ProVi As New PropertyViewer(Col)
                    ProVi.ShowDialog()
                    ProVi.Dispose()
                    ' The name is written back as entered in the dialog.
                    Me.Name = Col.Name
                    Me.Text = Col.Text
                    Me.Anchor = Col.Anchor
                    Me.Location = Col.Location
                    Me.Size = Col.Size
                    Me.Code = Col.Code
                End If

                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then Me.Mark = False Else Me.Mark = True
                    Else
                        oCursorOffset = e.Location
                        If bLeftEdge Or bRightEdge Or bTopEdge Or bBottomEdge Then
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else
                            oCursorStore = Me.Cursor
                            Me.Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            End If
        Else
            ' Outside edit mode the list box behaves normally.
            MyBase.OnMouseDown(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            If bMoving AndAlso FitToGrid Then
                ' Snapping on release goes straight to the base location, uses the same rounding
                ' and runs only when FitToGrid is set. Grid sizes of zero throw here as well.
                MyBase.Location = New Point( _
                        CInt(Me.Location.X / FitToGridSize.X) * FitToGridSize.X, _
                        CInt(Me.Location.Y / FitToGridSize.Y) * FitToGridSize.Y)
            End If
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            ' The new location is the pointer's position in parent coordinates minus the press
            ' offset, so the grabbed point stays under the pointer: pressed at (5,4) with the
            ' pointer at (105,54) in the parent gives (100,50). MyBase.Location skips snapping
            ' while dragging; snapping happens on release.
            If bMoving And Not bResizing Then
                Me.BringToFront()
                Dim pPPosi As Point = Me.Parent.PointToClient(Cursor.Position)
                MyBase.Location = New Point(pPPosi.X - oCursorOffset.X, pPPosi.Y - oCursorOffset.Y)
            ElseIf bResizing Then
                Me.BringToFront()
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' Left-edge resizing shrinks the width and shifts Left by the same delta,
                        ' keeping the right edge fixed. Because e.X is relative to the control,
                        ' which moves with Left, the delta is taken anew on each event: pressed at
                        ' x=2 and moved to x=-8 gives width +10 and Left -10, after which the
                        ' pointer is again near x=2.
                        Me.Width -= (e.X - oCursorOffset.X)
                        Me.Left += (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        ' Right-edge width is absolute from the pressed size: width 120, pressed
                        ' at x=117 and moved to x=137 gives 140.
                        Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                    End If
                Else
                    If bLeftEdge Then
                        If bTopEdge Then
                            Me.Width -= (e.X - oCursorOffset.X)
                            Me.Left += (e.X - oCursorOffset.X)
                            ' Top-edge handling mirrors the left edge on the vertical axis, and
                            ' bottom-edge handling mirrors the right edge.
                            Me.Height -= (e.Y - oCursorOffset.Y)
                            Me.Top += (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Width -= (e.X - oCursorOffset.X)
                            Me.Left += (e.X - oCursorOffset.X)
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        Else
                            Me.Width -= (e.X - oCursorOffset.X)
                            Me.Left += (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height -= (e.Y - oCursorOffset.Y)
                            Me.Top += (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        Else
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                        End If
                    Else
                        If bTopEdge Then
                            Me.Height -= (e.Y - oCursorOffset.Y)
                            Me.Top += (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        End If
                    End If
                End If
            Else
                ' Hover detection counts a pointer within 3 pixels of the left or top edge, or
                ' within 7 pixels of the right or bottom edge, as being on that edge.
                Dim pPCurs As New Point(e.X, e.Y)
                bLeftEdge = (Math.Abs(pPCurs.X) <= 3)
                bRightEdge = (Math.Abs(pPCurs.X - Me.Width) <= 7)
                bTopEdge = (Math.Abs(pPCurs.Y) <= 3)
                bBottomEdge = (Math.Abs(pPCurs.Y - Me.Height) <= 7)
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
                            ' Top-left and bottom-right corners get the NW-SE cursor; the other
                            ' two corners get NE-SW.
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
                    Else
                        If bTopEdge OrElse bBottomEdge Then
                            Me.Cursor = Cursors.SizeNS
                        Else
                            Me.Cursor = Cursors.Default
                        End If
                    End If
                End If
            End If
        Else
            MyBase.OnMouseMove(e)
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Delete, Ctrl+C and Ctrl+X apply only in full edit mode; in text-only or reduced edit
        ' mode, and outside edit mode, keys reach the base list box.
        If Editable And Not TextOnlyEditable And Not ReducedEditable Then
            If e.KeyCode = Keys.Delete Then
                ' The control leaves its parent's collection before it is disposed; Handled is set
                ' first because the object is unusable afterwards.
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
    ''' The focused editable control turns light coral; on losing focus it turns light blue even if
    ''' it is marked, while bMark keeps its value.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Editable Then
            Me.Select()
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        If Editable Then
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
    End Sub

#End Region

#Region "---Special ToolTip-Draw---"

    ''' <summary>
    ''' Draws with the default background, border and text; the Draw event is raised only when the
    ''' tooltip's OwnerDraw is on.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

#End Region

    ''' <summary>
    ''' Property bag shown by PropertyViewer in full edit mode; OnMouseDown copies these values in
    ''' and back, and Code opens in a multiline text editor.
    ''' </summary>
    Class Settings

        <Category("Appearance")> _
        Property Name() As String
        <Category("Appearance")> _
        Property Text() As String
        <Category("Layout")> _
        Property Anchor As AnchorStyles
        <Category("Layout")> _
        Property Location As Point
        <Category("Layout")> _
        Property Size As Size
        <Category("Data")> _
        <Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), _
            GetType(System.Drawing.Design.UITypeEditor))> _
        Property Code() As String

    End Class

    ''' <summary>
    ''' Property bag for text-only edit mode, carrying just the tooltip.
    ''' </summary>
    Class SettingsText

        <Category("Appearance")> _
        Property ToolTipText() As String

    End Class


    ''' <summary>
    ''' Property bag for reduced edit mode: text, tooltip, location and size, without name, anchor
    ''' or code.
    ''' </summary>
    Class SettingsReduced

        <Category("Appearance")> _
        Property Text() As String
        <Category("Appearance")> _
        Property ToolTipText() As String
        <Category("Layout")> _
        Property Location As Point
        <Category("Layout")> _
        Property Size As Size

    End Class

End Class
