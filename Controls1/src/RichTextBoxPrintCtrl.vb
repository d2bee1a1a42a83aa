' A RichTextBox that can render a range of its formatted text onto a print page, and that also
' serves as a movable and resizable element in a runtime form editor. Print converts the page and
' margin bounds of a PrintPageEventArgs into twips, packs them with the character range into a
' FORMATRANGE, and sends EM_FORMATRANGE to the control's window. While Editable is True, the mouse
' handlers share one set of state: MouseMove sets the edge flags while hovering, MouseDown reads
' them to start a resize or a move, MouseMove applies the drag, and MouseUp snaps the control to
' the grid and clears the drag. Right-clicking copies properties into a Settings or
' SettingsReduced object, shows it in a PropertyViewer, and copies the values back. The background
' color shows the state: the saved color when not editable, LightBlue when editable, Blue when
' marked and LightCoral when focused.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

'
' derived class of RichTextBox to print formated text
'
<System.Drawing.ToolboxBitmap(GetType(RichTextBoxPrintCtrl), "Textbox.png")>
Public Class RichTextBoxPrintCtrl
    Inherits System.Windows.Forms.RichTextBox

    ''' <summary>
    ''' PrintPageEventArgs bounds are in hundredths of an inch, and EM_FORMATRANGE expects twips
    ''' (1440 per inch), so each bound is multiplied by 1440 / 100. A 1-inch margin of 100 becomes
    ''' 1440.
    ''' </summary>
    Private Const AnInch As Double = 14.4

    '
    ' we need the sendmessage function
    ' and some constants
    '
    Private Declare Function SendMessage Lib "USER32" Alias "SendMessageA" (ByVal hWnd As IntPtr, _
                                                                            ByVal msg As Integer, _
                                                                            ByVal wp As IntPtr, _
                                                                            ByVal lp As IntPtr) As IntPtr

    Private Const WM_USER As Integer = &H400
    ''' <summary>
    ''' The message number is 0x400 + 57. The window procedure of the rich edit control reads wParam
    ''' and lParam as described on the FORMATRANGE structure below.
    ''' </summary>
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57


    '
    ' the wrapper function for print
    '
    Public Function Print(ByVal nCharFrom As Integer, _
                          ByVal nCharTo As Integer, _
                          ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer

        ' convert to characterrange and rectangles
        Dim rngCharacter As CHARRANGE
        ' The range is passed to the control unchanged. By the Win32 rule for EM_FORMATRANGE, a
        ' cpMax of -1 means the end of the text.
        rngCharacter.cpMin = nCharFrom
        rngCharacter.cpMax = nCharTo


        Dim rectMargins As RECT
        ' The Double products are assigned to Integer fields, which rounds them implicitly. For
        ' example, MarginBounds.Top = 100 gives Top = 1440.
        rectMargins.Top = e.MarginBounds.Top * AnInch
        rectMargins.Bottom = e.MarginBounds.Bottom * AnInch
        rectMargins.Left = e.MarginBounds.Left * AnInch
        rectMargins.Right = e.MarginBounds.Right * AnInch

        ' rc (the margins) is the area the text is laid out in. rcPage is the whole physical page,
        ' converted the same way.
        Dim rectPage As RECT
        rectPage.Top = e.PageBounds.Top * AnInch
        rectPage.Bottom = e.PageBounds.Bottom * AnInch
        rectPage.Left = e.PageBounds.Left * AnInch
        rectPage.Right = e.PageBounds.Right * AnInch

        'prepare the device for printing
        Dim hdcPage As IntPtr = e.Graphics.GetHdc()


        'we need to use the FORMATRANGE 
        Dim fmtRange As FORMATRANGE
        ' Both hdc and hdcTarget are the printer DC, so the text is measured and drawn for the
        ' same device.
        fmtRange.chrg = rngCharacter
        fmtRange.hdc = hdcPage
        fmtRange.hdcTarget = hdcPage
        fmtRange.rc = rectMargins
        fmtRange.rcPage = rectPage


        ' send print message to control
        ' "0" for wp should mean measure or format only, but 
        ' gives out of memory
        Dim res As IntPtr = IntPtr.Zero

        ' A nonzero wParam tells the control to draw the formatted text on hdc, not just to
        ' measure it.
        Dim wpar As IntPtr = New IntPtr(1)

        ' Any exception is swallowed. If one occurs before SendMessage returns, res stays
        ' IntPtr.Zero and Print returns 0.
        Try
            Dim lpar As IntPtr = IntPtr.Zero
            ' FORMATRANGE must be sent as a pointer to unmanaged memory. A block of the marshalled
            ' size is allocated, the structure is copied into it, and the block is freed once the
            ' synchronous SendMessage has returned.
            lpar = Marshal.AllocCoTaskMem(Marshal.SizeOf(fmtRange))
            Marshal.StructureToPtr(fmtRange, lpar, False)

            ' Reading Handle creates the window if it does not exist yet. By the Win32 rule, the
            ' result is the index just after the last character that fit in rc, so a caller can
            ' pass it back as the next nCharFrom for the following page.
            res = SendMessage(Handle, EM_FORMATRANGE, wpar, lpar)
            Marshal.FreeCoTaskMem(lpar)
            ' The Graphics object cannot be used for drawing while its HDC is held. The HDC must
            ' therefore be released before the print event returns.
            e.Graphics.ReleaseHdc(hdcPage)
        Catch
        End Try

        ' The message result is returned as an Integer character index.
        Return res.ToInt32()

    End Function

    ' declare strucures
    Private Structure RECT ' order is important
        ''' <summary>
        ''' The fields mirror the Win32 RECT layout (left, top, right, bottom). The structure is
        ''' laid out sequentially, so the field order is the memory order.
        ''' </summary>
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    ''' <summary>
    ''' This matches the Win32 CHARRANGE: the first character position and the position after the
    ''' last one.
    ''' </summary>
    Private Structure CHARRANGE
        Dim cpMin As Integer
        Dim cpMax As Integer
    End Structure


    ''' <summary>
    ''' The field order must match the Win32 FORMATRANGE, because StructureToPtr copies these fields
    ''' in declaration order.
    ''' </summary>
    Private Structure FORMATRANGE
        Dim hdc As IntPtr
        Dim hdcTarget As IntPtr
        Dim rc As RECT
        Dim rcPage As RECT
        Dim chrg As CHARRANGE
    End Structure

    ''' <summary>
    ''' This constructor creates the control in normal, non-editing mode with no grid snapping.
    ''' Setting Editable to False here sets BackColor to the still-unset oBackColor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ReducedEditable = False
        ' A single-line box may only be resized horizontally. The flag is taken from Multiline at
        ' construction and then refreshed in OnMultilineChanged.
        bLeftRightOnly = Not Me.Multiline 'Höhenänderung nur bei Mehrzeiligkeit
        FitToGrid = False
        Editable = False


        ' This cursor is restored whenever a drag ends or Editable is toggled.
        Me.oCursorStore = Me.Cursor

        ' Grid cells are 10 pixels wide and 23 pixels high. Both values serve as divisors when
        ' snapping.
        Me.FitToGridSize = New Point(10, 23)
        Me.OldName = ""
    End Sub


    ''' <summary>
    ''' This constructor is for adding a control at runtime inside an editor. It inserts itself into
    ''' oParent, enables editing and snapping, and then selects itself and brings itself to the
    ''' front.
    ''' </summary>
    Public Sub New(oParent As Control)
        InitializeComponent()

        ReducedEditable = False
        bLeftRightOnly = Not Me.Multiline 'Höhenänderung nur bei Mehrzeiligkeit
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        FitToGrid = True
        Editable = True
        Me.oCursorStore = Me.Cursor
        Me.FitToGridSize = New Point(10, 23)
        Me.OldName = ""
        ' A name is required because the next line looks the control up by key in Controls. A GUID
        ' gives each runtime-added control its own name.
        If String.IsNullOrEmpty(Me.Name) = True Then
            Me.Name = System.Guid.NewGuid.ToString
        End If
        ' Controls(key) returns the first control with that name, so a parent that already holds a
        ' control of the same name would select that one instead.
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()

    End Sub


#Region "Drag&Drop"

    'externe Property, die nach der Formncodierung anzeigt, welches der alte Name des Controls war.
    <ComponentModel.Browsable(False), _
     ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property OldName As String

    ''' <summary>
    ''' This cursor is saved at the start of a move and restored on MouseUp and when Editable
    ''' changes.
    ''' </summary>
    Private oCursorStore As Cursor
    ''' <summary>
    ''' This is the mouse-down point in control coordinates. A move subtracts it from the pointer
    ''' position so the grab point stays under the pointer, and a resize measures its delta from it.
    ''' </summary>
    Private oCursorOffset As Point

    Private bMoving As Boolean = False
    Private bResizing As Boolean = False

    ''' <summary>
    ''' When True, only the left and right edges are detected and resized.
    ''' </summary>
    Private bLeftRightOnly As Boolean = False

    ''' <summary>
    ''' The four edge flags are set by MouseMove while no drag is active. MouseDown reads them to
    ''' choose between resizing and moving.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' This is the size at mouse-down. Right- and bottom-edge resizes add the pointer delta to it,
    ''' not to the current size.
    ''' </summary>
    Private oActualSize As Size

    Private bEditable As Boolean = False
    Private bMark As Boolean = False

    ''' <summary>
    ''' This is the background color saved when editing is switched on and restored when it is
    ''' switched off.
    ''' </summary>
    Private oBackColor As Color

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            ' Each help property delegates to hpHelp, keyed by this control.
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(value As Boolean)
            hpHelp.SetShowHelp(Me, value)
        End Set
    End Property

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(value As String)
            ' Help is shown if either a help string or a namespace is set. It is turned off only
            ' when both are empty.
            If String.IsNullOrEmpty(value) = True AndAlso String.IsNullOrEmpty(Me.HelpNamespace) Then
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, value)
        End Set
    End Property

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace() As String
        Get
            ' Unlike the other help properties, the namespace is read and written on hpHelp
            ' itself, not per control.
            Return hpHelp.HelpNamespace
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) = True AndAlso String.IsNullOrEmpty(Me.HelpString) Then
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            hpHelp.HelpNamespace = value
        End Set
    End Property

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpNavigator() As HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(value As HelpNavigator)
            hpHelp.SetHelpNavigator(Me, value)
        End Set
    End Property

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(value As String)
            hpHelp.SetHelpKeyword(Me, value)
        End Set
    End Property


    '-------------------------------
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(value As Boolean)
            Dim bWasEditable As Boolean = bEditable
            bEditable = value
            If bEditable = True Then
                ' This saves the current color so turning editing off restores it. Setting
                ' True twice keeps the color saved first.
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
            ' Toggling Editable cancels any move or resize in progress and restores the stored
            ' cursor.
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        End Set
    End Property

    '(z.B. für Editoren, in denen keine Rahmenobjekte enthalten sein dürfen)
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable() As Boolean

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(value As Boolean)
            bMark = value
            ' Marked shows Blue and unmarked shows LightBlue, but only while editable.
            ' GotFocus and LostFocus later overwrite these colors.
            If bEditable = True And bMark = True Then
                Me.BackColor = Color.Blue
            ElseIf bEditable = True Then
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property

    ''' <summary>
    ''' When True, the Location setter and the end of a drag snap the position to multiples of
    ''' FitToGridSize.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid() As Boolean

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize() As Point
    '-------------------------------

    <ComponentModel.Category("Data"),
     ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Code As String


    ''' <summary>
    ''' Overloads hides the base property, so snapping applies only to assignments made through this
    ''' type. The drag code writes MyBase.Location so the control follows the pointer freely until
    ''' MouseUp.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Overloads Property Location As Point
        Get
            Return MyBase.Location
        End Get
        Set(value As Point)
            ' CInt rounds to the nearest integer, with ties going to even. With a grid of 10, X =
            ' 14 becomes 10, X = 15 becomes 20 and X = 25 becomes 20. A grid component of 0 makes
            ' the quotient non-finite, and CInt then throws an OverflowException.
            If Me.FitToGrid = True Then
                MyBase.Location = New Point(CInt(value.X / Me.FitToGridSize.X) * Me.FitToGridSize.X,
                                            CInt(value.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property


    Private Sub Control_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        '-------------------------------
        If Me.Editable = True Then

            ' In reduced mode, right-click edits only position and size, and Ctrl+click toggles
            ' Mark.
            If ReducedEditable = True Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSetting As New SettingsReduced
                    oSetting.Location = Me.Location
                    oSetting.Size = Me.Size
                    Dim ofrm As New PropertyViewer(oSetting)
                    ofrm.ShowDialog()
                    ofrm.Dispose()
                    ' Writing Me.Location goes through the snapping setter, so a position typed in
                    ' the dialog is also aligned to the grid.
                    Me.Location = oSetting.Location
                    Me.Size = oSetting.Size
                End If

                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' The comparison is exact, so Ctrl combined with another modifier such as
                    ' Shift does not toggle Mark.
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark = True Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        ' The edge flags come from the last hover MouseMove. A press on an edge
                        ' starts a resize, and a press anywhere else starts a move.
                        If (bLeftEdge = True OrElse bRightEdge = True OrElse bTopEdge = True OrElse bBottomEdge = True) Then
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

                ' The current values are copied into the Settings object, edited in the dialog,
                ' and then written back unconditionally, whatever way the dialog was closed.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSetting As New Settings
                    oSetting.Name = Me.Name
                    oSetting.Text = Me.Text
                    oSetting.Anchor = Me.Anchor
                    oSetting.Location = Me.Location
                    oSetting.Size = Me.Size
                    oSetting.MaxLength = Me.MaxLength
                    oSetting.Code = Me.Code
                    Dim ofrm As New PropertyViewer(oSetting)
                    ofrm.ShowDialog()
                    ofrm.Dispose()

                    ' Only the first rename is recorded. Renaming "A" to "B" and then to "C"
                    ' leaves OldName as "A".
                    If Me.Name <> oSetting.Name Then
                        If String.IsNullOrEmpty(Me.OldName) Then
                            Me.OldName = Me.Name
                        End If
                    End If

                    Me.Name = oSetting.Name
                    Me.Text = oSetting.Text
                    Me.Anchor = oSetting.Anchor
                    ' As in reduced mode, this assignment passes through the grid snapping.
                    Me.Location = oSetting.Location
                    Me.Size = oSetting.Size
                    Me.MaxLength = oSetting.MaxLength
                    Me.Code = oSetting.Code
                End If

                ' Left-click behaves the same as in reduced mode: Ctrl toggles Mark, otherwise a
                ' resize or move starts.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If Control.ModifierKeys = Keys.Control Then
                        If Me.Mark = True Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        If (bLeftEdge = True OrElse bRightEdge = True OrElse bTopEdge = True OrElse bBottomEdge = True) Then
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
        End If
        '-------------------------------
    End Sub

    Private Sub Control_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        '-------------------------------
        If Me.Editable = True Then

            If bMoving = True AndAlso Me.FitToGrid = True Then
                ' After a drag the control snaps when FitToGrid is True. A resize ends
                ' unsnapped.
                MyBase.Location = New Point(CInt(Me.Location.X / Me.FitToGridSize.X) * Me.FitToGridSize.X, CInt(Me.Location.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)
            End If

            ' Clearing both flags returns MouseMove to hover mode, where it detects edges again.
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore

        End If
        '-------------------------------
    End Sub

    Private Sub Control_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        '-------------------------------
        If Me.Editable = True Then

            ' The screen pointer position is converted to parent client coordinates, and the grab
            ' offset is subtracted. For example, a pointer at (120, 80) with offset (5, 6) puts
            ' the control at (115, 74).
            If bMoving = True And bResizing = False Then
                Me.BringToFront()
                Dim oParentCursorPos As Point = Me.Parent.PointToClient(Cursor.Position)
                MyBase.Location = New Point(oParentCursorPos.X - oCursorOffset.X, oParentCursorPos.Y - oCursorOffset.Y)
            ElseIf bResizing = True Then
                Me.BringToFront()
                If bLeftRightOnly = True Then
                    If bLeftEdge = True Then
                        ' e.X is relative to the control, which moves with the left edge. Each
                        ' event therefore shrinks the width and shifts Left by the same amount,
                        ' keeping the right edge fixed. For example, with offset 2 and e.X = 7,
                        ' the width drops by 5 and Left rises by 5.
                        Me.Width = Me.Width - (e.X - oCursorOffset.X)
                        Me.Left = Me.Left + (e.X - oCursorOffset.X)
                    ElseIf bRightEdge = True Then
                        ' The width is computed from the size at mouse-down, because the left edge
                        ' has not moved. For example, a width of 100 grabbed at X = 98 with the
                        ' pointer now at X = 130 gives 132.
                        Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                    End If
                Else
                    ' Corner drags combine the horizontal rule above with the matching vertical
                    ' rule. Top works like left, and bottom works like right.
                    If bLeftEdge = True Then
                        If bTopEdge = True Then
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge = True Then
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        Else
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge = True Then
                        If bTopEdge = True Then
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge = True Then
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        Else
                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                        End If
                    Else
                        If bTopEdge = True Then
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge = True Then
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height
                        End If
                    End If
                End If
            Else
                ' Hover mode. A point within 3 pixels of the left or top border, or within 7
                ' pixels of the right or bottom border, counts as that edge. On a control 10
                ' pixels wide or less, both horizontal flags can be set, and the left edge is then
                ' checked first.
                Dim oLoc As New Point(e.X, e.Y)
                bLeftEdge = (Math.Abs(oLoc.X) <= 3)
                bRightEdge = (Math.Abs(oLoc.X - Me.Width) <= 7)
                bTopEdge = (Math.Abs(oLoc.Y) <= 3)
                bBottomEdge = (Math.Abs(oLoc.Y - Me.Height) <= 7)
                If bLeftRightOnly = True Then
                    If bLeftEdge = True OrElse bRightEdge = True Then
                        Me.Cursor = Cursors.SizeWE
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    If bLeftEdge = True Then
                        If bTopEdge = True Then
                            Me.Cursor = Cursors.SizeNWSE '1/2 right and 1/2 down
                        ElseIf bBottomEdge = True Then
                            Me.Cursor = Cursors.SizeNESW '1/2 left and 1/2 up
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
                    ElseIf bTopEdge = True OrElse bBottomEdge = True Then
                        Me.Cursor = Cursors.SizeNS
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If

        End If
        '-------------------------------
    End Sub

    ''' <summary>
    ''' Keys are intercepted only in full editing mode. Delete removes the control, and Ctrl+C and
    ''' Ctrl+X go to CopyPasteControls. Other keys in that mode are not passed to MyBase.OnKeyDown.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        '-------------------------------
        If Me.Editable = True And Me.ReducedEditable = False Then
            If e.KeyCode = Keys.Delete Then
                ' The control is removed from its parent before being disposed, and the method
                ' touches nothing on Me after Dispose.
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
        '-------------------------------
    End Sub


    ''' <summary>
    ''' The resize restriction follows Multiline only while Editable is True. Otherwise it keeps its
    ''' earlier value.
    ''' </summary>
    Protected Overrides Sub OnMultilineChanged(e As EventArgs)
        '-------------------------------
        If Me.Editable = True Then
            bLeftRightOnly = Not Me.Multiline 'Höhenänderung nur bei Mehrzeiligkeit
        End If
        MyBase.OnMultilineChanged(e)
        '-------------------------------
    End Sub

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        '-------------------------------
        If Me.Editable = True Then
            Me.Select()
            ' The focus color overrides the Blue or LightBlue set by Mark.
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
        '-------------------------------
    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        '-------------------------------
        If Me.Editable = True Then
            ' LightBlue is set regardless of Mark, so a marked control loses its Blue when it
            ' loses focus.
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
        '-------------------------------
    End Sub

#End Region

    ''' <summary>
    ''' This property bag is edited in the PropertyViewer on right-click. The Category attributes
    ''' group its entries, and Text and Code open a multiline editor.
    ''' </summary>
    Public Class Settings
        <ComponentModel.Category("Appearance")>
        Public Property Name As String

        <ComponentModel.Editor(GetType(ComponentModel.Design.MultilineStringEditor), GetType(Drawing.Design.UITypeEditor)),
     ComponentModel.Category("Appearance")>
        Public Property Text As String

        <ComponentModel.Category("Layout")>
        Public Property Anchor As AnchorStyles

        <ComponentModel.Category("Layout")>
        Public Property Location As Point

        <ComponentModel.Category("Layout")>
        Public Property Size As Size

        <ComponentModel.Category("Behavior")>
        Public Property MaxLength As Integer

        <ComponentModel.Editor(GetType(ComponentModel.Design.MultilineStringEditor), GetType(Drawing.Design.UITypeEditor)),
     ComponentModel.Category("Data")>
        Public Property Code As String
    End Class

    ''' <summary>
    ''' This is the smaller property bag used in reduced mode. It exposes only position and size.
    ''' </summary>
    Public Class SettingsReduced
        <ComponentModel.Category("Layout")>
        Public Property Location As Point

        <ComponentModel.Category("Layout")>
        Public Property Size As Size
    End Class

End Class
