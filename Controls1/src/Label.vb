' Extends the Windows Forms label so that, besides showing text, it can act as an element in a
' form editor that runs inside the program. With Editable set, the base label no longer receives
' mouse and keyboard input. OnMouseMove marks which edge the pointer is near and picks a cursor.
' OnMouseDown uses those edge flags to start a resize or a move, or opens a settings dialog on the
' right button; OnMouseMove then applies the drag, and OnMouseUp snaps the result to the grid and
' ends it. The back colour shows the state: LightBlue in edit mode, Blue when marked and
' LightCoral while focused, with the pre-edit colour kept in oBackColor for restoring.
Imports System.ComponentModel
<System.Drawing.ToolboxBitmap(GetType(Label), "Label.png")> _
Public Class Label
    Inherits System.Windows.Forms.Label


#Region " New "

    ''' <summary>
    ''' Used by the designer and by code that builds labels itself: editing and grid snapping start
    ''' off, and the grid step is set so that the Location setter has a non-zero divisor if
    ''' FitToGrid is turned on later.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für Windows Form-Designer erforderlich.
        Me.InitializeComponent()
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False
        Me.FitToGrid = False
        Me.Editable = False
        ' The cursor shown outside a drag; Editable, OnMouseUp and the start of each move put
        ' MyBase.Cursor back from here.
        oCursorStore = MyBase.Cursor
        Me.FitToGridSize = New System.Drawing.Point(10, 23)
        '' dass die Steuerelemente ganz leicht m/einem ziemlich großen Raster (10,23) angepasst werden

    End Sub
    ''' <summary>
    ''' Creates a label directly in edit mode inside oParent. It is attached and snapped to the 10
    ''' by 23 grid on every Location assignment, then put on top of its siblings and selected so
    ''' that it receives keyboard input.
    ''' </summary>
    Public Sub New(ByVal oParent As System.Windows.Forms.Control)
        MyBase.New()
        'Dieser Aufruf ist für Windows Form-Designer erforderlich.
        Me.InitializeComponent()
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False
        ' Parent must be set first, because the next line reaches the collection through
        ' Me.Parent.
        Me.Parent = oParent
        'Parent.Controls.Add bewirkt, dass das Steuerelement unterhalb der Objekte liegt;
        'mit BringToFront liegt das neue Objekt über allen anderen Objekten.
        Me.Parent.Controls.Add(Me)
        Me.FitToGrid = True
        ' Turning Editable on here saves the label's current back colour and context menu before
        ' LightBlue is shown, so a later switch off restores them.
        Me.Editable = True
        oCursorStore = MyBase.Cursor
        Me.FitToGridSize = New System.Drawing.Point(10, 23)
        '' dass die Steuerelemente ganz leicht m/einem ziemlich großen Raster (10,23) angepasst werden

        If String.IsNullOrEmpty(Me.Name) Then
            ' A unique name is needed because the selection below looks the control up by name
            ' in its parent.
            Me.Name = System.Guid.NewGuid.ToString
        End If
        Me.BringToFront()
        Me.Parent.Controls(Me.Name).Select()

    End Sub

#End Region

#Region " Class Variables "



    ''' <summary>
    ''' Backs FixLanguage; this class only stores and returns the value and does not act on it.
    ''' </summary>
    Dim bFixLanguage As Boolean = False


#End Region

#Region " Properties "
    ''' <summary>
    ''' DesignerSerializationVisibility.Visible, on this and the following properties, makes the
    ''' forms designer write their values into the form's generated code. The value itself lives in
    ''' hpHelp, keyed by this label, so the label keeps no field of its own.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal Value As Boolean)
            hpHelp.SetShowHelp(Me, Value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal Value As String)
            ' ShowHelp follows the content: it is turned on when either this string or
            ' HelpNamespace is non-empty, and turned off only when both are empty or Nothing.
            ' Example: clearing HelpString while HelpNamespace still holds a file name leaves
            ' ShowHelp True.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, Value)
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace() As String
        Get
            ' Unlike the other help values, this one is not passed the label, so it is read from
            ' and written to hpHelp as a whole rather than per control.
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            ' Same rule as in HelpString, seen from the other side: ShowHelp goes False only when
            ' both this value and HelpString are empty.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.HelpNamespace = Value
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpNavigator() As System.Windows.Forms.HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal Value As System.Windows.Forms.HelpNavigator)
            hpHelp.SetHelpNavigator(Me, Value)
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal Value As String)
            hpHelp.SetHelpKeyword(Me, Value)
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal Value As Boolean)
            bFixLanguage = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by Label_Paint; when True and desktop composition is on, the text is redrawn with a
    ''' white halo. Setting it does not call Invalidate, so the look changes at the next repaint.
    ''' </summary>
    Dim bGlass As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Glass() As Boolean
        Get
            Return bGlass
        End Get
        Set(ByVal Value As Boolean)
            bGlass = Value
        End Set
    End Property

#Region " Editable "
    Dim bEditable As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal Value As Boolean)
            ' The old state is captured before the field changes, because the colour-saving step
            ' below must know whether this is a real switch from off to on.
            Dim bWasEditable As Boolean = bEditable
            bEditable = Value
            If bEditable Then
                ' The current colour is saved before the edit colour replaces it, only on a switch
                ' from False to True, so setting True twice keeps the saved colour.
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = System.Drawing.Color.LightBlue
                ' The context menu in place when editing is switched on is remembered, and
                ' switching off assigns it back to ContextMenuStrip.
                oContextMenuStripStore = Me.ContextMenuStrip
            Else
                Try
                    ' ToString of a control starts with its full type name, so this tests whether
                    ' the parent is one of the Controls1 panel types. Such labels return to the
                    ' system default back colour instead of the colour saved when editing began.
                    ' If the test throws, the Catch uses the saved colour.
                    If Not Me.Parent Is Nothing AndAlso Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Else
                        Me.BackColor = oBackColor
                    End If
                Catch
                    Me.BackColor = oBackColor
                End Try
                Me.ContextMenuStrip = oContextMenuStripStore
            End If
            ' Switching the mode in either direction ends any move or resize in progress and
            ' restores the cursor, so a drag cannot carry over into the other mode.
            bMoving = False
            bResizing = False
            MyBase.Cursor = oCursorStore
        End Set
    End Property
#End Region

#Region " TextOnlyEditable  "
    ''' <summary>
    ''' When set in edit mode, a right click offers only the text for editing, the mouse can neither
    ''' move nor resize nor mark the label, and OnKeyDown passes keys to the base label.
    ''' </summary>
    Private _TextOnlyEditable As Boolean
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property TextOnlyEditable() As Boolean
        Get
            Return _TextOnlyEditable
        End Get
        Set(ByVal Value As Boolean)
            _TextOnlyEditable = Value
        End Set
    End Property
#End Region

#Region " ReducedEditable  "
    ''' <summary>
    ''' When set in edit mode, the right-click dialog covers text, location and size, and left
    ''' clicks still mark, move and resize. Delete and the clipboard keys go to the base label.
    ''' </summary>
    Private _ReducedEditable As Boolean
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ReducedEditable() As Boolean
        Get
            Return _ReducedEditable
        End Get
        Set(ByVal Value As Boolean)
            _ReducedEditable = Value
        End Set
    End Property
#End Region

#Region " Mark "
    ''' <summary>
    ''' Toggled by a left click with Ctrl held in OnMouseDown; setting it changes only this flag and
    ''' the back colour.
    ''' </summary>
    Dim bMark As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal Value As Boolean)
            bMark = Value
            ' Edit mode shows Blue when marked and LightBlue when unmarked. Outside edit mode the
            ' colour saved by Editable is restored.
            If bEditable And bMark Then
                Me.BackColor = System.Drawing.Color.Blue
            ElseIf bEditable Then
                Me.BackColor = System.Drawing.Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property
#End Region

#Region " FitToGrid "
    ''' <summary>
    ''' Turns on snapping in the Location setter and after a move in OnMouseUp; a resize is never
    ''' snapped.
    ''' </summary>
    Private _FitToGrid As Boolean
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(ByVal Value As Boolean)
            _FitToGrid = Value
        End Set
    End Property
#End Region

#Region " FitToGridSize "
    ''' <summary>
    ''' Grid step in pixels, X across and Y down; both constructors set it to 10 by 23. It is used
    ''' as a divisor, so each component must be non-zero whenever FitToGrid is True.
    ''' </summary>
    Private _FitToGridSize As Point
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize() As Point
        Get
            Return _FitToGridSize
        End Get
        Set(ByVal Value As Point)
            _FitToGridSize = Value
        End Set
    End Property
#End Region

#End Region
#Region " Heading "
    ''' <summary>
    ''' Heading switches the label to a bold copy of its font, and oFontStore keeps the earlier font
    ''' so that switching back restores it.
    ''' </summary>
    Dim bHeading As Boolean = False
    Dim oFontStore As System.Drawing.Font
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Heading() As Boolean
        Get
            Return bHeading
        End Get
        Set(ByVal Value As Boolean)
            ' The font is saved only when the label is not a heading yet, so False gives it back.
            If Value And Not bHeading Then oFontStore = Me.Font
            bHeading = Value
            If bHeading Then
                ' The new font keeps its name and size, but its style becomes Bold alone, so
                ' italic or underline on the old font is not carried over.
                Me.Font = New System.Drawing.Font(Me.Font.Name, Me.Font.Size, System.Drawing.FontStyle.Bold)
            Else
                Me.Font = oFontStore
            End If
        End Set
    End Property
#End Region
#Region " Location  FitToGrid property"

    ''' <summary> Dass ein Steuerelement oder Objekt mit der Maus innerhalb des Steuerelements  
    ''' verschoben wird, muss jeder Mausbewegung, v/hält der Verschiebung, ein Ort (Location) zugewiesen werden. 
    ''' In der nachfolgenden Eigenschaft LOCATION wird eine Überprüfung eingebaut, die den Ort eines Objektes berechnet 
    ''' nach der Division und dem Ergebnis, wenn groß genug, mit dem "fast end endbenutzervisierter" Raster und Ort des ganzen Steuerelements.
    ''' Das Steuerelement bewegt sich also durch die Maus nicht nur in x und y Position, wie es beim Verschieben üblich ist, 
    '''1)  sondern richtet sich in einem "sehr feinen" Raster  der im Hintergrund abläuft analog zu der Bildschirmauflösung aus. 
    ''' Auf diese Weise sehen die Dialoge immer taktvoll und geordnet aus.	
    '''2) Mehrere Verschiebungen mit der Maus können unternommen werden,                            
    ''' bis die Position als Mittelpunkt in dem "fast en endbenutzervisierten feinen" Raster liegt.	
    ''' Nur wenn die Position mehr als die Hälfte der Strecke für ein "fast en be feinen Raster" fortgeht, 
    ''' bewegt sich das Steuerelement einen Schritt rüber - dies zusätzlich zu den automatischen 
    ''' Ausrichtungen beim "zu feinen Raster". Somit dürfte die Schwierigkeit, sich über zu wenige Pixels zu bewegen ausgeschlossen werden.
    ''' Es kann nach Ermessen des Programmierers des Steuerelements eingestellt werden, ob das Steuerelement 
    ''' ein "zu feines" Raster anpassen soll,ein "etwas gröberes" Raster anpassen soll oder ein "großes" Raster anpassen soll, 
    ''' welches nicht 30 px übersteigen sollte.
    ''' </summary> 
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
         System.ComponentModel.DesignerSerializationVisibility.Visible)> _
        Public Shadows Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal Value As Point)
            ' Shadows rather than Overrides: only calls made through a variable typed as this
            ' Label go through the snapping. Code that sees it as a Control, and the drag code
            ' that writes MyBase.Location, set the position unchanged. The / operator divides as
            ' Double, and CInt rounds to the nearest integer, with halves going to the even one.
            ' Example on the 10 by 23 grid: 14,35 gives 1.4 and 1.52, rounded to 1 and 2, so the
            ' result is 10,46; an X of 25 gives 2.5, rounded to 2, so 20.
            If Me.FitToGrid = True Then
                MyBase.Location = New Point( _
                    CInt(Value.X / Me.FitToGridSize.X) * Me.FitToGridSize.X, _
                    CInt(Value.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)
            Else
                MyBase.Location = Value
            End If
        End Set
    End Property ' LOCATION
#End Region
#Region "OnMouseDown"

    ''' <summary>
    ''' Drag state shared by the three mouse handlers: OnMouseDown sets bMoving or bResizing,
    ''' OnMouseMove acts on them, and OnMouseUp and the Editable setter clear them.
    ''' </summary>
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    Private oCursorStore As System.Windows.Forms.Cursor
    ''' <summary>
    ''' The press point in the label's own coordinates. It is subtracted during a move so that the
    ''' same spot of the label stays under the pointer instead of its corner jumping to it.
    ''' </summary>
    Private oCursorOffset As System.Drawing.Point
    ''' <summary>
    ''' Limits resizing and its cursors to the left and right edges. It starts True, so the branches
    ''' for top, bottom and corners apply only when it is set False.
    ''' </summary>
    Dim bLeftRightOnly As Boolean = True
    ''' <summary>
    ''' The edge flags are set while hovering in OnMouseMove, before any button is pressed, and
    ''' OnMouseDown reads them to choose between a resize and a move.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False

    ''' <summary>
    ''' Size at the start of a resize; right and bottom edge drags add the pointer's travel to it.
    ''' </summary>
    Private oActualSize As System.Drawing.Size

    ''' <summary>
    ''' In edit mode the base handler is skipped entirely, so MouseDown subscribers see nothing;
    ''' outside edit mode the press passes straight through. TextOnlyEditable is tested before
    ''' ReducedEditable, so it decides the behaviour when both are set.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Function to handle OnMouseDown (starts moving or sizing).

        If Me.Editable Then

            'Dass festgelegt wird welches Steuerelements neu erzeugt wird. 
            '' bzgl. Focus
            Me.Select()

            If Me.TextOnlyEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' The dialog edits a separate settings object rather than the label, and its
                    ' text is copied back after ShowDialog returns, however the dialog was closed.
                    Dim oSettings As New SettingsText
                    oSettings.Text = Me.Text
                    Dim oGrid As New PropertyViewer(oSettings)
                    oGrid.ShowDialog()
                    oGrid.Dispose()
                    Me.Text = oSettings.Text
                End If
            ElseIf Me.ReducedEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New SettingsReduced
                    oSettings.Text = Me.Text
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    Dim oGrid As New PropertyViewer(oSettings)
                    oGrid.ShowDialog()
                    oGrid.Dispose()
                    Me.Text = oSettings.Text
                    ' Writing Location through this class's own property means the position from
                    ' the dialog is snapped when FitToGrid is True.
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                End If
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' ModifierKeys must equal Control exactly, so Ctrl held together with Shift or
                    ' Alt falls through to a move or resize instead of marking.
                    If CInt(System.Windows.Forms.Control.ModifierKeys) = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        ' The edge flags come from the most recent hover in OnMouseMove; when none
                        ' is set, the press starts a move.
                        If bLeftEdge Or bRightEdge Or bTopEdge Or bBottomEdge Then
                            ' Start resizing control.
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else

                            ' Start moving control.
                            oCursorStore = MyBase.Cursor
                            ' The cursor in use before the move is saved first, so that OnMouseUp
                            ' can put it back.
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            Else


                ' The full dialog carries heading, text, anchor, location and size. The values are
                ' written back in the order shown, and Location goes through the snapping setter.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New Settings
                    oSettings.Heading = Me.Heading
                    oSettings.Text = Me.Text
                    oSettings.Anchor = Me.Anchor
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    Dim oGrid As New PropertyViewer(oSettings)
                    oGrid.ShowDialog()
                    oGrid.Dispose()
                    Me.Text = oSettings.Text
                    Me.Anchor = oSettings.Anchor
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                    Me.Heading = oSettings.Heading

                End If
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If CInt(System.Windows.Forms.Control.ModifierKeys) = Keys.Control Then
                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        If bLeftEdge Or bRightEdge Or bTopEdge Or bBottomEdge Then
                            ' Start resizing control.
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else

                            ' Start moving control.
                            oCursorStore = MyBase.Cursor
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeAll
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
    ''' Both are filled when Editable turns on and read back when it turns off; Mark also restores
    ''' oBackColor when the label is not editable.
    ''' </summary>
    Private oContextMenuStripStore As System.Windows.Forms.ContextMenuStrip
    Private oBackColor As System.Drawing.Color


    ''' <summary>
    ''' Anstoss zum Aufteilen des Codes
    ''' </summary>
    ''' <remarks>
    ''' Quelle:   Code - Komponentengruppen   
    ''' </remarks>
    Public Class Settings
        ''' <summary>
        ''' A plain property bag for the full right-click dialog. Category groups each entry under
        ''' Appearance or Layout when a property grid shows it. Nothing is linked to the label until
        ''' OnMouseDown copies the values back.
        ''' </summary>
        Private _Text As String
        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal Value As String)
                _Text = Value
            End Set
        End Property
        Private _Anchor As System.Windows.Forms.AnchorStyles
        <System.ComponentModel.Category("Layout")> _
        Public Property Anchor() As System.Windows.Forms.AnchorStyles
            Get
                Return _Anchor
            End Get
            Set(ByVal Value As System.Windows.Forms.AnchorStyles)
                _Anchor = Value
            End Set
        End Property
        Private _Location As Point
        <System.ComponentModel.Category("Layout")> _
            Public Property Location() As Point
            Get
                Return _Location
            End Get
            Set(ByVal Value As Point)
                _Location = Value
            End Set
        End Property

        Private _Size As Drawing.Size
        <System.ComponentModel.Category("Layout")> _
        Public Property Size() As Drawing.Size
            Get
                Return _Size
            End Get
            Set(ByVal Value As Drawing.Size)
                _Size = Value
            End Set
        End Property

        Private _Heading As Boolean
        <System.ComponentModel.Category("Layout")> _
        Public Property Heading() As Boolean
            Get
                Return _Heading
            End Get
            Set(ByVal Value As Boolean)
                _Heading = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Holds only the text, so the TextOnlyEditable dialog offers nothing else to change.
    ''' </summary>
    Public Class SettingsText
        Private _Text As String
        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal Value As String)
                _Text = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Same as Settings without Anchor and Heading; used by the ReducedEditable dialog.
    ''' </summary>
    Public Class SettingsReduced
        Private _Text As String
        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal Value As String)
                _Text = Value
            End Set
        End Property
        Private _Location As Point
        <System.ComponentModel.Category("Layout")> _
            Public Property Location() As Point
            Get
                Return _Location
            End Get
            Set(ByVal Value As Point)
                _Location = Value
            End Set
        End Property

        Private _Size As Drawing.Size
        <System.ComponentModel.Category("Layout")> _
        Public Property Size() As Drawing.Size
            Get
                Return _Size
            End Get
            Set(ByVal Value As Drawing.Size)
                _Size = Value
            End Set
        End Property
    End Class
#End Region
#Region "OnMouseUp"
    ''' <summary>
    ''' Selects the label on every release, also outside edit mode, before the release ends a drag.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Function to handle OnMouseUp (ends moving or sizing).

        'Dass festgelegt wird welches Steuerelements neu erzeugt wird. 
        '' bzgl. Focus
        Me.Select()

        If Me.Editable Then

            ' Snapping on release uses the same rounding as the Location setter and runs only
            ' when FitToGrid is set. After a resize nothing is snapped.
            If bMoving AndAlso Me.FitToGrid Then
                ' Align to fit.
                MyBase.Location = New System.Drawing.Point( _
                    CInt(Me.Location.X / Me.FitToGridSize.X) * Me.FitToGridSize.X, _
                    CInt(Me.Location.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)

            End If

            ' Both flags and the cursor are reset even when no drag was running, so a release
            ' always leaves the label idle.
            bMoving = False
            bResizing = False
            MyBase.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub
#End Region
#Region "OnMouseMove"
    ''' <summary>
    ''' Has three roles in edit mode: while moving, the label follows the pointer; while resizing,
    ''' one or two of its edges follow it; otherwise the edge flags and the cursor are updated for
    ''' the next press.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Function to handle OnMouseMove (moving or sizing).


        If Me.Editable Then

            If bMoving And Not bResizing Then

                ' Brought to the front on each step, so the dragged label stays above its
                ' siblings.
                Me.BringToFront()

                ' Get cursor position and drag to new position.
                Dim oPoint As System.Drawing.Point
                ' The pointer's screen position is converted to parent coordinates instead of
                ' using e, because e is relative to the label, which is itself moving. Example:
                ' the pointer at 150,80 in the parent with an offset of 20,5 puts the label at
                ' 130,75. MyBase is written directly, so nothing is snapped while dragging.
                oPoint = Me.Parent.PointToClient(System.Windows.Forms.Cursor.Position)
                MyBase.Location = New System.Drawing.Point(oPoint.X - oCursorOffset.X, oPoint.Y - oCursorOffset.Y)

            ElseIf bResizing Then

                Me.BringToFront()

                ' Calculate new size to make control fit with mouse cursor.
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' Left edge: the pointer's travel from the press point is taken off the
                        ' width and added to Left, which keeps the right edge fixed. Because Left
                        ' moves, e.X returns to about the press point after each step, so the
                        ' change is applied in small increments. Example: pressed at x 2 and now
                        ' at x -3, the travel is -5, so the width grows by 5 and Left moves 5 to
                        ' the left.
                        MyBase.Width = MyBase.Width - (e.X - oCursorOffset.X)
                        MyBase.Left = MyBase.Left + (e.X - oCursorOffset.X)
                    ElseIf bRightEdge Then
                        ' Right edge: e.X is measured from a left edge that stays put, so the
                        ' width is computed from the size at the press rather than step by step.
                        ' Example: width 100, pressed at x 98, pointer now at x 120 gives 120 - 98
                        ' + 100 = 122.
                        MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    If bLeftEdge Then
                        If bTopEdge Then
                            MyBase.Width = MyBase.Width - (e.X - oCursorOffset.X)
                            MyBase.Left = MyBase.Left + (e.X - oCursorOffset.X)
                            ' Top edges use the same incremental rule on Height and Top; bottom
                            ' edges use the absolute rule based on oActualSize.Height.
                            MyBase.Height = MyBase.Height - (e.Y - oCursorOffset.Y)
                            MyBase.Top = MyBase.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            MyBase.Width = MyBase.Width - (e.X - oCursorOffset.X)
                            MyBase.Left = MyBase.Left + (e.X - oCursorOffset.X)
                            MyBase.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            MyBase.Width = MyBase.Width - (e.X - oCursorOffset.X)
                            MyBase.Left = MyBase.Left + (e.X - oCursorOffset.X)
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                            MyBase.Height = MyBase.Height - (e.Y - oCursorOffset.Y)
                            MyBase.Top = MyBase.Top + (e.Y - oCursorOffset.Y)
                        ElseIf bBottomEdge Then
                            MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                            MyBase.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            MyBase.Width = e.X - oCursorOffset.X + oActualSize.Width
                        End If
                    ElseIf bTopEdge Then
                        MyBase.Height = MyBase.Height - (e.Y - oCursorOffset.Y)
                        MyBase.Top = MyBase.Top + (e.Y - oCursorOffset.Y)
                    ElseIf bBottomEdge Then
                        MyBase.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                    End If
                End If

            Else

                ' Display cursor to show that resizing is possible.
                Dim oPoint As New System.Drawing.Point(e.X, e.Y)
                ' The zones are 3 pixels for left and top but 7 for right and bottom, counted on
                ' either side of the edge. Example: with a width of 100, e.X from 93 to 107 counts
                ' as the right edge and up to 3 as the left. In a label 10 pixels wide or less
                ' both flags can be true, and the left edge is checked first below.
                bLeftEdge = (Math.Abs(oPoint.X) <= 3)
                bRightEdge = (Math.Abs(oPoint.X - MyBase.Width) <= 7)
                bTopEdge = (Math.Abs(oPoint.Y) <= 3)
                bBottomEdge = (Math.Abs(oPoint.Y - MyBase.Height) <= 7)

                If bLeftRightOnly Then

                    If bLeftEdge Then
                        MyBase.Cursor = System.Windows.Forms.Cursors.SizeWE
                    ElseIf bRightEdge Then
                        MyBase.Cursor = System.Windows.Forms.Cursors.SizeWE
                    Else
                        MyBase.Cursor = System.Windows.Forms.Cursors.Default
                    End If

                Else

                    If bLeftEdge Then
                        If bTopEdge Then
                            ' Diagonal cursors follow the corner: top-left and bottom-right share
                            ' the NWSE arrow, and top-right and bottom-left share the NESW one.
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                        ElseIf bBottomEdge Then
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeNESW
                        Else
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeWE
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeNESW
                        ElseIf bBottomEdge Then
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                        Else
                            MyBase.Cursor = System.Windows.Forms.Cursors.SizeWE
                        End If
                    ElseIf bTopEdge Or bBottomEdge Then
                        MyBase.Cursor = System.Windows.Forms.Cursors.SizeNS
                    Else
                        MyBase.Cursor = System.Windows.Forms.Cursors.Default
                    End If
                End If

            End If
        Else
            MyBase.OnMouseMove(e)
        End If
    End Sub
#End Region
#Region "OnKeyDown"

    ''' <summary>
    ''' Only the full edit mode handles these keys. In the text-only and reduced modes, and outside
    ''' edit mode, every key goes to the base label. In full edit mode, keys other than the three
    ''' listed are dropped without reaching the base handler.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Function to handle keyboard (Delete, CTRL-C, CTRL-X).

        If Me.Editable And Not Me.TextOnlyEditable And Not Me.ReducedEditable Then

            If e.KeyCode = Keys.Delete Then
                ' This detaches the label from its parent and then disposes it.
                Me.Parent.Controls.Remove(Me)
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C And CInt(System.Windows.Forms.Control.ModifierKeys) = Keys.Control Then
                ' Ctrl must be the only modifier held, as with marking; the label itself is passed
                ' to CopyPasteControls.
                Controls1.CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X And CInt(System.Windows.Forms.Control.ModifierKeys) = Keys.Control Then
                Controls1.CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub
#End Region
#Region "OnGotLostFocus"

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Me.Editable Then
            'Dass festgelegt wird welches Steuerelements neu erzeugt wird. 
            '' bzgl. Focus
            Me.Select()
            ' Focus colours override the Mark colours. Losing focus always returns to LightBlue,
            ' even for a marked label.
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        If Me.Editable Then
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
    End Sub
#End Region
#Region "Glass Paint"
    ''' <summary>
    ''' The halo is built from six white copies of the text at x offsets 0 and -2 and y offsets -1,
    ''' 0 and 1 from iLeft. The text is then drawn once in ForeColor at iLeft - 1, 0, the centre of
    ''' that ring, so each glyph gets a white border about one pixel wide.
    ''' </summary>
    Private Sub Label_Paint(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' Function to handle Paint (draws the text with a white glow).
        ' Only draw on Windows Vista or later, when desktop composition is enabled!

        If bGlass AndAlso _
                System.Environment.OSVersion.Version.Major > 5 AndAlso _
                IsCompositionEnabled() Then


            ' Text starts one pixel from the left, or is right-aligned for right-to-left layout.
            ' Example: a width of 120 with text measuring 80.4 gives CInt(81.4) = 81, so iLeft =
            ' 39.
            Dim iLeft As Integer = 1
            If Me.RightToLeft = Windows.Forms.RightToLeft.Yes Then
                iLeft = Me.Width - CInt(e.Graphics.MeasureString(Me.Text, Me.Font).Width + 1)
            End If

            ' Using disposes both brushes at the end of each paint.
            Using oWhiteBrush As New SolidBrush(Color.White), oForeBrush As New SolidBrush(Me.ForeColor)
                ' DrawString shows '&' literally rather than as a mnemonic underline, so every
                ' ampersand is removed first; a doubled '&&' disappears as well.
                e.Graphics.DrawString(Me.Text.Replace("&", ""), _
                    Me.Font, _
                    oWhiteBrush, _
                    New Point(iLeft, 0))

                e.Graphics.DrawString(Me.Text.Replace("&", ""), _
                    Me.Font, _
                    oWhiteBrush, _
                    New Point(iLeft - 2, 0))

                e.Graphics.DrawString(Me.Text.Replace("&", ""), _
                    Me.Font, _
                    oWhiteBrush, _
                    New Point(iLeft, -1))

                e.Graphics.DrawString(Me.Text.Replace("&", ""), _
                    Me.Font, _
                    oWhiteBrush, _
                    New Point(iLeft - 2, -1))
                e.Graphics.DrawString(Me.Text.Replace("&", ""), _
                    Me.Font, _
                    oWhiteBrush, _
                    New Point(iLeft, 1))

                e.Graphics.DrawString(Me.Text.Replace("&", ""), _
                    Me.Font, _
                    oWhiteBrush, _
                    New Point(iLeft - 2, 1))

                e.Graphics.DrawString(Me.Text.Replace("&", ""), _
                    Me.Font, _
                    oForeBrush, _
                    New Point(iLeft - 1, 0))
            End Using

        End If
    End Sub

    ''' <summary>
    ''' Calls DwmIsCompositionEnabled from dwmapi, and the Catch turns a missing library or entry
    ''' point into False. The declaration is a Sub, so the call's return code is dropped, and bStyle
    ''' stays False unless the function writes True into it.
    ''' </summary>
    Private Function IsCompositionEnabled() As Boolean
        Try
            Dim bStyle As Boolean
            CheckGlassStyle(bStyle)
            Return bStyle
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ByRef Boolean is marshalled as a four-byte Windows BOOL, the type this function writes.
    ''' </summary>
    Private Declare Sub CheckGlassStyle Lib "dwmapi" Alias "DwmIsCompositionEnabled" ( _
        ByRef Enable As Boolean)
#End Region

End Class
