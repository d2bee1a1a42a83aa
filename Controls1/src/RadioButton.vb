' A Windows Forms radio button that doubles as a form-designer element: when Editable is on, it
' takes over mouse and keyboard input so the user can move, resize, mark, copy, cut, delete and
' edit the control through PropertyViewer dialogs instead of checking it. TextOnlyEditable and
' ReducedEditable select one of three edit levels, each with its own settings property bag that is
' filled from the control, shown, and copied back. While no gesture is active, OnMouseMove detects
' edges; OnMouseDown then starts a move or resize from that state, OnMouseMove drives it, and
' OnMouseUp ends it and snaps the position to FitToGridSize. GroupName is kept in step among
' sibling buttons under the same parent, tooltips and help live in ttToolTip and hpHelp, and an
' optional glass mode paints the text with a white halo.
Imports System.ComponentModel.Design
Imports System.Drawing.Design
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices


Partial Public Class RadioButton
    Inherits System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Stays true until the ToolTipText setter has run once, so that the first assignment can leave
    ''' an existing tooltip in place.
    ''' </summary>
    Private bFirst As Boolean = True
    ''' <summary>
    ''' Backing field for FixLanguage; in this class it is only stored and returned.
    ''' </summary>
    Private bFixLanguage As Boolean = False

    ''' <summary>
    ''' Cursor restored when a drag or resize ends or Editable changes; captured in both
    ''' constructors and again at the start of each move.
    ''' </summary>
    Private oCursorStore As Cursor
    ''' <summary>
    ''' Client-coordinate point where the left button went down; moves subtract it so the grab point
    ''' stays under the pointer, and resizes measure the pointer's travel from it.
    ''' </summary>
    Private oCursorOffset As Point
    ''' <summary>
    ''' bMoving and bResizing describe the current left-button gesture; OnMouseDown sets at most one
    ''' of them, and OnMouseUp and the Editable setter clear both.
    ''' </summary>
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' While true, only the left and right edges take part in cursor choice and resizing; top and
    ''' bottom hits are ignored.
    ''' </summary>
    Private bLeftRightOnly As Boolean = True
    ''' <summary>
    ''' Edge hits computed by OnMouseMove while no gesture is active; OnMouseDown reads them to
    ''' decide between resizing and moving.
    ''' </summary>
    Private bLeftEdge, bRightEdge, bTopEdge, bBottomEdge As Boolean
    ''' <summary>
    ''' Size when a resize began; right and bottom resizes add the pointer's travel to this value
    ''' rather than to the live size.
    ''' </summary>
    Private oActualSize As Size

    Private bEditable As Boolean = False
    ''' <summary>
    ''' Selection mark toggled by Ctrl+left-click in edit mode; in this class it only changes the
    ''' background colour.
    ''' </summary>
    Private bMark As Boolean = False
    ''' <summary>
    ''' Background colour saved when Editable turns on, and restored when editing or marking is
    ''' turned off.
    ''' </summary>
    Private oBackColor As Color


    ''' <summary>
    ''' When set, Label_Paint overdraws the text with a white halo on systems where desktop
    ''' composition is on.
    ''' </summary>
    Dim bGlass As Boolean = False

    ''' <summary>
    ''' Calls DwmIsCompositionEnabled in dwmapi, which writes its answer into the ByRef argument;
    ''' that library is absent on older Windows, which is why IsCompositionEnabled wraps the call in
    ''' Try.
    ''' </summary>
    Private Declare Sub CheckGlassStyle Lib "dwmapi" Alias "DwmIsCompositionEnabled" (ByRef Enable As Boolean)


    ''' <summary>
    ''' Parameterless constructor, used when the control is created by the designer; it starts
    ''' outside edit mode with grid snapping off.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent call.

        Me.TextOnlyEditable = False
        Me.ReducedEditable = False
        FitToGrid = False

        ' oBackColor has not been captured yet, so the setter assigns its default Color.Empty,
        ' which returns BackColor to its ambient default.
        Me.Editable = False
        oCursorStore = Me.Cursor
        ' Snap spacing of 10 pixels horizontally and 23 vertically, used by the Location setter
        ' and by OnMouseUp.
        FitToGridSize = New Point(10, 23)
        ' OldName stays empty until the first rename made through the settings dialog.
        Me.OldName = ""


    End Sub


    ''' <summary>
    ''' Runtime constructor for a button added while editing: it attaches itself to oParent, starts
    ''' in edit mode with snapping on, gives itself a name if it has none, selects itself and joins
    ''' its siblings' group.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)
        Dim id As Guid
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()


        Me.TextOnlyEditable = False
        Me.ReducedEditable = False
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)

        Me.Checked = False

        ' Snapping is turned on before anything sets Location, so later assignments through the
        ' Location property are rounded to the grid.
        Me.FitToGrid = True
        ' Turning edit mode on here saves the current BackColor into oBackColor before painting
        ' the control light blue.
        Me.Editable = True
        oCursorStore = Me.Cursor
        FitToGridSize = New Point(10, 23)
        Me.OldName = ""
        ' A fresh GUID string becomes the name, so the Controls(Me.Name) lookup below can find the
        ' control by key; a name that is already set is kept.
        If String.IsNullOrEmpty(Me.Name) Then
            id = Guid.NewGuid
            Me.Name = id.ToString()
        End If
        ' Looks the control up by name in the parent's collection and selects it, so that the
        ' keyboard commands in OnKeyDown reach it.
        Me.Parent.Controls(Me.Name).Select()
        For Each oItem As Object In Me.Parent.Controls
            Dim oControl As Controls1.RadioButton = TryCast(oItem, Controls1.RadioButton)
            If oControl IsNot Nothing Then
                ' Me is already in the collection but its GroupName is still Nothing, so it is
                ' skipped. The first other RadioButton with a non-empty GroupName supplies the
                ' name.
                If Not String.IsNullOrEmpty(oControl.GroupName) Then
                    Me.GroupName = oControl.GroupName
                    Exit For
                End If
            End If
        Next
        ' Moves the new control to the top of the z-order so existing controls do not cover it.
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Holds the name from before the first rename in the settings dialog; empty means no rename
    ''' has happened.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), Browsable(False)> Public Property OldName() As String
    ''' <summary>
    ''' With edit mode on, this restricts the right-click dialog to Text and ToolTipText and
    ''' disables the keyboard commands.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property TextOnlyEditable() As Boolean
    ''' <summary>
    ''' With edit mode on and TextOnlyEditable off, this limits editing to text, tooltip, position
    ''' and size, and also disables the keyboard commands.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property ReducedEditable() As Boolean

    ''' <summary>
    ''' The setter picks the colour from both flags: editable and marked gives HighlightText,
    ''' editable only gives LightBlue, and anything else gives the saved oBackColor.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(bValue As Boolean)
            bMark = bValue
            If bEditable And bMark Then
                Me.BackColor = System.Drawing.SystemColors.HighlightText
            ElseIf bEditable Then
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property
    ''' <summary>
    ''' When set, assignments through Location and the end of a drag are rounded to multiples of
    ''' FitToGridSize.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(ByVal value As Boolean)
            _FitToGrid = value
        End Set
    End Property
    Dim _FitToGrid As Boolean
    ''' <summary>
    ''' Grid step in pixels for X and Y; a zero component makes the rounding in Location and
    ''' OnMouseUp throw, because CInt cannot convert an infinite or NaN quotient.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property FitToGridSize() As System.Drawing.Point
        Get
            Return _FitToGridSize
        End Get
        Set(ByVal value As System.Drawing.Point)
            _FitToGridSize = value
        End Set
    End Property
    Dim _FitToGridSize As System.Drawing.Point

    ''' <summary>
    ''' Value kept with the control and shown in the Data category of the full settings dialog; this
    ''' class does not otherwise use it.
    ''' </summary>
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property Valence() As Integer
        Get
            Return _Valence
        End Get
        Set(ByVal value As Integer)
            _Valence = value
        End Set
    End Property
    Dim _Valence As Integer
    ''' <summary>
    ''' Name shared by the radio buttons of one group; the runtime constructor and the full settings
    ''' dialog copy it between siblings under the same parent.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property GroupName() As String
        Get
            Return _GroupName
        End Get
        Set(ByVal value As String)
            _GroupName = value
        End Set
    End Property
    Dim _GroupName As String

    ''' <summary>
    ''' Free text kept with the control; the full settings dialog edits it with a multiline editor.
    ''' </summary>
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal value As String)
            _Code = value
        End Set
    End Property
    Dim _Code As String

    ''' <summary>
    ''' Shadows the base Location, so snapping applies only to callers that hold this class's type;
    ''' code that holds the control as a Control sets the position unrounded.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Shadows Property Location() As System.Drawing.Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As System.Drawing.Point)
            If FitToGrid Then
                ' CInt rounds half to even, so with step 10 an X of 14 gives 10, 15 gives 20 and
                ' 25 gives 20; with step 23 a Y of 35 (1.52 steps) gives 46.
                MyBase.Location = New Point( _
                  CInt(value.X / FitToGridSize.X) * FitToGridSize.X, _
                  CInt(value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property bag for full editing: OnMouseDown copies the control's values into it, shows it in
    ''' PropertyViewer, then copies every value back.
    ''' </summary>
    Public Class Settings
        <Category("Appearance")> Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property
        Dim _Name As String
        <Category("Appearance")> Public Property GroupName() As String
            Get
                Return _GroupName
            End Get
            Set(ByVal value As String)
                _GroupName = value
            End Set
        End Property
        Dim _GroupName As String
        <Category("Appearance")> Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property
        Dim _Text As String
        <Category("Data")> Public Property Valence() As Integer
            Get
                Return _Valence
            End Get
            Set(ByVal value As Integer)
                _Valence = value
            End Set
        End Property
        Dim _Valence As Integer
        <Category("Appearance")> Public Property [Checked]() As Boolean
            Get
                Return _Checked
            End Get
            Set(ByVal value As Boolean)
                _Checked = value
            End Set
        End Property
        Dim _Checked As Boolean
        <Category("Layout")> Public Property Anchor() As AnchorStyles
            Get
                Return _Anchor
            End Get
            Set(ByVal value As AnchorStyles)
                _Anchor = value
            End Set
        End Property
        Dim _Anchor As AnchorStyles
        <Category("Layout")> Public Property Location() As Point
            Get
                Return _Location
            End Get
            Set(ByVal value As Point)
                _Location = value
            End Set
        End Property
        Dim _Location As Point
        <Category("Layout")> Public Property Size() As Size
            Get
                Return _Size
            End Get
            Set(ByVal value As Size)
                _Size = value
            End Set
        End Property
        Dim _Size As Size
        ''' <summary>
        ''' MultilineStringEditor lets the dialog edit Code across several lines.
        ''' </summary>
        <Category("Data"), Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), GetType(System.Drawing.Design.UITypeEditor))> Public Property Code() As String
            Get
                Return _Code
            End Get
            Set(ByVal value As String)
                _Code = value
            End Set
        End Property
        Dim _Code As String
    End Class

    ''' <summary>
    ''' Property bag for TextOnlyEditable mode, holding only the text and the tooltip.
    ''' </summary>
    Public Class SettingsText
        <Category("Appearance")> Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property
        Dim _Text As String
        <Category("Appearance")> Public Property ToolTipText() As String
            Get
                Return _ToolTipText
            End Get
            Set(ByVal value As String)
                _ToolTipText = value
            End Set
        End Property
        Dim _ToolTipText As String
    End Class

    ''' <summary>
    ''' Property bag for ReducedEditable mode, adding position and size to the text fields.
    ''' </summary>
    Public Class SettingsReduced
        <Category("Appearance")> Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property
        Dim _Text As String
        <Category("Appearance")> Public Property ToolTipText() As String
            Get
                Return _ToolTipText
            End Get
            Set(ByVal value As String)
                _ToolTipText = value
            End Set
        End Property
        Dim _ToolTipText As String
        <Category("Layout")> Public Property Location() As Point
            Get
                Return _Location
            End Get
            Set(ByVal value As Point)
                _Location = value
            End Set
        End Property
        Dim _Location As Point
        <Category("Layout")> Public Property Size() As Size
            Get
                Return _Size
            End Get
            Set(ByVal value As Size)
                _Size = value
            End Set
        End Property
        Dim _Size As Size
    End Class

    ''' <summary>
    ''' Draws the tooltip's standard background, border and text in that order, so the text ends up
    ''' on top.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

    ''' <summary>
    ''' The tooltip text is read from and written to the ttToolTip component rather than kept in a
    ''' field.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Overloads Property ToolTipText() As String
        Get
            Return Me.ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal value As String)
            ' On the first assignment the value is applied only if no tooltip exists yet; every
            ' later assignment replaces the tooltip. For example, with tooltip "A" present, a
            ' first set of "B" keeps "A", and a second set of "C" gives "C".
            If bFirst Then
                If String.IsNullOrEmpty(Me.ttToolTip.GetToolTip(Me)) Then
                    Me.ttToolTip.SetToolTip(Me, value)
                End If
            Else
                Me.ttToolTip.SetToolTip(Me, value)
            End If
            bFirst = False
        End Set
    End Property

    ''' <summary>
    ''' ShowHelp, HelpString, HelpNavigator and HelpKeyword are stored per control in the hpHelp
    ''' provider.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Overloads Property ShowHelp() As Boolean
        Get
            Return Me.hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal value As Boolean)
            Me.hpHelp.SetShowHelp(Me, value)
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Overloads Property HelpString() As String
        Get
            Return Me.hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal value As String)
            ' Help is shown when either the help string or the namespace is non-empty; the check
            ' reads the other value's current state, so clearing both in either order leaves
            ' ShowHelp off.
            If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(Me.HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            Me.hpHelp.SetHelpString(Me, value)
        End Set
    End Property
    ''' <summary>
    ''' HelpNamespace belongs to the whole HelpProvider rather than to this control, so setting it
    ''' affects every control served by hpHelp.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Overloads Property HelpNamespace() As String
        Get
            Return Me.hpHelp.HelpNamespace
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(Me.HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            Me.hpHelp.HelpNamespace = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Overloads Property HelpNavigator() As HelpNavigator
        Get
            Return Me.hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal value As HelpNavigator)
            Me.hpHelp.SetHelpNavigator(Me, value)
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Overloads Property HelpKeyword() As String
        Get
            Return Me.hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal value As String)
            Me.hpHelp.SetHelpKeyword(Me, value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal value As Boolean)
            bFixLanguage = value
        End Set
    End Property


    ''' <summary>
    ''' Label_Paint reads bGlass; setting it does not trigger a repaint by itself.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property Glass() As Boolean
        Get
            Return bGlass
        End Get
        Set(ByVal value As Boolean)
            bGlass = value
        End Set
    End Property

    ''' <summary>
    ''' Turning edit mode on saves the background and shows light blue; turning it off restores a
    ''' colour. In both cases any move or resize in progress is dropped and the stored cursor is put
    ''' back.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Property Editable() As Boolean

        Get
            Return bEditable
        End Get
        Set(ByVal bValue As Boolean)
            Dim bWasEditable As Boolean = bEditable
            bEditable = bValue
            If bEditable Then
                ' The colour is saved only on a false-to-true change; otherwise setting True twice
                ' would save LightBlue and lose the real colour.
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = Color.LightBlue
            Else
                Try
                    ' When the parent's ToString starts with that type name, the control falls
                    ' back to the default control colour instead of the saved one.
                    If Me.Parent IsNot Nothing AndAlso Me.Parent.ToString().StartsWith("Controls1.Panel") Then
                        Me.BackColor = Control.DefaultBackColor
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
    End Property


    ''' <summary>
    ''' In edit mode the base handler is not called, so clicks never check the button; outside edit
    ''' mode the normal behaviour applies.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            ' Text-only mode reacts to the right button only; left clicks neither move nor mark
            ' the control.
            If Me.TextOnlyEditable Then
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    Dim oSettingsText As New RadioButton.SettingsText()
                    oSettingsText.Text = Me.Text
                    oSettingsText.ToolTipText = Me.ToolTipText
                    Dim PropertyViewer1 As New PropertyViewer(oSettingsText)
                    ' ShowDialog blocks until the dialog closes; the values are then copied back
                    ' without looking at the dialog result.
                    PropertyViewer1.ShowDialog()
                    PropertyViewer1.Dispose()
                    Me.Text = oSettingsText.Text
                    Me.ToolTipText = oSettingsText.ToolTipText
                End If
            ElseIf Me.ReducedEditable Then
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    Dim oSettingsText As New RadioButton.SettingsReduced()
                    oSettingsText.Text = Me.Text
                    oSettingsText.ToolTipText = Me.ToolTipText
                    oSettingsText.Location = Me.Location
                    oSettingsText.Size = Me.Size
                    Dim PropertyViewer1 As New PropertyViewer(oSettingsText)
                    PropertyViewer1.ShowDialog()
                    PropertyViewer1.Dispose()
                    Me.Text = oSettingsText.Text
                    Me.ToolTipText = oSettingsText.ToolTipText
                    ' This goes through the shadowed Location setter, so the position is snapped
                    ' when FitToGrid is on.
                    Me.Location = oSettingsText.Location
                    Me.Size = oSettingsText.Size
                End If
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    ' ModifierKeys is compared for equality, so only Ctrl on its own toggles the
                    ' mark; Ctrl+Shift falls through to move or resize.
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        ' The last hover in OnMouseMove set the edge flags; pressing on an edge
                        ' starts a resize from the current size, and pressing anywhere else starts
                        ' a move with the move cursor.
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
                ' Full mode: the right button opens every setting, including name, group and Code.
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New RadioButton.Settings()
                    oSettings.Name = Me.Name
                    oSettings.GroupName = Me.GroupName
                    oSettings.Text = Me.Text
                    oSettings.Anchor = Me.Anchor
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    oSettings.Checked = Me.Checked
                    oSettings.Valence = Me.Valence
                    oSettings.Code = Me.Code
                    Dim PropertyViewer1 As New PropertyViewer(oSettings)
                    PropertyViewer1.ShowDialog()
                    PropertyViewer1.Dispose()
                    ' OldName is set only on the first rename, so after renaming A to B and then B
                    ' to C it still holds A.
                    If Me.Name <> oSettings.Name Then
                        If String.IsNullOrEmpty(Me.OldName) Then
                            Me.OldName = Me.Name
                        End If
                    End If
                    ' Location is copied back after Name and goes through the snapping setter, as
                    ' in reduced mode.
                    Me.Name = oSettings.Name
                    Me.GroupName = oSettings.GroupName
                    Me.Text = oSettings.Text
                    Me.Anchor = oSettings.Anchor
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                    Me.Checked = oSettings.Checked
                    Me.Valence = oSettings.Valence
                    Me.Code = oSettings.Code
                    ' Me is in Parent.Controls too. Only a non-empty GroupName qualifies, so Me
                    ' is skipped.
                    If String.IsNullOrEmpty(Me.GroupName) Then
                        For Each oItem As Object In Me.Parent.Controls
                            Dim oControl As Controls1.RadioButton = TryCast(oItem, Controls1.RadioButton)
                            If oControl IsNot Nothing Then
                                If Not String.IsNullOrEmpty(oControl.GroupName) Then
                                    Me.GroupName = oControl.GroupName
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                    ' Every Controls1.RadioButton under the same parent, this one included,
                    ' receives this GroupName, so changing it in the dialog renames the group for
                    ' all siblings; if no sibling had one, all end up with the same empty value.
                    For Each oItem As Object In Me.Parent.Controls
                        Dim oControl As Controls1.RadioButton = TryCast(oItem, Controls1.RadioButton)
                        If oControl IsNot Nothing Then
                            oControl.GroupName = Me.GroupName
                        End If
                    Next
                End If
                ' Left-button handling is the same as in reduced mode above.
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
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
            MyBase.OnMouseDown(e)
        End If
    End Sub


    ''' <summary>
    ''' Ends a gesture in edit mode; only a move is snapped, while a resize keeps its exact size.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            If bMoving AndAlso FitToGrid Then
                ' The drop position is rounded to FitToGridSize using the same arithmetic as the
                ' Location setter, when FitToGrid is set.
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

    ''' <summary>
    ''' In edit mode this drives an active move or resize; with no gesture active it finds which
    ''' edges the pointer is near and sets the matching cursor.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(e As System.Windows.Forms.MouseEventArgs)
        If Me.Editable Then
            If bMoving And Not bResizing Then
                Me.BringToFront()
                ' The pointer is read from the screen and converted to parent coordinates, because
                ' e is relative to the control that is itself moving. Subtracting oCursorOffset
                ' keeps the grab point under the pointer, and MyBase.Location avoids snapping
                ' during the drag.
                Dim oPos As Point = Me.Parent.PointToClient(Control.MousePosition)
                MyBase.Location = New System.Drawing.Point(oPos.X - oCursorOffset.X, oPos.Y - oCursorOffset.Y)
            ElseIf bResizing Then
                Me.BringToFront()
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' Left edge: the width shrinks by the pointer's travel and Left moves by
                        ' the same amount, so the right edge stays put. Since the control moves,
                        ' the next e.X is measured from the new left and the travel drops back
                        ' near zero. Example: grabbed at x 2, pointer at -8 gives travel -10, so
                        ' width grows by 10 and Left drops by 10.
                        Me.Width = Me.Width - (e.X - oCursorOffset.X)
                        Me.Left = Me.Left + (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        ' Right edge: the width is the starting width plus the travel; width 100
                        ' grabbed at x 98 with the pointer at 120 gives 122.
                        Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    If bLeftEdge Then
                        If bTopEdge Then
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            ' Top edges use the same incremental rule as the left edge, and bottom
                            ' edges use the absolute rule of the right edge.
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                        End If
                    Else
                        If bTopEdge Then
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        End If
                    End If
                End If
            Else
                Dim oPos As New Point(e.X, e.Y)
                ' Hover bands reach 3 pixels from the left or top and 7 from the right or bottom;
                ' with width 100, X from 0 to 3 marks left and 93 to 107 marks right. On a control
                ' 10 pixels wide or less both can be true, and the left edge is checked first.
                bLeftEdge = Math.Abs(oPos.X) <= 3
                bRightEdge = Math.Abs(oPos.X - Me.Width) <= 7
                bTopEdge = Math.Abs(oPos.Y) <= 3
                bBottomEdge = Math.Abs(oPos.Y - Me.Height) <= 7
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
                            ' Diagonal cursors: top-left and bottom-right use NWSE, top-right and
                            ' bottom-left use NESW.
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

    ''' <summary>
    ''' Keyboard commands work only in full edit mode, and ModifierKeys equality means copy and cut
    ''' fire only with Ctrl on its own.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(e As System.Windows.Forms.KeyEventArgs)
        If Me.Editable And Not Me.TextOnlyEditable And Not Me.ReducedEditable Then
            ' Delete removes the control from its parent, marks the key handled and disposes the
            ' control; nothing touches the control after Dispose.
            If e.KeyCode = System.Windows.Forms.Keys.Delete Then
                'deletes the control 
                Me.Parent.Controls.Remove(Me)
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = System.Windows.Forms.Keys.C AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                'copies the control to the clipboard
                CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = System.Windows.Forms.Keys.X AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                'moves the control to the clipboard by beginning to copy the control to the clipboard and 
                'then deleting the control from the listcontrol
                CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    ''' <summary>
    ''' While editing, a focused control shows light coral in place of the blue or mark colour.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(e As EventArgs)
        If Me.Editable Then
            Me.Select()
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub

    ''' <summary>
    ''' In edit mode, losing focus always resets the colour to light blue, so a mark colour set
    ''' earlier is not shown again.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(e As EventArgs)
        If Me.Editable Then
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>
    ''' The function's own return variable is passed ByRef, so the API writes its answer straight
    ''' into it; if dwmapi or its entry point cannot be loaded, the exception makes the result
    ''' False.
    ''' </summary>
    Private Function IsCompositionEnabled() As Boolean
        Try
            CheckGlassStyle(IsCompositionEnabled)
        Catch
            Return False
        End Try
    End Function
    Private Sub Label_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Glass drawing needs Glass set, an OS major version above 5 and composition on; OrElse
        ' skips the composition call when the major version is 5 or lower.
        If bGlass AndAlso Not (Environment.OSVersion.Version.Major <= 5 OrElse Not IsCompositionEnabled()) Then
            ' Using disposes both brushes once the drawing is done.
            Using oHalo As New Drawing.SolidBrush(Color.White), oFore As New Drawing.SolidBrush(Me.ForeColor)
                ' Every ampersand is removed, because DrawString does not treat it as a mnemonic
                ' marker; a doubled ampersand disappears as well.
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oHalo, New Point(17, 2))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oHalo, New Point(15, 2))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oHalo, New Point(17, 1))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oHalo, New Point(15, 1))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oHalo, New Point(17, 3))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oHalo, New Point(15, 3))
                ' The six white copies, offset one pixel left and right at three heights, form a
                ' halo; the foreground copy at (16, 2) is drawn last so it sits in the middle on
                ' top.
                e.Graphics.DrawString(Me.Text.Replace("&", ""), Me.Font, oFore, New Point(16, 2))
            End Using
        End If
    End Sub


End Class
