' Extends the Windows Forms grid with two modes: a normal mode, where GroupByGrid can blank and
' visually merge cells that repeat the value above them, and an Editable layout mode, where mouse
' and keys act on the control itself instead of its cells. In layout mode OnMouseMove records
' which edge the pointer is over, OnMouseDown reads those flags to start either a resize or a
' move, and OnMouseUp ends the drag and snaps to the grid. A right click opens a modal dialog on a
' Settings or SettingsReduced object whose values are copied back onto the control afterwards.
' Background color shows the state: light blue while editable, blue when marked, light coral while
' focused, and the color saved when editing was switched on comes back when it is switched off.
' The help properties forward to the hpHelp component.
<System.Drawing.ToolboxBitmap(GetType(DataGridView), "DataGridView.png")> _
Partial Public Class DataGridView
    Inherits System.Windows.Forms.DataGridView

    Private bFixLanguage As Boolean = False

    ''' <summary>
    ''' Used when no parent is passed in: layout mode and grid snapping both start off.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.ReducedEditable = False
        Me.GroupByGrid = False
        Me.FitToGrid = False
        Me.Editable = False

        ' OnMouseUp and the Editable setter put this saved cursor back after a drag.
        Me.oCursorStore = Me.Cursor
        ' The default grid cell is 10 pixels wide and 23 high; the Location setter and OnMouseUp
        ' round positions to multiples of these.
        Me.FitToGridSize = New System.Drawing.Point(10, 23)
    End Sub
    ''' <summary>
    ''' Runtime constructor: the control adds itself to oParent and starts in layout mode with
    ''' snapping on.
    ''' </summary>
    Public Sub New(ByVal oParent As System.Windows.Forms.Control)
        InitializeComponent()
        Me.ReducedEditable = False
        Me.GroupByGrid = False
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        Me.FitToGrid = True
        ' Turning Editable on here saves the current BackColor as the color to restore and paints
        ' the grid light blue.
        Me.Editable = True


        Me.oCursorStore = Me.Cursor
        Me.FitToGridSize = New System.Drawing.Point(10, 23)

        ' A unique GUID name lets the by-name lookup below find this control in the parent's
        ' collection.
        If String.IsNullOrEmpty(Me.Name) Then
            Me.Name = Guid.NewGuid.ToString
        End If
        ' Bringing the control to the front and selecting it means it gets mouse input over
        ' overlapping siblings and receives keys such as Delete at once.
        Me.BringToFront()
        Me.Parent.Controls.Item(Me.Name).Select()

    End Sub
#Region "Additional propertyGroup properties"
    ''' <summary>
    ''' Read by OnCellFormatting and OnCellPainting; as an auto property it does not repaint, so
    ''' cells that are already drawn keep their look until the grid repaints.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property GroupByGrid As Boolean
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            Return Me.hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal Value As Boolean)
            Me.hpHelp.SetShowHelp(Me, Value)
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpString() As String
        Get
            Return Me.hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal Value As String)
            ' Help is shown when either the string or the namespace is non-empty. For example,
            ' clearing HelpString while HelpNamespace is set still leaves ShowHelp True.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpNamespace) Then
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            Me.hpHelp.SetHelpString(Me, Value)
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace() As String
        Get
            Return Me.hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            ' The namespace is set on the hpHelp component as a whole, with no control argument,
            ' unlike the per-control string, keyword and navigator.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpString) Then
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
#End Region

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal Value As Boolean)
            bFixLanguage = Value
        End Set
    End Property
    ''' <summary>
    ''' Layout-mode flag; the mouse, key and focus handlers all branch on it.
    ''' </summary>
    Private bEditable As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal Value As Boolean)
            ' Example: when the grid is off and is switched on, the grid's current color is saved;
            ' when it is on and is switched on again, oBackColor keeps the color saved the first
            ' time.
            Dim bWasEditable As Boolean = bEditable
            bEditable = Value
            ' The color to restore is saved only when editing is switched on from off, so
            ' switching on twice in a row keeps the first saved color.
            If bEditable Then
                If Not bWasEditable Then Me.oBackColor = Me.BackColor
                Me.BackColor = Color.LightBlue
                ' The menu captured here is what the off branch restores.
                oContextMenuStripStore = Me.ContextMenuStrip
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
                Me.ContextMenuStrip = oContextMenuStripStore
            End If
            ' A mode change in either direction cancels any move or resize in progress, so the
            ' next mouse move starts from hover detection again.
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable As Boolean

    Private bMark As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal Value As Boolean)
            ' While editable, a marked control is blue and an unmarked one is light blue.
            bMark = Value
            ' Outside layout mode the saved color is restored, so Mark has no visible effect; its
            ' value is still stored.
            If bEditable And bMark Then
                Me.BackColor = Color.Blue
            ElseIf bEditable Then
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid As Boolean
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize As Point
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Shadows Property Location() As System.Drawing.Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As System.Drawing.Point)
            If FitToGrid Then
                ' CType from Double rounds to the nearest integer, with halves going to the even
                ' number. With a grid of 10 by 23, X=14 gives 1.4, then 1, then 10; X=15 gives 2,
                ' then 20; X=25 gives 2.5, then 2, then 20; Y=35 gives 1.52, then 2, then 46. A
                ' zero grid component gives a non-finite quotient, and the conversion throws.
                MyBase.Location = New System.Drawing.Point(CType(value.X / FitToGridSize.X, Integer) * FitToGridSize.X, CType(value.Y / FitToGridSize.Y, Integer) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The base runs first, so handlers attached to CellFormatting see the real value before it is
    ''' blanked here. For a column holding "A","A","B", the grid shows "A","","B".
    ''' </summary>
    Protected Overrides Sub OnCellFormatting(ByVal args As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        MyBase.OnCellFormatting(args)

        ' RowIndex >= 1 skips the first data row, which has nothing above it, and the header row
        ' (-1). ColumnIndex >= 0 skips the row-header column.
        If Me.GroupByGrid AndAlso args.RowIndex >= 1 AndAlso args.ColumnIndex >= 0 AndAlso Me.IsRepeatedCellValue(args.RowIndex, args.ColumnIndex) Then

            ' Only the displayed value is blanked; the cell's Value stays the same, so the row
            ' below still compares against the real value. A run of three equal values therefore
            ' shows the first one and blanks the next two.
            args.Value = String.Empty
            args.FormattingApplied = True
        End If
    End Sub
    ''' <summary>
    ''' Compares a cell with the cell directly above it in the same column. The caller must ensure
    ''' rowIndex &gt;= 1.
    ''' </summary>
    Private Function IsRepeatedCellValue(ByVal rowIndex As Integer, ByVal colIndex As Integer) As Boolean
        Dim oThisCell As DataGridViewCell = Rows(rowIndex).Cells(colIndex)
        Dim oPreviousCell As DataGridViewCell = Rows(rowIndex - 1).Cells(colIndex)
        ' Both Nothing, or the same object such as DBNull.Value, counts as repeated through Is.
        ' Otherwise the text forms are compared, so the Integer 5 and the string "5" match. One
        ' Nothing and one non-Nothing value never match.
        If (oThisCell.Value Is oPreviousCell.Value) OrElse ((oThisCell.Value IsNot Nothing) AndAlso (oPreviousCell.Value IsNot Nothing) AndAlso (oThisCell.Value.ToString() = oPreviousCell.Value.ToString())) Then
            Return True
        End If
        Return False
    End Function
    Protected Overrides Sub OnCellPainting(ByVal args As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        MyBase.OnCellPainting(args)
        If Me.GroupByGrid Then
            ' This runs for every cell, headers included, so a line between two rows now comes
            ' only from the lower cell's top border.
            args.AdvancedBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None

            If args.RowIndex >= 1 AndAlso args.ColumnIndex >= 0 Then
                If IsRepeatedCellValue(args.RowIndex, args.ColumnIndex) Then
                    ' Removing the top border as well makes repeated cells look like one merged
                    ' block.
                    args.AdvancedBorderStyle.Top = DataGridViewAdvancedCellBorderStyle.None
                Else
                    ' A new value gets the grid's own top border back, which draws the line
                    ' separating it from the group above.
                    args.AdvancedBorderStyle.Top = Me.AdvancedCellBorderStyle.Top
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' In layout mode the base handler is not called, so clicks never select or edit cells.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            ' Selecting gives the control focus, so OnKeyDown and the focus colors take effect.
            Me.Select()
            If Me.ReducedEditable Then
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    ' The dialog works on a copy. Whatever it leaves in oS is copied back after it
                    ' closes, and the Location assignment goes through the shadowed setter, so the
                    ' result snaps when FitToGrid is True.
                    Dim oS As New DataGridView.SettingsReduced
                    oS.Location = Me.Location
                    oS.Size = Me.Size
                    Dim p As New PropertyViewer(oS)
                    p.ShowDialog()
                    p.Dispose()
                    Me.Location = oS.Location
                    Me.Size = oS.Size
                End If
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    ' ModifierKeys must equal Control exactly, so Ctrl+Shift+click starts a drag
                    ' instead of toggling Mark.
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        ' The grab point is kept in control coordinates; OnMouseMove uses it for
                        ' both moving and resizing.
                        Me.oCursorOffset = e.Location
                        ' The edge flags come from the most recent hover in OnMouseMove.
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            ' Right and bottom resizes measure from this starting size.
                            Me.oActualSize = Me.Size
                            Me.bResizing = True
                            Me.bMoving = False
                        Else
                            ' The cursor is saved before switching to SizeAll so OnMouseUp can
                            ' restore it.
                            Me.oCursorStore = Me.Cursor
                            Me.Cursor = Cursors.SizeAll
                            Me.bMoving = True
                            Me.bResizing = False
                        End If
                    End If
                End If
            Else
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    ' The full dialog adds Name, Text and Anchor to location and size.
                    Dim oS As New DataGridView.Settings
                    oS.Name = Me.Name
                    oS.Text = Me.Text
                    oS.Anchor = Me.Anchor
                    oS.Location = Me.Location
                    oS.Size = Me.Size

                    Dim p As New PropertyViewer(oS)
                    p.ShowDialog()
                    p.Dispose()

                    ' The Name is written back as entered in the dialog.
                    Me.Name = oS.Name
                    Me.Text = oS.Text
                    Me.Anchor = oS.Anchor
                    Me.Location = oS.Location
                    Me.Size = oS.Size
                End If
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        Me.oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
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
        Else
            MyBase.OnMouseDown(e)
        End If
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' This runs in both modes.
        Me.Select()

        If Me.Editable Then
            ' Only a move snaps; a finished resize keeps its exact size and position. For example,
            ' with a grid of 10 by 23, a drag that ends at (37,58) becomes 3.7 rounded to 4,
            ' giving 40, and 2.52 rounded to 3, giving 69, so (40,69).
            If Me.bMoving AndAlso Me.FitToGrid Then
                ' The end of a drag snaps to the grid when FitToGrid is True. It writes
                ' MyBase.Location because the rounding has already been done here.
                MyBase.Location = New System.Drawing.Point(CType(Me.Location.X / FitToGridSize.X, Integer) * FitToGridSize.X, CType(Me.Location.Y / FitToGridSize.Y, Integer) * FitToGridSize.Y)
            End If
            ' Clearing both flags returns OnMouseMove to hover edge detection.
            Me.bMoving = False
            Me.bResizing = False
            Me.Cursor = Me.oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub
    ''' <summary>
    ''' In layout mode there are three cases: dragging moves the control, resizing moves an edge,
    ''' and otherwise hovering sets the edge flags and the cursor.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            If Me.bMoving And Not Me.bResizing Then
                Me.BringToFront()
                ' Cursor.Position is in screen coordinates, so it is converted to the parent's
                ' client area. Subtracting the grab offset keeps the grabbed point under the
                ' pointer: with an offset of (5,8) and the pointer at (100,50), the location is
                ' (95,42). MyBase.Location skips snapping until the mouse is released.
                Dim oCursorPosition As Point = Me.Parent.PointToClient(Cursor.Position)
                MyBase.Location = New Point(oCursorPosition.X - Me.oCursorOffset.X, oCursorPosition.Y - Me.oCursorOffset.Y)
            ElseIf Me.bResizing Then
                Me.BringToFront()
                ' bLeftRightOnly starts True, so unless it is changed, only horizontal resizing
                ' happens.
                If bLeftRightOnly Then
                    If Me.bLeftEdge Then
                        ' The left edge works step by step: Width shrinks and Left grows by the
                        ' same delta, so the right edge stays fixed. Because Left moves, the next
                        ' e.X is measured from the new position and the delta stays small;
                        ' dragging 5 pixels left gives -5, so the grid is 5 wider and 5 further
                        ' left.
                        Me.Width = Me.Width - (e.X - Me.oCursorOffset.X)
                        Me.Left = Me.Left + (e.X - Me.oCursorOffset.X)
                    ElseIf Me.bRightEdge Then
                        ' The right edge is measured from the start of the drag, since the
                        ' control's left side does not move. With a starting width of 200,
                        ' offset.X of 198 and e.X of 230, the width becomes 232.
                        Me.Width = (e.X - Me.oCursorOffset.X) + Me.oActualSize.Width
                    End If
                Else
                    ' The vertical branches mirror the horizontal ones: the top edge works step by
                    ' step with Top, and the bottom edge is measured from oActualSize.Height.
                    If Me.bLeftEdge Then
                        If Me.bTopEdge Then
                            Me.Width = Me.Width - (e.X - Me.oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - Me.oCursorOffset.X)
                            Me.Height = Me.Height - (e.Y - Me.oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - Me.oCursorOffset.Y)
                        ElseIf Me.bBottomEdge Then
                            Me.Width = Me.Width - (e.X - Me.oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - Me.oCursorOffset.X)
                            Me.Height = (e.Y - Me.oCursorOffset.Y) + Me.oActualSize.Height
                        Else
                            Me.Width = Me.Width - (e.X - Me.oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - Me.oCursorOffset.X)
                        End If
                    ElseIf Me.bRightEdge Then
                        If Me.bTopEdge Then
                            Me.Width = (e.X - Me.oCursorOffset.X) + Me.oActualSize.Width
                            Me.Height = Me.Height - (e.Y - Me.oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - Me.oCursorOffset.Y)
                        ElseIf Me.bBottomEdge Then
                            Me.Width = (e.X - Me.oCursorOffset.X) + Me.oActualSize.Width
                            Me.Height = (e.Y - Me.oCursorOffset.Y) + Me.oActualSize.Height
                        Else
                            Me.Width = (e.X - Me.oCursorOffset.X) + Me.oActualSize.Width
                        End If
                    Else
                        If Me.bTopEdge Then
                            Me.Height = Me.Height - (e.Y - Me.oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - Me.oCursorOffset.Y)
                        ElseIf Me.bBottomEdge Then
                            Me.Height = (e.Y - Me.oCursorOffset.Y) + Me.oActualSize.Height
                        End If
                    End If
                End If
            Else
                Dim oCoordinates As New Point(e.X, e.Y)
                ' The left and top bands are 3 pixels wide; the right and bottom bands reach 7
                ' pixels on either side. With Width 200, X from 0 to 3 is the left edge and X from
                ' 193 to 207 is the right edge. On a grid 10 or fewer pixels wide both flags can
                ' be set, and the left branch wins.
                Me.bLeftEdge = (Math.Abs(oCoordinates.X) <= 3)
                Me.bRightEdge = (Math.Abs(oCoordinates.X - Me.Width) <= 7)
                Me.bTopEdge = (Math.Abs(oCoordinates.Y) <= 3)
                Me.bBottomEdge = (Math.Abs(oCoordinates.Y - Me.Height) <= 7)

                ' The cursor shape shows which resize a press would start; Default means a press
                ' will move the control.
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
        ' In full layout mode, keys that are not handled below are also kept from the base grid,
        ' so cell navigation is off.
        If Me.Editable And Not Me.ReducedEditable Then
            If e.KeyCode = Keys.Delete Then
                ' The control is removed from the parent and disposed.
                Me.Parent.Controls.Remove(Me)
                ' Handled is set before Dispose because the control is unusable once disposed.
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso Control.ModifierKeys = Keys.Control Then
                'copy
                CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X AndAlso Control.ModifierKeys = Keys.Control Then
                'move
                CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If
        Else
            ' Outside layout mode, and in reduced layout mode, the grid handles keys normally.
            MyBase.OnKeyDown(e)
        End If
    End Sub
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Me.Editable Then
            Me.Select()
            ' Light coral replaces the blue or light blue of Mark while the control has focus.
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        If Me.Editable Then
            ' On losing focus the grid shows light blue even if it is marked.
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
    End Sub
    ''' <summary>
    ''' The cursor shown before a drag or mode change; it is restored afterwards.
    ''' </summary>
    Private oCursorStore As System.Windows.Forms.Cursor
    ''' <summary>
    ''' The mouse-down point, in control coordinates.
    ''' </summary>
    Private oCursorOffset As Point
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' Limits resizing and resize cursors to the left and right edges while True.
    ''' </summary>
    Private bLeftRightOnly As Boolean = True
    ''' <summary>
    ''' The edge flags are set only while hovering, not during a drag, so they describe where the
    ''' drag began.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' The control's size at the mouse-down that started a resize.
    ''' </summary>
    Private oActualSize As System.Drawing.Size
    Private oContextMenuStripStore As ContextMenuStrip
    ''' <summary>
    ''' The color captured when Editable last went from off to on; the off branch of Editable and
    ''' the unmarked case of Mark restore it.
    ''' </summary>
    Private oBackColor As Color
    ''' <summary>
    ''' Holds the values the full right-click dialog shows; the Category attributes group them under
    ''' Appearance and Layout in a property grid.
    ''' </summary>
    Public Class Settings
        <System.ComponentModel.Category("Appearance")> _
        Public Property Name As String
        <System.ComponentModel.Category("Appearance")> _
        Public Property Text As String
        <System.ComponentModel.Category("Layout")> _
        Public Property Anchor As System.Windows.Forms.AnchorStyles
        <System.ComponentModel.Category("Layout")> _
        Public Property Location As Point
        <System.ComponentModel.Category("Layout")> _
        Public Property Size As Size
    End Class
    ''' <summary>
    ''' Holds the values for reduced layout mode, which offers only position and size.
    ''' </summary>
    Public Class SettingsReduced
        <System.ComponentModel.Category("Layout")> _
        Public Property Location As Point
        <System.ComponentModel.Category("Layout")> _
        Public Property Size As Size
    End Class
End Class
