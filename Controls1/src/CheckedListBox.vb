Option Strict On
Imports System.Design

<System.Drawing.ToolboxBitmap(GetType(CheckedListBox), "CheckedListBox.png")> _
Public Class CheckedListBox
    Inherits System.Windows.Forms.CheckedListBox

    Public Sub New()
        MyBase.New()
        'Diese Zeile ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu.
        Me.ReducedEditable = False  '--> public variable --> initialize instance
        ' The parameterless path leaves FitToGrid and Editable False, so the list box behaves
        ' normally until edit mode is switched on.
        Me.FitToGrid = False        '--> public variable --> initialize instance
        Editable = False            '--> use property to assign value
        oCursorStore = Me.Cursor    '--> initialize standard mouse pointer
        Me.FitToGridSize = New Point(10, 23) '--> use property to assign value
    End Sub


    'Erzeugt ein neues Steuerelement 
    'um es anschließend im Form oParent zu positionieren.
    Public Sub New(ByVal oParent As Windows.Forms.Control)
        MyBase.New()
        'Diese Zeile ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        Me.ReducedEditable = False  '--> public variable --> initialize instance
        Me.Parent = oParent         '--> define control as new parent 
        Me.Parent.Controls.Add(Me)  '--> add control to new parent control
        Me.FitToGrid = True         '--> after initializing the control
        'initially a new control should be able to fit to the 
        'application's default grid. 
        'During the initialization process no control should be allowed
        ' to fit to a grid. Therefore this property is initally set
        'to false and set to true after all other properties are 
        'initialized
        Editable = True             '--> use property to assign value
        oCursorStore = Me.Cursor    '--> initialize standard mouse pointer
        Me.FitToGridSize = New Point(10, 23) '--> use property to assign 

        ' Name must be non-empty before the next line, which looks the control up in
        ' Parent.Controls by key. A GUID string keeps that key unique among the siblings.
        If Me.Name = "" Then Me.Name = System.Guid.NewGuid.ToString
        Me.Parent.Controls(Me.Name).Select()   '--> set focus to new control
        ' BringToFront moves the control to index 0 of the parent's collection, the top of the
        ' z-order.
        Me.BringToFront() '--> force control to front of parent's control collection
    End Sub

    ''' <summary>
    ''' These plain objects are what PropertyViewer shows. Each mode gets its own class, so the
    ''' dialog offers only the properties that mode may change, and Category groups the rows.
    ''' </summary>
    Public Class Settings
        <System.ComponentModel.Category("Appearance")> Public Property Name As String
        <System.ComponentModel.Category("Appearance")> Public Property Text As String
        <System.ComponentModel.Category("Layout")> Public Property Anchor As AnchorStyles
        <System.ComponentModel.Category("Layout")> Public Property Location As System.Drawing.Point
        <System.ComponentModel.Category("Layout")> Public Property Size As System.Drawing.Size
        ''' <summary>
        ''' The MultilineStringEditor lets Code be entered as several lines in the property grid.
        ''' </summary>
        <System.ComponentModel.Category("Data")> _
        <System.ComponentModel.Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), _
                                    GetType(System.Drawing.Design.UITypeEditor))> Public Property Code As String
    End Class

    Public Class SettingsText
        <System.ComponentModel.Category("Appearance")> Public Property ToolTipText As String
    End Class

    ''' <summary>
    ''' Reduced mode may change text, tooltip, position and size, but not Name, Anchor or Code.
    ''' </summary>
    Public Class SettingsReduced
        <System.ComponentModel.Category("Appearance")> Public Property Text As String
        <System.ComponentModel.Category("Appearance")> Public Property ToolTipText As String
        <System.ComponentModel.Category("Layout")> Public Property Location As System.Drawing.Point
        <System.ComponentModel.Category("Layout")> Public Property Size As System.Drawing.Size
    End Class

    ''' <summary>
    ''' bFirst is used only by the ToolTipText setter, to guard its first assignment.
    ''' </summary>
    Private bFirst As Boolean = True
    Private bFixLanguage As Boolean = False

    Private oCursorStore As System.Windows.Forms.Cursor
    Private oCursorOffset As Point
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    Private bLeftRightOnly As Boolean = False
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    Private oActualSize As Size

    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    Private oBackColor As Color

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipText() As String
        Get
            Return Me.ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal value As String)
            ' Only the first assignment is guarded. It is dropped when a tooltip text already
            ' exists. Every later assignment applies, including Nothing or an empty string.
            If bFirst = False OrElse String.IsNullOrEmpty(Me.ttToolTip.GetToolTip(Me)) Then
                Me.ttToolTip.SetToolTip(Me, value)
            End If
            bFirst = False
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            Return Me.hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal value As Boolean)
            Me.hpHelp.SetShowHelp(Me, value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpString() As String
        Get
            Return Me.hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal value As String)
            'enable showHelp when value is assigned
            If value = "" AndAlso Me.HelpNamespace = "" Then
                ' VB's = treats Nothing like "", so Nothing also lands here. Help is switched off
                ' only when both HelpString and HelpNamespace are empty.
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            Me.hpHelp.SetHelpString(Me, value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace() As String
        Get
            Return Me.hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            'enable showHelp when value is assigned
            If Value = "" AndAlso Me.HelpString = "" Then
                ' This mirrors HelpString: ShowHelp stays on while either value is non-empty.
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            Me.hpHelp.HelpNamespace = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpNavigator() As System.Windows.Forms.HelpNavigator
        Get
            Return Me.hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal Value As System.Windows.Forms.HelpNavigator)
            Me.hpHelp.SetHelpNavigator(Me, Value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpKeyword() As String
        Get
            Return Me.hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal Value As String)
            Me.hpHelp.SetHelpKeyword(Me, Value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return Me.bFixLanguage
        End Get
        Set(ByVal value As Boolean)
            Me.bFixLanguage = value
        End Set
    End Property

    'used to edit size and location of controls with visual basic
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return Me.bEditable
        End Get
        Set(ByVal value As Boolean)
            Dim bWasEditable As Boolean = bEditable
            bEditable = value
            If bEditable = True Then
                'store the original control background color in order to be able
                'to restore the control's background color after editing
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = Color.LightBlue
            Else
                Try
                    'control was inserted in a groupbox or panel
                    'restore the background color of the control's container
                    If Me.Parent IsNot Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                        Me.BackColor = oBackColor
                    Else
                        Me.BackColor = oBackColor
                    End If
                Catch
                    'control was not added to controls collection of 
                    'its parent (as known for scrollbars)
                    'restore original background color of the scrollbar
                    Me.BackColor = oBackColor
                End Try
            End If
            'restore original movement variables in case an edit session 
            'was interrupted
            bMoving = False
            bResizing = False
            'restore the standard mousepointer in case an edit session 
            'was interrupted and the mouse pointer is set to a move pointer
            Me.Cursor = oCursorStore
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property TextOnlyEditable() As Boolean
        Get
            Return Me._TextOnlyEditable
        End Get
        Set(ByVal value As Boolean)
            Me._TextOnlyEditable = value
        End Set
    End Property
    Private _TextOnlyEditable As Boolean

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable() As Boolean
        Get
            Return Me._ReducedEditable
        End Get
        Set(ByVal value As Boolean)
            Me._ReducedEditable = value
        End Set
    End Property
    Private _ReducedEditable As Boolean

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return Me.bMark
        End Get
        Set(ByVal value As Boolean)
            Me.bMark = value
            If Me.bEditable = True And Me.bMark = True Then
                Me.BackColor = SystemColors.HighlightText
            ElseIf Me.bEditable = True Then
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid() As Boolean
        Get
            Return Me._FitToGrid
        End Get
        Set(ByVal value As Boolean)
            Me._FitToGrid = value
        End Set
    End Property
    Private _FitToGrid As Boolean

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize() As Point
        Get
            Return Me._FitToGridSize
        End Get
        Set(ByVal value As Point)
            Me._FitToGridSize = value
        End Set
    End Property
    Private _FitToGridSize As Point

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Code() As String
        Get
            Return Me._Code
        End Get
        Set(ByVal value As String)
            Me._Code = value
        End Set
    End Property
    Private _Code As String

    '--> overrides public location of control
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Location() As System.Drawing.Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As System.Drawing.Point)
            If Me.FitToGrid = True Then
                ' Both FitToGridSize components must be non-zero. A zero component makes the
                ' division yield Infinity or NaN, and CInt then throws OverflowException. Example
                ' with grid (10, 23): (37, 50) becomes (40, 46).
                MyBase.Location = New Point( _
                                    CInt(value.X / Me.FitToGridSize.X) * Me.FitToGridSize.X, _
                                    CInt(value.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y _
                                            )
            Else
                MyBase.Location = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' OwnerDraw is set to True in InitializeComponent, so the tooltip shows nothing unless this
    ''' handler draws the background, border and text.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, _
                      ByVal e As System.Windows.Forms.DrawToolTipEventArgs) _
                      Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub


    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable = True Then
            If Me.TextOnlyEditable = True Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oM1 As New SettingsText
                    oM1.ToolTipText = Me.ToolTipText
                    Dim PropertyViewerX As PropertyViewer = New PropertyViewer(oM1)
                    PropertyViewerX.ShowDialog()
                    PropertyViewerX.Dispose()
                    Me.ToolTipText = oM1.ToolTipText
                End If
            ElseIf Me.ReducedEditable = True Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oM1 As New SettingsReduced
                    oM1.Text = Me.Text
                    oM1.ToolTipText = Me.ToolTipText
                    oM1.Location = Me.Location
                    oM1.Size = Me.Size
                    Dim PropertyViewerX As PropertyViewer = New PropertyViewer(oM1)
                    PropertyViewerX.ShowDialog()
                    PropertyViewerX.Dispose()
                    Me.Text = oM1.Text
                    Me.ToolTipText = oM1.ToolTipText
                    ' This goes through this class's Location, so the value snaps when FitToGrid
                    ' is True.
                    Me.Location = oM1.Location
                    Me.Size = oM1.Size
                End If
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' ModifierKeys must equal Keys.Control exactly. A Ctrl+Shift or Ctrl+Alt click
                    ' does not toggle Mark and starts a move or resize instead.
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        If Me.Mark = True Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        ' This is the grab point in the control's client coordinates, and both
                        ' move and resize compute their deltas from it. The edge flags tested next
                        ' come from the last OnMouseMove before the click, not from this click.
                        oCursorOffset = e.Location
                        '--> start resizing
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            ' Right and bottom drags compute the new size as this original size
                            ' plus the total travel since the press, so it must be captured here.
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else            'start moving
                            oCursorStore = Me.Cursor
                            Me.Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            Else
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' The dialog edits a copy held in a Settings object. Its values are written
                    ' back to the control once ShowDialog returns.
                    Dim oM1 As New Settings
                    oM1.Name = Me.Name
                    oM1.Text = Me.Text
                    oM1.Anchor = Me.Anchor
                    oM1.Location = Me.Location
                    oM1.Size = Me.Size
                    oM1.Code = Me.Code
                    Dim PropertyViewerX As PropertyViewer = New PropertyViewer(oM1)
                    PropertyViewerX.ShowDialog()
                    PropertyViewerX.Dispose()
                    ' Name is written back as entered in the dialog.
                    Me.Name = oM1.Name
                    Me.Text = oM1.Text
                    Me.Anchor = oM1.Anchor
                    Me.Location = oM1.Location
                    Me.Size = oM1.Size
                    Me.Code = oM1.Code
                End If
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        If Me.Mark = True Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        '--> start resizing
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else            'start moving
                            oCursorStore = Me.Cursor
                            Me.Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            End If
        Else
            ' Base mouse handling runs only outside edit mode, so in edit mode clicks neither
            ' check items nor change the selection.
            MyBase.OnMouseDown(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable = True Then
            If bMoving = True AndAlso Me.FitToGrid = True Then
                ' On release the control snaps to the grid when FitToGrid is set. MyBase.Location
                ' is set directly here. CInt rounds half to even: with grid (10, 23), X 37 gives
                ' 40, X 25 gives 20 and Y 50 gives 46.
                MyBase.Location = New Point( _
                                        CInt(Location.X / Me.FitToGridSize.X) * Me.FitToGridSize.X, _
                                        CInt(Location.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y _
                                                )
            End If
            '--> finalize moving
            bMoving = False
            '--> finalize resizing 
            bResizing = False
            'restore normal cursor
            Me.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable = True Then
            '--> start moving --> move the control around on the designer's surface
            If bMoving = True And bResizing = False Then
                ' This runs on every move event so the dragged control stays above the siblings it
                ' passes over.
                Me.BringToFront()
                ' Cursor.Position is in screen coordinates. Converting it to the parent's client
                ' area and subtracting the grab offset gives the new Location. Example: grabbed at
                ' (5, 8) with the cursor at parent point (120, 60) gives (115, 52).
                Dim oP As Point = Me.Parent.PointToClient(Cursor.Position)
                ' MyBase.Location bypasses the snapping above, so the drag follows the cursor
                ' pixel by pixel. Snapping happens once, in OnMouseUp.
                MyBase.Location = New Point(oP.X - oCursorOffset.X, oP.Y - oCursorOffset.Y)
            ElseIf bResizing = True Then
                Me.BringToFront()
                If bLeftRightOnly = True Then
                    'user can only modify horizontal size of control
                    If bLeftEdge = True Then
                        'left edge of the control is dragged 
                        Me.Width = Me.Width - (e.X - oCursorOffset.X)
                        ' Left and top drags work incrementally. The control moves with the
                        ' cursor, so e.X stays relative to the moved edge. Example: dragging the
                        ' left edge 4 px left gives a delta of -4, so the width grows by 4 and
                        ' Left drops by 4, keeping the right edge fixed.
                        Me.Left = Me.Left + (e.X - oCursorOffset.X)
                    ElseIf bRightEdge = True Then
                        'right edge of the control is dragged
                        Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    'user can modify horizontal and vertical size of the control
                    '3 cases have to be distinguished:
                    'left edge of control was dragged (Left = True)
                    'right edge of control was dragged (Right = True)
                    'top edge or bottom edge of the control was dragged
                    If bLeftEdge = True Then
                        'left edge of the control is dragged 
                        If bTopEdge = True Then
                            'top edge of the control is dragged
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge = True Then
                            'bottom edge of the control is dragged
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            'left edge only is dragged
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge = True Then
                        'right edge of the control is dragged
                        If bTopEdge = True Then
                            'top edge of the control is dragged
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge = True Then
                            'bottom edge of the control is dragged
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            ' Example: original height 100, grabbed at Y 98, cursor now at Y 130
                            ' gives a height of 132.
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            'right edge only is dragged
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                        End If
                    Else
                        'top or bottom edge of the control was dragged
                        If bTopEdge = True Then
                            'top edge of the control is dragged
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge = True Then
                            'bottom edge of the control is dragged
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        End If
                    End If 'Left, Right, Top, Bottom
                End If 'LeftRightOnly
            Else
                'user moves the cursor over the control --> determine postion of cursor = bLeft, bRight, etc.
                '--> control bottom - cursor pos Y = distance in y-Dir from cursor to bottom edge of the control
                Dim oP As New Point(e.X, e.Y)

                'the cursor is regarded being over the edge of a control
                'if it is positioned in a region of +/-3 pixel 
                'arround the edge of the control
                bLeftEdge = (System.Math.Abs(oP.X) <= 3)
                'allow 7 pixels outside the control in order to be able
                'to easily resize small controls
                bRightEdge = (System.Math.Abs(oP.X - Me.Width) <= 7)
                ' Left and top count as edges within 3 px of zero, right and bottom within 7 px of
                ' Width or Height. On a narrow control both can hold: with width 8 and X 2, |2| <=
                ' 3 and |2 - 8| <= 7, and the left branches win because they are tested first.
                bTopEdge = (System.Math.Abs(oP.Y) <= 3)
                bBottomEdge = (System.Math.Abs(oP.Y - Me.Height) <= 7)
                'change the cursor depending on the 'location of the cursor
                If bLeftRightOnly = True Then
                    If bLeftEdge = True Then
                        Me.Cursor = Cursors.SizeWE
                    ElseIf bRightEdge = True Then
                        Me.Cursor = Cursors.SizeWE
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    If bLeftEdge = True Then
                        If bTopEdge = True Then
                            ' NWSE marks the top-left and bottom-right corners and NESW the other
                            ' two, matching the diagonal of the drag.
                            Me.Cursor = Cursors.SizeNWSE
                        ElseIf bBottomEdge = True Then
                            Me.Cursor = Cursors.SizeNESW
                        Else
                            Me.Cursor = Cursors.SizeWE
                        End If
                    ElseIf bRightEdge = True Then
                        If bTopEdge = True Then
                            Me.Cursor = Cursors.SizeNESW
                        ElseIf bBottomEdge = True Then
                            Me.Cursor = Cursors.SizeNWSE
                        Else
                            Me.Cursor = Cursors.SizeWE
                        End If
                    Else
                        If bTopEdge = True OrElse bBottomEdge = True Then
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
        ' Delete, copy and cut work only in full edit mode. In that mode no key reaches the base
        ' handler, so arrow keys do not move the list selection.
        If Me.Editable = True And (Me.TextOnlyEditable = False AndAlso Me.ReducedEditable = False) Then
            If e.KeyCode = Keys.Delete Then
                ' ControlCollection.Remove detaches the control; it is then disposed.
                Me.Parent.Controls.Remove(Me)  '--> remove current control (ie Me) from Parent.ControlCollection
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    ''' <summary>
    ''' Focus in edit mode paints LightCoral over the edit and mark colours. Losing focus sets
    ''' LightBlue again whatever Mark is.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Me.Editable = True Then
            Me.Select()
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        If Me.Editable = True Then
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
    End Sub

End Class
