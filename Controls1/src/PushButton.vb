''' <summary>
''' A Windows Forms button that shows built-in images from the Controls1.PushButtonImages resources
''' and can be moved, resized and configured while Editable is on. Setting Picture loads the image
''' whose key is the enum member's name, sizes the button 24 or 40 pixels square and makes
''' TransparentColor transparent in non-PNG images. In edit mode, hovering near an edge sets edge
''' flags and a resize cursor, a left press starts a move or resize, and releasing after a move
''' snaps to the FitToGridSize grid. A right press edits one of three nested settings objects,
''' picked by TextOnlyEditable and ReducedEditable, in a PropertyViewer and copies the values back.
''' </summary>
Public Class PushButton
    Inherits Button


#Region "Members"

    ''' <summary>
    ''' Transparency color in HTML notation, as ColorTranslator.FromHtml reads it; IniValues gives
    ''' it its default and the TransparentColor setter replaces it.
    ''' </summary>
    Private sColor As String
    ''' <summary>
    ''' True until the first ToolTipText assignment; while it is True, a new tooltip text is applied
    ''' only if the tooltip is still empty.
    ''' </summary>
    Private bFirst As Boolean = True
    ''' <summary>
    ''' Backing value of Picture. The setter stores it before choosing the image, so the getter
    ''' returns the requested member even when Case Else leaves the image unchanged.
    ''' </summary>
    Private nPictureName As ePicture
    Private bFixLanguage As Boolean = False

#End Region
#Region "Enumarations"

    ''' <summary>
    ''' A narrower picture list used by the nested Settings class. Each member has the same number
    ''' as the ePicture member of the same name, and the CType casts in OnMouseDown rely on that to
    ''' map a picture both ways; a picture with no ePicture2 name keeps its number through the round
    ''' trip.
    ''' </summary>
    Public Enum ePicture2
        None = 0
        Userdefind = 1
        [New] = 2
        New_Big = 3
        ''' <summary>
        ''' ePicture2 has no Open pair, so the numbers 4 and 5 are skipped here while Close keeps
        ''' its ePicture number 6.
        ''' </summary>
        Close = 6
        Close_Big = 7
        Load = 8
        Load_Big = 9
        Load2 = 10
        Load2_Big = 11
        Load3 = 12
        Load3_Big = 13
        Save = 14
        Save_Big = 15
        Save2 = 16
        Save2_Big = 17
        Save3 = 18
        Save3_Big = 19
        Save4 = 20
        Save4_Big = 21
        Delete = 24
        Delete_Big = 25
        Info = 32
        Info_Big = 33
        Help = 34
        Help_Big = 35
        Print = 50
        Print_Big = 51
        Left = 81
        Left_Big = 82
        Right = 83
        Right_Big = 84
    End Enum

    ''' <summary>
    ''' Every built-in picture. Most members come in pairs, a small image and its _Big variant
    ''' numbered one higher; the Picture setter uses each member's name as the resource key and the
    ''' _Big suffix to choose 40 instead of 24 pixels.
    ''' </summary>
    Public Enum ePicture
        None = 0
        Userdefind = 1

        [New] = 2
        New_Big = 3
        Open = 4
        Open_Big = 5
        Close = 6
        Close_Big = 7
        Load = 8
        Load_Big = 9
        Load2 = 10
        Load2_Big = 11
        Load3 = 12
        Load3_Big = 13
        Save = 14
        Save_Big = 15
        Save2 = 16
        Save2_Big = 17
        Save3 = 18
        Save3_Big = 19
        Save4 = 20
        Save4_Big = 21
        Copy = 22
        Copy_Big = 23
        Delete = 24
        Delete_Big = 25
        Search = 26
        Search_Big = 27
        Filter = 28
        Filter_Big = 29
        Wait = 30
        Wait_Big = 31
        Info = 32
        Info_Big = 33
        Help = 34
        Help_Big = 35
        Licence = 36
        Licence_Big = 37
        Certificate = 38
        Certificate_Big = 39
        Internet = 40
        Internet_Big = 41
        Mail = 42
        Mail_Big = 43
        Mobile = 44
        Mobile_Big = 45
        Phone = 46
        Phone_Big = 47
        Fax = 48
        Fax_Big = 49
        Print = 50
        Print_Big = 51
        Secure = 52
        Secure_Big = 53
        Options = 54
        Options_Big = 55
        ''' <summary>
        ''' Terminal has no _Big partner, so from here to Time_Big each small image has an odd
        ''' number and its _Big partner the next even one, for example Card 57 and Card_Big 58.
        ''' </summary>
        Terminal = 56
        Card = 57
        Card_Big = 58
        Profile = 59
        Profile_Big = 60
        Disk = 61
        Disk_Big = 62
        Backup = 63
        Backup_Big = 64
        Restore = 65
        Restore_Big = 66
        Time = 67
        Time_Big = 68
        ''' <summary>
        ''' The plain colour pictures have no _Big variants. The numbered colour variants, like
        ''' Yellow, have numbers from 123 to 132, above Calculator_Big, so declaration order here is
        ''' not numeric order; each still has its own case in the Picture setter and is always shown
        ''' at 24 pixels.
        ''' </summary>
        Red = 69
        Red2 = 124
        Red3 = 127
        Red4 = 130
        Red_Go = 70
        Red_Go_Big = 71
        Green = 72
        Green2 = 125
        Green3 = 128
        Green4 = 131
        Green_Come = 73
        Green_Come_Big = 74
        Yellow = 123
        Yellow2 = 126
        Yellow3 = 129
        Yellow4 = 132
        CPU = 75
        CPU_Big = 76
        Min = 77
        Min_Big = 78
        Max = 79
        Max_Big = 80
        Left = 81
        Left_Big = 82
        Right = 83
        Right_Big = 84
        Up = 85
        Up_Big = 86
        Down = 87
        Down_Big = 88
        Left_Up = 89
        Left_Up_Big = 90
        Left_Down = 91
        Left_Down_Big = 92
        Right_Up = 93
        Right_Up_Big = 94
        Right_Down = 95
        Right_Down_Big = 96
        FastLeft = 97
        FastLeft_Big = 98
        FastRight = 99
        FastRight_Big = 100
        Center = 101
        Center_Big = 102
        [Break] = 103
        Break_Big = 104
        [Stop] = 105
        Stop_Big = 106
        Calendar = 107
        Calendar_Big = 108
        Calendar_Day = 109
        Calendar_Day_Big = 110
        Calendar_Week = 111
        Calendar_Week_Big = 112
        Calendar_Month = 113
        Calendar_Month_Big = 114
        Calendar_Year = 115
        Calendar_Year_Big = 116
        Zoom_In = 117
        Zoom_In_Big = 118
        Zoom_Out = 119
        Zoom_Out_Big = 120
        Calculator = 121
        Calculator_Big = 122
    End Enum

    ''' <summary>
    ''' Role of the button, kept in ButtonType and copied to and from the full settings dialog. Its
    ''' numbers match eButtonType2 member for member, for example SAVE_NEW_HOLD_DATA and
    ''' SaveAndNewAndHoldData are both 14, and the CType casts in OnMouseDown depend on that.
    ''' </summary>
    Public Enum eButtonType
        [DEFAULT] = 0
        [NEW] = 1
        NEW_HOLD_DATA = 16
        SAVE = 2
        SAVE_NEW = 3
        SAVE_NEW_HOLD_DATA = 14
        DELETE = 4
        OPEN_REPORT = 5
        CLOSE_REPORT = 6
        SAVE_CLOSE_REPORT = 12
        CLOSE_PROGRAM = 11
        SAVE_CLOSE_PROGRAM = 13
        OPEN_FILE = 7
        PRINT_REPORT = 15
        NEXT_TABPAGE = 8
        PREVIOUS_TABPAGE = 9
        TEXT_VALUE = 10
        OPEN_SUB_REPORT = 17
        CLOSE_SUB_REPORT = 18
    End Enum

    ''' <summary>
    ''' The same set of values under readable names for the Settings object; values are translated
    ''' only by number, so both enums must keep equal numbers for every member.
    ''' </summary>
    Public Enum eButtonType2
        [Default] = 0
        [New] = 1
        NewAndHoldData = 16
        Save = 2
        SaveAndNew = 3
        SaveAndNewAndHoldData = 14
        Delete = 4
        OpenReport = 5
        CloseReport = 6
        SaveAndCloseReport = 12
        CloseProgram = 11
        SaveAndCloseProgram = 13
        OpenFile = 7
        PrintReport = 15
        NextTabPage = 8
        PreviousTabPage = 9
        TextIsValue = 10
        OpenSubReport = 17
        CloseSubReport = 18
    End Enum

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Builds the button with edit mode and grid snapping off and default settings; the caller
    ''' decides where the button goes.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Both narrower edit modes off, so whenever Editable is turned on later, OnMouseDown and
        ' OnKeyDown use the full edit mode.
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False

        ' Applies the default transparency color to any image the button already has after
        ' InitializeComponent.
        IniValues()

        ' Snapping off: assignments through the Location property and the end of a drag place the
        ' button exactly where asked.
        FitToGrid = False
        ' Runs the Editable setter's non-edit branch: with no parent yet it assigns oBackColor,
        ' which has not been captured at this point, and clears the drag flags.
        Me.Editable = False


        ' The cursor that OnMouseUp and the Editable setter restore; OnMouseDown refreshes it
        ' before switching to the move cursor.
        oCursorStore = Me.Cursor

        ButtonType = eButtonType.DEFAULT
        ' Grid step used by the Location setter and OnMouseUp: 10 pixels horizontally, 23
        ' vertically.
        FitToGridSize = New System.Drawing.Point(10, 23)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Creates a button directly inside oParent in edit mode with grid snapping on, then selects it
    ''' and brings it to the front, so it can be moved or configured at once.
    ''' </summary>
    Public Sub New(ByVal oParent As Windows.Forms.Control)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.TextOnlyEditable = False
        Me.ReducedEditable = False

        IniValues()
        ' Parent must be set before the lines below, which reach it through Me.Parent; a Nothing
        ' oParent makes the Controls access throw a NullReferenceException.
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)

        ' Editable = True saves the current back color into oBackColor and paints the button light
        ' blue.
        FitToGrid = True
        Me.Editable = True

        ButtonType = eButtonType.DEFAULT
        oCursorStore = Me.Cursor
        FitToGridSize = New System.Drawing.Point(10, 23)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If System.String.IsNullOrEmpty(Me.Name) Then
            ' A newly created button has no name. A GUID gives it one that the key lookup below
            ' can find, since Controls.Item returns Nothing for an empty or unknown key.
            Me.Name = System.Guid.NewGuid().ToString()
        End If

        ' Item looks the key up in the parent's collection and returns the first control with that
        ' name, so the selected control is this button only while its name is unique among its
        ' siblings.
        Me.Parent.Controls.Item(Me.Name).Select()
        ' Puts the new button above its siblings in the parent's z-order.
        Me.BringToFront()

    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' Color string applied to the current image at once and again after each new Picture. Pixels
    ''' made transparent by an earlier color stay transparent, because each change works on a copy
    ''' of the already processed image.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property TransparentColor() As String
        Get
            Return sColor
        End Get
        Set(ByVal sColor As String)
            ' The parameter hides the field of the same name, so Me.sColor is needed to reach the
            ' field.
            Me.sColor = sColor
            ButtonTransparent(Me.sColor)
        End Set
    End Property

    ''' <summary>
    ''' Choosing a picture replaces Image, Size and Text in one step: every named member other than
    ''' None and Userdefind loads the resource image whose key is the member's name, sets the size
    ''' to 24 x 24, or 40 x 40 for _Big members, and clears Text. For example Save2_Big loads the
    ''' key "Save2_Big" and makes the button 40 x 40, overwriting any size set before.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property Picture() As ePicture
        Get
            Return nPictureName
        End Get
        Set(ByVal nPictureName As ePicture)
            Dim rm As System.Resources.ResourceManager
            ' Resources come from the Controls1.PushButtonImages set of the assembly that defines
            ' this button's runtime type. GetObject returns Nothing for a key that is not in the
            ' set, leaving the button without an image, and throws
            ' MissingManifestResourceException if the set itself cannot be found.
            rm = New System.Resources.ResourceManager("Controls1.PushButtonImages", Me.GetType().Assembly)

            ' Stored first, so Picture reports the new value even if loading the image throws
            ' below.
            Me.nPictureName = nPictureName
            ' Small images make a 24 x 24 button, _Big images a 40 x 40 one.
            Dim nPicWidth As Integer = 24
            Dim nPicHeight As Integer = 24
            Dim nBPicWidth As Integer = 40
            Dim nBPicHeight As Integer = 40

            Select Case nPictureName
                ' None removes the image but keeps the size; an empty or blank caption gets the
                ' text "PushButton" so the button is not left without content.
                Case ePicture.None
                    Me.Image = Nothing
                    If Me.Text.Trim = "" Then
                        Me.Text = "PushButton"
                    End If
                ' Userdefind only clears the caption and keeps the current image and size; the
                ' file named by UserdefindPicture is loaded in OnMouseDown after the full settings
                ' dialog, not here.
                Case ePicture.Userdefind
                    Me.Text = ""
                Case ePicture.Certificate
                    Me.Image = CType(rm.GetObject("Certificate"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Certificate_Big
                    Me.Image = CType(rm.GetObject("Certificate_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Copy
                    Me.Image = CType(rm.GetObject("Copy"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Copy_Big
                    Me.Image = CType(rm.GetObject("Copy_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.[New]
                    Me.Image = CType(rm.GetObject("New"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.New_Big
                    Me.Image = CType(rm.GetObject("New_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Delete
                    Me.Image = CType(rm.GetObject("Delete"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Delete_Big
                    Me.Image = CType(rm.GetObject("Delete_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Fax
                    Me.Image = CType(rm.GetObject("Fax"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Fax_Big
                    Me.Image = CType(rm.GetObject("Fax_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Disk
                    Me.Image = CType(rm.GetObject("Disk"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Disk_Big
                    Me.Image = CType(rm.GetObject("Disk_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Search
                    Me.Image = CType(rm.GetObject("Search"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Search_Big
                    Me.Image = CType(rm.GetObject("Search_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Filter
                    Me.Image = CType(rm.GetObject("Filter"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Filter_Big
                    Me.Image = CType(rm.GetObject("Filter_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Info
                    Me.Image = CType(rm.GetObject("Info"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Info_Big
                    Me.Image = CType(rm.GetObject("Info_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Help
                    Me.Image = CType(rm.GetObject("Help"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Help_Big
                    Me.Image = CType(rm.GetObject("Help_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Internet
                    Me.Image = CType(rm.GetObject("Internet"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Internet_Big
                    Me.Image = CType(rm.GetObject("Internet_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Left_Big
                    Me.Image = CType(rm.GetObject("Left_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Left
                    Me.Image = CType(rm.GetObject("Left"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Mail
                    Me.Image = CType(rm.GetObject("Mail"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Mail_Big
                    Me.Image = CType(rm.GetObject("Mail_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Max_Big
                    Me.Image = CType(rm.GetObject("Max_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Max
                    Me.Image = CType(rm.GetObject("Max"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Min_Big
                    Me.Image = CType(rm.GetObject("Min_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Min
                    Me.Image = CType(rm.GetObject("Min"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Mobile
                    Me.Image = CType(rm.GetObject("Mobile"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Mobile_Big
                    Me.Image = CType(rm.GetObject("Mobile_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Open
                    Me.Image = CType(rm.GetObject("Open"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Open_Big
                    Me.Image = CType(rm.GetObject("Open_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Close
                    Me.Image = CType(rm.GetObject("Close"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Close_Big
                    Me.Image = CType(rm.GetObject("Close_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Phone
                    Me.Image = CType(rm.GetObject("Phone"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Phone_Big
                    Me.Image = CType(rm.GetObject("Phone_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Print
                    Me.Image = CType(rm.GetObject("Print"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Print_Big
                    Me.Image = CType(rm.GetObject("Print_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Right_Big
                    Me.Image = CType(rm.GetObject("Right_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Right
                    Me.Image = CType(rm.GetObject("Right"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Save
                    Me.Image = CType(rm.GetObject("Save"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Save_Big
                    Me.Image = CType(rm.GetObject("Save_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Save2
                    Me.Image = CType(rm.GetObject("Save2"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Save2_Big
                    Me.Image = CType(rm.GetObject("Save2_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Save3
                    Me.Image = CType(rm.GetObject("Save3"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Save3_Big
                    Me.Image = CType(rm.GetObject("Save3_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Save4
                    Me.Image = CType(rm.GetObject("Save4"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Save4_Big
                    Me.Image = CType(rm.GetObject("Save4_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Load
                    Me.Image = CType(rm.GetObject("Load"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Load_Big
                    Me.Image = CType(rm.GetObject("Load_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Load2
                    Me.Image = CType(rm.GetObject("Load2"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Load2_Big
                    Me.Image = CType(rm.GetObject("Load2_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Load3
                    Me.Image = CType(rm.GetObject("Load3"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Load3_Big
                    Me.Image = CType(rm.GetObject("Load3_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Secure
                    Me.Image = CType(rm.GetObject("Secure"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Secure_Big
                    Me.Image = CType(rm.GetObject("Secure_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Terminal
                    Me.Image = CType(rm.GetObject("Terminal"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Profile
                    Me.Image = CType(rm.GetObject("Profile"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Profile_Big
                    Me.Image = CType(rm.GetObject("Profile_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Up
                    Me.Image = CType(rm.GetObject("Up"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Up_Big
                    Me.Image = CType(rm.GetObject("Up_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Down
                    Me.Image = CType(rm.GetObject("Down"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Down_Big
                    Me.Image = CType(rm.GetObject("Down_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Wait
                    Me.Image = CType(rm.GetObject("Wait"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Wait_Big
                    Me.Image = CType(rm.GetObject("Wait_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Card
                    Me.Image = CType(rm.GetObject("Card"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Card_Big
                    Me.Image = CType(rm.GetObject("Card_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Backup
                    Me.Image = CType(rm.GetObject("Backup"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Backup_Big
                    Me.Image = CType(rm.GetObject("Backup_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Restore
                    Me.Image = CType(rm.GetObject("Restore"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Restore_Big
                    Me.Image = CType(rm.GetObject("Restore_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Time
                    Me.Image = CType(rm.GetObject("Time"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Time_Big
                    Me.Image = CType(rm.GetObject("Time_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Red_Go
                    Me.Image = CType(rm.GetObject("Red_Go"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Red_Go_Big
                    Me.Image = CType(rm.GetObject("Red_Go_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Green_Come
                    Me.Image = CType(rm.GetObject("Green_Come"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Green_Come_Big
                    Me.Image = CType(rm.GetObject("Green_Come_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Options
                    Me.Image = CType(rm.GetObject("Options"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Options_Big
                    Me.Image = CType(rm.GetObject("Options_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Calendar
                    Me.Image = CType(rm.GetObject("Calendar"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Big
                    Me.Image = CType(rm.GetObject("Calendar_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Day
                    Me.Image = CType(rm.GetObject("Calendar_Day"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Day_Big
                    Me.Image = CType(rm.GetObject("Calendar_Day_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Week
                    Me.Image = CType(rm.GetObject("Calendar_Week"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Week_Big
                    Me.Image = CType(rm.GetObject("Calendar_Week_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Month
                    Me.Image = CType(rm.GetObject("Calendar_Month"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Month_Big
                    Me.Image = CType(rm.GetObject("Calendar_Month_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Year
                    Me.Image = CType(rm.GetObject("Calendar_Year"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Calendar_Year_Big
                    Me.Image = CType(rm.GetObject("Calendar_Year_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.CPU
                    Me.Image = CType(rm.GetObject("CPU"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.CPU_Big
                    Me.Image = CType(rm.GetObject("CPU_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Licence
                    Me.Image = CType(rm.GetObject("Licence"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Licence_Big
                    Me.Image = CType(rm.GetObject("Licence_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.[Stop]
                    Me.Image = CType(rm.GetObject("Stop"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Stop_Big
                    Me.Image = CType(rm.GetObject("Stop_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Center
                    Me.Image = CType(rm.GetObject("Center"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Center_Big
                    Me.Image = CType(rm.GetObject("Center_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.[Break]
                    Me.Image = CType(rm.GetObject("Break"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Break_Big
                    Me.Image = CType(rm.GetObject("Break_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.FastLeft
                    Me.Image = CType(rm.GetObject("FastLeft"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.FastLeft_Big
                    Me.Image = CType(rm.GetObject("FastLeft_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.FastRight
                    Me.Image = CType(rm.GetObject("FastRight"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.FastRight_Big
                    Me.Image = CType(rm.GetObject("FastRight_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Green
                    Me.Image = CType(rm.GetObject("Green"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Red
                    Me.Image = CType(rm.GetObject("Red"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Zoom_In
                    Me.Image = CType(rm.GetObject("Zoom_In"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Zoom_In_Big
                    Me.Image = CType(rm.GetObject("Zoom_In_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Zoom_Out
                    Me.Image = CType(rm.GetObject("Zoom_Out"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Zoom_Out_Big
                    Me.Image = CType(rm.GetObject("Zoom_Out_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Calculator
                    Me.Image = CType(rm.GetObject("Calculator"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Calculator_Big
                    Me.Image = CType(rm.GetObject("Calculator_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Left_Up_Big
                    Me.Image = CType(rm.GetObject("Left_Up_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Left_Down_Big
                    Me.Image = CType(rm.GetObject("Left_Down_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Right_Up_Big
                    Me.Image = CType(rm.GetObject("Right_Up_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Right_Down_Big
                    Me.Image = CType(rm.GetObject("Right_Down_Big"), Image)
                    Me.Height = nBPicHeight
                    Me.Width = nBPicWidth
                    Me.Text = ""
                Case ePicture.Left_Up
                    Me.Image = CType(rm.GetObject("Left_Up"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Left_Down
                    Me.Image = CType(rm.GetObject("Left_Down"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Right_Up
                    Me.Image = CType(rm.GetObject("Right_Up"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Right_Down
                    Me.Image = CType(rm.GetObject("Right_Down"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Yellow
                    Me.Image = CType(rm.GetObject("Yellow"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Red2
                    Me.Image = CType(rm.GetObject("Red2"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Green2
                    Me.Image = CType(rm.GetObject("Green2"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Yellow2
                    Me.Image = CType(rm.GetObject("Yellow2"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Red3
                    Me.Image = CType(rm.GetObject("Red3"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Green3
                    Me.Image = CType(rm.GetObject("Green3"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Yellow3
                    Me.Image = CType(rm.GetObject("Yellow3"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Red4
                    Me.Image = CType(rm.GetObject("Red4"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Green4
                    Me.Image = CType(rm.GetObject("Green4"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""
                Case ePicture.Yellow4
                    Me.Image = CType(rm.GetObject("Yellow4"), Image)
                    Me.Height = nPicHeight
                    Me.Width = nPicWidth
                    Me.Text = ""

                ' Reached only by a number with no ePicture name, such as 133 or -1, since every
                ' named member has its own case; Image, Size and Text then stay as they were.
                Case Else
            End Select
            ' Reprocesses whatever image the case left, for every case; with None there is no
            ' image and nothing happens.
            ButtonTransparent(sColor)

        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property ToolTipText() As String
        Get
            ' Read from ttToolTip each time, so it also reflects a tooltip set on ttToolTip
            ' elsewhere.
            Return ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal value As String)
            ' The first assignment never overwrites a tooltip that is already set: if the tooltip
            ' holds "Save" and the first value is "", it stays "Save". Every later assignment is
            ' applied, even an empty one. The settings dialogs in OnMouseDown write through this
            ' property too, so the rule covers them.
            If bFirst = False OrElse String.IsNullOrEmpty(ttToolTip.GetToolTip(Me)) Then
                ttToolTip.SetToolTip(Me, value)
            End If
            ' Cleared even when the first value was ignored, so at most that single assignment is
            ' ever skipped.
            bFirst = False
        End Set
    End Property

    ''' <summary>
    ''' Whether hpHelp offers help for this button; the HelpString and HelpNamespace setters switch
    ''' it on or off themselves.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal Value As Boolean)
            hpHelp.SetShowHelp(Me, Value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal Value As String)
            ' Help is switched on if either the new string or the current namespace is non-empty;
            ' clearing HelpString while HelpNamespace is still set keeps ShowHelp True.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, Value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other help properties, this one is set on hpHelp itself rather than for this
    ''' control, since no control is passed.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property HelpNamespace() As String
        Get
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            ' Mirror of the HelpString rule: ShowHelp becomes False only when both the new
            ' namespace and the current help string are empty.
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.HelpNamespace = Value
        End Set
    End Property

    ''' <summary>
    ''' HelpNavigator and HelpKeyword are passed straight to hpHelp for this button and do not
    ''' change ShowHelp.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
      Visible)> _
    Public Property HelpNavigator() As System.Windows.Forms.HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal Value As System.Windows.Forms.HelpNavigator)
            hpHelp.SetHelpNavigator(Me, Value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get

        Set(ByVal Value As String)
            hpHelp.SetHelpKeyword(Me, Value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property FixLanguage() As Boolean
        Get
            Return bFixLanguage
        End Get
        Set(ByVal value As Boolean)
            bFixLanguage = value
        End Set
    End Property

    ''' <summary>
    ''' Switches edit mode. Turning it on paints the button light blue; turning it off restores a
    ''' non-edit back color. In both directions any move or resize in progress is cancelled and the
    ''' saved cursor put back, so switching modes during a drag leaves no drag state behind.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Overloads Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal value As Boolean)
            Dim bWasEditable As Boolean = bEditable
            bEditable = value
            ' The color is saved only when edit mode was off before, so it is the non-edit
            ' color.
            If bEditable Then
                If Not bWasEditable Then oBackColor = Me.BackColor
                ' Light blue marks edit mode; Mark and the focus handlers later paint over it.
                Me.BackColor = System.Drawing.Color.LightBlue
            Else
                Try
                    ' Inside a parent whose string form begins with "Controls1.Panel", the button
                    ' takes the Windows Forms default back color instead of the saved one.
                    ' Control.ToString begins with the full type name, so any parent type whose
                    ' full name starts with that text matches.
                    If Not (Me.Parent Is Nothing) AndAlso Me.Parent.ToString().StartsWith("Controls1.Panel") Then
                        Me.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Else
                        Me.BackColor = oBackColor
                    End If
                Catch
                    ' If reading the parent fails, the saved color is used, as for any other
                    ' parent.
                    Me.BackColor = oBackColor
                End Try
            End If
            bMoving = False
            bResizing = False
            Me.Cursor = oCursorStore
        End Set
    End Property

    ''' <summary>
    ''' When both narrower modes are on, TextOnlyEditable wins in OnMouseDown; either one turns off
    ''' the keyboard commands in OnKeyDown.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property TextOnlyEditable() As Boolean
        Get
            Return _TextOnlyEditable
        End Get
        Set(ByVal value As Boolean)
            _TextOnlyEditable = value
        End Set
    End Property

    ''' <summary>
    ''' Reduced mode: the right-click dialog covers only text, tooltip, location and size, while
    ''' moving, resizing and marking with the left button still work.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property ReducedEditable() As Boolean
        Get
            Return _ReducedEditable
        End Get
        Set(ByVal value As Boolean)
            _ReducedEditable = value
        End Set
    End Property

    ''' <summary>
    ''' Marks the button; edit-mode Ctrl+left-click toggles it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal value As Boolean)
            bMark = value
            ' Marked and editable shows the HighlightText system color, editable alone light blue,
            ' anything else the saved non-edit color. The focus handlers overwrite this color, so
            ' a marked button that loses focus turns light blue.
            If bEditable And bMark Then
                Me.BackColor = System.Drawing.SystemColors.HighlightText
            ElseIf bEditable Then
                Me.BackColor = System.Drawing.Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property

    ''' <summary>
    ''' When True, assignments through the Location property and the end of a drag are snapped to
    ''' FitToGridSize.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(ByVal value As Boolean)
            _FitToGrid = value
        End Set
    End Property

    ''' <summary>
    ''' Grid step as a Point: X is the horizontal and Y the vertical step in pixels. The snap
    ''' divides by these values, so with FitToGrid on a zero step makes CInt throw an
    ''' OverflowException.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property FitToGridSize() As System.Drawing.Point
        Get
            Return _FitToGridSize
        End Get
        Set(ByVal value As System.Drawing.Point)
            _FitToGridSize = value
        End Set
    End Property

    ''' <summary>
    ''' Stored only; OnMouseDown copies it to and from the dialog by way of eButtonType2.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property ButtonType() As eButtonType
        Get
            Return _ButtonType
        End Get
        Set(ByVal value As eButtonType)
            _ButtonType = value
        End Set
    End Property

    ''' <summary>
    ''' File, FileFilter, Report, Code and Valence are plain stored values that the full settings
    ''' dialog reads and writes back.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property File() As String
        Get
            Return _File
        End Get
        Set(ByVal value As String)
            _File = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property FileFilter() As String
        Get
            Return _FileFilter
        End Get
        Set(ByVal value As String)
            _FileFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Path of the image file loaded after the full settings dialog when Picture is Userdefind.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property UserdefindPicture() As String
        Get
            Return _UserdefindPicture
        End Get
        Set(ByVal value As String)
            _UserdefindPicture = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility. _
    Visible)> _
    Public Property Report() As String
        Get
            Return _Report
        End Get
        Set(ByVal value As String)
            _Report = value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Data"), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal value As String)
            _Code = value
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base Location, so snapping applies only to assignments made through a PushButton
    ''' reference; code that sets Location through a Control reference, or sets Left or Top, places
    ''' the button unsnapped.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute( _
    System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Shadows Property Location() As System.Drawing.Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As System.Drawing.Point)
            If FitToGrid = True Then
                ' Each coordinate is divided by its step, rounded by CInt to the nearest whole
                ' number and multiplied back. With the step (10, 23), (37, 80) becomes (40, 69).
                ' CInt rounds halves to even, so an X of 25 gives 20 but 35 gives 40.
                MyBase.Location = New Point(CInt(value.X / FitToGridSize.X) * FitToGridSize.X, CInt(value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Data"), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Valence() As Integer
        Get
            Return _Valence
        End Get
        Set(ByVal value As Integer)
            _Valence = value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' The Draw event is raised only when ttToolTip has OwnerDraw set; the handler then paints the
    ''' standard background, border and text in that order, so the text lies on top.
    ''' </summary>
    Private Sub ttToolTip_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttToolTip.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

    ''' <summary>
    ''' Resets the transparency color to its default and applies it to the current image; both
    ''' constructors call it right after InitializeComponent.
    ''' </summary>
    Private Sub IniValues()
        sColor = "#D4D0C8"
        ButtonTransparent(sColor)
    End Sub

    ''' <summary>
    ''' Makes every pixel of the given HTML color transparent in a Bitmap copy of the current image
    ''' and shows the copy; PNG images are left as they are. The parameter hides the field. Any
    ''' failure, such as a string FromHtml cannot parse, is swallowed and the image stays unchanged.
    ''' </summary>
    Private Sub ButtonTransparent(ByVal sColor As String)
        Try
            If Not (Me.Image Is Nothing) Then
                ' A PNG loaded from resources reports "Png" here; the Bitmap copy made below
                ' reports a memory-bitmap format instead, so an image processed once is processed
                ' again on the next call.
                If Not Me.Image?.RawFormat?.ToString() = "Png" Then
                    Dim bManipulatedImage As New Bitmap(Me.Image)
                    bManipulatedImage.MakeTransparent(ColorTranslator.FromHtml(sColor))
                    Me.Image = bManipulatedImage
                End If
            End If
        Catch
        End Try
    End Sub

#End Region

#Region "Private variables"

    ''' <summary>
    ''' Cursor to put back after a move, resize or change of edit mode.
    ''' </summary>
    Private oCursorStore As Cursor
    ''' <summary>
    ''' Point inside the button, in its own client coordinates, where the left button was pressed;
    ''' OnMouseMove keeps this point under the cursor while moving and measures resize distances
    ''' from it.
    ''' </summary>
    Private oCursorOffset As Point
    ''' <summary>
    ''' Drag state: OnMouseDown sets at most one of bMoving and bResizing, and OnMouseUp and the
    ''' Editable setter clear both.
    ''' </summary>
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' Limits resizing and the resize cursors to the left and right edges.
    ''' </summary>
    Private bLeftRightOnly As Boolean = False
    ''' <summary>
    ''' Edge flags from the latest hover in OnMouseMove. OnMouseDown reads them to choose resize
    ''' over move, and they stay unchanged during a drag because the hover branch does not run then.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    ''' <summary>
    ''' Size at the start of a resize; right and bottom edge drags compute the new size from it.
    ''' </summary>
    Private oActualSize As Size

    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    ''' <summary>
    ''' Back color outside edit mode, saved when Editable turns on and put back when it turns off or
    ''' when Mark is set outside edit mode.
    ''' </summary>
    Private oBackColor As Color

    Private _TextOnlyEditable As Boolean
    Private _ReducedEditable As Boolean
    Private _FitToGrid As Boolean
    Private _FitToGridSize As Point

    ''' <summary>
    ''' Backing fields of the matching public properties; the full edit mode in OnMouseDown copies
    ''' them through the settings dialog.
    ''' </summary>
    Private _ButtonType As eButtonType
    Private _File As String
    Private _FileFilter As String
    Private _UserdefindPicture As String
    Private _Report As String
    Private _Code As String
    Private _Valence As Integer

#End Region

#Region "Overwriten Form Methods"

    ''' <summary>
    ''' In edit mode the press never reaches the base handler, so MouseDown is not raised.
    ''' TextOnlyEditable is checked first, then ReducedEditable, then the full mode. A right press
    ''' opens the matching settings dialog and a left press marks, moves or resizes, except in
    ''' text-only mode, where only the right press does anything.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

        If Me.Editable Then

            If Me.TextOnlyEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' The settings object is filled from the button, edited with ShowDialog and
                    ' read back. The ShowDialog result is not checked, so the values are written
                    ' back whichever way the dialog is closed.
                    Dim oSettings As New SettingsText()
                    oSettings.Text = Me.Text
                    oSettings.ToolTipText = Me.ToolTipText
                    Dim oPropertyViewer As PropertyViewer = New PropertyViewer(oSettings)
                    ' ShowDialog returns only when the dialog closes; the viewer is disposed
                    ' before the values are read back from the settings object.
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    Me.Text = oSettings.Text
                    ' Goes through the ToolTipText setter, so its first-assignment rule applies
                    ' here as well.
                    Me.ToolTipText = oSettings.ToolTipText
                End If
            ElseIf Me.ReducedEditable Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettingsRe As New SettingsReduced()
                    oSettingsRe.Text = Me.Text
                    oSettingsRe.ToolTipText = Me.ToolTipText
                    ' Location returns through the shadowed property, so with FitToGrid on the
                    ' edited location is snapped; Size is applied as entered.
                    oSettingsRe.Location = Me.Location
                    oSettingsRe.Size = Me.Size
                    Dim oPropertyViewer As PropertyViewer = New PropertyViewer(oSettingsRe)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    Me.Text = oSettingsRe.Text
                    Me.ToolTipText = oSettingsRe.ToolTipText
                    Me.Location = oSettingsRe.Location
                    Me.Size = oSettingsRe.Size
                End If
                ' A separate If from the right-press branch; each press has one button, so only
                ' one of the two branches runs.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Only Ctrl on its own toggles the mark: ModifierKeys must equal Keys.Control,
                    ' so Ctrl+Shift with a click starts a move or resize instead.
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        If Me.Mark = True Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        ' Records the grab point, then chooses resize if the last hover left any
                        ' edge flag set, otherwise move.
                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Me.Size
                            bResizing = True
                            bMoving = False
                        Else
                            ' The cursor is saved before switching to the four-way move cursor, so
                            ' OnMouseUp can restore it.
                            oCursorStore = Me.Cursor
                            Me.Cursor = Cursors.SizeAll
                            bMoving = True
                            bResizing = False
                        End If
                    End If
                End If
            Else
                ' Full mode: the dialog covers every stored setting, and its values are applied in
                ' the order shown below.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim oSettings As New Settings()
                    oSettings.Text = Me.Text
                    oSettings.Anchor = Me.Anchor
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    ' Picture and ButtonType are converted by number into the dialog's enum types
                    ' and back, which relies on the paired enums sharing numbers.
                    oSettings.ButtonType = CType(Me.ButtonType, eButtonType2)
                    oSettings.Picture = CType(Me.Picture, ePicture2)
                    oSettings.File = Me.File
                    oSettings.FileFilter = Me.FileFilter
                    oSettings.Report = Me.Report
                    oSettings.Valence = Me.Valence
                    oSettings.Code = Me.Code
                    oSettings.UserdefindPicture = Me.UserdefindPicture
                    Dim oPropertyViewer As PropertyViewer = New PropertyViewer(oSettings)
                    oPropertyViewer.ShowDialog()
                    oPropertyViewer.Dispose()
                    Me.Text = oSettings.Text
                    Me.Anchor = oSettings.Anchor
                    ' Order matters: Location and Size are applied before Picture, so a built-in
                    ' picture then replaces the edited size with 24 x 24 or 40 x 40. Picture is
                    ' assigned even when it did not change, so the resource image is reloaded and
                    ' the size reset whenever the dialog closes.
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size
                    Me.Picture = CType(oSettings.Picture, ePicture)
                    Me.File = oSettings.File
                    Me.FileFilter = oSettings.FileFilter
                    Me.Report = oSettings.Report
                    Me.ButtonType = CType(oSettings.ButtonType, eButtonType)
                    Me.Valence = oSettings.Valence
                    Me.Code = oSettings.Code
                    Me.UserdefindPicture = oSettings.UserdefindPicture
                    ' For Userdefind, the file at UserdefindPicture replaces the image; a Nothing
                    ' or blank path, or a file that cannot be loaded, leaves the current image,
                    ' and the button keeps its size.
                    If Me.Picture = ePicture.Userdefind Then
                        If Not Me.UserdefindPicture Is Nothing AndAlso Not Me.UserdefindPicture.Trim() = "" Then
                            Try
                                ' The file is copied into a new Bitmap and the loaded image
                                ' disposed at once, so the file is not held open by the button.
                                ' The new image does not pass through ButtonTransparent.
                                Using oLoaded As Image = Image.FromFile(Me.UserdefindPicture)
                                    Me.Image = New Bitmap(oLoaded)
                                End Using
                            Catch
                            End Try
                        End If
                    End If
                End If
                ' Same left-press handling as in reduced mode: Ctrl alone toggles Mark, any other
                ' press starts a move or resize.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                        If Me.Mark = True Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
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
            ' Outside edit mode the button behaves as an ordinary Button.
            MyBase.OnMouseDown(e)
        End If

    End Sub

    ''' <summary>
    ''' In edit mode the release also skips the base handler, so MouseUp is not raised; it ends any
    ''' drag and restores the saved cursor.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

        If Me.Editable Then
            If bMoving AndAlso FitToGrid Then
                ' After a move the button snaps to the grid when FitToGrid is on. This writes
                ' MyBase.Location directly. The rounding is the same as in the
                ' Location setter: with step (10, 23), a drop at (104, 50) lands on (100, 46). A
                ' resize is not snapped.
                MyBase.Location = New Point(CInt(Me.Location.X / FitToGridSize.X) * FitToGridSize.X, CInt(Me.Location.Y / FitToGridSize.Y) * FitToGridSize.Y)
            End If
            bMoving = False
            bResizing = False
            ' Restores the cursor saved at the press; this also runs after a plain click that
            ' started neither a move nor a resize.
            Me.Cursor = oCursorStore
        Else
            MyBase.OnMouseUp(e)
        End If

    End Sub

    ''' <summary>
    ''' In edit mode the mouse either drags the button, resizes it or, when no drag is active,
    ''' updates the edge flags and cursor for the next press.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)

        If Me.Editable Then
            ' Each step brings the button to the front so it stays above its siblings while it is
            ' dragged.
            If bMoving And Not bResizing Then
                Me.BringToFront()
                Dim oPos As Point = Me.Parent.PointToClient(Windows.Forms.Cursor.Position)
                ' The cursor position is converted to parent coordinates and the grab offset
                ' subtracted, so the grabbed point stays under the cursor: grabbed at (5, 8) with
                ' the cursor at (120, 60) in the parent, the button moves to (115, 52).
                ' MyBase.Location lets it move freely; snapping waits for OnMouseUp.
                MyBase.Location = New Point(oPos.X - oCursorOffset.X, oPos.Y - oCursorOffset.Y)
            ElseIf bResizing Then
                Me.BringToFront()
                ' In left-right-only mode vertical motion is ignored and only the left or right
                ' edge is dragged.
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        ' Left and top edges are dragged step by step: the edge moves by e.X minus
                        ' the grab X and the width changes by the same amount the other way. Since
                        ' the button moves with the edge, the next event is measured from its new
                        ' left side; grabbed at x = 2, an event at x = -3 widens it by 5 and
                        ' shifts it 5 left.
                        Me.Width -= e.X - oCursorOffset.X
                        Me.Left += e.X - oCursorOffset.X
                    ElseIf bRightEdge Then
                        ' Right and bottom edges are computed from the starting size instead:
                        ' pressed at x = 72 on a 75-wide button, an event at x = 90 gives a width
                        ' of 93.
                        Me.Width = e.X - oCursorOffset.X + oActualSize.Width
                    End If
                Else
                    ' Corners combine the horizontal and vertical rules; when both flags of a pair
                    ' are set, left beats right and top beats bottom.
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
                        ' Top edge alone: the same step-by-step rule as the left edge, applied to
                        ' Top and Height.
                        Me.Height -= e.Y - oCursorOffset.Y
                        Me.Top += e.Y - oCursorOffset.Y
                    ElseIf bBottomEdge Then
                        Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
                    End If
                End If
            Else
                ' Hover: edge zones are 3 pixels wide at the left and top and 7 pixels wide at the
                ' right and bottom. On a 24 x 24 button, x from 0 to 3 is the left edge, x from 17
                ' up is the right edge, and only 4 to 16 in both directions starts a move.
                Dim oLoc As New Point(e.X, e.Y)
                ' Math.Abs would also accept points up to 3 pixels outside the button; inside it
                ' only 0 to 3 qualifies.
                bLeftEdge = (Math.Abs(oLoc.X) <= 3)
                ' Measured back from Width, so the zone covers the last 7 pixels inside the
                ' button; on a button no wider than 10 pixels a point can be in both zones, and
                ' the left edge then wins everywhere below.
                bRightEdge = (Math.Abs(oLoc.X - Me.Width) <= 7)
                bTopEdge = (Math.Abs(oLoc.Y) <= 3)
                bBottomEdge = (Math.Abs(oLoc.Y - Me.Height) <= 7)
                If bLeftRightOnly Then
                    If bLeftEdge Then
                        Me.Cursor = Cursors.SizeWE
                    ElseIf bRightEdge Then
                        Me.Cursor = Cursors.SizeWE
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    ' Top-left and bottom-right corners get the NWSE diagonal, the other two
                    ' corners NESW, the sides WE or NS, and the inside the default cursor.
                    If bLeftEdge Then
                        If bTopEdge Then
                            Me.Cursor = Cursors.SizeNWSE
                        Else
                            If bBottomEdge Then
                                Me.Cursor = Cursors.SizeNESW
                            Else
                                Me.Cursor = Cursors.SizeWE
                            End If
                        End If
                    ElseIf bRightEdge Then
                        If bTopEdge Then
                            Me.Cursor = Cursors.SizeNESW
                        Else
                            If bBottomEdge Then
                                Me.Cursor = Cursors.SizeNWSE
                            Else
                                Me.Cursor = Cursors.SizeWE
                            End If
                        End If
                    ElseIf bTopEdge OrElse bBottomEdge Then
                        Me.Cursor = Cursors.SizeNS
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        Else
            MyBase.OnMouseMove(e)
        End If

    End Sub

    ''' <summary>
    ''' Keyboard commands work only in full edit mode; in the narrower modes and outside edit mode
    ''' keys go to the base handler. In full mode, keys other than Delete, Ctrl+C and Ctrl+X are not
    ''' passed on, so KeyDown is not raised for them.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If Me.Editable And (Not Me.TextOnlyEditable AndAlso Not Me.ReducedEditable) Then
            If e.KeyCode = Keys.Delete Then
                ' Removes the button from its parent, after which Parent is Nothing, and disposes
                ' it.
                Me.Parent.Controls.Remove(Me)
                ' Handled is set before Dispose, and nothing touches the button after it is
                ' disposed.
                e.Handled = True
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                'Move strg +x
                CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    ''' <summary>
    ''' In edit mode a focused button shows light coral, replacing the edit, mark or saved color;
    ''' the base handler runs in every mode, so GotFocus is still raised.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        If Me.Editable Then
            Me.Select()
            Me.BackColor = Color.LightCoral
        End If
        MyBase.OnGotFocus(e)
    End Sub

    ''' <summary>
    ''' Leaving focus in edit mode always sets light blue, even for a marked button, which drops the
    ''' mark color; the base handler runs in every mode.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        If Me.Editable Then
            Me.BackColor = Color.LightBlue
        End If
        MyBase.OnLostFocus(e)
    End Sub

#End Region

#Region "Classes"

    ''' <summary>
    ''' Property bag that the full edit mode hands to PropertyViewer. It holds copies of the
    ''' button's settings with no link back to the button, so edits take effect only when
    ''' OnMouseDown copies them back. Category attributes group the properties, and Editor
    ''' attributes pick the UI type editor a property grid uses.
    ''' </summary>
    Public Class Settings
        Inherits Object

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Typed as ePicture2, so an enum editor offers only its names; the cast in OnMouseDown
        ''' keeps the number of any picture outside that list.
        ''' </summary>
        Private _Picture As ePicture2

        <System.ComponentModel.Category("Appearance")> _
        Public Property Picture() As ePicture2
            Get
                Return _Picture
            End Get
            Set(ByVal value As ePicture2)
                _Picture = value
            End Set
        End Property

        Private _UserdefindPicture As String

        ''' <summary>
        ''' FileNameEditor lets a property grid pick the path through an open-file dialog; the image
        ''' is loaded from it only when Picture is Userdefind.
        ''' </summary>
        <System.ComponentModel.Category("Appearance"), _
        System.ComponentModel.Editor(GetType(System.Windows.Forms.Design.FileNameEditor), GetType( _
        System.Drawing.Design.UITypeEditor))> _
        Public Property UserdefindPicture() As String
            Get
                Return _UserdefindPicture
            End Get
            Set(ByVal value As String)
                _UserdefindPicture = value
            End Set
        End Property

        Private _Text As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property

        Private _Anchor As System.Windows.Forms.AnchorStyles

        <System.ComponentModel.Category("Layout")> _
        Public Property Anchor() As System.Windows.Forms.AnchorStyles
            Get
                Return _Anchor
            End Get
            Set(ByVal value As System.Windows.Forms.AnchorStyles)
                _Anchor = value
            End Set
        End Property

        ''' <summary>
        ''' Location returns to the button through its shadowed Location property, so it is snapped
        ''' when FitToGrid is on.
        ''' </summary>
        Private _Location As Point

        <System.ComponentModel.Category("Layout")> _
        Public Property Location() As Point
            Get
                Return _Location
            End Get
            Set(ByVal value As Point)
                _Location = value
            End Set
        End Property

        Private _Size As Size

        <System.ComponentModel.Category("Layout")> _
        Public Property Size() As Size
            Get
                Return _Size
            End Get
            Set(ByVal value As Size)
                _Size = value
            End Set
        End Property

        ''' <summary>
        ''' Typed as eButtonType2, whose numbers equal those of eButtonType member for member.
        ''' </summary>
        Private _ButtonType As eButtonType2

        <System.ComponentModel.Category("Behavior")> _
        Public Property ButtonType() As eButtonType2
            Get
                Return _ButtonType
            End Get
            Set(ByVal value As eButtonType2)
                _ButtonType = value
            End Set
        End Property

        Private _File As String

        ''' <summary>
        ''' FileNameEditor gives this path an open-file dialog in a property grid; the button only
        ''' stores it.
        ''' </summary>
        <System.ComponentModel.Category("Misc"), _
        System.ComponentModel.Editor(GetType(System.Windows.Forms.Design.FileNameEditor), GetType( _
        System.Drawing.Design.UITypeEditor))> _
        Public Property File() As String
            Get
                Return _File
            End Get
            Set(ByVal value As String)
                _File = value
            End Set
        End Property

        Private _FileFilter As String

        <System.ComponentModel.Category("Misc")> _
        Public Property FileFilter() As String
            Get
                Return _FileFilter
            End Get
            Set(ByVal value As String)
                _FileFilter = value
            End Set
        End Property

        Private _Report As String

        <System.ComponentModel.Category("Misc")> _
        Public Property Report() As String
            Get
                Return _Report
            End Get
            Set(ByVal value As String)
                _Report = value
            End Set
        End Property

        Private _Valence As Integer

        <System.ComponentModel.Category("Data")> _
        Public Property Valence() As Integer
            Get
                Return _Valence
            End Get
            Set(ByVal value As Integer)
                _Valence = value
            End Set
        End Property

        Private _Code As String

        ''' <summary>
        ''' MultilineStringEditor gives this property a multi-line text editor in a property grid.
        ''' </summary>
        <System.ComponentModel.Category("Data"), _
         System.ComponentModel.Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), GetType( _
        System.Drawing.Design.UITypeEditor))> _
        Public Property Code() As String
            Get
                Return _Code
            End Get
            Set(ByVal value As String)
                _Code = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Text-only settings, caption and tooltip, used when TextOnlyEditable is on; the tooltip
    ''' returns through the ToolTipText setter.
    ''' </summary>
    Public Class SettingsText
        Inherits Object

        Public Sub New()

        End Sub

        Private _Text As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property

        Private _ToolTipText As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property ToolTipText() As String
            Get
                Return _ToolTipText
            End Get
            Set(ByVal value As String)
                _ToolTipText = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Reduced settings, caption, tooltip, location and size, used when ReducedEditable is on and
    ''' TextOnlyEditable is off.
    ''' </summary>
    Public Class SettingsReduced
        Inherits Object

        Public Sub New()

        End Sub

        Private _Text As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property

        Private _ToolTipText As String

        <System.ComponentModel.Category("Appearance")> _
        Public Property ToolTipText() As String
            Get
                Return _ToolTipText
            End Get
            Set(ByVal value As String)
                _ToolTipText = value
            End Set
        End Property

        ''' <summary>
        ''' Location returns to the button through its shadowed Location property, so it is snapped
        ''' when FitToGrid is on; Size is applied unchanged.
        ''' </summary>
        Private _Location As Point

        <System.ComponentModel.Category("Layout")> _
        Public Property Location() As Point
            Get
                Return _Location
            End Get
            Set(ByVal value As Point)
                _Location = value
            End Set
        End Property

        Private _Size As Size

        <System.ComponentModel.Category("Layout")> _
        Public Property Size() As Size
            Get
                Return _Size
            End Get
            Set(ByVal value As Size)
                _Size = value
            End Set
        End Property

    End Class

#End Region

End Class
