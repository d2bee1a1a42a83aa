' A DateTimePicker subclass that acts as an ordinary date picker while Editable is False and as a
' layout element while Editable is True. In edit mode a left drag moves it, a drag near an edge
' resizes it, Ctrl+click toggles a mark, a right click opens a property dialog, and keys can
' delete it or pass it to CopyPasteControls. OnMouseMove sets the edge flags while idle,
' OnMouseDown uses them to choose between moving and resizing, and OnMouseUp ends both and
' restores the cursor. Colours live in two brushes that the colour properties read and write and
' that OnPaint uses when UserPaint is on. Editable, Mark and the focus handlers share oBackColor
' and the saved UserPaint flags, so the order in which they run decides which colour comes back.
Imports System.ComponentModel

Partial Public Class DateTimePicker
    Inherits System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Lets the first ToolTipText assignment be skipped when a tool tip is already present; every
    ''' later assignment applies.
    ''' </summary>
    Dim bFirst As Boolean = True
    Dim bFixLanguage As Boolean = False
    Dim oCursorStore As Cursor
    ''' <summary>
    ''' Mouse position inside the control at the last left press. A move subtracts it from the
    ''' cursor so the grabbed point stays under the pointer, and a resize measures its deltas from
    ''' it.
    ''' </summary>
    Dim oCursorOffset As Point
    Dim bMoving As Boolean = False
    Dim bResizing As Boolean = False
    ''' <summary>
    ''' While True, only the left and right edges resize the control, and the vertical branches of
    ''' OnMouseMove are skipped.
    ''' </summary>
    Dim bLeftRightOnly As Boolean = True
    ''' <summary>
    ''' Hit-test results from the last idle OnMouseMove. OnMouseDown reads them to decide between
    ''' resize and move, and they keep their values for the whole drag.
    ''' </summary>
    Dim bLeftEdge, bRightEdge, bTopEdge, bBottomEdge As Boolean
    ''' <summary>
    ''' Size at the start of a resize. The right and bottom edges add the mouse delta to this fixed
    ''' base instead of to the changing size.
    ''' </summary>
    Dim oActualSize As Size
    Dim bEditable As Boolean = False
    Dim bMark As Boolean = False

    ''' <summary>
    ''' BackColor saved when Editable switches from False to True. Editable and Mark restore it when
    ''' the control is not in edit mode.
    ''' </summary>
    Dim oBackColor As Color
    Dim bUserPaint As Boolean = False
    ''' <summary>
    ''' The first flag keeps UserPaint from before edit mode. The second keeps it while a
    ''' non-editable control has focus.
    ''' </summary>
    Dim bUserPaintStore, bUserPaintStore2 As Boolean
    ''' <summary>
    ''' These brushes are the real storage behind the overridden BackColor and ForeColor, and
    ''' OnPaint draws with them.
    ''' </summary>
    Dim oBackColorBrush As SolidBrush
    Dim oForeColorBrush As SolidBrush
    ''' <summary>
    ''' A 17-pixel strip along the right edge where OnPaint draws the drop-down button. For example,
    ''' a client width of 105 gives X = 88.
    ''' </summary>
    Dim oButtonRect As Rectangle

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' This constructor leaves the control non-editable. Editable = False assigns oBackColor,
        ' which is still an empty Color here, and the BackColor setter ignores empty colours, so
        ' the brush colour stays unchanged.
        ReducedEditable = False
        FitToGrid = False
        Editable = False
        oCursorStore = MyBase.Cursor
        FitToGridSize = New Point(10, 23)
        OldName = ""
        oButtonRect = New Rectangle(ClientRectangle.Width - 17, 0, 17, ClientRectangle.Height)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ' The Is Nothing checks keep any brush that a BackColor or ForeColor access already
        ' created earlier in construction.
        If oBackColorBrush Is Nothing Then oBackColorBrush = New SolidBrush(Color.FromKnownColor(KnownColor.Control))
        If oForeColorBrush Is Nothing Then oForeColorBrush = New SolidBrush(Color.FromKnownColor(KnownColor.ControlText))
    End Sub

    ''' <summary>
    ''' Creates an editable, grid-snapping picker at run time and places it inside oParent.
    ''' </summary>
    Public Sub New(oParent As Windows.Forms.Control)
        MyBase.New()
        InitializeComponent()
        Width = 105
        ReducedEditable = False
        ' Parent must be set before this point, because the next line reaches Parent.Controls
        ' through it.
        Parent = oParent
        Parent.Controls.Add(Me)
        FitToGrid = True
        ' Entering edit mode here saves the current BackColor into oBackColor, paints the control
        ' LightBlue and turns UserPaint on.
        Editable = True
        oCursorStore = MyBase.Cursor
        FitToGridSize = New Point(10, 23)
        OldName = ""
        oButtonRect = New Rectangle(ClientRectangle.Width - 17, 0, 17, ClientRectangle.Height)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        If oBackColorBrush Is Nothing Then oBackColorBrush = New SolidBrush(Color.FromKnownColor(KnownColor.Control))
        If oForeColorBrush Is Nothing Then oForeColorBrush = New SolidBrush(Color.FromKnownColor(KnownColor.ControlText))
        If String.IsNullOrEmpty(Name) Then Name = Guid.NewGuid.ToString
        Format = DateTimePickerFormat.Short
        Parent.Controls(Name).Select()
        BringToFront()
    End Sub

    ''' <summary>
    ''' Keeps the name the control had before its first rename through the Settings dialog. It is
    ''' written only while it is empty, so later renames don't overwrite it.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property OldName As String

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipText As String
        Get
            Return ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal Value As String)
            ' Example: if a tool tip already exists when the setter first runs, that value is kept
            ' and the new one dropped. From the second call on, the new value always replaces the
            ' old one.
            If Not bFirst OrElse String.IsNullOrEmpty(ttToolTip.GetToolTip(Me)) Then
                ttToolTip.SetToolTip(Me, Value)
            End If
            bFirst = False
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal Value As Boolean)
            hpHelp.SetShowHelp(Me, Value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpString As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal Value As String)
            ' Help is switched on when either this string or HelpNamespace is non-empty. Only when
            ' both are empty is it switched off. The check uses the incoming value and the current
            ' namespace.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, Value)
        End Set
    End Property

    ''' <summary>
    ''' HelpNamespace belongs to the help provider itself, not to this control, so it applies to
    ''' every control that the provider serves.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace As String
        Get
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            ' Same rule as HelpString, mirrored: the incoming namespace is tested against the
            ' current help string before it is stored.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.HelpNamespace = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNavigator As HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal Value As HelpNavigator)
            hpHelp.SetHelpNavigator(Me, Value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpKeyword As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal Value As String)
            hpHelp.SetHelpKeyword(Me, Value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal Value As Boolean)
            bFixLanguage = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Editable As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal Value As Boolean)
            Dim bWasEditable As Boolean = bEditable
            bEditable = Value
            ' The current BackColor and UserPaint are saved here on a switch from False to True
            ' and restored when Editable is set to False. Setting True again keeps them.
            If bEditable Then
                If Not bWasEditable Then oBackColor = BackColor
                BackColor = Color.LightBlue
                If Not bWasEditable Then bUserPaintStore = UserPaint
                UserPaint = True
            Else
                Try
                    If Parent IsNot Nothing AndAlso Parent.ToString.StartsWith("Controls1.Panel") Then
                        BackColor = oBackColor
                    Else
                        BackColor = oBackColor
                    End If
                Catch
                    BackColor = oBackColor
                End Try
                ' Restores the UserPaint value saved on the last False-to-True switch. The setter
                ' repaints the control at once.
                UserPaint = bUserPaintStore
            End If
            ' A switch in either direction ends any drag in progress and restores the saved
            ' cursor, so a move or resize can't go on under the new mode.
            bMoving = False
            bResizing = False
            MyBase.Cursor = oCursorStore
        End Set
    End Property

    ''' <summary>
    ''' TextOnlyEditable and ReducedEditable choose which right-click dialog OnMouseDown opens, and
    ''' TextOnlyEditable is checked first. With either one set, OnKeyDown passes keys to the base
    ''' class instead of handling Delete, Ctrl+C or Ctrl+X.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property TextOnlyEditable As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Mark As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal Value As Boolean)
            ' Blue means edit mode with a mark, and LightBlue means edit mode without one. Outside
            ' edit mode oBackColor is restored, which the setter ignores while it is still empty.
            bMark = Value
            If bEditable And bMark Then
                BackColor = Color.Blue
            ElseIf bEditable Then
                BackColor = Color.LightBlue
            Else
                BackColor = oBackColor
            End If
        End Set
    End Property

    ''' <summary>
    ''' PrimaryKey, PrimaryKeyIndex and Code are plain stored values that the full Settings dialog
    ''' reads and writes.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    <Category("Data")> _
    Public Property PrimaryKey As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    <Category("Data")> _
    Public Property PrimaryKeyIndex As Integer

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid As Boolean

    ''' <summary>
    ''' X is the horizontal step and Y the vertical step. A zero component makes the division
    ''' infinite or NaN, and CInt then throws an OverflowException.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize As Point

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    <Category("Data")> _
    Public Property Code As String

    <Browsable(True)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property BackColor As Color
        Get
            ' Created on demand because the property can be read before the constructors reach
            ' their own brush setup.
            If oBackColorBrush Is Nothing Then oBackColorBrush = New SolidBrush(Color.FromKnownColor(KnownColor.Control))
            Return oBackColorBrush.Color
        End Get
        Set(ByVal Value As Color)
            ' An empty Color (New Color) is ignored, so assigning an unset oBackColor leaves the
            ' current colour in place. The setter stores only into the brush and never calls
            ' MyBase.BackColor.
            If Value <> New Color Then
                If oBackColorBrush Is Nothing Then
                    oBackColorBrush = New SolidBrush(Value)
                Else
                    oBackColorBrush.Color = Value
                End If
            End If
        End Set
    End Property

    <Browsable(True)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property ForeColor As Color
        Get
            ' Same on-demand creation as the BackColor getter, with the system ControlText colour
            ' as the default.
            If oForeColorBrush Is Nothing Then oForeColorBrush = New SolidBrush(Color.FromKnownColor(KnownColor.ControlText))
            Return oForeColorBrush.Color
        End Get
        Set(ByVal Value As Color)
            If Value <> New Color Then
                If oForeColorBrush Is Nothing Then
                    oForeColorBrush = New SolidBrush(Value)
                Else
                    oForeColorBrush.Color = Value
                End If
            End If
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    <Category("Appearance")> _
    Public Property UserPaint As Boolean
        Get
            Return bUserPaint
        End Get
        Set(ByVal Value As Boolean)
            ' The ControlStyles.UserPaint flag decides whether OnPaint draws the control.
            ' Invalidate followed by Refresh repaints it at once, so a switch shows without
            ' waiting for the next paint.
            bUserPaint = Value
            If bUserPaint Then
                SetStyle(ControlStyles.UserPaint, True)
                Invalidate()
                Refresh()
            Else
                SetStyle(ControlStyles.UserPaint, False)
                Invalidate()
                Refresh()
            End If
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Location As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal Value As Point)
            ' VB "/" gives a Double, and CInt rounds half to even. With step 10, X = 15 becomes 20
            ' and X = 25 also becomes 20. With step 23, Y = 34 gives 1.478, which becomes 1, so Y
            ' = 23.
            If FitToGrid Then
                MyBase.Location = New Point(CInt(Value.X / FitToGridSize.X) * FitToGridSize.X, CInt(Value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs only when the tool tip is owner-drawn. It draws the standard background, border and
    ''' text.
    ''' </summary>
    Private Sub ttToolTip_Draw(sender As Object, e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

    Protected Overrides Sub OnSizeChanged(e As System.EventArgs)
        ' Rebuilds the button strip so it follows the right edge. A width of 150 gives X = 133.
        oButtonRect = New Rectangle(ClientRectangle.Width - 17, 0, 17, ClientRectangle.Height)
        Refresh()
        MyBase.OnSizeChanged(e)
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        ' Diese Routine muss nur dann aufgerufen werden, wenn UserPaint=True wird
        If UserPaint Then
            Dim ComboBoxTheme As VisualStyles.ComboBoxState
            Dim ButtonState As ButtonState
            If Enabled Then
                ComboBoxTheme = VisualStyles.ComboBoxState.Normal
                ButtonState = ButtonState.Normal
            Else
                ComboBoxTheme = VisualStyles.ComboBoxState.Disabled
                ButtonState = ButtonState.Inactive
            End If
            ' Only the clip rectangle is filled, with the brush that BackColor writes into.
            e.Graphics.FillRectangle(oBackColorBrush, e.ClipRectangle)

            ' In Short format a "00:00:00" part is removed from the text before drawing, and the
            ' result is trimmed.
            If Format = DateTimePickerFormat.Short AndAlso Not String.IsNullOrWhiteSpace(Text) Then
                e.Graphics.DrawString(Text.Replace("00:00:00", "").Trim, Font, oForeColorBrush, 0, 2)
            Else
                e.Graphics.DrawString(Text, Font, oForeColorBrush, 0, 2)
            End If

            ' Draw rest
            If Not ComboBoxRenderer.IsSupported Then
                ControlPaint.DrawComboButton(e.Graphics, oButtonRect, ButtonState)
            Else
                ComboBoxRenderer.DrawDropDownButton(e.Graphics, oButtonRect, ComboBoxTheme)
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
        ' In edit mode the base handler is never called, so the calendar does not drop down. A
        ' text-only control reacts only to a right click.
        If Editable Then
            If TextOnlyEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' The dialog edits a separate settings object. Its values are copied back
                    ' after ShowDialog returns, whatever the dialog result.
                    Dim oSettings As New SettingsText
                    oSettings.ToolTipText = ToolTipText
                    Dim oPropertyViewer As New PropertyViewer(oSettings)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    ToolTipText = oSettings.ToolTipText
                    Exit Sub
                End If
            ElseIf ReducedEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New SettingsReduced
                    oSettings.ToolTipText = ToolTipText
                    oSettings.Location = Location
                    oSettings.Size = Size
                    Dim oPropertyViewer As New PropertyViewer(oSettings)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    ToolTipText = oSettings.ToolTipText
                    ' This goes through the overloaded Location, so the value snaps to the grid
                    ' when FitToGrid is True.
                    Location = oSettings.Location
                    Size = oSettings.Size
                End If
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' The test requires exactly Ctrl. A Ctrl+Shift press therefore does not toggle
                    ' the mark and starts a move or resize instead.
                    If ModifierKeys = Keys.Control Then
                        If Mark Then
                            Mark = False
                            Exit Sub
                        Else
                            Mark = True
                            Exit Sub
                        End If
                    End If
                    oCursorOffset = e.Location
                    ' With left-right-only resizing, a press in the top or bottom zone still
                    ' starts a resize, but OnMouseMove then changes nothing.
                    If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                        oActualSize = Size
                        bResizing = True
                        bMoving = False
                    Else
                        ' The cursor is saved so that OnMouseUp can restore it when the move ends.
                        oCursorStore = MyBase.Cursor
                        MyBase.Cursor = Cursors.SizeAll
                        bMoving = True
                        bResizing = False
                    End If
                    Exit Sub
                End If
            Else
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New Settings
                    oSettings.Name = Name
                    oSettings.Anchor = Anchor
                    oSettings.Location = Location
                    oSettings.Size = Size
                    oSettings.Format = Format
                    oSettings.CustomFormat = CustomFormat
                    oSettings.MaxDate = MaxDate
                    oSettings.MinDate = MinDate
                    oSettings.PrimaryKey = PrimaryKey
                    oSettings.PrimaryKeyIndex = PrimaryKeyIndex
                    oSettings.Code = Code
                    Dim oPropertyViewer As New PropertyViewer(oSettings)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    ' A rename records the earlier name in OldName only if none is stored yet.
                    If Name <> oSettings.Name AndAlso String.IsNullOrEmpty(OldName) Then OldName = Name
                    Name = oSettings.Name
                    Anchor = oSettings.Anchor
                    ' Location snaps to the grid here too. A right click then falls through to the
                    ' left-button test below, which it does not match.
                    Location = oSettings.Location
                    Size = oSettings.Size
                    Format = oSettings.Format
                    CustomFormat = oSettings.CustomFormat
                    MaxDate = oSettings.MaxDate
                    MinDate = oSettings.MinDate
                    PrimaryKey = oSettings.PrimaryKey
                    PrimaryKeyIndex = oSettings.PrimaryKeyIndex
                    Code = oSettings.Code
                End If
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If ModifierKeys = Keys.Control Then
                        If Mark Then
                            Mark = False
                            Exit Sub
                        Else
                            Mark = True
                            Exit Sub
                        End If
                    End If
                    oCursorOffset = e.Location
                    If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                        oActualSize = Size
                        bResizing = True
                        bMoving = False
                    Else
                        oCursorStore = MyBase.Cursor
                        MyBase.Cursor = Cursors.SizeAll
                        bMoving = True
                        bResizing = False
                    End If
                    Exit Sub
                End If
            End If
        Else
            MyBase.OnMouseDown(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            If bMoving AndAlso FitToGrid Then
                ' This snaps on release when a move ends and FitToGrid is True. During the drag,
                ' MyBase.Location is set directly, so the control follows the cursor freely and
                ' lands on the grid only here.
                MyBase.Location = New Point(CInt(Location.X / FitToGridSize.X) * FitToGridSize.X, CInt(Location.Y / FitToGridSize.Y) * FitToGridSize.Y)
            End If
            ' Both states are cleared on every release in edit mode, whether or not a drag was
            ' running.
            bMoving = False
            bResizing = False
            MyBase.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            If bMoving And Not bResizing Then
                BringToFront()
                ' Example: grabbed at (20, 5) with the cursor at (200, 100) in parent coordinates,
                ' the control moves to (180, 95). BringToFront keeps it above its siblings during
                ' the drag.
                Dim pTemp As Point = Parent.PointToClient(Windows.Forms.Cursor.Position)
                MyBase.Location = New Point(pTemp.X - oCursorOffset.X, pTemp.Y - oCursorOffset.Y)
            ElseIf bResizing Then
                BringToFront()
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' On the left edge the width shrinks by the delta and Left moves by the
                        ' same amount, so the right edge stays put. Example: with offset X = 2 and
                        ' e.X = -8, the width grows by 10 and Left moves 10 to the left.
                        Width -= (e.X - oCursorOffset.X)
                        Left += (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        ' Example: grabbed at X = 100 on a control 105 wide, with the mouse at X =
                        ' 130, the width becomes 135.
                        Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    If bLeftEdge AndAlso bTopEdge Then
                        Width -= (e.X - oCursorOffset.X)
                        Left += (e.X - oCursorOffset.X)
                        Height -= (e.Y - oCursorOffset.Y)
                        Top += (e.Y - oCursorOffset.Y)
                    ElseIf bLeftEdge AndAlso bBottomEdge Then
                        Width -= (e.X - oCursorOffset.X)
                        Left += (e.X - oCursorOffset.X)
                        Height = e.Y - oCursorOffset.Y + oActualSize.Height
                    ElseIf bLeftEdge Then
                        Width -= (e.X - oCursorOffset.X)
                        Left += (e.X - oCursorOffset.X)
                    ElseIf bRightEdge AndAlso bTopEdge Then
                        Width = e.X - oCursorOffset.X + oActualSize.Width
                        Height -= (e.Y - oCursorOffset.Y)
                        Top += (e.Y - oCursorOffset.Y)
                    ElseIf bRightEdge AndAlso bBottomEdge Then
                        Width = e.X - oCursorOffset.X + oActualSize.Width
                        Height = e.Y - oCursorOffset.Y + oActualSize.Height
                    ElseIf bRightEdge Then
                        Width = e.X - oCursorOffset.X + oActualSize.Width
                    ElseIf bTopEdge Then
                        Height -= (e.Y - oCursorOffset.Y)
                        Top += (e.Y - oCursorOffset.Y)
                    ElseIf bBottomEdge Then
                        Height = e.Y - oCursorOffset.Y + oActualSize.Height
                    End If
                End If
            Else
                Dim oCursorPos As New Point(e.X, e.Y)
                ' The hit zones are uneven: 3 pixels at the left and top, 7 at the bottom and 25
                ' at the right. With a width of 105, X from 80 upward counts as the right edge,
                ' which covers the 17-pixel button strip.
                bLeftEdge = Math.Abs(oCursorPos.X) <= 3
                bRightEdge = Math.Abs(oCursorPos.X - Width) <= 25
                bTopEdge = Math.Abs(oCursorPos.Y) <= 3
                bBottomEdge = Math.Abs(oCursorPos.Y - Height) <= 7
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        MyBase.Cursor = Cursors.SizeWE
                    ElseIf bRightEdge Then
                        MyBase.Cursor = Cursors.SizeWE
                    Else
                        MyBase.Cursor = Cursors.Default
                    End If
                Else
                    If bLeftEdge AndAlso bTopEdge Then
                        MyBase.Cursor = Cursors.SizeNWSE
                    ElseIf bLeftEdge AndAlso bBottomEdge Then
                        MyBase.Cursor = Cursors.SizeNESW
                    ElseIf bLeftEdge Then
                        MyBase.Cursor = Cursors.SizeWE
                    ElseIf bRightEdge AndAlso bTopEdge Then
                        MyBase.Cursor = Cursors.SizeNESW
                    ElseIf bRightEdge AndAlso bBottomEdge Then
                        MyBase.Cursor = Cursors.SizeNWSE
                    ElseIf bRightEdge Then
                        MyBase.Cursor = Cursors.SizeWE
                    ElseIf bTopEdge OrElse bBottomEdge Then
                        MyBase.Cursor = Cursors.SizeNS
                    Else
                        MyBase.Cursor = Cursors.Default
                    End If
                End If
            End If
        Else
            MyBase.OnMouseMove(e)
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(e As System.Windows.Forms.KeyEventArgs)
        ' Keys are handled only in full edit mode. Other keys are then dropped, because the base
        ' handler is not called.
        If Editable And Not TextOnlyEditable And Not ReducedEditable Then
            If e.KeyCode = Keys.Delete Then
                ' The control is removed from Parent.Controls and then disposed.
                Parent.Controls.Remove(Me)
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso ModifierKeys = Keys.Control Then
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

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Editable Then
            Me.Select()
            ' LightCoral marks the focused edit element. OnLostFocus sets LightBlue, which
            ' replaces the Blue of a marked control.
            BackColor = Color.LightCoral
        Else
            ' A non-editable control turns UserPaint off while focused, so the native picker draws
            ' during editing. OnLostFocus restores the saved value.
            bUserPaintStore2 = UserPaint
            UserPaint = False
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        If Editable Then
            BackColor = Color.LightBlue
        Else
            UserPaint = bUserPaintStore2
        End If
        MyBase.OnLostFocus(e)
    End Sub

    Private Sub DateTimePicker_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        If oForeColorBrush IsNot Nothing Then oForeColorBrush.Dispose()
        If oBackColorBrush IsNot Nothing Then oBackColorBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Property bag shown in PropertyViewer for a full-edit control. OnMouseDown copies each value
    ''' in before the dialog opens and back after it closes.
    ''' </summary>
    Public Class Settings
        <Category("Appearance")> _
        Public Property Name As String
        <Category("Appearance")> _
        Public Property Format As DateTimePickerFormat
        <Category("Layout")> _
        Public Property Anchor As AnchorStyles
        <Category("Layout")> _
        Public Property Location As Point
        <Category("Layout")> _
        Public Property Size As Size
        <Category("Behavior")> _
        Public Property CustomFormat As String
        <Category("Behavior")> _
        Public Property MaxDate As Date
        <Category("Behavior")> _
        Public Property MinDate As Date
        <Category("Data")> _
        Public Property PrimaryKey As Boolean
        <Category("Data")> _
        Public Property PrimaryKeyIndex As Integer
        ''' <summary>
        ''' Code is edited with the multi-line string editor in the property grid.
        ''' </summary>
        <Category("Data")> _
        <Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property Code As String
    End Class

    ''' <summary>
    ''' Property bag for a text-only control. Only the tool tip can be changed.
    ''' </summary>
    Public Class SettingsText
        <Category("Appearance")> _
        Public Property ToolTipText As String
    End Class

    ''' <summary>
    ''' Property bag for a reduced-edit control, holding the tool tip, position and size.
    ''' </summary>
    Public Class SettingsReduced
        <Category("Appearance")> _
        Public Property ToolTipText As String
        <Category("Layout")> _
        Public Property Location As Point
        <Category("Layout")> _
        Public Property Size As Size
    End Class

End Class
