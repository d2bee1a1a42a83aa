' A text-entry field that checks and normalises what is typed according to a field type: time,
' date, month, year, whole number, decimal, input mask or plain text. It keeps the visible Text
' apart from a normalised Value; Validate rebuilds both from the String2TimeString and
' String2DateString parsers, on the Validating event and each time Value is read. Mask fields are
' edited by KeyDown, KeyPress and KeyUp in that order, sharing the asText buffer between them.
' With Editable on, the field becomes a layout element instead: mouse drags move or resize it with
' optional grid snapping, and a right-click opens a PropertyViewer over one of the Settings
' classes and copies the edits back. In full edit mode, Delete, Ctrl+C and Ctrl+X remove the field
' or pass it to CopyPasteControls.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing
<ToolboxBitmap(GetType(DataField), "DataField.png")> _
Public Class DataField

#Region "Inner Classes"
    ''' <summary>
    ''' Property bag for the full right-click dialog in edit mode. OnMouseDown fills it from the
    ''' field before the dialog and copies every member back afterwards, so nothing here is bound
    ''' live. The Category attributes only group the entries in the grid.
    ''' </summary>
    Public Class Settings
        <CategoryAttribute("Appearance")> Property Name As String
        ''' <summary>
        ''' The multiline editor lets the grid edit Text over several lines.
        ''' </summary>
        <Editor(GetType(MultilineStringEditor), GetType(System.Drawing.Design.UITypeEditor)), CategoryAttribute("Appearance")> Property Text As String
        <CategoryAttribute("Layout")> Property Anchor As AnchorStyles
        <CategoryAttribute("Layout")> Property Location As Point
        <CategoryAttribute("Layout")> Property Size As Size
        <CategoryAttribute("Data")> Property PrimaryKey As Boolean
        <CategoryAttribute("Data")> Property PrimaryKeyIndex As Integer
        ''' <summary>
        ''' Typed as eFieldType2, so the grid offers only the types that enum lists; a mask field
        ''' cannot be chosen here.
        ''' </summary>
        <CategoryAttribute("Behavior")> Property DataFormat As eFieldType2
        <CategoryAttribute("Behavior")> Property MaxLength As Integer
        ''' <summary>
        ''' The description names the field types whose Validate branch clamps against this bound.
        ''' </summary>
        <CategoryAttribute("Behavior"), Description("Numeric, Decimal")> Property MinValue As Double
        <CategoryAttribute("Behavior"), Description("Numeric, Decimal")> Property MaxValue As Double
        <CategoryAttribute("Data")> Property Valence As Integer
        <CategoryAttribute("Data"), Editor(GetType(MultilineStringEditor), GetType(System.Drawing.Design.UITypeEditor))> Property Code As String

    End Class

    ''' <summary>
    ''' Shown instead of Settings when TextOnlyEditable is set, so only the tooltip can be changed.
    ''' </summary>
    Public Class SettingsText
        <CategoryAttribute("Appearance")> Property ToolTipText As String
    End Class

    ''' <summary>
    ''' Shown when ReducedEditable is set: tooltip, position and size, but no name, type or data
    ''' settings.
    ''' </summary>
    Public Class SettingsReduced
        <CategoryAttribute("Appearance")> Property ToolTipText As String
        <CategoryAttribute("Layout")> Property Location As Point
        <CategoryAttribute("Layout")> Property Size As Size
    End Class
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Builds a field for normal data entry: no edit mode and no grid snapping. IniValues reads
    ''' Me.Text, so it must follow InitializeComponent. oCursorStore is captured only after the
    ''' Editable setter has run, so the cursor restored later is the one the control has at that
    ''' point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ReducedEditable = False
        IniValues()
        ' Single-line fields may later be resized only from the left and right edges.
        bLeftRightOnly = Not Me.Multiline
        FitToGrid = False
        Editable = False
        oCursorStore = Me.Cursor
        ' Grid steps of 10 pixels across and 23 down, used by the Location setter and when a drag
        ' ends.
        FitToGridSize = New Drawing.Point(10, 23)
        OldName = ""
    End Sub

    ''' <summary>
    ''' Builds a field that is placed at run time into oParent, in edit mode with snapping on, ready
    ''' to be dragged or configured. MaxLength 255 is set only by this constructor.
    ''' </summary>
    Public Sub New(ByVal oParent As Windows.Forms.Control)
        MyBase.New()
        InitializeComponent()
        ReducedEditable = False
        IniValues()
        bLeftRightOnly = Not Me.Multiline
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        FitToGrid = True
        Editable = True
        oCursorStore = Me.Cursor
        FitToGridSize = New Drawing.Point(10, 23)
        Me.MaxLength = 255
        OldName = ""
        ' The parent's Controls collection is looked up by Name just below, so an empty name gets
        ' a fresh GUID string that no other field will share.
        If String.IsNullOrEmpty(Me.Name) Then
            Me.Name = System.Guid.NewGuid.ToString()
        End If
        ' Selecting the new field and bringing it to the front puts it on top of its neighbours,
        ' so the next mouse action reaches it.
        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()
    End Sub

#End Region

#Region "Eigenschaften"

#Region "Allgemein"
    ''' <summary>
    ''' Holds the name the field had before its first rename through the full dialog. It is written
    ''' only while still empty, so later renames keep the first name. It is hidden from the grid but
    ''' still serialised.
    ''' </summary>
    <Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property OldName As String
    ''' <summary>
    ''' Each assignment reseeds MaxLength and, for most types, Text and Value, even when the type is
    ''' unchanged. The cases run while nDataFieldType still holds the previous type, and the new
    ''' type is stored only at the end. ReadOnly and BackColor set for AUTO_INDEX stay as they are
    ''' if the type changes again later, because no other case resets them.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property DataFieldType() As eFieldType
        Get
            Return nDataFieldType
        End Get
        Set(ByVal Value As eFieldType)

            ' Every eFieldType member lies between 0 and 10. A number outside that range makes the
            ' field a normal field and returns before any MaxLength or Text change.
            If Value < 0 OrElse Value > 10 Then
                nDataFieldType = eFieldType.NORMAL_FIELD
                Return
            End If

            Select Case Value
                Case eFieldType.DATE_FIELD
                    ' Eleven characters allow a dd.MM.yyyy date plus one more.
                    Me.MaxLength = 11
                    Text = ""
                    Me.Value = ""
                Case eFieldType.DATE_NOW_FIELD
                    Me.MaxLength = 11
                    ' Text uses the culture's short date format and Value the ISO form, both read
                    ' from the clock in separate calls.
                    Text = Date2String(GetDateTime())
                    Me.Value = Date2ISODate(GetDateTime())
                Case eFieldType.MONTH_FIELD
                    Me.MaxLength = 2
                Case eFieldType.YEAR_FIELD
                    Me.MaxLength = 4
                Case eFieldType.TIME_FIELD
                    Me.MaxLength = 5
                    Text = Time2String(GetDateTime())
                    Me.Value = Time2String(GetDateTime())
                Case eFieldType.TIME_DIFF_FIELD
                    Me.MaxLength = 5
                    Text = "00:00"
                    Me.Value = "00:00"
                    ' Switching AutoTime off here stops both timers, so the field is not
                    ' overwritten with the current time.
                    Me.AutoTime = False
                Case eFieldType.NUMERIC_FIELD
                    Text = "0"
                    Me.Value = "0"
                Case eFieldType.DECIMAL_FIELD
                    ' The seed uses a comma; Validate turns dots in Text into commas and stores
                    ' Value with a dot.
                    Text = "0,0"
                    Me.Value = "0,0"
                Case eFieldType.AUTO_INDEX
                    Text = "0"
                    Me.Value = "0"
                    Me.BackColor = SystemColors.Control
                    Me.ReadOnly = True
                Case eFieldType.NORMAL_FIELD
            End Select

            nDataFieldType = Value
        End Set
    End Property
    ''' <summary>
    ''' Same seeding as DataFieldType, seen through eFieldType2. The two enums share their numbers
    ''' (Text is 0, like NORMAL_FIELD), so CType converts by number. A mask field (5) reads back as
    ''' an unnamed eFieldType2 value.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property FieldType() As eFieldType2
        Get
            Return CType(nDataFieldType, eFieldType2)
        End Get
        Set(ByVal Value As eFieldType2)

            ' The same 0 to 10 check as DataFieldType, falling back to NORMAL_FIELD.
            If Value < 0 OrElse Value > 10 Then
                nDataFieldType = eFieldType.NORMAL_FIELD
                Return
            End If

            Select Case Value
                Case eFieldType2.Date
                    Me.MaxLength = 11
                    Text = ""
                    Me.Value = ""
                Case eFieldType2.DateNow
                    Me.MaxLength = 11
                    Text = Date2String(GetDateTime())
                    Me.Value = Date2ISODate(GetDateTime())
                Case eFieldType2.Month
                    Me.MaxLength = 2
                Case eFieldType2.Year
                    Me.MaxLength = 4
                Case eFieldType2.Time
                    Me.MaxLength = 5
                    Text = Time2String(GetDateTime())
                    Me.Value = Time2String(GetDateTime())
                Case eFieldType2.TimeDiff
                    Me.MaxLength = 5
                    Text = "00:00"
                    Me.Value = "00:00"
                    Me.AutoTime = False
                Case eFieldType2.Numeric
                    Text = "0"
                    Me.Value = "0"
                Case eFieldType2.Decimal
                    Text = "0,0"
                    Me.Value = "0,0"
                Case eFieldType2.AutoIndex
                    Text = "0"
                    Me.Value = "0"
                    Me.BackColor = SystemColors.Control
                    Me.ReadOnly = True
                Case eFieldType2.Text
            End Select

            ' Stored after the cases, as in DataFieldType, so the seeding above sees the previous
            ' type.
            nDataFieldType = CType(Value, eFieldType)
        End Set
    End Property

    'Editing
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overloads Property Value() As String
        Get
            Me.Validate()
            Return sValue
        End Get
        Set(ByVal sFieldValue As String)
            sValue = sFieldValue
        End Set
    End Property
    ''' <summary>
    ''' The timers follow the type that is current when AutoTime is set: dttTimer only for
    ''' TIME_FIELD and dttDate only for DATE_NOW_FIELD, neither for any other type. The setter does
    ''' not run again when the type changes, so set the type before AutoTime.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property AutoTime() As Boolean
        Get
            Return bAutoTime
        End Get
        Set(ByVal bAT As Boolean)
            bAutoTime = bAT
            If bAutoTime Then
                If DataFieldType = eFieldType.TIME_FIELD Then
                    dttTimer.Enabled = True
                    dttDate.Enabled = False
                ElseIf DataFieldType = eFieldType.DATE_NOW_FIELD Then
                    dttTimer.Enabled = False
                    dttDate.Enabled = True
                Else
                    dttTimer.Enabled = False
                    dttDate.Enabled = False
                End If
            Else
                dttTimer.Enabled = False
                dttDate.Enabled = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' For a mask field, the mask itself becomes the starting Text and the caret goes to the start.
    ''' MaxLength is one more than the mask length. The DataFieldType setter has no mask case, so
    ''' the type must be MASK_FIELD before Mask is set for the text to be filled.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property Mask() As String
        Get
            Return sMask
        End Get
        Set(ByVal sNM As String)
            sMask = sNM
            If DataFieldType = eFieldType.MASK_FIELD Then
                Me.Text = sNM
                Me.MaxLength = Me.Text.Length + 1
                Me.SelectionStart = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Per-position case rule for mask input: 'l' lowercases, 'u' uppercases and anything else
    ''' leaves the key unchanged. InitSubMask normalises it on each accepted key.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property SubMask() As String
        Get
            Return sSubMask
        End Get
        Set(ByVal Value As String)
            sSubMask = Value
        End Set
    End Property

    ''' <summary>
    ''' An unset colour (equal to Nothing) means ReadOnlyField uses the system colours instead.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property ReadOnlyColor As Color
        Set(value As Color)
            _ReadOnlyColor = value
        End Set
        Get
            Return _ReadOnlyColor
        End Get
    End Property

    'Data
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property ReadOnlyField() As Boolean
        Get
            Return bReadOnly
        End Get
        Set(ByVal bRF As Boolean)
            bReadOnly = bRF
            If bReadOnly Then
                oBackColor = Me.BackColor
                If ReadOnlyColor = Nothing Then
                    Me.BackColor = SystemColors.Control
                Else
                    Me.BackColor = ReadOnlyColor
                End If
                Me.ReadOnly = True
            Else
                If ReadOnlyColor = Nothing Then
                    Me.BackColor = SystemColors.Window
                Else
                    Me.BackColor = oBackColor
                End If
                Me.ReadOnly = False
            End If
        End Set
    End Property
    'Validation
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property ErrorProvider() As Boolean
        Get
            Return bErrorProvider
        End Get
        Set(ByVal bEP As Boolean)
            bErrorProvider = bEP
        End Set
    End Property
    ''' <summary>
    ''' Upper bound used by Validate for numeric and decimal fields. When both bounds are 0, no
    ''' clamping happens.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property MaxValue() As Double
        Get
            Return nMaxValue
        End Get
        Set(ByVal nMV As Double)
            nMaxValue = nMV
        End Set
    End Property
    ''' <summary>
    ''' Lower bound used by Validate. Once either bound is nonzero both are applied, so a MinValue
    ''' of 5 with MaxValue left at 0 clamps every value to 0.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property MinValue() As Double
        Get
            Return nMinValue
        End Get
        Set(ByVal nMV As Double)
            nMinValue = nMV
        End Set
    End Property
    ''' <summary>
    ''' Inserted between braces as a composite format item, so it must include the argument index:
    ''' "0:D5" builds "{0:D5}", which turns 42 into "00042". It is applied only in the numeric and
    ''' decimal branches of Validate.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property Format() As String
        Get
            Return sFormat
        End Get
        Set(ByVal sF As String)
            sFormat = sF
        End Set
    End Property
    'Information
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property ToolTipText() As String
        Get
            Return ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal sTT As String)
            If bFirst Then
                bFirst = False
                If String.IsNullOrEmpty(ttToolTip.GetToolTip(Me)) Then
                    ttToolTip.SetToolTip(Me, sTT)
                End If
            Else
                ttToolTip.SetToolTip(Me, sTT)
            End If
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property ShowHelp() As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal bSH As Boolean)
            hpHelp.SetShowHelp(Me, bSH)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal sHS As String)
            If String.IsNullOrEmpty(sHS) AndAlso String.IsNullOrEmpty(HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, sHS)
        End Set
    End Property

    ''' <summary>
    ''' HelpNamespace is set on hpHelp itself, not per control, so the value applies to hpHelp as a
    ''' whole.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property HelpNamespace() As String
        Get
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal sHNS As String)
            If String.IsNullOrEmpty(sHNS) AndAlso String.IsNullOrEmpty(HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.HelpNamespace = sHNS
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property HelpNavigator() As HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal HN As HelpNavigator)
            hpHelp.SetHelpNavigator(Me, HN)
        End Set
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal sKW As String)
            hpHelp.SetHelpKeyword(Me, sKW)
        End Set
    End Property
    'Multilanguage
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal bFL As Boolean)
            bFixLanguage = bFL
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal value As Boolean)
            bEditable = value
            If bEditable Then
                bLeftRightOnly = Not Me.Multiline
                Me.BackColor = Color.LightBlue
            Else
                Try
                    If Me.Parent IsNot Nothing Then
                        If Me.Parent.ToString.StartsWith("Controls1.Panel") Then
                            Me.BackColor = oBackColor
                        Else
                            Me.BackColor = oBackColor
                        End If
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

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property TextOnlyEditable As Boolean
        Set(value As Boolean)
            _TextOnlyEditable = value
        End Set
        Get
            Return _TextOnlyEditable
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property ReducedEditable As Boolean
        Set(value As Boolean)
            _ReducedEditable = value
        End Set
        Get
            Return _ReducedEditable
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal value As Boolean)
            bMark = value
            If bEditable And bMark Then
                Me.BackColor = SystemColors.HighlightText
            ElseIf bEditable Then
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(value As Boolean)
            _FitToGrid = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize() As System.Drawing.Point
        Get
            Return _FitToGridSize
        End Get
        Set(value As System.Drawing.Point)
            _FitToGridSize = value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Data")> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(value As String)
            _Code = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Shadows Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(value As Point)
            If Me.FitToGrid Then
                MyBase.Location = New Drawing.Point((CInt(value.X / Me.FitToGridSize.X)) * Me.FitToGridSize.X, CInt(value.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Keeps the resize rule in step with Multiline while in edit mode. Outside edit mode, Editable
    ''' refreshes it when turned on.
    ''' </summary>
    Protected Overrides Sub OnMultilineChanged(e As System.EventArgs)
        If Editable Then
            bLeftRightOnly = Not Me.Multiline
        End If
        MyBase.OnMultilineChanged(e)
    End Sub

    ''' <summary>
    ''' In edit mode the focused field shows LightCoral, and losing focus sets LightBlue. Both
    ''' replace any Mark colour.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(e As System.EventArgs)
        If Editable Then
            Me.Select()
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(e As System.EventArgs)
        If Editable Then
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>
    ''' PrimaryKey, PrimaryKeyIndex and Valence are only stored and passed through the Settings
    ''' dialog; nothing in this class reads them otherwise.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Data")> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property PrimaryKey() As Boolean
        Get
            Return _PrimaryKey
        End Get
        Set(ByVal value As Boolean)
            _PrimaryKey = value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Data")> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property PrimaryKeyIndex() As Integer
        Get
            Return _PrimaryKeyIndex
        End Get
        Set(value As Integer)
            _PrimaryKeyIndex = value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Data")> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Valence() As Integer
        Get
            Return _Valence
        End Get
        Set(value As Integer)
            _Valence = value
        End Set
    End Property
#End Region

#End Region

#Region "Member"
#Region "Properties"
    ''' <summary>
    ''' Single store behind both DataFieldType and FieldType, and the switch Validate and the key
    ''' handlers test.
    ''' </summary>
    Private nDataFieldType As eFieldType

    ''' <summary>
    ''' Normalised content returned by Value. Validate writes it, and the timer ticks and type
    ''' seeding also write it through Value.
    ''' </summary>
    Private sValue As String

    Private sMask As String = ""
    Private sSubMask As String = ""

    Private bErrorProvider As Boolean
    Private bReadOnly As Boolean
    Private bAutoTime As Boolean

    ''' <summary>
    ''' True until the first ToolTipText assignment.
    ''' </summary>
    Private bFirst As Boolean = True

    ''' <summary>
    ''' Set by Backspace in KeyDown and cleared by the KeyPress of the same keystroke, which steps
    ''' the caret back.
    ''' </summary>
    Private bSpecialKey As Boolean = False

    Private nMinValue As Double
    Private nMaxValue As Double
    ''' <summary>
    ''' Mask working copy of Text. KeyDown takes it from Text, KeyPress writes the typed character
    ''' into it, and KeyUp writes it back to Text. It stays Nothing until the first KeyDown on a
    ''' mask field.
    ''' </summary>
    Private asText As Char()
    Private sFormat As String = ""
    Private bFixLanguage As Boolean = False

    Private oCursorStore As Cursor
    ''' <summary>
    ''' Point inside the field where the left button was pressed. Moves subtract it from the pointer
    ''' position, and resizes measure pointer travel from it.
    ''' </summary>
    Private oCursorOffset As Point
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False

    ''' <summary>
    ''' True for single-line fields: only left and right edges resize.
    ''' </summary>
    Private bLeftRightOnly As Boolean = True

    ''' <summary>
    ''' The four edge flags are set while hovering in edit mode and read by OnMouseDown to choose
    ''' between resizing and moving.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False

    ''' <summary>
    ''' Size at the start of a right- or bottom-edge resize; the new size is that size plus the
    ''' pointer travel.
    ''' </summary>
    Private oActualSize As Size

    Private bEditable As Boolean = False

    Private bMark As Boolean = False

    ''' <summary>
    ''' Colour to return to when leaving read-only, edit or mark colouring. It starts as the default
    ''' Color until ReadOnlyField first stores a colour.
    ''' </summary>
    Private oBackColor As Color

    Private _ReadOnlyColor As Color

    Private _TextOnlyEditable As Boolean

    Private _ReducedEditable As Boolean

    Private _FitToGrid As Boolean

    Private _FitToGridSize As System.Drawing.Point

    Private _Code As String

    Private _PrimaryKey As Boolean
    Private _PrimaryKeyIndex As Integer

    Private _Valence As Integer
#End Region

#Region "Enumeration FieldType"
    ''' <summary>
    ''' The numbers are what counts, not the order: the setters' range check and the conversion to
    ''' eFieldType2 both work by number.
    ''' </summary>
    Public Enum eFieldType
        NORMAL_FIELD = 0
        TIME_FIELD = 1
        TIME_DIFF_FIELD = 7
        DATE_FIELD = 2
        DATE_NOW_FIELD = 10
        MONTH_FIELD = 8
        YEAR_FIELD = 9
        NUMERIC_FIELD = 3
        DECIMAL_FIELD = 4
        MASK_FIELD = 5
        AUTO_INDEX = 6
    End Enum
    ''' <summary>
    ''' Same numbers as eFieldType for every member it has. MASK_FIELD's 5 is absent, so it cannot
    ''' be picked through FieldType or the Settings grid.
    ''' </summary>
    Public Enum eFieldType2
        Text = 0
        Time = 1
        TimeDiff = 7
        DateNow = 10
        [Date] = 2
        Month = 8
        Year = 9
        Numeric = 3
        [Decimal] = 4
        AutoIndex = 6
    End Enum
#End Region

#Region "Events"
    ''' <summary>
    ''' With the MaxLength of 5 seeded for TIME_FIELD, the text is hh:mm; any larger MaxLength
    ''' switches to hh:mm:ss and sets MaxLength to 8. At 9:05:07 this gives "09:05" or "09:05:07".
    ''' Value copies Text, and an eight-character Text is then skipped by Validate's time branch.
    ''' </summary>
    Private Sub dttTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dttTimer.Tick
        Dim DTime As Date = System.DateTime.Now
        If Me.MaxLength <= 5 Then
            Me.MaxLength = 5
            Text = FillWithNulls(DTime.Hour.ToString(), 2) & ":" & FillWithNulls(DTime.Minute.ToString(), 2)
        Else
            Me.MaxLength = 8
            Text = FillWithNulls(DTime.Hour.ToString(), 2) & ":" & FillWithNulls(DTime.Minute.ToString(), 2) & ":" & FillWithNulls(DTime.Second.ToString(), 2)
        End If
        Value = Text
    End Sub
    ''' <summary>
    ''' Both strings come from one clock reading, so Text (dd.MM.yyyy) and Value (yyyy-MM-dd) always
    ''' name the same day.
    ''' </summary>
    Private Sub dttDate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dttDate.Tick
        Dim DDate As Date = System.DateTime.Now
        Text = FillWithNulls(DDate.Day.ToString(), 2) & "." & FillWithNulls(DDate.Month.ToString(), 2) & "." & FillWithNulls(DDate.Year.ToString(), 4)
        Value = FillWithNulls(DDate.Year.ToString(), 4) & "-" & FillWithNulls(DDate.Month.ToString(), 2) & "-" & FillWithNulls(DDate.Day.ToString(), 2)
    End Sub
    ''' <summary>
    ''' Validation runs when focus leaves, but the event is never cancelled, so bad input does not
    ''' keep the focus; it is marked or cleared instead.
    ''' </summary>
    Private Sub DataField_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        Validate()
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Left-pads with zeros and never shortens: "7" with length 2 gives "07", "123" stays "123",
    ''' and an empty string gives "00".
    ''' </summary>
    Private Function FillWithNulls(ByVal sText As String, ByVal nLength As Integer) As String
        Return sText.PadLeft(nLength, "0"c)
    End Function
    ''' <summary>
    ''' True only when the trimmed string contains nothing but the ASCII digits 0 to 9. Signs,
    ''' separators and spaces inside make it False, and so does null or empty input. A string of
    ''' only spaces trims to empty, skips the loop and returns True.
    ''' </summary>
    Private Function IsNumber(ByVal sNumber As String) As Boolean
        Dim nText As Integer
        If String.IsNullOrEmpty(sNumber) Then
            Return False
        End If
        sNumber = sNumber.Trim()
        For nText = 0 To sNumber.Length - 1
            Select Case AscW(sNumber.Substring(nText, 1))
                Case 48 To 57

                Case Else
                    Return False
            End Select
        Next
        Return True
    End Function
    ''' <summary>
    ''' Each call reads the clock anew, so two calls in one expression can straddle a change of day
    ''' or year.
    ''' </summary>
    Private Function GetDateTime() As DateTime
        Dim oDateTime As DateTime = DateTime.Now
        Return oDateTime
    End Function
    ''' <summary>
    ''' Format follows the current culture's short date pattern, unlike the fixed dd.MM.yyyy of
    ''' String2DateString.
    ''' </summary>
    Private Function Date2String(ByVal dtDate As DateTime) As String
        Return dtDate.ToShortDateString()
    End Function
    ''' <summary>
    ''' Always 24-hour hh:mm with leading zeros.
    ''' </summary>
    Private Function Time2String(ByVal dtTime As DateTime) As String
        Dim sTime As String
        sTime = FillWithNulls(dtTime.Hour.ToString(), 2) & ":" & FillWithNulls(dtTime.Minute.ToString(), 2)
        Return sTime
    End Function
    ''' <summary>
    ''' Turns loose time input into a time string, or "99:99" for anything unusable. Up to two
    ''' leading digits collect in sMinutes, which is written first in the result. Collection stops
    ''' after one digit once the value exceeds 2, or at the first colon. Later digits go to sHours
    ''' until a second colon, then to sSeconds. Examples: "930" gives "09:30", "1230" and "12:30"
    ''' give "12:30", "25" gives "02:05", "24" gives "24:00", "9a" gives "99:99".
    ''' </summary>
    Private Function String2TimeString(ByVal sTime As String) As String
        Dim sHours As String = ""
        Dim sMinutes As String = ""
        Dim sSeconds As String = ""

        Dim bHourError As Boolean = False
        Dim bMinError As Boolean = False
        Dim bSecError As Boolean = False
        Dim bStdError As Boolean = False

        If sTime Is Nothing Then sTime = ""
        ' Quotes are stripped so that pasted or quoted values parse the same as typed ones.
        sTime = sTime.Replace("""", "").Replace("'", "").Trim

        ' When a date part comes first, everything before the two characters ahead of the first
        ' colon is cut off, so "1.2.3 09:30" becomes "09:30". The Try absorbs a colon in the first
        ' two positions, where the start index would be negative.
        If sTime.IndexOf(":"c) > -1 Then
            If sTime.IndexOf("/"c) > -1 OrElse sTime.IndexOf("."c) > -1 OrElse sTime.IndexOf("-"c) > -1 Then
                Try
                    sTime = sTime.Substring(sTime.IndexOf(":"c) - 2)
                    sTime = sTime.Replace("T", "").Replace("t", "").Trim()
                Catch

                End Try
            End If
        End If

        For i = 0 To sTime.Length - 1
            Select Case AscW(sTime.Substring(i, 1))
                Case 48 To 57
                    If i < 2 AndAlso Not bHourError Then
                        sMinutes &= sTime.Substring(i, 1)
                        ' Once the leading digits exceed 2, a second digit can no longer join
                        ' them: "9" stops at once, "1" lets the next digit in, and "12" stops
                        ' there.
                        If Convert.ToInt32(sMinutes) > 2 Then
                            bHourError = True
                        End If
                    ElseIf bMinError Then
                        sSeconds &= sTime.Substring(i, 1)
                    Else
                        sHours &= sTime.Substring(i, 1)
                    End If
                ' The first colon closes the leading group, and a second colon sends the remaining
                ' digits to sSeconds.
                Case 58
                    If bSecError Then
                        bMinError = True
                    Else
                        bHourError = True
                        bSecError = True
                    End If
                ' Any other character, letters and spaces included, makes the whole input an
                ' error.
                Case Else
                    bStdError = True
            End Select
        Next

        If Not bStdError Then
            ' Leading values 0 to 23 keep their split. Exactly 24 forces the second part to "00"
            ' and drops any digits collected there. Above 24, the second digit moves to the front
            ' of sHours: "25" becomes "2" and "5", then "02:05".
            sMinutes = FillWithNulls(sMinutes, 2)
            If Convert.ToInt32(sMinutes) < 24 Then
                sHours = FillWithNulls(sHours, 2)
                If Convert.ToInt32(sHours) > 59 Then
                    bStdError = True
                End If
            ElseIf Convert.ToInt32(sMinutes) = 24 Then
                sHours = "00"
            Else
                Dim sTempMinutes = sHours
                sHours = sMinutes.Substring(1, 1)
                sHours &= sTempMinutes
                sMinutes = sMinutes.Substring(0, 1)
            End If
            sMinutes = FillWithNulls(sMinutes, 2)
            sHours = FillWithNulls(sHours, 2)
            ' Without seconds, a second part of three or more digits or of 60 and above is an
            ' error, as is a leading part of 24 or more. With seconds, the check below covers all
            ' three parts.
            If sHours.Length >= 3 OrElse Convert.ToInt32(sHours) >= 60 OrElse Convert.ToInt32(sMinutes) >= 24 Then
                If sSeconds.Length = 0 Then
                    bStdError = True
                End If
            End If
            If sSeconds.Length > 0 Then
                sSeconds = FillWithNulls(sSeconds, 2)
                If sSeconds.Length >= 3 OrElse Convert.ToInt32(sSeconds) >= 60 OrElse sHours.Length >= 3 OrElse Convert.ToInt32(sHours) >= 60 OrElse Convert.ToInt32(sMinutes) >= 24 Then
                    bStdError = True
                End If
            End If
        End If

        If Not bStdError Then
            String2TimeString = sMinutes & ":" & sHours
            If sSeconds.Length > 0 Then
                String2TimeString &= ":" & sSeconds
            End If
        Else
            ' Validate compares against this exact string to detect failure.
            String2TimeString = "99:99"
        End If

    End Function
    ''' <summary>
    ''' Parses loose date input into dd.MM.yyyy, or returns "" when it fails. It strips quotes and
    ''' any time part, turns every separator into a dot, and swaps a month name for its number. It
    ''' then splits the digits into day, month and year, fills a missing month or year from the
    ''' clock, widens two-digit years, and checks the result with CDate. Examples: "5.3" becomes day
    ''' 5 of month 3 in the current year, "1503" gives 15.03 of the current year, and "15032024"
    ''' gives "15.03.2024".
    ''' </summary>
    Private Function String2DateString(ByVal sDate As String) As String
        Dim sDays As String = ""
        Dim sMonths As String = ""
        Dim sYears As String = ""
        Dim sImp As String
        Dim sTime As String = ""

        Dim bMonthError As Boolean = False
        Dim bYearError As Boolean = False
        Dim bShortYear As Boolean = False
        Dim bStdError As Boolean = False

        Dim nPoints As Integer = 0

        If sDate Is Nothing Then sDate = ""
        sDate = sDate.Replace("""", "").Replace("'", "").Replace("#", "").Trim

        ' Everything from the first 't' or 'T' on is dropped when a digit comes before it, which
        ' removes the time part of an ISO date-time but keeps month names such as August.
        If sDate.ToLower.IndexOf("t"c) > 0 AndAlso Char.IsDigit(sDate, sDate.ToLower.IndexOf("t"c) - 1) Then
            sDate = sDate.Substring(0, sDate.ToLower.IndexOf("t"c))
        Else
            ' Without a 'T', a colon marks a time part: walking back from it over digits, the
            ' string is cut at the first non-digit, so "1.2.3 09:30" becomes "1.2.3". If only
            ' digits precede the colon, nothing is cut here.
            If sDate.IndexOf(":"c) > -1 Then
                Try
                    For i = sDate.ToLower.IndexOf(":"c) - 1 To 0 Step -1
                        Select Case AscW(sDate.Substring(i, 1))
                            Case 48 To 57

                            Case Else
                                sDate = sDate.Substring(0, i).Trim
                                Exit For
                        End Select
                    Next
                Catch
                End Try
            End If
        End If

        ' Comma, colon, hyphen and space all become dots or vanish. Spaces are removed outright,
        ' so a month name needs a real separator: "5-march-2024" becomes "5.march.2024".
        sDate = sDate.Replace(",", ".").Replace(":", ".").Replace("-", ".").Replace(" ", "").Trim
        sDate = sDate.Replace("..", ".").Replace("...", ".")

        If sDate.EndsWith(".") Then
            sDate = sDate.Substring(0, sDate.Length - 1)
        End If

        Dim ciTemp As Globalization.CultureInfo
        Dim nCount As Integer
        ' Month names come from the installed UI culture, not the current culture. The first name
        ' found, scanning from month one, is replaced by its 1-based number. Empty names are
        ' skipped, and only the first match is replaced.
        ciTemp = Globalization.CultureInfo.InstalledUICulture
        nCount = 0
        For Each sName As String In ciTemp.DateTimeFormat.MonthNames
            nCount += 1
            If sName.Length > 0 Then
                If sDate.ToLower.IndexOf(sName.ToLower) > -1 Then
                    sDate = sDate.ToLower.Replace(sName.ToLower, nCount.ToString())
                    Exit For
                End If
            End If
        Next

        ' Only digits and dots survive; nPoints counts the dots so that the next step can tell
        ' whether separators were given.
        For i = 0 To sDate.Length - 1
            Select Case AscW(sDate.Substring(i, 1))
                Case 48 To 57
                    sTime &= sDate.Substring(i, 1)
                Case 46
                    sTime &= sDate.Substring(i, 1)
                    nPoints += 1
            End Select
        Next

        sDate = sTime

        ' Six or eight digits with at most one dot are read as ddMMyy or ddMMyyyy: "050324"
        ' becomes "05.03.24". Other digit-only lengths go on to the position rules below.
        If nPoints = 0 Then
            If sDate.Length = 6 Then
                sDate = sDate.Substring(0, 2) & "." & sDate.Substring(2, 2) & "." & sDate.Substring(4, 2)
            ElseIf sDate.Length = 8 Then
                sDate = sDate.Substring(0, 2) & "." & sDate.Substring(2, 2) & "." & sDate.Substring(4, 4)
            End If
        ElseIf nPoints = 1 Then
            sDate = sDate.Replace(".", "")
            If sDate.Length = 6 Then
                sDate = sDate.Substring(0, 2) & "." & sDate.Substring(2, 2) & "." & sDate.Substring(4, 2)
            ElseIf sDate.Length = 8 Then
                sDate = sDate.Substring(0, 2) & "." & sDate.Substring(2, 2) & "." & sDate.Substring(4, 4)
            End If
        End If

        If sDate.Length = 0 Then bStdError = True

        ' Dots switch the target from day to month to year. For dot-free strings, the length fixes
        ' the split positions: length 2 is d and M, lengths 3 and 4 are dd and the month, length 5
        ' is d, MM and yy, length 7 is d, MM and yyyy. A single digit is only a day, and more than
        ' eight digits is an error. Any digit before the first switch goes to sDays.
        For i = 0 To sDate.Length - 1
            Select Case AscW(sDate.Substring(i, 1))
                Case 48 To 57
                    If IsNumber(sDate) Then
                        Select Case sDate.Length
                            Case 1

                            Case 2
                                If i = 1 Then
                                    bMonthError = True
                                    bShortYear = True
                                End If
                            Case 3, 4
                                If i = 2 Then
                                    bMonthError = True
                                    bShortYear = True
                                End If
                            Case 5, 7
                                If i = 1 Then
                                    bMonthError = True
                                ElseIf i = 3 Then
                                    bYearError = True
                                End If
                            Case 6, 8
                                If i = 2 Then
                                    bMonthError = True
                                ElseIf i = 4 Then
                                    bYearError = True
                                End If
                            Case Else
                                bStdError = True
                        End Select
                    End If
                    If bMonthError And bYearError Then
                        sYears &= sDate.Substring(i, 1)
                    ElseIf bMonthError And Not bYearError Then
                        sMonths &= sDate.Substring(i, 1)
                    ElseIf Not bMonthError And Not bYearError Then
                        sDays &= sDate.Substring(i, 1)
                    End If
                Case 46
                    If Not bMonthError Then
                        bMonthError = True
                    Else
                        bYearError = True
                    End If
                Case Else
                    bStdError = True
            End Select

        Next

        ' A lone digit is taken as a day, so the month and year both come from the clock.
        If sDate.Length = 1 Then
            bMonthError = True
        End If

        If Not bYearError Then
            bShortYear = True
        End If

        ' With no year given, the current year is used; with no month given, the current month.
        If bShortYear And sYears.Length = 0 Then
            sYears = GetDateTime().Year.ToString()
        End If

        If bMonthError And sMonths.Length = 0 Then
            sMonths = GetDateTime().Month.ToString()
        End If

        If Not bStdError Then
            ' Two-digit years use a window around the clock year. If the year 49 years back lies
            ' in the previous century, values at or above its last two digits go to that century:
            ' when that year is 1975, "80" gives 1980 and "24" keeps the current century. If 50
            ' years ahead lies in the next century, values up to its last two digits go there, and
            ' the rest to the current century.
            If Convert.ToInt32(sYears) < 100 Then
                sImp = GetDateTime().Year.ToString()
                Try
                    If CInt(sImp.Substring(0, 2)) > CInt((GetDateTime().Year - 49).ToString.Substring(0, 2)) Then
                        If Convert.ToInt32((GetDateTime().Year - 49).ToString.Substring(2, 2)) <= Convert.ToInt32(sYears) Then
                            sYears = (GetDateTime().Year - 49).ToString().Substring(0, 2) & FillWithNulls(sYears, 2)
                        Else
                            sYears = GetDateTime().Year.ToString().Substring(0, 2) & FillWithNulls(sYears, 2)
                        End If
                    End If
                Catch

                End Try
                Try
                    If CInt(sImp.Substring(0, 2)) < CInt((GetDateTime().Year + 50).ToString.Substring(0, 2)) Then
                        If Convert.ToInt32((GetDateTime().Year + 50).ToString.Substring(2, 2)) >= Convert.ToInt32(sYears) Then
                            sYears = (GetDateTime().Year + 50).ToString().Substring(0, 2) & FillWithNulls(sYears, 2)
                        Else
                            sYears = sImp.Substring(0, 2) & FillWithNulls(sYears, 2)
                        End If
                    End If
                Catch

                End Try
            End If

            sDays = FillWithNulls(sDays, 2)
            sMonths = FillWithNulls(sMonths, 2)
            sYears = FillWithNulls(sYears, 4)

            ' CDate parses with the current culture, so the dd.MM.yyyy string passes only where
            ' that culture reads it as day, month, year. Impossible days such as 31.02 fail and
            ' give "".
            Try
                Dim dtCheck As Date = CDate(sDays & "." & sMonths & "." & sYears)
                bStdError = False
            Catch
                bStdError = True
            End Try
        End If

        If Not bStdError Then
            String2DateString = sDays & "." & sMonths & "." & sYears
        Else
            String2DateString = ""
        End If

    End Function
    ''' <summary>
    ''' Returns yyyy-MM-dd. It first lets CDate read the input directly; if that fails, it
    ''' normalises the input through String2DateString and tries again. If both fail it returns
    ''' Nothing, which callers that take a Substring of the result must allow for.
    ''' </summary>
    Private Function String2ISODate(ByVal sDate As String) As String
        Try
            Dim tmpDate As DateTime = CDate(sDate)
            String2ISODate = FillWithNulls(tmpDate.Year.ToString(), 4) & "-" & FillWithNulls(tmpDate.Month.ToString(), 2) & "-" & FillWithNulls(tmpDate.Day.ToString(), 2)
        Catch
            Try
                sDate = String2DateString(sDate)
                Dim tmpDate As DateTime = CDate(sDate)
                String2ISODate = FillWithNulls(tmpDate.Year.ToString(), 4) & "-" & FillWithNulls(tmpDate.Month.ToString(), 2) & "-" & FillWithNulls(tmpDate.Day.ToString(), 2)
            Catch
                String2ISODate = Nothing
            End Try
        End Try
    End Function
    ''' <summary>
    ''' Same yyyy-MM-dd layout as String2ISODate and the dttDate tick, with a four-digit year and
    ''' two-digit month and day.
    ''' </summary>
    Private Function Date2ISODate(ByVal dtDate As DateTime) As String
        Return FillWithNulls(dtDate.Year.ToString(), 4) & "-" & FillWithNulls(dtDate.Month.ToString(), 2) & "-" & FillWithNulls(dtDate.Day.ToString(), 2)
    End Function
#End Region

#Region "Subs"
    ''' <summary>
    ''' Resets the content and validation state for a new field. It is called from both constructors
    ''' before any other setting.
    ''' </summary>
    Private Sub IniValues()
        sValue = Me.Text
        nDataFieldType = eFieldType.NORMAL_FIELD
        bReadOnly = False
        bErrorProvider = True
        bAutoTime = False
    End Sub

    ''' <summary>
    ''' Paints the tooltip with the standard background, border and text, in that order so the text
    ''' ends up on top.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub
#End Region

#Region "Validations"

    ''' <summary>
    ''' Takes only the first character, so an empty string throws. Every caller passes a
    ''' one-character Substring.
    ''' </summary>
    Private Function AscW(ByVal sString As String) As Integer
        Return AscW(CChar(sString.Substring(0, 1)))
    End Function
    ''' <summary>
    ''' Rebuilds the character's UTF-16 code unit from its encoded bytes. On little-endian hosts,
    ''' ':' gives 58, '.' gives 46 and '0' to '9' give 48 to 57, the values the parsers' Select Case
    ''' ranges test.
    ''' </summary>
    Private Function AscW(ByVal sChar As Char) As Integer
        Dim nChar() As Byte = System.Text.Encoding.Unicode.GetBytes(sChar)
        Dim nRetChar As Integer

        If BitConverter.IsLittleEndian Then
            nRetChar = nChar(0) Or (CInt(nChar(1)) << 8 And _
                &HFF00)
        Else
            nRetChar = nChar(1) Or (CInt(nChar(0)) << 8 And _
                &HFF00)
        End If
        Return nRetChar
    End Function

    ''' <summary>
    ''' Brings Text and sValue into line with the field type. It is called on Validating and by
    ''' every read of Value. Failing input either gets an error mark from errpError, with Text kept,
    ''' or has Text cleared or replaced when bErrorProvider is off; sValue is always reset on
    ''' failure.
    ''' </summary>
    Private Overloads Sub Validate()

        Select Case nDataFieldType

            'Date Time
            Case eFieldType.TIME_FIELD, eFieldType.TIME_DIFF_FIELD
                ' Only enabled fields with one to five characters are parsed. Longer text, such as
                ' the hh:mm:ss written by the timer, leaves Text and sValue as they are.
                If Me.Enabled AndAlso Me.Text.Length > 0 And Me.TextLength < 6 Then
                    Dim sT As String = String2TimeString(Me.Text)
                    If sT = "99:99" Then
                        If bErrorProvider Then
                            ' The error text is the expected format. The bad text stays so the
                            ' user can correct it.
                            errpError.SetError(Me, "hh:mm")
                        Else
                            Text = ""
                        End If
                        sValue = ""
                    Else
                        errpError.SetError(Me, "")
                        Text = sT
                        sValue = sT
                    End If
                End If
            Case eFieldType.DATE_FIELD, eFieldType.DATE_NOW_FIELD
                Try
                    ' Text shows dd.MM.yyyy while sValue gets yyyy-MM-dd; empty Text clears sValue
                    ' and the error; unreadable Text gets the format hint.
                    Dim sD As String = String2DateString(Me.Text)
                    If String.IsNullOrEmpty(sD) Then
                        If bErrorProvider Then
                            If Not String.IsNullOrEmpty(Me.Text) Then
                                errpError.SetError(Me, "dd.MM.yyyy")
                            Else
                                errpError.SetError(Me, "")
                            End If
                        Else
                            Text = ""
                        End If
                        sValue = ""
                    Else
                        errpError.SetError(Me, "")
                        Text = sD
                        sValue = String2ISODate(sD)
                    End If
                Catch
                    If Not String.IsNullOrEmpty(Me.Text) Then
                        errpError.SetError(Me, "dd.MM.yyyy")
                    Else
                        errpError.SetError(Me, "")
                    End If
                    Text = ""
                    sValue = ""
                End Try
            ' Only a digit string is accepted. It is placed into "01.<text>.1900" and read back as
            ' the two-digit month from the ISO form: "3" gives "03". An impossible month such as
            ' "13" makes String2ISODate return Nothing, and the Substring then fails into the
            ' inner Catch, which empties Text and sValue with no error shown.
            Case eFieldType.MONTH_FIELD
                Try
                    If IsNumber(Me.Text) Then
                        ' Day 01 and year 1900 are fixed so that only the month can make the parse
                        ' fail.
                        Dim sD As String = String2DateString("01." & Me.Text & ".1900")
                        If Text = "" Then
                            If bErrorProvider Then
                                If Not String.IsNullOrEmpty(Me.Text) Then
                                    errpError.SetError(Me, "MM")
                                Else
                                    errpError.SetError(Me, "")
                                End If
                                Text = ""
                            Else
                                Text = ""
                            End If
                            sValue = ""
                        Else
                            errpError.SetError(Me, "")
                            Try
                                Text = String2ISODate(sD).Substring(5, 2)
                                sValue = String2ISODate(sD).Substring(5, 2)
                            Catch
                                Text = ""
                                sValue = ""
                            End Try
                        End If
                    Else
                        If bErrorProvider Then
                            If Not String.IsNullOrEmpty(Me.Text) Then
                                errpError.SetError(Me, "MM")
                            Else
                                errpError.SetError(Me, "")
                            End If
                            Text = ""
                        Else
                            Text = ""
                        End If
                        sValue = ""
                    End If
                Catch
                    If Not String.IsNullOrEmpty(Me.Text) Then
                        errpError.SetError(Me, "MM")
                    Else
                        errpError.SetError(Me, "")
                    End If
                    Text = ""
                    sValue = ""
                End Try
            ' The text becomes the year of "01.01.<text>" and so goes through the two-digit
            ' window: "2024" stays, and a two-digit value gains its century from the window in
            ' String2DateString.
            Case eFieldType.YEAR_FIELD
                Try
                    If IsNumber(Me.Text) Then
                        Dim sD As String = String2DateString("01.01." & Me.Text)
                        If String.IsNullOrEmpty(Me.Text) Then
                            If bErrorProvider Then
                                If Not String.IsNullOrEmpty(Me.Text) Then
                                    errpError.SetError(Me, "YYYY")
                                Else
                                    errpError.SetError(Me, "")
                                End If
                                Text = ""
                            Else
                                Text = ""
                            End If
                            sValue = ""
                        Else
                            errpError.SetError(Me, "")
                            Try
                                Text = String2ISODate(sD).Substring(0, 4)
                                sValue = String2ISODate(sD).Substring(0, 4)
                            Catch
                                Text = ""
                                sValue = ""
                            End Try
                        End If
                    Else
                        If bErrorProvider Then
                            If Not String.IsNullOrEmpty(Me.Text) Then
                                errpError.SetError(Me, "YYYY")
                            Else
                                errpError.SetError(Me, "")
                            End If
                            Text = ""
                        Else
                            Text = ""
                        End If
                        sValue = ""
                    End If
                Catch
                    If Not String.IsNullOrEmpty(Me.Text) Then
                        errpError.SetError(Me, "YYYY")
                    Else
                        errpError.SetError(Me, "")
                    End If
                    Text = ""
                    sValue = ""
                End Try
                'Numeric
            Case eFieldType.NUMERIC_FIELD, eFieldType.AUTO_INDEX
                Try
                    If Not IsNumber(Me.Text) Then
                        If bErrorProvider Then
                            errpError.SetError(Me, "0")
                        Else
                            Me.Text = "0"
                        End If
                        Me.sValue = "0"
                    Else
                        If bErrorProvider Then errpError.SetError(Me, "")
                        If CLng(nMinValue) <> 0 OrElse CLng(nMaxValue) <> 0 Then
                            If CLng(Me.Text) < nMinValue Then Me.Text = nMinValue.ToString()
                            If CLng(Me.Text) > nMaxValue Then Me.Text = nMaxValue.ToString()
                        End If
                        If Not String.IsNullOrEmpty(sFormat) Then
                            ' Format is applied after clamping. With "0:D3", the text "7" becomes
                            ' "007", and that formatted text is also what sValue receives.
                            Me.Text = String.Format("{" & sFormat & "}", CInt(Me.Text))
                        End If
                        Me.sValue = Me.Text
                    End If
                Catch
                    Me.sValue = "0"
                End Try
                'Decimal
            Case eFieldType.DECIMAL_FIELD
                Try
                    Text = Text.Replace(".", ",")
                    If Text.Substring(0, 1) = "," Then
                        Text = "0" & Text
                    End If
                    Dim outD As Decimal
                    If Not String.IsNullOrEmpty(Text) AndAlso Not Decimal.TryParse(Text, outD) Then
                        If bErrorProvider Then
                            errpError.SetError(Me, "0.0")
                        Else
                            Me.Text = "0,0"
                        End If
                        Me.sValue = "0.0"
                    Else
                        If bErrorProvider Then errpError.SetError(Me, "")
                        If Not (nMinValue = 0 And nMaxValue = 0) Then
                            ' The bounds are compared with Text as numbers, and an out-of-range
                            ' value is replaced by the bound's own string form.
                            If Text < nMinValue Then Text = nMinValue.ToString()
                            If Text > nMaxValue Then Text = nMaxValue.ToString()
                        End If
                        If Not String.IsNullOrEmpty(sFormat) Then
                            Text = String.Format("{" & sFormat & "}", CDbl(Text))
                        End If
                        Me.sValue = Text
                        Me.sValue = Me.sValue.Replace(",", ".")
                    End If
                Catch
                    Me.sValue = "0.0"
                End Try

            ' Plain and mask fields: sValue is Text unchanged, placeholders of a mask included.
            Case Else
                Me.sValue = Text
        End Select

    End Sub

#End Region

#Region "Key Press"

    ''' <summary>
    ''' Rebuilds sSubMask to one entry per mask position plus one, each 'l', 'u' or 'n',
    ''' case-insensitively. Positions past the end of the old sSubMask become 'n' through the Catch.
    ''' With mask "##-%%" and SubMask "uU", the result is "uunnnn".
    ''' </summary>
    Private Sub InitSubMask()
        Dim nText As Integer
        Dim sNewSubMask As String = ""
        For nText = 0 To sMask.Length
            Try
                Select Case sSubMask.Substring(nText, 1).ToLower().ToString
                    Case "l"
                        sNewSubMask &= "l"
                    Case "u"
                        sNewSubMask &= "u"
                    Case Else
                        sNewSubMask &= "n"
                End Select
            Catch
                sNewSubMask &= "n"
            End Try
        Next
        sSubMask = sNewSubMask
    End Sub

    ''' <summary>
    ''' For mask fields, handles the keys that remove characters and snapshots Text into asText for
    ''' KeyPress and KeyUp. Text that has drifted from the mask length is first reset to the bare
    ''' mask, which discards what was typed. Setting Handled does not stop the KeyPress of the same
    ''' key, which is how the Backspace caret step happens there.
    ''' </summary>
    Private Sub DataField_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim nPosition As Integer

        If nDataFieldType = eFieldType.MASK_FIELD Then
            If Not String.IsNullOrEmpty(sMask) Then

                nPosition = Me.SelectionStart

                If Me.Text.Length <> sMask.Length Then
                    Me.Text = sMask
                End If

                asText = Me.Text.ToCharArray()

                Select Case e.KeyCode
                    ' A placeholder ('#', '%' or '&') left of the caret is put back into asText;
                    ' literal mask characters cannot be erased. With mask "%%-%%", Text "12-34"
                    ' and the caret at 4, Text becomes "12-%4", and KeyPress then moves the caret
                    ' to 3.
                    Case Keys.Back
                        If nPosition > 0 Then
                            Select Case sMask.Substring(nPosition - 1, 1)
                                Case "#", "%", "&"
                                    If nPosition - 1 >= 0 And nPosition <= sMask.Length Then
                                        asText(nPosition - 1) = CChar(sMask.Substring(nPosition - 1, 1))
                                    End If
                                Case Else

                            End Select
                        End If


                        Me.Text = New String(asText).Substring(0, sMask.Length)
                        Me.SelectionStart = nPosition
                        Me.SelectionLength = 0
                        bSpecialKey = True
                        e.Handled = True
                    ' Delete restores the placeholder under the caret and moves the caret one
                    ' place right. At the end of the mask nothing changes, but the key is still
                    ' marked handled.
                    Case Keys.Delete
                        If nPosition < sMask.Length Then
                            Select Case sMask.Substring(nPosition, 1)
                                Case "#", "%", "&"
                                    If nPosition >= 0 And nPosition <= sMask.Length Then
                                        asText(nPosition) = CChar(sMask.Substring(nPosition, 1))
                                    End If
                                Case Else

                            End Select
                            Me.Text = New String(asText).Substring(0, sMask.Length)
                            Me.SelectionStart = nPosition + 1
                            Me.SelectionLength = 0
                        End If
                        e.Handled = True
                    Case Else
                        e.Handled = False
                End Select
            End If
        End If

        If Editable And Not TextOnlyEditable And Not ReducedEditable AndAlso e.KeyCode = Keys.Delete Then
            Me.Parent.Controls.Remove(Me)
            e.Handled = True
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Writes an accepted key into asText at the caret and moves nPosition past any literal mask
    ''' characters to the next placeholder. '#' takes letters, '%' digits and '&amp;' letters or
    ''' digits; only '#' and '%' apply SubMask casing. With mask "%%-%%", typing '1' at 0 lands at
    ''' 1, and typing at 1 lands at 3. At or beyond the mask end nothing is written.
    ''' </summary>
    Private Sub DataField_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim nPosition As Integer
        Dim i As Integer

        If nDataFieldType = eFieldType.MASK_FIELD Then
            If Not String.IsNullOrEmpty(sMask) Then
                nPosition = Me.SelectionStart
                If nPosition < sMask.Length Then
                    ' The key is written into asText at the caret, and KeyUp writes asText back
                    ' to Text. asText comes from the KeyDown of the same keystroke.
                    Select Case sMask.Substring(nPosition, 1)
                        Case "#"
                            If Char.IsLetter(e.KeyChar) Then
                                ' SubMask is normalised on every accepted key, so it may be set or
                                ' changed at any time before typing.
                                InitSubMask()
                                Select Case sSubMask.Substring(nPosition, 1)
                                    Case "l"
                                        asText(nPosition) = Char.ToLower(e.KeyChar)
                                    Case "u"
                                        asText(nPosition) = Char.ToUpper(e.KeyChar)
                                    Case "n"
                                        asText(nPosition) = e.KeyChar
                                End Select

                                nPosition += 1
                                For i = nPosition To sMask.Length - 1
                                    Select Case sMask.Substring(i, 1)
                                        Case "#", "%", "&"
                                            GoTo LastStepMask
                                        Case Else
                                            nPosition += 1
                                    End Select
                                Next
                            End If
                        Case "%"
                            If Char.IsDigit(e.KeyChar) Then
                                InitSubMask()
                                Select Case sSubMask.Substring(nPosition, 1)
                                    Case "l"
                                        asText(nPosition) = Char.ToLower(e.KeyChar)
                                    Case "u"
                                        asText(nPosition) = Char.ToUpper(e.KeyChar)
                                    Case "n"
                                        asText(nPosition) = e.KeyChar
                                End Select

                                nPosition += 1
                                For i = nPosition To sMask.Length - 1
                                    Select Case sMask.Substring(i, 1)
                                        Case "#", "%", "&"
                                            GoTo LastStepMask
                                        Case Else
                                            nPosition += 1
                                    End Select
                                Next
                            End If
                        ' No casing rule is applied here, and the search for the next placeholder
                        ' leaves by Exit For, which reaches LastStepMask just as the GoTo does in
                        ' the other cases.
                        Case "&"
                            If Char.IsLetterOrDigit(e.KeyChar) Then
                                asText(nPosition) = e.KeyChar
                                nPosition += 1
                                For i = nPosition To sMask.Length - 1
                                    Select Case sMask.Substring(i, 1)
                                        Case "#", "%", "&"
                                            Exit For
                                        Case Else
                                            nPosition += 1
                                    End Select
                                Next
                            End If
                        Case Else

                    End Select
                End If
' Reached after every mask key; bSpecialKey is set only by Backspace in KeyDown. Neither it nor a
' typed key goes into the TextBox itself: Backspace steps the caret back one place (at the start it
' stays), an accepted key moves it to the next input slot in nPosition, one that does not fit leaves
' it where it is.
LastStepMask:
                If bSpecialKey Then
                    bSpecialKey = False
                    If nPosition > 0 Then Me.SelectionStart = nPosition - 1
                    Me.SelectionLength = 0
                    e.Handled = True
                ElseIf Not Char.IsControl(e.KeyChar) Then
                    Me.SelectionStart = nPosition
                    Me.SelectionLength = 0
                    e.Handled = True
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies the asText edits into Text for mask fields, and marks every key-up handled whatever
    ''' the type. If asText is still Nothing (no KeyDown has run), New String gives "" and the caret
    ''' is only moved forward over literal mask characters.
    ''' </summary>
    Private Sub DataField_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim nPosition As Integer

        If nDataFieldType = eFieldType.MASK_FIELD Then
            If Not String.IsNullOrEmpty(sMask) Then
                If String.IsNullOrEmpty(New String(asText)) Then
                    Me.SelectionLength = 0
                    nPosition = Me.SelectionStart
                    For i = nPosition To sMask.Length - 1
                        Select Case sMask.Substring(i, 1)
                            Case "#", "%", "&"
                                Exit For
                            Case Else
                                Me.SelectionStart += 1
                        End Select
                    Next
                Else
                    nPosition = Me.SelectionStart
                    ' Text is rebuilt from asText, cut to the mask length, and the caret stays
                    ' where KeyPress or the TextBox left it.
                    Me.Text = New String(asText).Substring(0, sMask.Length)
                    Me.SelectionStart = nPosition
                    Me.SelectionLength = 0
                End If
            End If
        End If
        e.Handled = True
    End Sub

#End Region

#Region "Movable Field"

    ''' <summary>
    ''' In edit mode, clicks configure or move the field instead of reaching the base control. A
    ''' right-click opens the dialog that fits the mode. A left click with Ctrl toggles Mark;
    ''' without Ctrl it starts a resize if OnMouseMove last found the pointer on an edge, otherwise
    ''' a move. Outside edit mode, the base handling runs.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            If TextOnlyEditable Then
                If e.Button = MouseButtons.Right Then
                    Dim sT As New SettingsText
                    sT.ToolTipText = ToolTipText
                    Dim oPropForm As New PropertyViewer(sT)
                    oPropForm.ShowDialog()
                    oPropForm.Dispose()
                    ToolTipText = sT.ToolTipText
                End If
            ElseIf ReducedEditable Then
                If e.Button = MouseButtons.Right Then
                    Dim sT As New SettingsReduced
                    sT.ToolTipText = ToolTipText
                    ' Location is read and written through the shadowed property, so a position
                    ' chosen in the dialog is snapped when FitToGrid is on.
                    sT.Location = Me.Location
                    sT.Size = Me.Size
                    Dim oPropForm As New PropertyViewer(sT)
                    oPropForm.ShowDialog()
                    oPropForm.Dispose()
                    ToolTipText = sT.ToolTipText
                    Location = sT.Location
                    Me.Size = sT.Size
                End If
                If e.Button = MouseButtons.Left Then
                    If ModifierKeys = Keys.Control Then
                        If Mark Then
                            Mark = False
                        Else
                            Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else
                            oCursorStore = Cursor
                            Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            Else
                If e.Button = MouseButtons.Right Then
                    Dim sPF As New Settings
                    sPF.Name = Me.Name
                    sPF.Text = Text
                    sPF.Anchor = Me.Anchor
                    sPF.Location = Me.Location
                    sPF.Size = Me.Size
                    sPF.PrimaryKey = PrimaryKey
                    sPF.PrimaryKeyIndex = PrimaryKeyIndex
                    sPF.MaxLength = Me.MaxLength
                    sPF.MinValue = Me.MinValue
                    sPF.MaxValue = Me.MaxValue
                    sPF.DataFormat = Me.FieldType
                    sPF.Valence = Me.Valence
                    sPF.Code = Me.Code
                    Dim oPropForm As New PropertyViewer(sPF)
                    oPropForm.ShowDialog()
                    oPropForm.Dispose()
                    ' OldName keeps the first name this dialog replaced; later renames leave it
                    ' alone.
                    If Me.Name <> sPF.Name AndAlso String.IsNullOrEmpty(OldName) Then
                        OldName = Me.Name
                    End If
                    Me.Name = sPF.Name
                    ' Text is copied back before FieldType. The FieldType setter always reseeds,
                    ' even for an unchanged type, so a numeric field comes back with "0" and a
                    ' date field with its seeded MaxLength, replacing the dialog's Text and
                    ' MaxLength.
                    Text = sPF.Text
                    Me.Anchor = sPF.Anchor
                    Location = sPF.Location
                    Me.Size = sPF.Size
                    PrimaryKey = sPF.PrimaryKey
                    PrimaryKeyIndex = sPF.PrimaryKeyIndex
                    Me.MaxLength = sPF.MaxLength
                    MinValue = sPF.MinValue
                    MaxValue = sPF.MaxValue
                    FieldType = sPF.DataFormat
                    Valence = sPF.Valence
                    Code = sPF.Code
                End If
                If e.Button = MouseButtons.Left Then
                    If ModifierKeys = Keys.Control Then
                        If Mark Then
                            Mark = False
                        Else
                            Mark = True
                        End If
                    Else
                        ' Press position within the field, kept for the offset arithmetic of
                        ' OnMouseMove.
                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else
                            oCursorStore = Cursor
                            ' The cursor shown before the drag is saved so that OnMouseUp and the
                            ' Editable setter can restore it.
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

    ''' <summary>
    ''' Ends a drag or resize. Only moves are snapped to the grid; sizes stay as dragged.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Editable Then
            If bMoving AndAlso Me.FitToGrid Then
                ' With FitToGrid on, a drag ends on the grid, using the same rounding as Location.
                MyBase.Location = New Drawing.Point((CInt(Me.Location.X / Me.FitToGridSize.X)) * Me.FitToGridSize.X, CInt(Me.Location.Y / Me.FitToGridSize.Y) * Me.FitToGridSize.Y)
            End If
            bMoving = False
            bResizing = False
            Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    ''' <summary>
    ''' Three modes in edit mode. While moving, the field follows the pointer by its press offset,
    ''' written to MyBase.Location so it is not snapped until release. While resizing, the dragged
    ''' edges follow the pointer. Otherwise it only detects edges and sets the cursor. Edge flags
    ''' change only in that hover mode, so they stay fixed during a drag.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim oParentRel As Point
        Dim oCursor As Point

        If Editable Then
            If bMoving And Not bResizing Then
                Me.BringToFront()
                oParentRel = Me.Parent.PointToClient(Windows.Forms.Cursor.Position)
                ' The pointer is converted into the parent's coordinates: pointer at (120, 60) in
                ' the parent, pressed at (5, 4) inside the field, puts the field at (115, 56).
                MyBase.Location = New Point(oParentRel.X - oCursorOffset.X, oParentRel.Y - oCursorOffset.Y)
            ElseIf bResizing Then
                Me.BringToFront()
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' A left-edge drag shrinks the width by the pointer travel and shifts Left
                        ' by the same amount, so the right edge stays put; right-edge drags add
                        ' the travel to the size saved at press time.
                        Me.Width -= e.X - oCursorOffset.X
                        Me.Left += e.X - oCursorOffset.X
                    ElseIf bRightEdge Then
                        Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    If bLeftEdge Then
                        If bTopEdge Then
                            Me.Width -= e.X - oCursorOffset.X
                            Me.Left += e.X - oCursorOffset.X
                            Me.Height -= e.Y - oCursorOffset.Y
                            Me.Top += e.Y - oCursorOffset.Y
                        ElseIf bBottomEdge Then
                            Me.Width -= e.X - oCursorOffset.X
                            Me.Left += e.X - oCursorOffset.X
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            Me.Width -= e.X - oCursorOffset.X
                            Me.Left += e.X - oCursorOffset.X
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            Me.Height -= e.Y - oCursorOffset.Y
                            Me.Top += e.Y - oCursorOffset.Y
                        ElseIf bBottomEdge Then
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                            Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                        Else
                            Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                        End If
                    ElseIf bTopEdge Then
                        Me.Height -= e.Y - oCursorOffset.Y
                        Me.Top += e.Y - oCursorOffset.Y
                    ElseIf bBottomEdge Then
                        Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                    End If
                End If
            Else
                oCursor = New Point(e.X, e.Y)
                ' Hover zones are within 3 pixels of the left and top edges and within 7 pixels of
                ' the right and bottom edges. With Width 100, X from 0 to 3 marks the left edge
                ' and 93 to 107 the right edge.
                bLeftEdge = Math.Abs(oCursor.X) <= 3
                bRightEdge = Math.Abs(oCursor.X - Me.Width) <= 7
                bTopEdge = Math.Abs(oCursor.Y) <= 3
                bBottomEdge = Math.Abs(oCursor.Y - Me.Height) <= 7
                ' Single-line fields show only the horizontal resize cursor, matching the
                ' left-and-right-only resizing above.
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

    ''' <summary>
    ''' Full edit mode only: Delete removes the field from its parent and disposes it, Ctrl+C copies
    ''' it and Ctrl+X moves it through CopyPasteControls. The modifier test needs Ctrl alone, so
    ''' Ctrl+Shift+C does nothing. In this mode the base is never called, so KeyDown handlers,
    ''' including the mask handling, do not run.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If Editable And Not TextOnlyEditable And Not ReducedEditable Then
            If e.KeyCode = Keys.Delete Then
                Me.Parent.Controls.Remove(Me)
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

#End Region

#End Region

End Class
