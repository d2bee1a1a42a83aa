' Extends a check box with a design mode that lets a user move, resize, mark, edit, copy, cut and
' delete it at run time, plus tooltip, help, an optional glass-style text halo and a Code string.
' The Editable flag switches the mouse and key overrides between normal check-box behaviour and
' design handling. OnMouseMove hit-tests the edges while idle and sets the edge flags. OnMouseDown
' reads those flags to start a resize or a move. Later moves apply the change, and OnMouseUp ends
' it. Right-clicking in design mode copies values into a nested settings class, shows it in
' PropertyViewer, then copies the edited values back.
#Region "Imports"

Imports System.Windows.Forms.Design

#End Region

<ToolboxBitmap(GetType(Controls1.CheckBox), "CheckBox.png")> _
Partial Public Class CheckBox

    ''' <summary>
    ''' Makes only the first ToolTipText assignment conditional; see that setter.
    ''' </summary>
    Private bFirst As Boolean = True
    Private bFixLanguage As Boolean = False

    ''' <summary>
    ''' The cursor that OnMouseUp and the Editable setter put back. It is captured in the
    ''' constructors and again when a drag begins.
    ''' </summary>
    Private oCursorStore As System.Windows.Forms.Cursor
    ''' <summary>
    ''' Point in control coordinates where the left button went down. Moves and resizes measure the
    ''' pointer against it.
    ''' </summary>
    Private oCursorOffset As System.Drawing.Point

    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' While True, the hover test shows only west-east cursors and a resize changes only width and
    ''' left, even when the pointer is near the top or bottom.
    ''' </summary>
    Private bLeftRightOnly As Boolean = True
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False

    ''' <summary>
    ''' Size when a resize began. Right and bottom drags add the pointer travel to it instead of to
    ''' the current size.
    ''' </summary>
    Private oActualSize As System.Drawing.Size

    Private bEditable As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' These flags are set before Editable. The Editable setter does not read them, but the
        ' mouse and key overrides choose their mode from them.
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False
        Me.FitToGrid = False

        ' Passing through the setter saves no colour, because bEditable is still False. The setter
        ' restores oBackColor, which has not been assigned yet, and resets the move state and
        ' cursor.
        Editable = False

        Me.oCursorStore = MyBase.Cursor
        Me.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.OldName = ""
    End Sub

    ''' <summary>
    ''' Builds the control straight into a design surface: added to the parent, snapped to the grid,
    ''' editable, three-state, selected and on top.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)
        MyBase.New()

        InitializeComponent()

        Me.TextOnlyEditable = False
        Me.ReducedEditable = False

        Me.Parent = oParent
        ' Adding to the parent must come before the lookup by Name below, which goes through this
        ' same collection.
        Me.Parent.Controls.Add(Me)
        Me.FitToGrid = True
        ' The first change to True stores the current BackColor as the colour to restore, then
        ' shows LightBlue.
        Editable = True

        Me.FitToGridSize = New System.Drawing.Point(10, 23)

        ' A GUID name makes the Controls(Name) lookup below find this control even when several
        ' controls are created this way.
        If String.IsNullOrEmpty(Name) Then
            Name = System.Guid.NewGuid.ToString
        End If

        ' Lets the design-time settings dialog offer the indeterminate state as well as checked
        ' and unchecked.
        Me.ThreeState = True

        Me.Parent.Controls(Name).Select()
        Me.BringToFront()

        Me.oCursorStore = MyBase.Cursor
        Me.OldName = ""
    End Sub


    ''' <summary>
    ''' Hidden from the property grid but still serialized. The full settings dialog sets it to the
    ''' name in place before the first rename.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Browsable(False)> _
    Public Property OldName As String

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipText() As String
        Get
            Return Me.ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal Value As String)
            ' On the first assignment an existing tooltip text is kept. Every later assignment
            ' overwrites it, including with an empty string.
            If Me.bFirst = False OrElse String.IsNullOrEmpty(Me.ttToolTip.GetToolTip(Me)) Then
                Me.ttToolTip.SetToolTip(Me, Value)
            End If
            Me.bFirst = False
        End Set
    End Property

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
            ' Help is switched on when either the help string or the namespace is non-empty.
            ' HelpNamespace applies the same test from its side, so clearing one keeps help on
            ' while the other remains.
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

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return Me.bFixLanguage
        End Get
        Set(ByVal Value As Boolean)
            Me.bFixLanguage = Value
        End Set
    End Property

    Private bGlass As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Glass() As Boolean
        Get
            Return Me.bGlass
        End Get
        Set(ByVal Value As Boolean)
            Me.bGlass = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal value As Boolean)
            ' The old value decides whether the colour is saved, as the comment below explains.
            Dim bWasEditable As Boolean = bEditable
            bEditable = value

            If bEditable Then
                ' The colour saved here is what leaving edit mode or clearing Mark restores.
                ' Set this only on a change from False to True: a repeated True would save
                ' LightBlue as the colour to restore.
                If Not bWasEditable Then
                    Me.oBackColor = Me.BackColor
                End If
                Me.BackColor = Color.LightBlue
            Else
                Try
                    ' Inside a parent whose type name starts with Controls1.Panel, leaving edit
                    ' mode uses the system default colour instead of the saved one. If the check
                    ' throws, the saved colour is used.
                    If Not Parent Is Nothing AndAlso Parent.ToString.StartsWith("Controls1.Panel") Then
                        Me.BackColor = Control.DefaultBackColor
                    Else
                        Me.BackColor = Me.oBackColor
                    End If
                Catch
                    Me.BackColor = Me.oBackColor
                End Try
            End If

            ' Any drag or resize in progress is cancelled and the stored cursor comes back,
            ' whichever way the flag changed.
            Me.bMoving = False
            Me.bResizing = False
            Me.Cursor = Me.oCursorStore
        End Set
    End Property

    Private _TextOnlyEditable As Boolean
    Private _ReducedEditable As Boolean
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property TextOnlyEditable() As Boolean
        Get
            Return _TextOnlyEditable
        End Get
        Set(ByVal value As Boolean)
            _TextOnlyEditable = value
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
        Public Property ReducedEditable() As Boolean
        Get
            Return _ReducedEditable
        End Get
        Set(ByVal value As Boolean)
            _ReducedEditable = value
        End Set
    End Property


    Private bMark As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal value As Boolean)
            bMark = value

            ' Priority: marked in edit mode shows HighlightText, unmarked in edit mode shows
            ' LightBlue, and outside edit mode the saved colour returns whatever Mark is.
            If bEditable And bMark Then
                Me.BackColor = SystemColors.HighlightText
            Else
                If bEditable Then
                    Me.BackColor = Color.LightBlue
                Else
                    Me.BackColor = Me.oBackColor
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Colour saved on entering edit mode. Leaving edit mode and the Mark setter restore it.
    ''' </summary>
    Private oBackColor As Color


    Private _FitToGrid As Boolean
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(ByVal value As Boolean)
            _FitToGrid = value
        End Set
    End Property

    ''' <summary>
    ''' Grid cell as X = width step and Y = height step. Both must be non-zero, because Location and
    ''' OnMouseUp divide by them.
    ''' </summary>
    Private _FitToGridSize As System.Drawing.Point
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize() As System.Drawing.Point
        Get
            Return _FitToGridSize
        End Get
        Set(ByVal value As System.Drawing.Point)
            _FitToGridSize = value
        End Set
    End Property

    Private _Code As String
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), System.ComponentModel.Category("Data")> _
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal value As String)
            _Code = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Shadows Property Location As System.Drawing.Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As System.Drawing.Point)
            If FitToGrid Then
                ' Each coordinate is rounded to the nearest multiple of its step. With the default
                ' 10 by 23 grid, (47, 35) becomes (50, 46) as 4.7 to 5 and 1.52 to 2. CInt rounds
                ' halves to even, so X = 45 gives 4.5 to 4, which is 40.
                MyBase.Location = New Point(CInt(value.X / FitToGridSize.X) * FitToGridSize.X, _
                                            CInt(value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Draws the tooltip with the standard background, border and text.
    ''' </summary>
    Private Sub ttToolTip_Draw(sender As Object, e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            ' TextOnlyEditable has priority over ReducedEditable. In this mode only a right-click
            ' does anything, so the control cannot be moved, resized or marked.
            If TextOnlyEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New SettingsText
                    With oSettings
                        .Text = Me.Text
                        .ToolTipText = Me.ToolTipText
                    End With

                    Dim oProp As New PropertyViewer(oSettings)
                    ' The dialog result is not checked, so values are copied back however the
                    ' dialog was closed.
                    oProp.ShowDialog()
                    oProp.Dispose()

                    Me.Text = oSettings.Text
                    Me.ToolTipText = oSettings.ToolTipText
                End If
            Else
                If ReducedEditable Then
                    If e.Button = Windows.Forms.MouseButtons.Right Then
                        Dim oSettings As New SettingsReduced
                        With oSettings
                            .Text = Me.Text
                            .ToolTipText = Me.ToolTipText
                            .Location = Location
                            .Size = Size
                        End With

                        Dim oProp As New PropertyViewer(oSettings)
                        oProp.ShowDialog()
                        oProp.Dispose()

                        Me.Text = oSettings.Text
                        Me.ToolTipText = oSettings.ToolTipText
                        Location = oSettings.Location
                        Size = oSettings.Size

                    End If

                    If e.Button = Windows.Forms.MouseButtons.Left Then
                        ' Requires Ctrl alone. Ctrl with Shift or Alt falls through and starts a
                        ' move or resize instead of toggling Mark.
                        If Control.ModifierKeys = Keys.Control Then
                            If Mark Then
                                Mark = False
                            Else
                                Mark = True
                            End If

                            Exit Sub
                        End If

                        oCursorOffset = e.Location
                        ' The edge flags come from the last hover test in OnMouseMove. Pressing
                        ' near any edge starts a resize, anywhere else starts a move.
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Size
                            bResizing = True
                            bMoving = False
                        Else
                            ' Saves the hover cursor so OnMouseUp can restore it after the SizeAll
                            ' drag cursor.
                            oCursorStore = Me.Cursor
                            Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                Else
                    If e.Button = Windows.Forms.MouseButtons.Right Then
                        Me.ThreeState = True

                        ' Full mode: the dialog also edits name, anchor, check state and Code.
                        Dim oSettings As New Settings
                        With oSettings
                            .Name = Me.Name
                            .Text = Me.Text
                            .Anchor = Me.Anchor
                            .Location = Location
                            .Size = Size
                            .CheckState = Me.CheckState
                            .Code = Code
                        End With

                        Dim oProp As New PropertyViewer(oSettings)
                        oProp.ShowDialog()
                        oProp.Dispose()

                        ' Only the first rename is recorded. Renaming A to B and then to C leaves
                        ' OldName as A.
                        If Me.Name <> oSettings.Name AndAlso String.IsNullOrEmpty(OldName) Then
                            OldName = Me.Name
                        End If
                        Me.Name = oSettings.Name
                        Me.Text = oSettings.Text
                        Me.Anchor = oSettings.Anchor
                        Location = oSettings.Location
                        Size = oSettings.Size
                        Me.CheckState = oSettings.CheckState
                        Code = oSettings.Code
                    End If


                    If e.Button = Windows.Forms.MouseButtons.Left Then
                        If Control.ModifierKeys = Keys.Control Then
                            If Mark Then
                                Mark = False
                            Else
                                Mark = True
                            End If

                            Exit Sub
                        End If

                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Size
                            bResizing = True
                            bMoving = False
                        Else
                            oCursorStore = Me.Cursor
                            Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            End If
        Else
            MyBase.OnMouseDown(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            ' Edge flags are not reset here, so the next press uses whatever the latest hover test
            ' found.
            If bMoving AndAlso FitToGrid Then
                ' A finished drag snaps to the grid here when FitToGrid is set. MyBase.Location is
                ' set directly with the same rounding as the Location setter. A resize is never
                ' snapped.
                MyBase.Location = New Point(CInt(Location.X / FitToGridSize.X) * FitToGridSize.X, _
                                            CInt(Location.Y / FitToGridSize.Y) * FitToGridSize.Y)
            End If

            bMoving = False
            bResizing = False
            Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            ' A move positions the control from the pointer's screen position mapped into the
            ' parent. This keeps the grabbed point under the pointer even though the control moves
            ' beneath it. It goes through MyBase.Location, so there is no snapping until the
            ' button is released.
            If bMoving And Not bResizing Then
                BringToFront()

                Dim pntMouse As Point = Parent.PointToClient(System.Windows.Forms.Cursor.Position)
                MyBase.Location = New Point(pntMouse.X - oCursorOffset.X, pntMouse.Y - oCursorOffset.Y)
            ElseIf bResizing Then
                BringToFront()

                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' Left and top drags apply the pointer offset from the press point.
                        ' Because the control shifts by the same amount, the offset returns to
                        ' zero on the next event. Pressed at X = 2, a move to X = -8 widens by 10
                        ' and moves left by 10.
                        MyBase.Width -= (e.X - oCursorOffset.X)
                        MyBase.Left += (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        ' Right and bottom drags rebuild the size from the starting size. With
                        ' width 100, a press at X = 98 and a move to X = 120 gives 120 - 98 + 100
                        ' = 122.
                        MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    If bLeftEdge Then
                        If bTopEdge Then
                            MyBase.Width -= (e.X - oCursorOffset.X)
                            MyBase.Left += (e.X - oCursorOffset.X)
                            MyBase.Height -= (e.Y - oCursorOffset.Y)
                            MyBase.Top += (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            MyBase.Width -= (e.X - oCursorOffset.X)
                            MyBase.Left += (e.X - oCursorOffset.X)
                            MyBase.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            MyBase.Width -= (e.X - oCursorOffset.X)
                            MyBase.Left += (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                            MyBase.Height -= (e.Y - oCursorOffset.Y)
                            MyBase.Top += (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                            MyBase.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                        End If
                    Else
                        If bTopEdge Then
                            MyBase.Height -= (e.Y - oCursorOffset.Y)
                            MyBase.Top += (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            MyBase.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        End If
                    End If
                End If
            Else
                Dim pntMouse As New System.Drawing.Point(e.X, e.Y)

                ' The hit zones are uneven: 3 px at the left and top, 7 px at the right and
                ' bottom, on either side of the border. For width 100, X from 93 to 107 counts as
                ' the right edge.
                bLeftEdge = (Math.Abs(pntMouse.X) <= 3)
                bRightEdge = (Math.Abs(pntMouse.X - Width) <= 7)
                bTopEdge = (Math.Abs(pntMouse.Y) <= 3)
                bBottomEdge = (Math.Abs(pntMouse.Y - Height) <= 7)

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
                            ' Top-left and bottom-right corners use the diagonal NWSE cursor. The
                            ' other two corners use NESW.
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

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Delete, Ctrl+C and Ctrl+X work only in full edit mode. In the text-only and reduced
        ' modes, and outside edit mode, keys go to the base check box.
        If Editable And (Not TextOnlyEditable AndAlso Not ReducedEditable) Then
            If e.KeyCode = Keys.Delete Then
                ' Removing detaches the control from its parent; it is then disposed.
                Me.Parent.Controls.Remove(Me)
                e.Handled = True
                ' The control is already out of the parent and the event is marked handled before
                ' it is disposed. Nothing touches the control after this line.
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso Control.ModifierKeys = Keys.Control Then
                ' Copying and cutting are handed to CopyPasteControls, which receives this
                ' control.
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

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Editable Then
            ' While editable, focus shows LightCoral, and losing focus shows LightBlue. Neither
            ' handler reads Mark, so a focus change replaces the HighlightText shown for a marked
            ' control.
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

    ''' <summary>
    ''' Calls DwmIsCompositionEnabled in dwmapi, which reports through the ByRef argument.
    ''' </summary>
    Private Declare Sub CheckGlassStyle Lib "dwmapi" Alias "DwmIsCompositionEnabled" (ByRef Enable As Boolean)
    Private Function IsCompositionEnabled() As Boolean
        ' Where dwmapi or the entry point cannot be loaded, the call throws and composition is
        ' reported as off.
        Try
            Dim ActiveGlass As Boolean
            CheckGlassStyle(ActiveGlass)
            IsCompositionEnabled = ActiveGlass
        Catch
            IsCompositionEnabled = False
        End Try
    End Function

    Private Sub Label_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Glass text is drawn only when the Glass flag is set, the OS major version is above 5 and
        ' desktop composition is on. Otherwise the base check box paints alone.
        If Me.bGlass AndAlso Environment.OSVersion.Version.Major > 5 AndAlso IsCompositionEnabled() Then
            ' Text starts 17 px from the left. In right-to-left layout it ends 15 px short of the
            ' right side: width 120 with text 60 px wide gives 45.
            Dim intGlassIndent As Integer = 17
            If Me.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                intGlassIndent = Me.Width - CInt(e.Graphics.MeasureString(Me.Text, Me.Font).Width + 15)
            End If

            Using oWhiteBrush As New SolidBrush(Color.White), oForeBrush As New SolidBrush(Me.ForeColor)
                'border
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oWhiteBrush, New Point(intGlassIndent, 2))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oWhiteBrush, New Point(intGlassIndent - 2, 2))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oWhiteBrush, New Point(intGlassIndent, 1))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oWhiteBrush, New Point(intGlassIndent - 2, 1))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oWhiteBrush, New Point(intGlassIndent, 3))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oWhiteBrush, New Point(intGlassIndent - 2, 3))
                'the foreground color
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oForeBrush, New Point(intGlassIndent - 1, 2))
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Property bag for the full-mode dialog. The Category attributes group its values in the
    ''' viewer, and the Code string opens a multiline text editor.
    ''' </summary>
    Public Class Settings
        <System.ComponentModel.Category("Appearance")> _
        Public Property Name As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property Text As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property CheckState As System.Windows.Forms.CheckState

        <System.ComponentModel.Category("Layout")> _
        Public Property Anchor As System.Windows.Forms.AnchorStyles

        <System.ComponentModel.Category("Layout")> _
        Public Property Location As System.Drawing.Point

        <System.ComponentModel.Category("Layout")> _
        Public Property Size As System.Drawing.Size

        <System.ComponentModel.Category("Data")> _
        <System.ComponentModel.Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), _
                                      GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property Code As String
    End Class
    ''' <summary>
    ''' Property bag for text-only mode: only the caption and tooltip can be edited.
    ''' </summary>
    Public Class SettingsText
        <System.ComponentModel.Category("Appearance")> _
        Public Property Text As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property ToolTipText As String
    End Class
    ''' <summary>
    ''' Property bag for reduced mode: caption, tooltip, position and size, without name, anchor,
    ''' check state or Code.
    ''' </summary>
    Public Class SettingsReduced
        <System.ComponentModel.Category("Appearance")> _
        Public Property Text As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property ToolTipText As String

        <System.ComponentModel.Category("Layout")> _
        Public Property Location As System.Drawing.Point

        <System.ComponentModel.Category("Layout")> _
        Public Property Size As System.Drawing.Size
    End Class

End Class
