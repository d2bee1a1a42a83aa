' Lets the user draw, resize and move a selection rectangle over the control's image with the left
' mouse button, keeping it in oRect in control coordinates. MouseDown records the press point and
' original bounds. From where the press lands relative to thin bands inside each edge, it decides
' whether the drag draws a new rectangle, moves one or two edges, or moves the whole rectangle.
' MouseMove forwards to MouseDrag while the button is held and sets a matching cursor, MouseUp
' ends the drag and repaints, and a click outside the rectangle clears it. OnPaint draws the
' outline plus eight handles, which are hidden while drawing or moving.
<System.Drawing.ToolboxBitmap(GetType(ListBox), "ImageBox.png")> Partial Public Class ImageBoxSelect

#Region " Selection "
    ''' <summary>
    ''' Anchor corner of a rectangle being drawn from scratch; MouseDrag spans the rectangle between
    ''' it and the mouse.
    ''' </summary>
    Private startPoint As Point
    ''' <summary>
    ''' Offset from the press point to the rectangle's top-left, so a moved rectangle keeps the spot
    ''' where it was grabbed.
    ''' </summary>
    Private preX As Integer
    Private preY As Integer
    Private oRect As Rectangle
    ''' <summary>
    ''' True when the current drag draws a new rectangle rather than resizing or moving the existing
    ''' one.
    ''' </summary>
    Private pressOut As Boolean = False
    ''' <summary>
    ''' Set while drawing or moving; createSquares returns no handles then, and MouseUp clears it.
    ''' </summary>
    Private moving As Boolean
    ''' <summary>
    ''' True from a left MouseDown until MouseUp; only then does MouseMove forward to MouseDrag.
    ''' </summary>
    Private isDragging As Boolean
    ''' <summary>
    ''' Thickness of the hit bands lying just inside each edge of oRect; a press in one starts a
    ''' resize.
    ''' </summary>
    Private frameWidth As Integer = 5
    Private minSize As Integer = 5 'Minimum size for which the frame width can scale to
    ''' <summary>
    ''' Mouse position at the press; MouseDrag measures resize distances from it.
    ''' </summary>
    Private startDragX As Integer
    Private startDragY As Integer
    ''' <summary>
    ''' Which edges follow the mouse in the current drag; two are set for a corner.
    ''' </summary>
    Private resizeLeft As Boolean
    Private resizeTop As Boolean
    Private resizeRight As Boolean
    Private resizeBottom As Boolean
    ''' <summary>
    ''' The whole rectangle follows the mouse.
    ''' </summary>
    Private bMove As Boolean
    ''' <summary>
    ''' Bounds of oRect at the press, so each resize step is computed from the original rectangle
    ''' rather than accumulated.
    ''' </summary>
    Private selX As Integer
    Private selY As Integer
    Private selW As Integer
    Private selH As Integer
    ''' <summary>
    ''' Gates drawing of the frame and all mouse handling except MouseUp.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> Public Property SelectRectangle() As Boolean
        Get
            Return _SelectRectangle
        End Get
        Set(ByVal Value As Boolean)
            _SelectRectangle = Value
        End Set
    End Property
    Private _SelectRectangle As Boolean
    ''' <summary>
    ''' Draws the frame in white instead of black.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> Public Property Inverse() As Boolean
        Get
            Return _Inverse
        End Get
        Set(ByVal Value As Boolean)
            _Inverse = Value
        End Set
    End Property
    Private _Inverse As Boolean

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        ' Rectangle.Empty marks that nothing is selected; every handler tests for it.
        oRect = Rectangle.Empty
    End Sub
    ''' <summary>
    ''' Control coordinates taken from mouse positions, not mapped to image pixels; Rectangle is a
    ''' structure, so callers get a copy.
    ''' </summary>
    Public Function GetRect() As Rectangle
        Return oRect
    End Function
    ''' <summary>
    ''' Does not repaint; callers must Invalidate to erase the frame, as MouseClick does.
    ''' </summary>
    Public Sub Deselect()
        startPoint = Point.Empty
        oRect = Rectangle.Empty
    End Sub

    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        ' The base paints first so the frame lands on top of the image.
        MyBase.OnPaint(pe)
        If SelectRectangle AndAlso Image IsNot Nothing AndAlso Not oRect = Rectangle.Empty Then
            Dim g0 As Graphics = pe.Graphics
            Dim g0Pen As Pen
            If Inverse Then
                g0Pen = New Pen(Color.White)
            Else
                g0Pen = New Pen(Color.Black)
            End If
            For Each rect As Rectangle In createSquares(oRect)
                g0.DrawRectangle(g0Pen, rect)
            Next
            Try
                g0.DrawRectangle(g0Pen, oRect)
            Catch ex As OutOfMemoryException
                Console.WriteLine(ex.Message & Environment.NewLine & ex.StackTrace & Environment.NewLine & oRect.ToString)
            End Try
            g0Pen.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Builds eight 6x6 handles centred on the corners and edge midpoints, clockwise from top-left;
    ''' e.g. rect (10,20,100,50) gives handles at (7,17), (57,17), (107,17), (107,42), (107,67),
    ''' (57,67), (7,67), (7,42). Returns none while moving so only the outline is drawn.
    ''' </summary>
    Private Function createSquares(ByVal rect As Rectangle) As Rectangle()
        If moving Then Return New Rectangle() {}
        Dim w As Integer = 6
        Dim x As Integer = rect.X - w \ 2
        Dim y As Integer = rect.Y - w \ 2
        Dim width As Integer = rect.Width
        Dim height As Integer = rect.Height
        Dim p1 As New Rectangle(x, y, w, w)
        Dim p2 As New Rectangle(x + width \ 2, y, w, w)
        Dim p3 As New Rectangle(x + width, y, w, w)
        Dim p4 As New Rectangle(x + width, y + height \ 2, w, w)
        Dim p5 As New Rectangle(x + width, y + height, w, w)
        Dim p6 As New Rectangle(x + width \ 2, y + height, w, w)
        Dim p7 As New Rectangle(x, y + height, w, w)
        Dim p8 As New Rectangle(x, y + height \ 2, w, w)
        Dim rects As Rectangle() = New List(Of Rectangle)(New Rectangle() {p1, p2, p3, p4, p5, p6, p7, p8}).ToArray()
        Return rects
    End Function

    Sub ImageBoxSelect_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If SelectRectangle AndAlso e.Button = MouseButtons.Left Then
            isDragging = True
            ' With no selection yet, the drag draws a new one from this point.
            If oRect = Rectangle.Empty Then
                startPoint = e.Location
                pressOut = True
                Exit Sub
            End If
            selX = oRect.X
            selY = oRect.Y
            selW = oRect.Width
            selH = oRect.Height
            ' Left
            Dim rectLeft As Rectangle = New Rectangle(selX, selY, frameWidth, selH)
            ' Top
            Dim rectTop As Rectangle = New Rectangle(selX, selY, selW, frameWidth)
            ' Right
            Dim rectRight As Rectangle = New Rectangle(selX + selW - frameWidth, selY, frameWidth, selH)
            ' Bottom
            Dim rectBottom As Rectangle = New Rectangle(selX, selY + selH - frameWidth, selW, frameWidth)

            Dim pointer As Point = e.Location

            ' The bands overlap at the corners, so corner pairs are tested before single edges;
            ' e.g. with oRect (10,20,100,50) and frameWidth 5, a press at (12,22) is in both the
            ' left and top bands and resizes the top-left corner, while (60,40) is only inside and
            ' moves.
            Dim bInBox As Boolean = oRect.Contains(pointer)
            Dim bInRectLeft As Boolean = rectLeft.Contains(pointer)
            Dim bInRectTop As Boolean = rectTop.Contains(pointer)
            Dim bInRectRight As Boolean = rectRight.Contains(pointer)
            Dim bInRectBottom As Boolean = rectBottom.Contains(pointer)

            ' Figure out which direction needs to be resized in
            If bInRectLeft AndAlso bInRectTop Then
                resizeLeft = True
                resizeTop = True
                resizeRight = False
                resizeBottom = False
                bMove = False
            ElseIf bInRectTop AndAlso bInRectRight Then
                resizeLeft = False
                resizeTop = True
                resizeRight = True
                resizeBottom = False
                bMove = False
            ElseIf bInRectRight AndAlso bInRectBottom Then
                resizeLeft = False
                resizeTop = False
                resizeRight = True
                resizeBottom = True
                bMove = False
            ElseIf bInRectBottom AndAlso bInRectLeft Then
                resizeLeft = True
                resizeTop = False
                resizeRight = False
                resizeBottom = True
                bMove = False
            ElseIf bInRectLeft Then
                resizeLeft = True
                resizeTop = False
                resizeRight = False
                resizeBottom = False
                bMove = False
            ElseIf bInRectTop Then
                resizeLeft = False
                resizeTop = True
                resizeRight = False
                resizeBottom = False
                bMove = False
            ElseIf bInRectRight Then
                resizeLeft = False
                resizeTop = False
                resizeRight = True
                resizeBottom = False
                bMove = False
            ElseIf bInRectBottom Then
                resizeLeft = False
                resizeTop = False
                resizeRight = False
                resizeBottom = True
                bMove = False
            ElseIf bInBox Then
                resizeLeft = False
                resizeTop = False
                resizeRight = False
                resizeBottom = False
                bMove = True
            Else
                resizeLeft = False
                resizeTop = False
                resizeRight = False
                resizeBottom = False
                bMove = False
            End If

            Dim draggedX As Integer = e.X
            Dim draggedY As Integer = e.Y

            startDragX = draggedX
            startDragY = draggedY

            ' Example: a press at (60,40) on a rectangle at (10,20) gives preX -50 and preY -20;
            ' moving the mouse to (80,45) later puts the rectangle at (30,25).
            preX = oRect.X - startDragX
            preY = oRect.Y - startDragY

            ' A press outside the rectangle leaves all flags off and starts a new rectangle, which
            ' replaces the old one once dragged.
            If Not oRect.Contains(pointer) Then
                startPoint = pointer
                pressOut = True
            End If

        End If
    End Sub

    Sub ImageBoxSelect_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseClick
        If SelectRectangle AndAlso e.Button = MouseButtons.Left Then
            ' oRect = Nothing compares with the default Rectangle, the same as Rectangle.Empty.
            If Not oRect = Nothing Then
                ' Grown by one pixel per side because Contains excludes the right and bottom
                ' edges: dragging from (10,20) to (110,70) gives oRect (10,20,100,50), which does
                ' not contain (110,70), but the grown rectangle does, so a click there keeps the
                ' selection.
                Dim areaRect As New Rectangle(oRect.X - 1, oRect.Y - 1, oRect.Width + 2, oRect.Height + 2)
                If Not areaRect.Contains(e.Location) Then
                    Deselect()
                    Invalidate()
                End If
            End If
        End If
    End Sub

    Sub ImageBoxSelect_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If SelectRectangle Then
            ' The drag runs first so the cursor below is chosen against the updated rectangle.
            If isDragging Then MouseDrag(sender, e)
            If Not oRect = Rectangle.Empty Then
                Dim px As Integer = oRect.X
                Dim py As Integer = oRect.Y
                Dim pw As Integer = oRect.Width
                Dim ph As Integer = oRect.Height
                Dim rectLeft As Rectangle = New Rectangle(px, py, frameWidth, ph)
                Dim rectTop As Rectangle = New Rectangle(px, py, pw, frameWidth)
                Dim rectRight As Rectangle = New Rectangle(px + pw - frameWidth, py, frameWidth, ph)
                Dim rectBottom As Rectangle = New Rectangle(px, py + ph - frameWidth, pw, frameWidth)

                Dim pointer As Point = e.Location

                Dim bInBox As Boolean = oRect.Contains(pointer)
                Dim bInRectLeft As Boolean = rectLeft.Contains(pointer)
                Dim bInRectTop As Boolean = rectTop.Contains(pointer)
                Dim bInRectRight As Boolean = rectRight.Contains(pointer)
                Dim bInRectBottom As Boolean = rectBottom.Contains(pointer)

                ' Same hit bands and order as MouseDown, so the cursor shows what a press would
                ' do: diagonal for corners, one axis for edges, four-way inside.
                If bInRectLeft AndAlso bInRectTop Then
                    Cursor = Cursors.SizeNWSE
                ElseIf bInRectTop AndAlso bInRectRight Then
                    Cursor = Cursors.SizeNESW
                ElseIf bInRectRight AndAlso bInRectBottom Then
                    Cursor = Cursors.SizeNWSE
                ElseIf bInRectBottom AndAlso bInRectLeft Then
                    Cursor = Cursors.SizeNESW
                ElseIf bInRectLeft Then
                    Cursor = Cursors.SizeWE
                ElseIf bInRectTop Then
                    Cursor = Cursors.SizeNS
                ElseIf bInRectRight Then
                    Cursor = Cursors.SizeWE
                ElseIf bInRectBottom Then
                    Cursor = Cursors.SizeNS
                ElseIf bInBox Then
                    Cursor = Cursors.SizeAll
                Else
                    Cursor = Cursors.Default
                End If
            Else
                Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Not gated by SelectRectangle, so a drag always ends on release; the repaint brings back the
    ''' handles that createSquares hid while moving.
    ''' </summary>
    Sub ImageBoxSelect_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            isDragging = False
            If Not oRect = Nothing Then
                moving = False
                pressOut = False
                Invalidate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relies on the state MouseDown recorded; only the left button changes the rectangle.
    ''' </summary>
    Public Sub MouseDrag(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Dim pointX As Integer = e.X
            Dim pointY As Integer = e.Y
            If (pressOut) Then
                ' Normalised so width and height are never negative whichever way the mouse went;
                ' e.g. start (100,80) and mouse (40,120) give (40,80,60,40). This branch repaints
                ' every step regardless of minSize.
                oRect.X = Math.Min(startPoint.X, pointX)
                oRect.Y = Math.Min(startPoint.Y, pointY)
                oRect.Width = Math.Abs(pointX - startPoint.X)
                oRect.Height = Math.Abs(pointY - startPoint.Y)
                moving = True
                Invalidate()
                Exit Sub
            End If

            ' Positive when the mouse has moved left or up from the press point.
            Dim rectX As Integer = startDragX - pointX
            Dim rectY As Integer = startDragY - pointY

            ' The left edge follows the mouse and the width changes by the same amount, so the
            ' right edge stays put; moving the right edge changes only the width.
            If resizeLeft Then
                oRect.X = selX - rectX
                oRect.Width = selW + rectX
            End If
            If resizeTop Then
                oRect.Y = selY - rectY
                oRect.Height = selH + rectY
            End If
            If resizeRight Then
                If Not resizeLeft Then oRect.X = selX
                oRect.Width = selW - rectX
            End If
            If resizeBottom Then
                If Not resizeTop Then oRect.Y = selY
                oRect.Height = selH - rectY
            End If
            ' Dragging an edge past the opposite one gives a negative size, which is flipped; e.g.
            ' selX 10, selW 100, press at 108 on the right band, mouse to 0: rectX 108, width -8,
            ' so X becomes 2 and width 8.
            If oRect.Width < 0 Then
                oRect.X += oRect.Width
                oRect.Width = -oRect.Width
            End If
            If oRect.Height < 0 Then
                oRect.Y += oRect.Height
                oRect.Height = -oRect.Height
            End If
            If bMove Then
                moving = True
                ' Uses the grab offset from MouseDown, so the rectangle shifts by exactly the
                ' mouse movement.
                oRect.Location = New Point(preX + pointX, preY + pointY)
            End If

            ' Resizes and moves repaint only while both sides exceed minSize; a smaller rectangle
            ' is next drawn by MouseUp's Invalidate.
            If oRect.Width > minSize AndAlso oRect.Height > minSize Then Invalidate()

        End If
    End Sub
#End Region

End Class
