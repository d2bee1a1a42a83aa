' Turns a combo box into two things at once: a normal list control, and a layout element that can
' be moved and resized at run time. In normal use it can draw each item with its own font and
' colour. It can also force typed text to match a list entry, which happens in OnKeyUp and
' OnLostFocus and is armed by the key recorded in OnKeyDown. While Editable is set, mouse handling
' replaces the base behaviour. Hovering sets edge flags, pressing starts a move or a resize,
' moving applies it, and releasing snaps to the grid and clears the state. A right click copies
' properties into one of the nested settings classes, shows them in a modal dialog and copies them
' back. oBackColor keeps the normal colour while edit colours are shown, and ReadOnly hides the
' box behind a DataField placed at the same spot.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Design

''' <summary>
''' The ToolboxBitmap attribute gives the designer toolbox the embedded image "ComboBox.png", looked
''' up next to this type.
''' </summary>
<ToolboxBitmapAttribute(GetType(ComboBox), "ComboBox.png")> Public Class ComboBox
    ''' <summary>
    ''' Only stored and returned by LanguageBox; nothing else in this class reads it.
    ''' </summary>
    Private bLanguageBox As Boolean = False
    ''' <summary>
    ''' Guards the first ToolTipText assignment so that it does not overwrite a tip that is already
    ''' present.
    ''' </summary>
    Private bFirst As Boolean = True
    Private bFixLanguage As Boolean = False
    Private bReadOnly As Boolean = False
    Private oDataField As New DataField
    ''' <summary>
    ''' Last key pressed other than Enter or Tab; while it is set, OnKeyUp and OnLostFocus run the
    ''' restrict-to-list trimming, and both clear it again.
    ''' </summary>
    Private oLastKeyDown As System.Windows.Forms.KeyEventArgs
    ''' <summary>
    ''' Cursor saved when a drag starts, so that OnMouseUp, OnLostFocus paths and the Editable
    ''' setter can put it back.
    ''' </summary>
    Private oCursorStore As System.Windows.Forms.Cursor
    ''' <summary>
    ''' Mouse position inside the control, in control coordinates, captured at mouse down; drags and
    ''' resizes measure from it.
    ''' </summary>
    Private oCursorOffset As Drawing.Point
    ''' <summary>
    ''' Set by a left click away from the edges; OnMouseMove then drags the box until OnMouseUp
    ''' clears it.
    ''' </summary>
    Private bMoving As Boolean = False
    ''' <summary>
    ''' Set by a left click on an edge flagged during hover; OnMouseMove then resizes instead of
    ''' moving.
    ''' </summary>
    Private bResizing As Boolean = False
    ''' <summary>
    ''' Starts True, which limits resizing to the left and right edges and the hover cursor to
    ''' SizeWE.
    ''' </summary>
    Private bLeftRightOnly As Boolean = True
    ''' <summary>
    ''' The four edge flags are recomputed on every hover move in OnMouseMove and read by
    ''' OnMouseDown to choose between resizing and moving.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' Size at the start of a resize; right and bottom resizes add the mouse travel to this fixed
    ''' baseline rather than to the changing size.
    ''' </summary>
    Private oActualSize As Drawing.Size
    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    ''' <summary>
    ''' Normal background colour, kept apart from the LightBlue, Blue and LightCoral shown in edit
    ''' mode so that leaving edit mode can restore it.
    ''' </summary>
    Private oBackColor As Drawing.Color = Drawing.SystemColors.Window

    ''' <summary>
    ''' When True, OnDrawItem paints every item itself, using Me.BackColor for unselected rows.
    ''' </summary>
    Private bDropDownListAlternativeDrawMode As Boolean = False
    ''' <summary>
    ''' ItemsFont, ItemsColor and Valences are matched to Items by index: entry i belongs to
    ''' Items(i), and an index past the end falls back to the control's own font or colour.
    ''' </summary>
    Private lstItemsFont As New List(Of Drawing.Font)
    Private lstItemsColor As New List(Of Drawing.Color)
    Private lstValences As New List(Of Integer)

    ''' <summary>
    ''' Default constructor used by the designer: the box starts outside edit mode, without grid
    ''' snapping, and with empty per-item lists.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        InitializeComponent()

        ' Assigned before Editable so that the edit mode flags are settled before any colour
        ' change runs.
        ReducedEditable = False
        oDataField.Visible = False
        oDataField.ReadOnlyField = True

        FitToGrid = False
        Editable = False
        Valences = New List(Of Integer)
        ItemsColor = New List(Of Drawing.Color)
        ItemsFont = New List(Of Drawing.Font)
        ' Grid step of 10 pixels horizontally and 23 vertically, used by Location and OnMouseUp
        ' when FitToGrid is on.
        FitToGridSize = New Drawing.Point(10, 23)

        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so the autocomplete refresh
        ' in OnLostFocus runs only in 32-bit processes.
        If IntPtr.Size = 4 Then
            'Seit Komponente ist, habe alle AutoCompleteMode deaktiviert, weil eine Exeption ausgelöst wird (ist gemeldeter Bug).
            NoTextSearchPatch = False ' Add NoTextSearchPatch patch
        Else
            NoTextSearchPatch = True ' stays on automatically on x64 to work arround Exception. Not extensively tested.
        End If
        ' An empty OldName lets the first rename in the settings dialog record the previous name.
        OldName = ""
    End Sub
    ''' <summary>
    ''' Run-time constructor: it adds the new box to oParent, starts it in edit mode with grid
    ''' snapping on, then selects it and brings it to the front. oParent must not be Nothing,
    ''' because its Controls collection is used right away.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)
        MyBase.new()
        InitializeComponent()

        If IntPtr.Size = 4 Then
            'Seit Komponente ist, habe alle AutoCompleteMode deaktiviert, weil eine Exeption ausgelöst wird (ist gemeldeter Bug).
            NoTextSearchPatch = False ' Add NoTextSearchPatch patch
        Else
            NoTextSearchPatch = True ' stays on automatically on x64 to work arround Exception. Not extensively tested.
        End If

        ReducedEditable = False

        oDataField.Visible = False
        oDataField.ReadOnlyField = True

        ' Setting Parent and then adding to Parent.Controls both attach the control; the add runs
        ' on the collection the control already belongs to.
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)

        ' FitToGrid is set after the parent is attached, so only later Location assignments are
        ' snapped.
        FitToGrid = True
        ' Turning Editable on here stores the current colour in oBackColor and paints the box
        ' LightBlue.
        Editable = True
        Valences = New List(Of Integer)
        ItemsColor = New List(Of Drawing.Color)
        ItemsFont = New List(Of Drawing.Font)
        FitToGridSize = New Drawing.Point(10, 23)
        OldName = ""

        ' The selection below looks the box up by Name in its parent, so it must have one.
        ' A GUID string keeps it apart from its siblings.
        If String.IsNullOrEmpty(Me.Name) Then
            Me.Name = System.Guid.NewGuid.ToString
        End If
        Me.Parent.Controls(Me.Name).Select()
        ' Puts the new box above its siblings so that it can be clicked and dragged at once.
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' While the box is in edit mode, assigned colours are shown but not stored in oBackColor. That
    ''' is why Editable = False can bring back the colour the box had before.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property BackColor() As Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal oValue As Drawing.Color)
            MyBase.BackColor = oValue
            If Not bEditable Then
                oBackColor = oValue
            End If
        End Set
    End Property
    ''' <summary>
    ''' Holds the name the box had before its first rename through the settings dialog; later
    ''' renames leave it unchanged.
    ''' </summary>
    Private _OldName As String
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property OldName() As String
        Get
            Return _OldName
        End Get
        Set(ByVal Value As String)
            _OldName = Value
        End Set
    End Property
    ''' <summary>
    ''' One of four conditions, with DropDown style, an AutoCompleteMode other than None and
    ''' ListItems as the source, that must all hold before typed text is trimmed to list entries.
    ''' </summary>
    Private _AutoCompleteInList As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AutoCompleteInList() As Boolean
        Get
            Return _AutoCompleteInList
        End Get
        Set(ByVal Value As Boolean)
            _AutoCompleteInList = Value
        End Set
    End Property
    ''' <summary>
    ''' When False, OnLostFocus switches AutoCompleteMode to None and back after trimming; the
    ''' constructors set it from the process bitness.
    ''' </summary>
    Private _NoTextSearchPatch As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property NoTextSearchPatch() As Boolean
        Get
            Return _NoTextSearchPatch
        End Get
        Set(ByVal Value As Boolean)
            _NoTextSearchPatch = Value
        End Set
    End Property
    ''' <summary>
    ''' Hidden from designer serialization and edited as strings in the Settings dialog. Assigning
    ''' Nothing installs an empty list, so the getter does not hand back Nothing; any other list is
    ''' used as given, not copied.
    ''' </summary>
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Valences() As List(Of Integer)
        Get
            Return lstValences
        End Get
        Set(ByVal lstValue As List(Of Integer))
            If lstValue Is Nothing Then
                lstValences = New List(Of Integer)
            Else
                lstValences = lstValue
            End If
        End Set
    End Property
    ''' <summary>
    ''' Foreground colour per item index, read by OnDrawItem. A non-empty list also switches the
    ''' standard draw mode to custom painting.
    ''' </summary>
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ItemsColor() As List(Of Drawing.Color)
        Get
            Return lstItemsColor
        End Get
        Set(ByVal lstValue As List(Of Drawing.Color))
            If lstValue Is Nothing Then
                lstItemsColor = New List(Of Drawing.Color)
            Else
                lstItemsColor = lstValue
            End If
        End Set
    End Property
    ''' <summary>
    ''' Font per item index, read by OnDrawItem. As with ItemsColor, a non-empty list is enough to
    ''' make OnDrawItem paint the items itself.
    ''' </summary>
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ItemsFont() As List(Of Drawing.Font)
        Get
            Return lstItemsFont
        End Get
        Set(ByVal lstValue As List(Of Drawing.Font))
            If lstValue Is Nothing Then
                lstItemsFont = New List(Of Drawing.Font)
            Else
                lstItemsFont = lstValue
            End If
        End Set
    End Property

    ''' <summary>
    ''' The first assignment is applied only when no tip is set yet; later ones always apply.
    ''' Example: with an existing tip "A", setting "B" first leaves "A", and setting "C" afterwards
    ''' shows "C".
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipText() As String
        Get
            Return ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal value As String)
            If Not bFirst OrElse String.IsNullOrEmpty(ttToolTip.GetToolTip(Me)) Then
                ttToolTip.SetToolTip(Me, value)
            End If
            bFirst = False
        End Set
    End Property
    '
    ' HELP
    '

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal Value As Boolean)
            hpHelp.SetShowHelp(Me, Value)
        End Set
    End Property
    ''' <summary>
    ''' ShowHelp follows the help settings: it is turned on when the new HelpString or the current
    ''' HelpNamespace is non-empty, and off when both are empty.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, Value)
        End Set
    End Property
    ''' <summary>
    ''' Mirrors HelpString: the new namespace and the current HelpString together decide ShowHelp
    ''' before the namespace is stored on hpHelp.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace() As String
        Get
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.HelpNamespace = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNavigator() As System.Windows.Forms.HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal Value As System.Windows.Forms.HelpNavigator)
            hpHelp.SetHelpNavigator(Me, Value)
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal Value As String)
            hpHelp.SetHelpKeyword(Me, Value)
        End Set
    End Property
    '
    ' FixLanguage f#r externer text oder nicht
    '

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal Value As Boolean)
            bFixLanguage = Value
        End Set
    End Property
    '
    ' LanguageBox f#r externer text oder nicht
    '

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property LanguageBox() As Boolean
        Get
            Return bLanguageBox
        End Get
        Set(ByVal Value As Boolean)
            bLanguageBox = Value
        End Set
    End Property
    '
    ' ReadOnly als DataField-object anzeigen
    '


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property [ReadOnly]() As Boolean
        Get
            Return bReadOnly
        End Get
        Set(ByVal Value As Boolean)
            bReadOnly = Value
            If bReadOnly Then
                Visible = False
                oDataField.Text = Text
                oDataField.ForeColor = ForeColor
                oDataField.BackColor = BackColor
                oDataField.Location = Location
                oDataField.Size = Me.Size
                oDataField.Visible = True
                If oDataField.Parent Is Nothing Then
                    Me.Parent.Controls.Add(oDataField)
                End If
            Else
                Me.Visible = True
                oDataField.Text = ""
                oDataField.Visible = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only stored here and carried through the Settings dialog; the spelling is used in both
    ''' places.
    ''' </summary>
    Private _PrimayKeyList As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property PrimayKeyList() As Boolean
        Get
            Return _PrimayKeyList
        End Get
        Set(ByVal Value As Boolean)
            _PrimayKeyList = Value
        End Set
    End Property
    Private _PrimayKeyListEmptyEntry As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property PrimayKeyListEmptyEntry() As Boolean
        Get
            Return _PrimayKeyListEmptyEntry
        End Get
        Set(ByVal Value As Boolean)
            _PrimayKeyListEmptyEntry = Value
        End Set
    End Property
    Public Sub SetReadOnlyText()
        oDataField.Text = Text
    End Sub
    ''' <summary>
    ''' Same as above, but shows the given text instead of the box's own.
    ''' </summary>
    Public Sub SetReadOnlyText(ByVal sText As String)
        oDataField.Text = sText
    End Sub

    '
    ' EDITABLE
    '
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True twice must not overwrite oBackColor with LightBlue. Example: White,
            ' then True gives oBackColor White; a second True finds bWasEditable set and keeps
            ' White.
            Dim bWasEditable As Boolean = bEditable
            bEditable = Value
            If bEditable Then
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = Drawing.Color.LightBlue
            Else
                ' Both branches and the catch restore oBackColor, so leaving edit mode ends with
                ' the saved normal colour in every case.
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
            ' Cancels any move or resize in progress and puts back the cursor saved at drag start.
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        End Set
    End Property
    ''' <summary>
    ''' Restricted edit mode: a right click edits only the tool tip. Keyboard delete, copy and cut
    ''' are off, and a left click does not move the box.
    ''' </summary>
    Private _TextOnlyEditable As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property TextOnlyEditable() As Boolean
        Get
            Return _TextOnlyEditable
        End Get
        Set(ByVal Value As Boolean)
            _TextOnlyEditable = Value
        End Set
    End Property

    ''' <summary>
    ''' Middle edit mode: a right click edits the tool tip, location and size, and left clicks move,
    ''' resize and mark the box. The Delete key and Ctrl+C/Ctrl+X are not acted on.
    ''' </summary>
    Private _ReducedEditable As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable() As Boolean
        Get
            Return _ReducedEditable
        End Get
        Set(ByVal Value As Boolean)
            _ReducedEditable = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting True switches DrawMode to OwnerDrawVariable so that OnDrawItem is called; setting
    ''' False leaves DrawMode as it is.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property DropDownListAlternativeDrawMode() As Boolean
        Get
            Return bDropDownListAlternativeDrawMode
        End Get
        Set(ByVal bValue As Boolean)
            bDropDownListAlternativeDrawMode = bValue
            If bDropDownListAlternativeDrawMode Then
                DrawMode = DrawMode.OwnerDrawVariable
            End If
        End Set
    End Property

    '
    ' MARK FOR MULTISELECT
    '
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal Value As Boolean)
            bMark = Value
            ' In edit mode a marked box is Blue and an unmarked one LightBlue. Outside edit mode
            ' the normal colour is restored.
            If bEditable And bMark Then
                Me.BackColor = Drawing.Color.Blue
            ElseIf bEditable Then
                Me.BackColor = Drawing.Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property
    ''' <summary>
    ''' When on, Location assignments and the end of a drag round the position to the FitToGridSize
    ''' steps.
    ''' </summary>
    Private _FitToGrid As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(ByVal Value As Boolean)
            _FitToGrid = Value
        End Set
    End Property
    ''' <summary>
    ''' X is the horizontal step and Y the vertical one. Both must be non-zero, because Location and
    ''' OnMouseUp divide by them.
    ''' </summary>
    Private _FitToGridSize As Drawing.Point
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize() As Drawing.Point
        Get
            Return _FitToGridSize
        End Get
        Set(ByVal Value As Drawing.Point)
            _FitToGridSize = Value
        End Set
    End Property
    'Overloaded Location Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Location() As Drawing.Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal Value As Drawing.Point)
            If Me.FitToGrid Then
                MyBase.Location = New Drawing.Point(Me.FitToGridSize.X * (CInt(Value.X / Me.FitToGridSize.X)), Me.FitToGridSize.Y * (CInt(Value.Y / Me.FitToGridSize.Y)))
            Else
                MyBase.Location = Value
            End If
        End Set
    End Property

    '
    ' DATABIND
    '
    Private _PrimaryKey As Boolean
    ''' <summary>
    ''' The data settings below are only stored here and passed through the Settings dialog on a
    ''' right click in full edit mode.
    ''' </summary>
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property PrimaryKey() As Boolean
        Get
            Return _PrimaryKey
        End Get
        Set(ByVal Value As Boolean)
            _PrimaryKey = Value
        End Set
    End Property

    Private _PrimaryKeyIndex As Integer
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property PrimaryKeyIndex() As Integer
        Get
            Return _PrimaryKeyIndex
        End Get
        Set(ByVal Value As Integer)
            _PrimaryKeyIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Edited in the dialog through a multi-line text editor; this class does not run it.
    ''' </summary>
    Private _SqlStatement As String
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property SqlStatement() As String
        Get
            Return _SqlStatement
        End Get
        Set(ByVal Value As String)
            _SqlStatement = Value
        End Set
    End Property

    Private _Code As String
    <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal Value As String)
            _Code = Value
        End Set
    End Property

    ''' <summary>
    ''' A ToolTip raises Draw only when owner drawing is turned on for it; this handler paints the
    ''' standard background, border and text.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        ' The tool tip background is drawn
        e.DrawBackground()

        ' The tool tip border is drawn
        e.DrawBorder()

        ' The tool tip text is drawn
        e.DrawText()
    End Sub

    'Verändern der Combobox
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Full edit mode only: Delete removes the box, and Ctrl+C and Ctrl+X hand it to
        ' CopyPasteControls. Other keys go to the base class.
        If Me.Editable And Not Me.TextOnlyEditable And Not Me.ReducedEditable Then
            ' The box is taken out of its parent before it is disposed. It must have a parent, and
            ' nothing may use it after this call.
            If e.KeyCode = Keys.Delete Then
                Me.Parent.Controls.Remove(Me)
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso Control.ModifierKeys = Keys.Control Then
                CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X AndAlso Control.ModifierKeys = Keys.Control Then
                CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            Else
                MyBase.OnKeyDown(e)
            End If
        Else
            ' Key codes 13 (Enter) and 9 (Tab) are not recorded; any other key arms the trimming
            ' in OnKeyUp and OnLostFocus.
            If e.KeyValue <> 13 AndAlso e.KeyValue <> 9 Then
                oLastKeyDown = e
            End If
            MyBase.OnKeyDown(e)
        End If
    End Sub
    Protected Overrides Sub OnKeyUp(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The base KeyUp is raised only when a key-down was recorded, so key-ups with nothing
        ' recorded do not reach KeyUp handlers.
        If Not oLastKeyDown Is Nothing Then 'Damit die Verarbeitung nur nach OnKeyDown passiert. Verhinded das die Verarbeitung bei setzen der Combobox automatisch passiert.
            'bei AutoCompleteInList eigene Verabeitung um nur Listinhalte zu akzeptieren
            If Me.AutoCompleteInList AndAlso Me.DropDownStyle = ComboBoxStyle.DropDown AndAlso Me.AutoCompleteMode <> AutoCompleteMode.None AndAlso Me.AutoCompleteSource = AutoCompleteSource.ListItems Then
                Select Case e.KeyValue
                    ' Enter or Tab cuts characters from the end until the text is the start of
                    ' some item, using FindString's case-insensitive prefix search. It then
                    ' selects that item. Example: items "Berlin" and "Bern", text "Berx" becomes
                    ' "Ber", which matches index 0, so the box shows "Berlin" fully selected. If
                    ' nothing matches, the text ends up empty.
                    Case 9, 13 'Enter bzw. Return
                        While Me.Text.Length > 0 AndAlso Me.FindString(Me.Text) < 0
                            Me.Text = Me.Text.Substring(0, Me.Text.Length - 1)
                        End While
                        If Me.Text.Length > 0 Then
                            Dim iSelectedIndex As Integer = Me.FindString(Me.Text)
                            Me.SelectedIndex = iSelectedIndex
                            Me.Text = Me.Items(iSelectedIndex).ToString
                            Me.SelectionStart = 0
                            Me.SelectionLength = Me.Text.Length
                            ' Disarming here keeps OnLostFocus from repeating the work; it happens
                            ' only when some text survived the trimming.
                            oLastKeyDown = Nothing
                        End If
                    ' Page and arrow keys leave the text alone so the user can step through the
                    ' list.
                    Case 33 To 34, 37 To 40 'Page up/down, Left, Up, Right, Down.
                    ' Any other key trims as the user types and keeps the caret at the end after
                    ' each cut. Example: with no item starting "Bx", typing x after "B" leaves
                    ' "B".
                    Case Else
                        While Me.Text.Length > 0 AndAlso Me.FindString(Me.Text) < 0
                            Me.Text = Me.Text.Substring(0, Me.Text.Length - 1)
                            Me.Select(Me.Text.Length, 0)
                        End While
                End Select
            End If
            MyBase.OnKeyUp(e)
        End If
    End Sub

    'hier wird die Combobox: .DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable gebraucht, ansonsten
    'Signalisationblauesumrahmen von der verschiebbarenCombobox verschwindet;
    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' Alternative mode paints every item. Otherwise the box paints items itself only when
        ' per-item colours or fonts exist, and leaves drawing to the base class when both lists
        ' are empty.
        If bDropDownListAlternativeDrawMode Then
            Try
                Dim sText As String = Nothing
                With e.Graphics
                    Dim borderRect As Drawing.Rectangle = e.Bounds
                    Dim fontItem As Drawing.Font = Me.Font
                    Dim brushForegroundColor As Drawing.Brush = Nothing
                    ' Fonts larger than size 10 are drawn with anti-aliasing and high-quality
                    ' smoothing.
                    If fontItem.Size > 10 Then
                        .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        .TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                    End If
                    ' The highlight is drawn one pixel inside the item bounds, while the
                    ' unselected fill covers the full bounds.
                    borderRect.Inflate(-1, -1)

                    ' A selected row in the open list gets the system highlight; the edit portion
                    ' of the box (ComboBoxEdit) is painted like an unselected row.
                    Dim isSelected As Boolean = (e.State And DrawItemState.Selected) <> 0
                    Dim bIsComboBoxEditMode As Boolean = (e.State And DrawItemState.ComboBoxEdit) <> 0
                    If isSelected And Not bIsComboBoxEditMode Then
                        Using brushSelected As New Drawing.SolidBrush(Drawing.SystemColors.Highlight)
                            .FillRectangle(brushSelected, borderRect)
                        End Using
                    Else
                        ' Me.BackColor is used here, so in edit mode the rows show the current
                        ' edit colour.
                        Using brushBackColor As New Drawing.SolidBrush(Me.BackColor)
                            .FillRectangle(brushBackColor, e.Bounds)
                        End Using
                    End If
                    borderRect = Nothing

                    Try ' normaly works, but sometimes paket move from clipboard throws exception 'Exception: "DrawString" System.ArgumentOutOfRangeException. Index was out of range. Must be non-negative and less than the size of the collection. Parameter name: index'
                        ' e.Index is -1 when there is no item to draw, for example an empty edit
                        ' portion. The text then stays Nothing and only the background is painted.
                        If e.Index > -1 AndAlso Me.Items.Count > e.Index Then
                            sText = Me.Items(e.Index).ToString
                        Else
                            sText = Nothing
                        End If
                    Catch
                        sText = Nothing
                    End Try
                    'hier wird die Combobox: .Font und .ForeColor ver#ndert
                    Try
                        ' Font and colour come from the per-item lists at the same index. Missing
                        ' entries fall back to the control's Font and ForeColor.
                        If e.Index > -1 AndAlso ItemsFont.Count > e.Index Then fontItem = ItemsFont(e.Index)
                    Catch
                    End Try
                    Try
                        If e.Index > -1 AndAlso ItemsColor.Count > e.Index Then
                            brushForegroundColor = New Drawing.SolidBrush(ItemsColor(e.Index))
                        Else
                            brushForegroundColor = New Drawing.SolidBrush(Me.ForeColor)
                        End If
                    Catch
                        brushForegroundColor = New Drawing.SolidBrush(Me.ForeColor)
                    End Try
                    ' Text starts 5 pixels from the left and 1 pixel below the top of the item
                    ' bounds.
                    Dim intY As Integer = e.Bounds.Top + 1
                    Dim intX As Integer = 5
                    Try
                        .DrawString(sText, fontItem, brushForegroundColor, intX, intY)
                    Finally
                        brushForegroundColor.Dispose()
                    End Try
                End With
            Catch
            End Try
        Else
            ' Standard mode: custom painting is used only when ItemsColor or ItemsFont has
            ' entries.
            If ItemsColor.Count > 0 OrElse ItemsFont.Count > 0 Then
                Try
                    Dim sText As String = Nothing
                    With e.Graphics
                        Dim borderRect As Drawing.Rectangle = e.Bounds
                        Dim fontItem As Drawing.Font = Me.Font
                        Dim brushForegroundColor As Drawing.Brush = Nothing
                        If fontItem.Size > 10 Then
                            .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                            .TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                        End If
                        borderRect.Inflate(-1, -1)

                        Dim isSelected As Boolean = (e.State And DrawItemState.Selected) <> 0
                        Dim bIsComboBoxEditMode As Boolean = (e.State And DrawItemState.ComboBoxEdit) <> 0
                        If isSelected And Not bIsComboBoxEditMode Then
                            Using brushSelected As New Drawing.SolidBrush(Drawing.SystemColors.Highlight)
                                .FillRectangle(brushSelected, borderRect)
                            End Using
                        Else
                            ' Unlike the alternative mode, unselected rows use the saved normal
                            ' colour, so the list keeps its normal look while the box shows edit
                            ' colours.
                            Using brushBackColor As New Drawing.SolidBrush(oBackColor)
                                .FillRectangle(brushBackColor, e.Bounds)
                            End Using
                        End If
                        borderRect = Nothing


                        Try ' normaly works, but sometimes paket move from clipboard throws exception 'Exception: "DrawString" System.ArgumentOutOfRangeException. Index was out of range. Must be non-negative and less than the size of the collection. Parameter name: index'
                            If e.Index > -1 AndAlso Me.Items.Count > e.Index Then
                                sText = Me.Items(e.Index).ToString
                            Else
                                sText = Nothing
                            End If
                        Catch
                            sText = Nothing
                        End Try
                        'hier wird die Combobox: .Font und .ForeColor ver#ndert
                        Try
                            If e.Index > -1 AndAlso ItemsFont.Count > e.Index Then fontItem = ItemsFont(e.Index)
                        Catch
                        End Try
                        Try
                            If e.Index > -1 AndAlso ItemsColor.Count > e.Index Then
                                brushForegroundColor = New Drawing.SolidBrush(ItemsColor(e.Index))
                            Else
                                brushForegroundColor = New Drawing.SolidBrush(Me.ForeColor)
                            End If
                        Catch
                            brushForegroundColor = New Drawing.SolidBrush(Me.ForeColor)
                        End Try
                        Dim intY As Integer = e.Bounds.Top + 1
                        Dim intX As Integer = 5
                        Try
                            .DrawString(sText, fontItem, brushForegroundColor, intX, intY)
                        Finally
                            brushForegroundColor.Dispose()
                        End Try
                    End With
                Catch
                End Try
            Else
                MyBase.OnDrawItem(e)
            End If
        End If
    End Sub

    '
    ' MOVE
    '
    'Verändern der Control-Text
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' In any edit mode the base handler is skipped, so clicks do not open the list or change
        ' the selection.
        If Me.Editable Then
            ' Only a right click is handled here; the other buttons do nothing in this mode.
            If Me.TextOnlyEditable = True Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' The tool tip is copied into the settings object, edited in the modal
                    ' PropertyViewer and copied back once the dialog closes.
                    Dim oSettings As New SettingsText
                    oSettings.ToolTipText = Me.ToolTipText

                    'hier wird Control.Text mittels PropertyGrid editieret
                    Dim ac As New Controls1.PropertyViewer(oSettings)
                    ac.ShowDialog()
                    ac.Dispose()

                    Me.ToolTipText = oSettings.ToolTipText
                End If
            ElseIf Me.ReducedEditable = True Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New SettingsReduced
                    ' BeginUpdate and EndUpdate stop the list from repainting while location and
                    ' size are applied from the dialog.
                    Me.BeginUpdate()

                    oSettings.ToolTipText = Me.ToolTipText
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size

                    'hier wird Control.Text mittels PropertyGrid editieret
                    Dim ac As New Controls1.PropertyViewer(oSettings)
                    ac.ShowDialog()
                    ac.Dispose()

                    Me.ToolTipText = oSettings.ToolTipText
                    ' Goes through the overloaded Location, so the position snaps to the grid when
                    ' FitToGrid is on.
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                    Me.EndUpdate()
                End If
                ' A left click behaves as in full edit mode: Ctrl toggles Mark, and a plain click
                ' starts a resize or a move.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If Control.ModifierKeys = Keys.Control Then
                        If Not Me.Mark Then
                            Me.Mark = True
                        Else
                            Me.Mark = False
                        End If
                    Else
                        'hier wird der oCursorOffsete aufgezeichniet wenn frau mit der Maus zuerst start-klickt 
                        '(vor da kan frau die Control mittels MouseMove nicht anziehen
                        oCursorOffset = e.Location
                        '
                        ' Wenn der Mausklick auf RERechte Kante vorkommt, bei gedr#ckte Max.Button kann man die location,
                        ' bei gedr#ckte Max.Button kann man die size ver#ndern
                        ' oActualSizer wird, um die vorige Size zwischen zu speichern
                        '

                        If bLeftEdge Or bRightEdge Or bTopEdge Or bBottomEdge Then
                            ' The edge flags come from the last hover in OnMouseMove. The current
                            ' size is kept as the baseline for right and bottom resizes.
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else
                            '
                            ' Der richtige Cursor wird gewechselt
                            '
                            oCursorStore = Me.Cursor
                            ' The cursor is saved only when a move starts, so OnMouseUp restores
                            ' the one shown before the SizeAll cursor.
                            Me.Cursor = System.Windows.Forms.Cursors.SizeAll
                            '
                            ' bMoving wird auf True um die MouseMove Event-Code zuzu erlauben
                            '
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            Else
                ' Full edit mode: a right click copies every editable property into a Settings
                ' object, shows it in the PropertyViewer and writes all values back.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New Settings
                    Me.BeginUpdate()

                    oSettings.DropDownStyle = Me.DropDownStyle
                    oSettings.AutoCompleteInList = Me.AutoCompleteInList
                    oSettings.AutoCompleteMode = Me.AutoCompleteMode
                    oSettings.Name = Me.Name
                    oSettings.Text = Me.Text
                    oSettings.Anchor = Me.Anchor
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    ' Fresh lists are given to the dialog, so edits there do not touch the box's
                    ' own collections until they are copied back below.
                    oSettings.Valences = New BindingList(Of String)
                    oSettings.Items = New BindingList(Of String)

                    oSettings.MaxLength = Me.MaxLength
                    oSettings.Sorted = Me.Sorted
                    oSettings.PrimayKeyList = Me.PrimayKeyList
                    oSettings.PrimayKeyListEmptyEntry = Me.PrimayKeyListEmptyEntry

                    ' Items are passed as strings through ToString, so non-string items come back
                    ' as their text.
                    For i As Integer = 0 To Me.Items.Count - 1
                        oSettings.Items.Add(Me.Items(i).ToString)
                    Next
                    For i As Integer = 0 To Me.Valences.Count - 1
                        oSettings.Valences.Add(Me.Valences.Item(i).ToString)
                    Next

                    oSettings.PrimaryKey = Me.PrimaryKey
                    oSettings.PrimaryKeyIndex = Me.PrimaryKeyIndex
                    oSettings.SqlStatement = Me.SqlStatement
                    oSettings.Code = Me.Code

                    'hier wird Control.Text mittels PropertyGrid editieret
                    Dim ac As New Controls1.PropertyViewer(oSettings)
                    ac.ShowDialog()
                    ac.Dispose()

                    ' OldName records the name only at the first rename. Example: "cb1" renamed to
                    ' "cbCity" stores "cb1"; a later rename to "cbTown" keeps "cb1".
                    If Me.Name <> oSettings.Name AndAlso String.IsNullOrEmpty(Me.OldName) Then Me.OldName = Me.Name
                    Me.Name = oSettings.Name
                    Me.Text = oSettings.Text
                    Me.Anchor = oSettings.Anchor
                    ' Goes through the overloaded Location, so a FitToGrid box lands on the grid.
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                    Me.DropDownStyle = oSettings.DropDownStyle
                    Me.AutoCompleteInList = oSettings.AutoCompleteInList
                    Me.AutoCompleteMode = oSettings.AutoCompleteMode

                    ' Both lists are cleared and refilled from the dialog, so deleted entries
                    ' disappear and the order follows the dialog.
                    Me.Items.Clear()
                    Me.Valences.Clear()

                    For Each str As String In oSettings.Items
                        Me.Items.Add(str)
                    Next
                    ' Each valence text that parses as an integer is stored as that number, and
                    ' anything else as 0. Example: "12" gives 12 and "abc" gives 0, so Valences
                    ' gets one entry per line in the dialog.
                    Dim iValue As Integer = 0
                    For Each a As String In oSettings.Valences
                        If Integer.TryParse(a, iValue) Then
                            Me.Valences.Add(CType(a, Integer))
                        Else
                            Me.Valences.Add(0)
                        End If
                    Next

                    Me.MaxLength = oSettings.MaxLength
                    Me.Sorted = oSettings.Sorted
                    Me.PrimayKeyList = oSettings.PrimayKeyList
                    Me.PrimayKeyListEmptyEntry = oSettings.PrimayKeyListEmptyEntry

                    Me.PrimaryKey = oSettings.PrimaryKey
                    Me.PrimaryKeyIndex = oSettings.PrimaryKeyIndex
                    Me.SqlStatement = oSettings.SqlStatement
                    Me.Code = oSettings.Code

                    Me.EndUpdate()
                End If
                ' A left click here works the same way as in reduced edit mode.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If Control.ModifierKeys = Keys.Control Then
                        If Not Me.Mark Then
                            Me.Mark = True
                        Else
                            Me.Mark = False
                        End If
                    Else
                        'hier wird der oCursorOffsete aufgezeichniet wenn frau mit der Maus zuerst start-klickt 
                        '(vor da kan frau die Control mittels MouseMove nicht anziehen
                        oCursorOffset = e.Location
                        '
                        ' Wenn der Mausklick auf RERechte Kante vorkommt, bei gedr#ckte Max.Button kann man die location,
                        ' bei gedr#ckte Max.Button kann man die size ver#ndern
                        ' oActualSizer wird, um die vorige Size zwischen zu speichern
                        '

                        If bLeftEdge Or bRightEdge Or bTopEdge Or bBottomEdge Then
                            ' The edge flags decide: an edge gives a resize with the current size
                            ' as baseline, anywhere else gives a move.
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else
                            '
                            ' Der richtige Cursor wird gewechselt
                            '
                            oCursorStore = Me.Cursor
                            ' The cursor is saved before it changes to SizeAll so that it can be
                            ' restored on release.
                            Me.Cursor = System.Windows.Forms.Cursors.SizeAll
                            '
                            ' bMoving wird auf True um die MouseMove Event-Code zuzu erlauben
                            '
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
        ' A drag moves MyBase.Location freely. On release, a moved box is rounded to the grid with
        ' the same rounding as Location, while resizes are not snapped.
        If Me.Editable Then
            '
            ' bMoving wird auf False um die MouseMove Event-Code zu verbieten
            '
            If bMoving AndAlso Me.FitToGrid Then
                '
                ' Location wird an die Grid-Richtlinien angepasst
                '
                MyBase.Location = New System.Drawing.Point(Me.FitToGridSize.X * (CInt(Me.Location.X / Me.FitToGridSize.X)), Me.FitToGridSize.Y * (CInt(Me.Location.Y / Me.FitToGridSize.Y)))
            End If
            ' Ends any move or resize and restores the saved cursor.
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub
    '
    ' Hier ist das coole Verschiebem und Verkleinern von Combobox
    '
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Three states are handled: dragging while bMoving, resizing while bResizing, and
        ' otherwise hovering, which only updates the edge flags and the cursor.
        If Me.Editable Then
            Dim oMouse As New Drawing.Point(e.X, e.Y)
            '
            ' Hier wird die Combobox gezogen.
            '
            If bMoving And Not bResizing Then
                ' Keeps the dragged box above its siblings.
                Me.BringToFront()
                Dim oCursorPosition As System.Drawing.Point
                ' The pointer's screen position is converted to the parent's client coordinates,
                ' and the grab offset is subtracted to keep the grabbed point under the pointer.
                ' Example: offset (12, 5) and pointer at (112, 45) in the parent give location
                ' (100, 40).
                oCursorPosition = Me.Parent.PointToClient(System.Windows.Forms.Cursor.Position)
                MyBase.Location = New System.Drawing.Point(oCursorPosition.X - oCursorOffset.X, oCursorPosition.Y - oCursorOffset.Y)
                '
                ' Hier wird die Combobox verkleinert.
                '
            ElseIf bResizing Then
                Me.BringToFront()
                ' Right edge: new width = baseline width + (e.X − offset X), with the left side
                ' fixed. Example: width 120 grabbed at X=118 and dragged to e.X=140 gives 142.
                If bLeftRightOnly Then
                    ' Left edge: the width shrinks and Left moves by the same amount, so the right
                    ' side stays put. Example: offset X=2 and e.X=10 shrink the width by 8 and
                    ' move Left 8 to the right.
                    If bLeftEdge Then
                        '
                        ' Auf der links kante
                        '
                        Me.Width = Me.Width - (e.X - oCursorOffset.X)
                        Me.Left = Me.Left + (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        '
                        ' Auf der rechts kante
                        '
                        Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    ' Corners combine the edge rules. Top and left edges shift the position and
                    ' shrink the size by the mouse delta; right and bottom edges grow from the
                    ' oActualSize baseline.
                    If bLeftEdge Then
                        If bTopEdge Then
                            '
                            ' Auf der links-oben ecke
                            '
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            '
                            ' Auf der links-unten ecke
                            '
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            ' The bottom edge works like the right edge: the height is the
                            ' baseline height plus the vertical mouse travel since mouse down.
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            '
                            ' Auf der links kante
                            '
                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            '
                            ' Auf der recht-oben ecke
                            '
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            '
                            ' Auf der recht-unten ecke
                            '
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            '
                            ' Auf der rechts kante
                            '
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                        End If
                    Else
                        If bTopEdge Then
                            '
                            ' Auf der Oberkante
                            '
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            '
                            ' Auf der Unterkante
                            '
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        End If
                    End If
                End If
                '
                ' Hier wird der richtige Cursor erzeugt wenn bLeftRightOnly nicht true ist (um die max. button zu halten)
                '
            Else
                ' Edge zones: within 3 pixels of the left or top, 25 of the right and 7 of the
                ' bottom. Example: width 120 and mouse X=100 give |100−120| = 20, so the right
                ' edge is flagged.
                bLeftEdge = If(Math.Abs(CInt(oMouse.X)) <= 3, True, False)
                bRightEdge = If(Math.Abs(CInt(oMouse.X - Me.Width)) <= 25, True, False)
                bTopEdge = If(Math.Abs(CInt(oMouse.Y)) <= 3, True, False)
                bBottomEdge = If(Math.Abs(CInt(oMouse.Y - Me.Height)) <= 7, True, False)
                ' With left-right resizing only, either side edge shows SizeWE and the rest of the
                ' box shows the default cursor.
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                    ElseIf bRightEdge Then
                        Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                    Else
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                    End If
                Else
                    ' Left-top and right-bottom corners show SizeNWSE, left-bottom and right-top
                    ' show SizeNESW, and the top or bottom edge alone shows SizeNS.
                    If bLeftEdge Then
                        If bTopEdge Then
                            Me.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                        ElseIf bBottomEdge Then
                            Me.Cursor = System.Windows.Forms.Cursors.SizeNESW
                        Else
                            Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Me.Cursor = System.Windows.Forms.Cursors.SizeNESW
                        ElseIf bBottomEdge Then
                            Me.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                        Else
                            Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                        End If
                    Else
                        If bTopEdge Or bBottomEdge Then
                            Me.Cursor = System.Windows.Forms.Cursors.SizeNS
                        Else
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                        End If
                    End If
                End If
            End If
        Else
            MyBase.OnMouseMove(e)
        End If
    End Sub

    '
    ' cross freigeben
    '
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' In edit mode a focused box turns LightCoral; bEditable keeps this colour out of
        ' oBackColor.
        If Me.Editable Then
            Me.Select()
            Me.BackColor = Drawing.Color.LightCoral
        ElseIf Me.AutoCompleteInList AndAlso Me.DropDownStyle = ComboBoxStyle.DropDown AndAlso Me.AutoCompleteMode <> AutoCompleteMode.None AndAlso Me.AutoCompleteSource = AutoCompleteSource.ListItems Then
            Me.SelectionLength = Me.Text.Length
            Me.Select(0, Me.Text.Length)
        End If
        MyBase.OnGotFocus(e)
    End Sub
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        ' Losing focus in edit mode paints LightBlue, which also replaces the Blue of a marked
        ' box, and cancels any drag in progress.
        If Me.Editable Then
            Me.BackColor = Drawing.Color.LightBlue
            bMoving = False
            bResizing = False
        ElseIf Me.AutoCompleteInList AndAlso Me.DropDownStyle = ComboBoxStyle.DropDown AndAlso Me.AutoCompleteMode <> AutoCompleteMode.None AndAlso Me.AutoCompleteSource = AutoCompleteSource.ListItems AndAlso Not Me.oLastKeyDown Is Nothing Then
            Select Case oLastKeyDown.KeyCode
                ' If the last key was a page or arrow key, the text is left as browsed.
                Case Keys.PageUp To Keys.PageDown, Keys.Left To Keys.Down
                Case Else
                    Try
                        ' The same trim and match as Enter in OnKeyUp, except that the caret goes
                        ' after the trimmed text instead of selecting it all.
                        While Me.Text.Length > 0 AndAlso Me.FindString(Me.Text) < 0
                            Me.Text = Me.Text.Substring(0, Me.Text.Length - 1)
                        End While
                        If Me.Text.Length > 0 Then
                            Dim iSelectedIndex As Integer = Me.FindString(Me.Text)
                            Me.SelectedIndex = iSelectedIndex
                            Me.Text = Me.Items(iSelectedIndex).ToString
                            Me.Select(Me.Text.TrimEnd.Length, 0)
                        End If
                        ' Setting AutoCompleteMode to None and back to its previous value
                        ' refreshes the autocomplete state; this runs only while NoTextSearchPatch
                        ' is False.
                        If Not Me.NoTextSearchPatch Then
                            'Needed for weired .Net refresh problem.
                            Dim acm As System.Windows.Forms.AutoCompleteMode
                            acm = Me.AutoCompleteMode
                            Me.AutoCompleteMode = AutoCompleteMode.None
                            Me.AutoCompleteMode = acm
                        End If

                    Catch ex As ArgumentOutOfRangeException
                    End Try
            End Select
        End If
        ' Disarms the trimming so the next focus needs a new key press.
        oLastKeyDown = Nothing
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>
    ''' Clears the text highlight when an unfocused box is resized. Errors from this and from the
    ''' base resize are caught and ignored.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Try 'Try added due to weired .Net refresh problem.
            If Not Me.Focused Then
                Me.SelectionLength = 0
            End If
        Catch
        End Try
        Try 'Try added due to weired .Net refresh problem.
            MyBase.OnResize(e)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Property bag shown in the PropertyViewer on a right click in full edit mode. Category
    ''' attributes group the entries in the property grid, and OnMouseDown copies every value in
    ''' before the dialog and back out after it.
    ''' </summary>
    Public Class Settings
        Private _DropDownStyle As System.Windows.Forms.ComboBoxStyle
        <Category("Appearance")> _
        Public Property DropDownStyle() As System.Windows.Forms.ComboBoxStyle
            Get
                Return _DropDownStyle
            End Get
            Set(ByVal Value As System.Windows.Forms.ComboBoxStyle)
                _DropDownStyle = Value
            End Set
        End Property

        Private _AutoCompleteInList As Boolean
        <Category("Misc")> _
        Public Property AutoCompleteInList() As Boolean
            Get
                Return _AutoCompleteInList
            End Get
            Set(ByVal Value As Boolean)
                _AutoCompleteInList = Value
            End Set
        End Property

        Private _AutoCompleteMode As System.Windows.Forms.AutoCompleteMode
        <Category("Misc")> _
        Public Property AutoCompleteMode() As System.Windows.Forms.AutoCompleteMode
            Get
                Return _AutoCompleteMode
            End Get
            Set(ByVal Value As System.Windows.Forms.AutoCompleteMode)
                _AutoCompleteMode = Value
            End Set
        End Property

        Private _Name As String
        <Category("Appearance")> _
        Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal Value As String)
                _Name = Value
            End Set
        End Property

        Private _Text As String
        <Category("Appearance")> _
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal Value As String)
                _Text = Value
            End Set
        End Property

        Private _Anchor As System.Windows.Forms.AnchorStyles
        <Category("Layout")> _
        Public Property Anchor() As System.Windows.Forms.AnchorStyles
            Get
                Return _Anchor
            End Get
            Set(ByVal Value As System.Windows.Forms.AnchorStyles)
                _Anchor = Value
            End Set
        End Property

        Private _Location As Drawing.Point
        <Category("Layout")> _
        Public Property Location() As Drawing.Point
            Get
                Return _Location
            End Get
            Set(ByVal Value As Drawing.Point)
                _Location = Value
            End Set
        End Property

        Private _Size As Drawing.Size
        <Category("Layout")> _
        Public Property Size() As Drawing.Size
            Get
                Return _Size
            End Get
            Set(ByVal Value As Drawing.Size)
                _Size = Value
            End Set
        End Property

        ''' <summary>
        ''' Item texts as a bindable list of strings, which the grid can edit entry by entry.
        ''' </summary>
        Private _Items As BindingList(Of String)
        <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        Public Property Items() As BindingList(Of String)
            Get
                Return _Items
            End Get
            Set(ByVal Value As BindingList(Of String))
                _Items = Value
            End Set
        End Property

        ''' <summary>
        ''' Valences as strings so the grid can edit them; non-numeric entries become 0 when copied
        ''' back.
        ''' </summary>
        Private _Valences As BindingList(Of String)
        <Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        Public Property Valences() As BindingList(Of String)
            Get
                Return _Valences
            End Get
            Set(ByVal Value As BindingList(Of String))
                _Valences = Value
            End Set
        End Property


        Private _PrimaryKey As Boolean
        <Category("Data")> _
        Public Property PrimaryKey() As Boolean
            Get
                Return _PrimaryKey
            End Get
            Set(ByVal Value As Boolean)
                _PrimaryKey = Value
            End Set
        End Property

        Private _PrimaryKeyIndex As Integer
        <Category("Data")> _
        Public Property PrimaryKeyIndex() As Integer
            Get
                Return _PrimaryKeyIndex
            End Get
            Set(ByVal Value As Integer)
                _PrimaryKeyIndex = Value
            End Set
        End Property
        Private _PrimayKeyListEmptyEntry As Boolean
        <Category("Data")> _
        Public Property PrimayKeyListEmptyEntry() As Boolean
            Get
                Return _PrimayKeyListEmptyEntry
            End Get
            Set(ByVal Value As Boolean)
                _PrimayKeyListEmptyEntry = Value
            End Set
        End Property
        Private _PrimayKeyList As Boolean
        <Category("Data")> _
        Public Property PrimayKeyList() As Boolean
            Get
                Return _PrimayKeyList
            End Get
            Set(ByVal Value As Boolean)
                _PrimayKeyList = Value
            End Set
        End Property

        Private _SqlStatement As String
        ''' <summary>
        ''' MultilineStringEditor gives the property grid a multi-line text box for the statement.
        ''' </summary>
        <Category("Data"), Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), _
                GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property SqlStatement() As String
            Get
                Return _SqlStatement
            End Get
            Set(ByVal Value As String)
                _SqlStatement = Value
            End Set
        End Property

        ''' <summary>
        ''' Copied into MaxLength on the box when the dialog closes.
        ''' </summary>
        Private _MaxLength As Integer
        <Category("Behavior")> _
        Public Property MaxLength() As Integer
            Get
                Return _MaxLength
            End Get
            Set(ByVal Value As Integer)
                _MaxLength = Value
            End Set
        End Property

        Private _Sorted As Boolean
        <Category("Behavior")> _
        Public Property Sorted() As Boolean
            Get
                Return _Sorted
            End Get
            Set(ByVal value As Boolean)
                _Sorted = value
            End Set
        End Property

        Private _Code As String
        ''' <summary>
        ''' Also edited with the multi-line text editor; the box only stores the text.
        ''' </summary>
        <Category("Data"), Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), _
                GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property Code() As String
            Get
                Return _Code
            End Get
            Set(ByVal Value As String)
                _Code = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Property bag for the restricted edit mode, carrying only the tool tip text through the
    ''' dialog.
    ''' </summary>
    Public Class SettingsText
        Private _ToolTipText As String
        <Category("Appearance")> _
        Public Property ToolTipText() As String
            Get
                Return _ToolTipText
            End Get
            Set(ByVal Value As String)
                _ToolTipText = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Property bag for the reduced edit mode: tool tip, location and size, written back with the
    ''' update suspended.
    ''' </summary>
    Public Class SettingsReduced
        Private _ToolTipText As String
        <Category("Appearance")> _
        Public Property ToolTipText() As String
            Get
                Return _ToolTipText
            End Get
            Set(ByVal Value As String)
                _ToolTipText = Value
            End Set
        End Property
        Private _Location As Drawing.Point
        <Category("Layout")> _
        Public Property Location() As Drawing.Point
            Get
                Return _Location
            End Get
            Set(ByVal Value As Drawing.Point)
                _Location = Value
            End Set
        End Property

        Private _Size As Drawing.Size
        <Category("Layout")> _
        Public Property Size() As Drawing.Size
            Get
                Return _Size
            End Get
            Set(ByVal Value As Drawing.Size)
                _Size = Value
            End Set
        End Property
    End Class

End Class 'ComboBox
