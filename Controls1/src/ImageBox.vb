Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Controls1.CopyPasteControls
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

<System.Drawing.ToolboxBitmap(GetType(ImageBox), "ImageBox.png")>
Public Class ImageBox
#Region "Enums"
    Public Enum ImageSizeType
        Normal
        Center
        CenterImage
        StretchAuto
        Stretch2Hight
        Stretch2Width
        StretchFull
        StretchImage
        Zoom
    End Enum
#End Region

#Region "Private variables"
    Private tImageSize As ImageSizeType = ImageSizeType.Normal
    Private sFileName As String = ""
    Private picImage As Image
    Private tScroll As Point
    Private sImageText As String
    Private bCursor As Boolean = True
    Private bInvert As Boolean = False
    Private bGrayscale As Boolean = False
    Private oCursorStore As Cursor
    Private oCursorOffset As Point
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    Private bLeftRightOnly As Boolean = False
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    Private oActualSize As Size
    Private bEditable As Boolean = False
    Private bMark As Boolean = False
    Private oBackColor As Color
    Private bAllowCopyPaste As Boolean = False
    Private bAllowDragDrop As Boolean = False
    Private sDragDropFile As String = ""

    Private Const RleFlag As Byte = 128
    Private Const VFlag As Byte = 16
    Private Const HFlag As Byte = 32
#End Region


#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'This add-on sets the value after InitializeComponent
        'Otherwise the designer shows a blue selection rectangle
        'in the ImageBox Control
        ReducedEditable = False

        FitToGrid = False
        Editable = False

        AllowCopyPaste = False

        oCursorStore = Me.Cursor

        FitToGridSize = New Point(10, 23)

        CopyPasteImageChange = False
        DragDropImageChange = False

        oBackColor = Me.BackColor
    End Sub

    Public Sub New(ByVal oParent As Control)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'This add-on sets the value after InitializeComponent
        'Otherwise the designer shows a blue selection rectangle
        'in the ImageBox Control
        Me.SetStyle(ControlStyles.Selectable, True)
        ReducedEditable = False

        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        FitToGrid = True
        Editable = True

        AllowCopyPaste = False

        oCursorStore = Me.Cursor

        FitToGridSize = New Point(10, 23)

        CopyPasteImageChange = False
        DragDropImageChange = False

        oBackColor = Me.BackColor

        If String.IsNullOrEmpty(Name) Then Name = System.Guid.NewGuid().ToString()
        Parent.Controls(Name).Select()
        BringToFront()
    End Sub
#End Region


#Region "Public properties and functions"
    ' Copy / Paste
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property AllowCopyPaste() As Boolean
        Get
            Return bAllowCopyPaste
        End Get
        Set(ByVal Value As Boolean)
            bAllowCopyPaste = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property CopyPasteImageChange() As Boolean

    ' Drag and drop
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property AllowDragDrop() As Boolean
        Get
            Return bAllowDragDrop
        End Get
        Set(ByVal value As Boolean)
            bAllowDragDrop = value
            AllowDrop = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property DragDropImageChange() As Boolean

#Region "Public overrides"
    ' Defines the backcolor if surrounded
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overloads Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Value
            picImageBox.BackColor = Value
            If bEditable = False Then oBackColor = Value
        End Set
    End Property
#End Region
#Region "Help N Hints"
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property ShowHelp() As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal Value As Boolean)
            hpHelp.SetShowHelp(Me, Value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpNamespace) Then
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, Value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HelpNamespace() As String
        Get
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.HelpString) Then
                Me.ShowHelp = False
            Else
                Me.ShowHelp = True
            End If
            hpHelp.HelpNamespace = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HelpNavigator() As HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal Value As HelpNavigator)
            hpHelp.SetHelpNavigator(Me, Value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal Value As String)
            hpHelp.SetHelpKeyword(Me, Value)
        End Set
    End Property
#End Region

    ' Stores tImageSize in SizeMode
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property SizeMode() As ImageSizeType
        Get
            Return tImageSize
        End Get
        Set(ByVal value As ImageSizeType)
            tImageSize = value

            ' Force the picture box to resize the image
            ImageResize()
        End Set
    End Property


    ' Filename of Image
    <Category("Data")>
    <Editor(GetType(System.Windows.Forms.Design.FileNameEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property File() As String
        Get
            Return sFileName
        End Get
        Set(ByVal value As String)
            ' Set only if there is a file name
            If Not String.IsNullOrEmpty(value) Then
                Try
                    sFileName = value
                    picImage = LoadImage(sFileName)

                    ' Set the scroll position back to zero for both
                    ' images and all sizes
                    tScroll.X = 0
                    tScroll.Y = 0

                    ' Force the picture box to resize the image if required, then redraw
                    ImageResize()
                Catch
                    sFileName = value
                End Try
            Else
                sFileName = value
            End If
        End Set
    End Property


    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public WriteOnly Property HScrollImage() As Integer
        Set(value As Integer)
            tScroll.X += value
            If tScroll.X < 0 Then tScroll.X = 0
            If (picImage.Width - Width) < tScroll.X Then tScroll.X = (picImage.Width - Width)
            RedrawPicture()
        End Set
    End Property


    ' Image Vert. scroll position
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public WriteOnly Property VScrollImage() As Integer
        Set(ByVal value As Integer)
            tScroll.Y += value
            If tScroll.Y < 0 Then tScroll.Y = 0
            If (picImage.Height - Height) < tScroll.Y Then
                tScroll.Y = (picImage.Height - Height)
            End If
            RedrawPicture()
        End Set
    End Property


    ' Text
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property ImageText() As String
        Get
            Return sImageText
        End Get
        Set(ByVal value As String)
            sImageText = value
        End Set
    End Property

    ' Show cursor: True/False
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property CursorVisible() As Boolean
        Get
            Return bCursor
        End Get
        Set(ByVal value As Boolean)
            bCursor = value

            If bCursor Then
                ' Show the cursor
                Cursor.Show()
                Refresh()
            Else
                ' Hide the cursor
                Cursor.Hide()
                Refresh()
            End If
        End Set
    End Property


    ' Invert
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Invert() As Boolean
        Get
            Return bInvert
        End Get
        Set(ByVal value As Boolean)
            bInvert = value

            ' Force the picture box to resize the image
            ImageResize()
        End Set
    End Property


    ' Grayscale
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Greyscale() As Boolean
        Get
            Return bGrayscale
        End Get
        Set(ByVal value As Boolean)
            bGrayscale = value

            ' Force the picture box to resize the image
            ImageResize()
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Bitmap() As Bitmap
        Get
            Try
                Return CType(picImageBox.Image, Bitmap)
            Catch
                Return Nothing
            End Try
        End Get
        Set(ByVal value As Bitmap)
            If value Is Nothing Then
                picImageBox.Image = Nothing
                picImage = Nothing
            Else
                picImageBox.Image = value.Clone()
                picImage = value.Clone()
            End If
            ImageResize()
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property DisplayBitmap() As Bitmap
        Get
            Try
                Return CType(picImageBox.Image, Bitmap)
            Catch
                Return Nothing
            End Try
        End Get
        Set(ByVal value As Bitmap)
            If value Is Nothing Then
                picImageBox.Image = Nothing
                Return
            End If
            picImageBox.Image = value.Clone()
            If (picImageBox.Image Is Nothing) Then
                picImageBox = New ImageBoxSelect()
            Else
                picImageBox.Refresh()
            End If
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Original() As Bitmap
        Get
            Try
                Return picImage
            Catch
                Return Nothing
            End Try
        End Get
        Set(ByVal value As Bitmap)
            If value Is Nothing Then
                picImage = Nothing
                Return
            End If
            picImage = value.Clone()
        End Set
    End Property


    ' Select
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property SelectRectangle() As Boolean
        Get
            Return picImageBox.SelectRectangle
        End Get
        Set(ByVal value As Boolean)
            picImageBox.SelectRectangle = value
        End Set
    End Property

    ' Inverse
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property InverseRectangle() As Boolean
        Get
            Return picImageBox.Inverse
        End Get
        Set(ByVal value As Boolean)
            picImageBox.Inverse = value
        End Set
    End Property

    ' Move / Resize
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal Value As Boolean)

            Dim bWasEditable As Boolean = bEditable
            bEditable = Value

            If bEditable Then
                If Not bWasEditable Then oBackColor = picImageBox.BackColor
                picImageBox.BackColor = Color.LightBlue
                BackColor = picImageBox.BackColor
            Else
                Try
                    If Me.Parent IsNot Nothing AndAlso Me.Parent.ToString().StartsWith("Controls1.Panel") Then
                        picImageBox.BackColor = Me.Parent.BackColor
                        BackColor = picImageBox.BackColor
                    Else
                        picImageBox.BackColor = oBackColor
                        BackColor = picImageBox.BackColor
                    End If
                Catch
                    picImageBox.BackColor = oBackColor
                    BackColor = picImageBox.BackColor
                End Try
            End If

            bMoving = False
            bResizing = False
            Cursor = oCursorStore

        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property ReducedEditable() As Boolean

    ' Mark
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal Value As Boolean)

            bMark = Value

            If bEditable And bMark Then
                picImageBox.BackColor = SystemColors.HighlightText
            ElseIf bEditable Then
                picImageBox.BackColor = Color.LightBlue
            Else
                picImageBox.BackColor = oBackColor
            End If

        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property FitToGrid() As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property FitToGridSize() As Point

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overloads Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As Point)

            If FitToGrid Then
                MyBase.Location = New Point(CInt(value.X / FitToGridSize.X) * FitToGridSize.X, CInt(value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If

        End Set
    End Property

#Region "Get Rectangle"
    Public Function GetRect() As Rectangle
        Return picImageBox.GetRect()
    End Function
#End Region
#Region "Get DragDrop File"
    Public Function GetLastDragDropFile() As String
        Return sDragDropFile
    End Function
#End Region
#Region "Clear"
    Sub Clear()
        Try
            ' Delete the picBox image
            picImageBox.Image = Nothing
            picImageBox.Invalidate()
            ' Force the picture box to redraw
            Refresh()
        Catch

        End Try
    End Sub
#End Region
#Region "Deselect"
    Sub Deselect()
        picImageBox.Deselect()
    End Sub
#End Region

#Region "Undo"
    Sub ShowOriginal()
        If picImage Is Nothing Then
            picImageBox.Image = Nothing
            Return
        End If

        picImageBox.Image = picImage.Clone()

        ' Force the picture box to resize the image if required, then redraw
        ImageResize()
    End Sub

#End Region

#Region "Write Text"
    Private Sub WriteText(ByVal sImageText As String)

        ' Write text on image if required
        Using g As Graphics = picImageBox.CreateGraphics(), fText As New Font("Tahoma", 8), brText As New SolidBrush(Color.LawnGreen)
            g.DrawString(sImageText, fText, brText, 0, 0)
        End Using

    End Sub
#End Region

#Region "Rotate Image 90°"
    'http://www.codeproject.com/Questions/535960/Rotate-a-picturebox-image
    ' Usage: picturebox1.Image.RotateFlip(System.Drawing.RotateFlipType.Rotate270FlipX)
    ' Used Forced update:
    ' ImageResize();
    ' Http://msdn.microsoft.com/en-us/library/system.drawing.image.rotateflip.aspx

    Sub Rotate90()
        picImage.RotateFlip(RotateFlipType.Rotate90FlipNone)

        ' Force the picture box to resize the image
        ImageResize()
    End Sub

    Sub RotateN90()
        picImage.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ' Force the picture box to resize the image
        ImageResize()
    End Sub

    Sub RotateHorizontal()
        picImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ' Force the picture box to resize the image
        ImageResize()
    End Sub

    Sub RotateVertical()
        picImage.RotateFlip(RotateFlipType.Rotate180FlipX)

        ' Force the picture box to resize the image
        ImageResize()
    End Sub
#End Region

#Region "Invert, Grayscale, Dithering"
    Sub FilterInvert()
        picImageBox.Image = InvertBitmap(CType(picImage.Clone(), Bitmap))
    End Sub

    Sub FilterGrayscale()
        picImageBox.Image = GrayscaleBitmap(CType(picImage.Clone(), Bitmap))
    End Sub

    Sub FilterDitheringGauss()
        picImageBox.Image = DitheringGauss(CType(picImage, Bitmap))
    End Sub
    Sub FilterDitheringDiffusion()
        picImageBox.Image = DitheringDiffusion(CType(picImage, Bitmap))
    End Sub

#End Region

#Region "Resize Image"
    Private Sub ImageResize()
        ' Do not process until we have a valid image
        If picImage Is Nothing Then
            Exit Sub
        End If

        Try
            If bInvert And Not bGrayscale Then
                picImageBox.Image = InvertBitmap(CType(picImage.Clone(), Bitmap))

            ElseIf bGrayscale And Not bInvert Then
                picImageBox.Image = GrayscaleBitmap(CType(picImage.Clone(), Bitmap))

            ElseIf bGrayscale And bInvert Then
                picImageBox.Image = InvertBitmap(CType(GrayscaleBitmap(CType(picImage.Clone(), Bitmap)), Bitmap))
            Else
                picImageBox.Image = CType(picImage.Clone(), Bitmap)
            End If

            ' Force the picture box to resize the image
            Select Case tImageSize
                Case ImageSizeType.Normal
                    picImageBox.SizeMode = PictureBoxSizeMode.Normal

                Case ImageSizeType.Center, ImageSizeType.CenterImage
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                Case ImageSizeType.StretchAuto
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    ' Still have to some manual resize.
                    ' The picture box seems almost broken
                    Try
                        If picImageBox.Image.Width > Width OrElse picImageBox.Image.Height > Height Then
                            Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height
                            If (Width >= CInt(Height * xFac)) Then
                                Using thumbnail = New Bitmap(CInt(Height * xFac), Height)
                                    Using g = Graphics.FromImage(thumbnail)
                                        g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                        g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                        picImageBox.Image = New Bitmap(thumbnail)
                                    End Using
                                End Using
                            Else
                                Using thumbnail = New Bitmap(Width, CInt(Width / xFac))
                                    Using g = Graphics.FromImage(thumbnail)
                                        g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                        g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                        picImageBox.Image = New Bitmap(thumbnail)
                                    End Using
                                End Using
                            End If
                        End If
                    Catch

                    End Try

                Case ImageSizeType.Stretch2Hight
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    Try
                        Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height

                        Using thumbnail = New Bitmap(CInt(Height * xFac), Height)
                            Using g = Graphics.FromImage(thumbnail)
                                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                picImageBox.Image = New Bitmap(thumbnail)
                            End Using
                        End Using
                    Catch

                    End Try

                Case ImageSizeType.Stretch2Width
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    Try
                        Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height

                        Using thumbnail = New Bitmap(Width, CInt(Width / xFac))
                            Using g = Graphics.FromImage(thumbnail)
                                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                picImageBox.Image = New Bitmap(thumbnail)
                            End Using
                        End Using
                    Catch

                    End Try

                Case ImageSizeType.StretchFull, ImageSizeType.StretchImage
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.StretchImage
                Case ImageSizeType.Zoom
                    ' Turn on sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.Zoom
            End Select
            Try
                picImageBox.Refresh()
            Catch
                picImageBox.Image = Nothing
            End Try

            ' Write text
            WriteText(sImageText)
        Catch
        End Try

    End Sub

    Public Sub ResizeImage(ByVal nFactor As Integer, ByVal bResizeConrolSize As Boolean)
        If picImage Is Nothing Then
            Exit Sub
        End If
        Dim nWidth As Integer, nHeight As Integer
        Dim bImage As Bitmap = Nothing
        Try
            If bInvert And Not bGrayscale Then
                bImage = CType(InvertBitmap(CType(picImage.Clone(), Bitmap)), Bitmap)
            ElseIf bGrayscale And Not bInvert Then
                bImage = CType(GrayscaleBitmap(CType(picImage.Clone(), Bitmap)), Bitmap)
            ElseIf bGrayscale And bInvert Then
                bImage = CType(InvertBitmap(CType(GrayscaleBitmap(CType(picImage.Clone(), Bitmap)), Bitmap)), Bitmap)
            Else
                bImage = CType(picImage.Clone(), Bitmap)
            End If

            nWidth = CInt(picImage.Width * (nFactor / 100))
            nHeight = CInt(picImage.Height * (nFactor / 100))
            If bResizeConrolSize Then Size = New Size(nWidth, nHeight)

            Using thumbnail = New Bitmap(nWidth, nHeight)
                Using g = Graphics.FromImage(thumbnail)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.DrawImage(bImage, 0, 0, nWidth, nHeight)
                    picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                End Using
            End Using
            ' Force the picture box to resize the image
            Select Case tImageSize
                Case ImageSizeType.Normal
                    ' Turn on the picturebox actual scrollbars
                    picImageBox.SizeMode = PictureBoxSizeMode.Normal

                Case ImageSizeType.Center, ImageSizeType.CenterImage
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage
                Case ImageSizeType.StretchAuto
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    ' Still have to some manual resize.
                    ' The picture box seems almost broken
                    Try
                        If picImageBox.Image.Width > Width OrElse picImageBox.Image.Height > Height Then
                            Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height
                            If (Width >= CInt(Height * xFac)) Then
                                Using thumbnail = New Bitmap(CInt(Height * xFac), Height)
                                    Using g = Graphics.FromImage(thumbnail)
                                        g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                        g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                        picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                                    End Using
                                End Using
                            Else
                                Using thumbnail = New Bitmap(Width, CInt(Width / xFac))
                                    Using g = Graphics.FromImage(thumbnail)
                                        g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                        g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                        picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                                    End Using
                                End Using
                            End If
                        End If
                    Catch

                    End Try

                Case ImageSizeType.Stretch2Hight
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    Try
                        Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height

                        Using thumbnail = New Bitmap(CInt(Height * xFac), Height)
                            Using g = Graphics.FromImage(thumbnail)
                                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                            End Using
                        End Using
                    Catch

                    End Try

                Case ImageSizeType.Stretch2Width
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    Try
                        Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height

                        Using thumbnail = New Bitmap(Width, CInt(Width / xFac))
                            Using g = Graphics.FromImage(thumbnail)
                                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                            End Using
                        End Using
                    Catch

                    End Try


                Case ImageSizeType.StretchFull, ImageSizeType.StretchImage
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.StretchImage

                Case ImageSizeType.Zoom
                    ' Turn on sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.Zoom
            End Select
            Try
                picImageBox.Refresh()
            Catch
                picImageBox.Image = Nothing
            End Try
            WriteText(sImageText)
        Catch

        Finally
            If bImage IsNot Nothing Then
                bImage.Dispose()
            End If
        End Try
    End Sub

    Public Sub ResizeImage(ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bProportional As Boolean, ByVal bResizeConrolSize As Boolean)
        If picImage Is Nothing Then
            Exit Sub
        End If

        Dim bImage As Bitmap = Nothing
        Try
            If bInvert And Not bGrayscale Then
                bImage = CType(InvertBitmap(CType(picImage.Clone(), Bitmap)), Bitmap)
            ElseIf bGrayscale And Not bInvert Then
                bImage = CType(GrayscaleBitmap(CType(picImage.Clone(), Bitmap)), Bitmap)
            ElseIf bGrayscale And bInvert Then
                bImage = CType(InvertBitmap(CType(GrayscaleBitmap(CType(picImage.Clone(), Bitmap)), Bitmap)), Bitmap)
            Else
                bImage = CType(picImage.Clone(), Bitmap)
            End If

            If bProportional AndAlso nWidth > 0 Then
                Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height
                nHeight = CInt(nWidth / xFac)
            ElseIf bProportional AndAlso nHeight > 0 Then
                Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height
                nWidth = CInt(nHeight * xFac)
            End If

            If bResizeConrolSize Then Size = New Size(nWidth, nHeight)

            Using thumbnail = New Bitmap(nWidth, nHeight)
                Using g = Graphics.FromImage(thumbnail)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.DrawImage(bImage, 0, 0, nWidth, nHeight)
                    picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                End Using
            End Using
            ' Force the picture box to resize the image
            Select Case tImageSize
                Case ImageSizeType.Normal
                    ' Turn on the picturebox actual scrollbars
                    picImageBox.SizeMode = PictureBoxSizeMode.Normal

                Case ImageSizeType.Center, ImageSizeType.CenterImage
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage
                Case ImageSizeType.StretchAuto
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    ' Still have to some manual resize.
                    ' The picture box seems almost broken
                    Try
                        If picImageBox.Image.Width > Width OrElse picImageBox.Image.Height > Height Then
                            Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height
                            If (Width >= CInt(Height * xFac)) Then
                                Using thumbnail = New Bitmap(CInt(Height * xFac), Height)
                                    Using g = Graphics.FromImage(thumbnail)
                                        g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                        g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                        picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                                    End Using
                                End Using
                            Else
                                Using thumbnail = New Bitmap(Width, CInt(Width / xFac))
                                    Using g = Graphics.FromImage(thumbnail)
                                        g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                        g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                        picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                                    End Using
                                End Using
                            End If
                        End If
                    Catch

                    End Try

                Case ImageSizeType.Stretch2Hight
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    Try
                        Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height

                        Using thumbnail = New Bitmap(CInt(Height * xFac), Height)
                            Using g = Graphics.FromImage(thumbnail)
                                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                            End Using
                        End Using
                    Catch

                    End Try

                Case ImageSizeType.Stretch2Width
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.CenterImage

                    Try
                        Dim xFac As Double = picImageBox.Image.Width / picImageBox.Image.Height

                        Using thumbnail = New Bitmap(Width, CInt(Width / xFac))
                            Using g = Graphics.FromImage(thumbnail)
                                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                                g.DrawImage(picImageBox.Image, 0, 0, thumbnail.Width, thumbnail.Height)
                                picImageBox.Image = New Bitmap(CType(thumbnail, Bitmap))
                            End Using
                        End Using
                    Catch

                    End Try


                Case ImageSizeType.StretchFull, ImageSizeType.StretchImage
                    ' Turn off sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.StretchImage

                Case ImageSizeType.Zoom
                    ' Turn on sizeing of the picture box
                    picImageBox.SizeMode = PictureBoxSizeMode.Zoom
            End Select
            WriteText(sImageText)
        Catch

        Finally
            If bImage IsNot Nothing Then
                bImage.Dispose()
            End If
        End Try
    End Sub
#End Region

#Region "Color Adjust"
    Public Sub ColorCorrectionOriginal(ByVal nBrightness As Single, ByVal nContrast As Single, ByVal nGamma As Single)
        ' Contrast and Brightness
        ' https://www.codeproject.com/Articles/34458/Image-Processing-for-Beginner-Level-User
        ' Adjust Color
        ' http://www.microelectronica.unam.mx/moodle/course/view.php?id=18

        ' brightness goes from -255 to 255
        ' contrast goes from -128 to 128

        Using bImg = New Bitmap(picImage.Width, picImage.Height)
            Dim nPts = New Single()() {New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}}
            nPts(0)(0) = nContrast
            nPts(1)(1) = nContrast
            nPts(2)(2) = nContrast
            nPts(3)(3) = 1
            nPts(4)(0) = nBrightness
            nPts(4)(1) = nBrightness
            nPts(4)(2) = nBrightness
            nPts(4)(3) = 1
            nPts(4)(4) = 1

            Dim attributes__1 = New ImageAttributes()
            attributes__1.ClearColorMatrix()
            attributes__1.SetColorMatrix(New ColorMatrix(nPts), ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
            attributes__1.SetGamma(nGamma, ColorAdjustType.Bitmap)
            Using g = Graphics.FromImage(bImg)
                g.DrawImage(picImage, New Rectangle(0, 0, picImage.Width, picImage.Height), 0, 0, picImage.Width, picImage.Height, GraphicsUnit.Pixel,
                    attributes__1)
            End Using
            picImage = New Bitmap(bImg)
        End Using
    End Sub

    Public Sub ColorCorrection(ByVal nBrightness As Single, ByVal nContrast As Single, ByVal nGamma As Single)
        ' Contrast and Brightness
        ' https://www.codeproject.com/Articles/34458/Image-Processing-for-Beginner-Level-User
        ' Adjust Color
        ' http://www.microelectronica.unam.mx/moodle/course/view.php?id=18

        ' brightness goes from -255 to 255
        ' contrast goes from -128 to 128

        Using bImg = New Bitmap(picImageBox.Image.Width, picImageBox.Image.Height)
            Dim nPts = New Single()() {New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}}
            nPts(0)(0) = nContrast
            nPts(1)(1) = nContrast
            nPts(2)(2) = nContrast
            nPts(3)(3) = 1
            nPts(4)(0) = nBrightness
            nPts(4)(1) = nBrightness
            nPts(4)(2) = nBrightness
            nPts(4)(3) = 1
            nPts(4)(4) = 1

            Dim attributes__1 = New ImageAttributes()
            attributes__1.ClearColorMatrix()
            attributes__1.SetColorMatrix(New ColorMatrix(nPts), ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
            attributes__1.SetGamma(nGamma, ColorAdjustType.Bitmap)
            Using g = Graphics.FromImage(bImg)
                g.DrawImage(picImageBox.Image, New Rectangle(0, 0, picImageBox.Image.Width, picImageBox.Image.Height), 0, 0, picImageBox.Image.Width, picImageBox.Image.Height,
                    GraphicsUnit.Pixel, attributes__1)
            End Using
            picImageBox.Image = New Bitmap(bImg)
        End Using
    End Sub
    Public Sub ColorCorrectionOriginal(ByVal nBrightness As Single, ByVal nRed As Single, ByVal nGreen As Single, ByVal nBlue As Single, ByVal nAlpha As Single, ByVal nGamma As Single)
        ' Contrast and Brightness
        ' https://www.codeproject.com/Articles/34458/Image-Processing-for-Beginner-Level-User
        ' Adjust Color
        ' http://www.microelectronica.unam.mx/moodle/course/view.php?id=18

        ' brightness goes from -255 to 255
        ' contrast goes from -128 to 128

        Using bImg = New Bitmap(picImage.Width, picImage.Height)
            Dim nPts = New Single()() {New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}}
            nPts(0)(0) = nRed
            nPts(1)(1) = nGreen
            nPts(2)(2) = nBlue
            nPts(3)(3) = nAlpha
            nPts(4)(0) = nBrightness
            nPts(4)(1) = nBrightness
            nPts(4)(2) = nBrightness
            nPts(4)(3) = 1
            nPts(4)(4) = 1

            Dim attributes__1 = New ImageAttributes()
            attributes__1.ClearColorMatrix()
            attributes__1.SetColorMatrix(New ColorMatrix(nPts), ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
            attributes__1.SetGamma(nGamma, ColorAdjustType.Bitmap)
            Using g = Graphics.FromImage(bImg)
                g.DrawImage(picImage, New Rectangle(0, 0, picImage.Width, picImage.Height), 0, 0, picImage.Width, picImage.Height, GraphicsUnit.Pixel,
                    attributes__1)
            End Using
            picImage = New Bitmap(bImg)
        End Using
    End Sub

    Public Sub ColorCorrection(ByVal nBrightness As Single, ByVal nRed As Single, ByVal nGreen As Single, ByVal nBlue As Single, ByVal nAlpha As Single, ByVal nGamma As Single)
        ' Contrast and Brightness
        ' https://www.codeproject.com/Articles/34458/Image-Processing-for-Beginner-Level-User
        ' Adjust Color
        ' http://www.microelectronica.unam.mx/moodle/course/view.php?id=18

        ' brightness goes from -255 to 255
        ' contrast goes from -128 to 128

        Using bImg = New Bitmap(picImageBox.Image.Width, picImageBox.Image.Height)
            Dim nPts = New Single()() {New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}, New Single(4) {}}
            nPts(0)(0) = nRed
            nPts(1)(1) = nGreen
            nPts(2)(2) = nBlue
            nPts(3)(3) = nAlpha
            nPts(4)(0) = nBrightness
            nPts(4)(1) = nBrightness
            nPts(4)(2) = nBrightness
            nPts(4)(3) = 1
            nPts(4)(4) = 1

            Dim attributes__1 = New ImageAttributes()
            attributes__1.ClearColorMatrix()
            attributes__1.SetColorMatrix(New ColorMatrix(nPts), ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
            attributes__1.SetGamma(nGamma, ColorAdjustType.Bitmap)
            Using g = Graphics.FromImage(bImg)
                g.DrawImage(picImageBox.Image, New Rectangle(0, 0, picImageBox.Image.Width, picImageBox.Image.Height), 0, 0, picImageBox.Image.Width, picImageBox.Image.Height, GraphicsUnit.Pixel,
                    attributes__1)
            End Using
            picImageBox.Image = New Bitmap(bImg)
        End Using
    End Sub
#End Region

#Region "Copy Paste"
    ' Paste picture from clipboard
    Public Sub Insert()
        Try
            ' Copy the picture from the clipboard
            If Clipboard.ContainsImage() Then picImage = CType(Clipboard.GetImage(), Bitmap)
        Catch

        End Try
    End Sub

    ' Copy image to clipboard
    Public Sub Copy()
        Try
            ' Copy the display image to clipboard
            Clipboard.SetImage(picImageBox.Image)
        Catch

        End Try
    End Sub

#End Region

#Region "Load & Save Image"
    Public Function LoadImage(ByVal sPath As String) As Image
        Dim bmp As Image = Nothing
        Try
            Select Case (New FileInfo(sPath).Extension.ToLower)
                Case ".bmp", ".png", ".gif", ".tif", ".wmf", ".emf", ".exif", ".ico"
                    Try
                        Using FS As New FileStream(sPath, FileMode.Open, FileAccess.Read)
                            If FS.CanRead Then
                                Using bmpStream As New Bitmap(FS)
                                    bmp = New Bitmap(bmpStream)
                                End Using
                            End If
                            FS.Close()
                        End Using
                    Catch
                    End Try
                    Exit Select
                Case ".jpg", ".jpeg"
                    Try
                        Using FS As New FileStream(sPath, FileMode.Open, FileAccess.Read)
                            If FS.CanRead Then
                                Dim mem = New MemoryStream()
                                bmp = New Bitmap(FS)
                                bmp.Save(mem, Imaging.ImageFormat.Png)
                                bmp = New Bitmap(mem)
                            End If
                            FS.Close()
                        End Using
                    Catch
                    End Try
                    Exit Select
                Case ".ppm", ".pbm", ".pgm"
                    Try
                        bmp = LoadPPM(sPath)
                    Catch
                    End Try
                    Exit Select
                Case ".tga"
                    Try
                        bmp = LoadTGA(sPath)
                    Catch
                    End Try
                    Exit Select
                Case Else
                    bmp = Nothing
            End Select
        Catch
            bmp = Nothing
        Finally
            LoadImage = bmp
        End Try
    End Function

    Public Function LoadAndShowImage(ByVal sPath As String) As Boolean
        Dim bmp As System.Drawing.Image = Nothing
        Try
            Select Case (New FileInfo(sPath).Extension.ToLower)
                Case ".jpg", ".jpeg", ".png", ".bmp", ".gif", ".tif", ".wmf", ".emf", ".exif", ".ico"
                    Try
                        Using FS As New FileStream(sPath, FileMode.Open, FileAccess.Read)
                            If FS.CanRead Then
                                Using bmpStream As New Bitmap(FS)
                                    bmp = New Bitmap(bmpStream)
                                End Using
                            End If
                            FS.Close()
                        End Using
                    Catch
                    End Try
                    Exit Select
                Case ".ppm", ".pbm", ".pgm"
                    Try
                        bmp = LoadPPM(sPath)
                    Catch
                    End Try
                    Exit Select
                Case ".tga"
                    Try
                        bmp = LoadTGA(sPath)
                    Catch
                    End Try
                    Exit Select
                Case Else
                    bmp = Nothing
            End Select
            If Not (bmp Is Nothing) Then
                sFileName = sPath
                picImage = bmp

                ' Set the scroll position back to zero for both
                ' images and all sizes
                tScroll.X = 0
                tScroll.Y = 0

                ' Force the picture box to resize the image if required, then redraw
                ImageResize()

                Return True
            End If
        Catch
            If bmp IsNot Nothing Then
                bmp.Dispose()
            End If
        End Try
        Return False
    End Function

    Public Function Save(ByVal sPath As String) As Boolean
        ' Make sure it is a picture being saved
        Dim NewFile As System.IO.FileInfo
        Try
            NewFile = New System.IO.FileInfo(sPath)
        Catch
            Return False
        End Try

        Using bmp As New Bitmap(picImage)

        Select Case NewFile.Extension.ToLower
            Case ".bmp"
                bmp.Save(sPath, ImageFormat.Bmp)
            Case ".png"
                bmp.Save(sPath, ImageFormat.Png)
            Case ".jpg", ".jpeg"
                bmp.Save(sPath, ImageFormat.Jpeg)
            Case ".gif"
                bmp.Save(sPath, ImageFormat.Gif)
            Case ".tif", ".tiff"
                bmp.Save(sPath, ImageFormat.Tiff)
            Case ".ico"
                bmp.Save(sPath, ImageFormat.Icon)
            Case ".wmf"
                bmp.Save(sPath, ImageFormat.Wmf)
            Case ".emf"
                bmp.Save(sPath, ImageFormat.Emf)
            Case ".exif"
                bmp.Save(sPath, ImageFormat.Exif)
            Case Else
                bmp.Save(sPath, ImageFormat.Png)
        End Select
        End Using
        Return True
    End Function
#End Region

#End Region

    ' Redraw the picture box
    Private Sub ImageBox_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ImageResize()
    End Sub

    ' Redraw the image
    Private Sub RedrawPicture()

        If picImageBox.SizeMode <> PictureBoxSizeMode.Normal Then
            ' We only scroll images that are set to actual size
            tScroll.X = 0
            tScroll.Y = 0
            Exit Sub
        End If

        Using g As Graphics = picImageBox.CreateGraphics
            Dim Source As New Rectangle(tScroll.X, tScroll.Y, Width, Height)
            Dim Destination As New Rectangle(0, 0, Width, Height)
            g.DrawImage(picImageBox.Image, Destination, Source, GraphicsUnit.Pixel)
        End Using

    End Sub

    ' Bit Fiddler
    Private Function GetBits(ByVal nByte As Byte) As Integer()
        ' Create a byte array and fill it with the bits values
        Dim nBits As Integer() = New Integer(8) {}
        Dim Work As Integer = nByte
        Dim nCounter As Integer = 8
        Do
            If Work >= Math.Pow(2.0, CDbl(nCounter - 1)) Then
                nBits(nCounter) = 1
                Work -= Math.Pow(2.0, CDbl(nCounter - 1))
            Else
                nBits(nCounter) = 0
            End If
            nCounter -= 1
        Loop While (nCounter >= 1)

        ' Send back the array
        Return nBits
    End Function


#Region "Mouse / Keyboard"
    Private Sub ImageBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseClick
        If Editable = False Then
            picImageBox.ImageBoxSelect_MouseClick(sender, e)
        End If
    End Sub


    Private Sub ImageBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picImageBox.MouseDown
        If Editable = True Then
            ' Move
            ' Remember offset
            If ReducedEditable Then
                If e.Button = MouseButtons.Right Then
                    Dim lets As New SettingsReduced() With {.Location = Location, .Size = Size}
                    Dim sc As New PropertyViewer(lets)
                    sc.ShowDialog()
                    sc.Dispose()
                    Location = lets.Location
                    Size = lets.Size
                End If
                ' Move and Resize
                If e.Button = MouseButtons.Left Then
                    If (Control.ModifierKeys = Keys.Control) Then
                        If Mark = True Then
                            Mark = False
                        Else
                            Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Size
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
                    Dim lets As New Settings
                    lets.Anchor = Anchor
                    lets.Location = Location
                    lets.Size = Size
                    lets.File = File
                    lets.SizeMode = SizeMode
                    If AllowCopyPaste OrElse AllowDragDrop Then
                        lets.ShowOnly = False
                    Else
                        lets.ShowOnly = True
                    End If
                    Dim sc As New PropertyViewer(lets)
                    sc.ShowDialog()
                    Anchor = lets.Anchor
                    Location = lets.Location
                    Size = lets.Size
                    File = lets.File
                    SizeMode = lets.SizeMode

                    If lets.ShowOnly Then
                        AllowCopyPaste = False
                        AllowDragDrop = False
                    Else
                        AllowCopyPaste = True
                        AllowDragDrop = True
                    End If

                    If sc.Copy2Clipbopard Then
                        CopyPasteControls.CopyControl2ClipBoard(Me)
                    ElseIf (sc.Move2Clipbopard) Then
                        CopyPasteControls.MoveControl2ClipBoard(Me)
                    End If
                    sc.Dispose()
                End If
                ' Move and Resize
                If e.Button = MouseButtons.Left Then
                    If (Control.ModifierKeys = Keys.Control) Then
                        If Mark = True Then
                            Mark = False
                        Else
                            Mark = True
                        End If
                    Else
                        oCursorOffset = e.Location
                        If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
                            oActualSize = Size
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
            End If

            picImageBox.ImageBoxSelect_MouseDown(sender, e)

            ' fwd mouse down
            OnMouseDown(e)
        Else
            If AllowDragDrop Then
                If e.Button = Windows.Forms.MouseButtons.Left AndAlso Bitmap IsNot Nothing Then
                    Using stream = New MemoryStream()
                        Bitmap.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
                        DoDragDrop(New DataObject(DataFormats.Bitmap, Convert.ToBase64String(stream.ToArray())), DragDropEffects.Copy)
                    End Using
                End If
                If AllowCopyPaste Then
                    picImageBox.ImageBoxSelect_MouseDown(sender, e)

                    ' fwd mouse down
                    OnMouseDown(e)
                End If
            Else
                If AllowCopyPaste Then
                    picImageBox.ImageBoxSelect_MouseDown(sender, e)

                    ' fwd mouse down
                    OnMouseDown(e)
                Else
                    picImageBox.ImageBoxSelect_MouseDown(sender, e)

                    ' fwd mouse down
                    OnMouseDown(e)
                End If
            End If
        End If
    End Sub


#Region "Drag and Drop Events"

    ' DragDrop image from data object
    Public Event WebPImage(ByVal sender As Object, ByVal sHtml As String)


    Private Sub ImageBox_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragEnter
        If AllowDragDrop Then
            If e.Data.GetDataPresent(DataFormats.Bitmap) OrElse e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub ImageBox_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragDrop
        ' Paste picture from drag operation
        If AllowDragDrop Then
            sDragDropFile = ""
            If e.Data.GetDataPresent(DataFormats.Bitmap) Then
                Try
                    Dim oDropData As Object = e.Data.GetData(DataFormats.Bitmap, True)
                    If TypeOf oDropData Is Bitmap Then
                        Bitmap = CType(oDropData, Bitmap)
                    Else
                        Dim ms As New MemoryStream(Convert.FromBase64String(oDropData.ToString()))
                        Bitmap = CType(Image.FromStream(ms), Bitmap)
                    End If
                    DragDropImageChange = True
                Catch

                End Try
            ElseIf e.Data.GetDataPresent(DataFormats.Html) Then

                Dim sHtml As String = e.Data.GetData(DataFormats.Html).ToString()

                Try
                    If sHtml.Contains("src=""") Then
                        sHtml = sHtml.Substring(sHtml.IndexOf("src="""))
                        sHtml = sHtml.Replace("src=""", "")
                        sHtml = sHtml.Substring(0, sHtml.IndexOf(""""c))
                    End If
                Catch

                End Try

                Try
                    If sHtml.Contains("?") Then
                        sHtml = sHtml.Substring(0, sHtml.IndexOf("?"c))
                    End If
                Catch

                End Try

                If Not String.IsNullOrWhiteSpace(sHtml) AndAlso sHtml.ToLower().Contains(".webp") Then
                    RaiseEvent WebPImage(Me, sHtml)
                    sDragDropFile = sHtml
                    DragDropImageChange = True
                Else
                    If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                        Try
                            For Each strFile As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                                ' multiple files = Multiple runs
                                Using imgFile As Image = Image.FromFile(strFile), bmpFile As New Bitmap(imgFile)
                                    Bitmap = bmpFile
                                End Using
                                sDragDropFile = strFile
                                DragDropImageChange = True
                            Next
                        Catch

                        End Try
                    End If
                End If

            ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Try
                    For Each strFile As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                        ' multiple files = Multiple runs
                        Using imgFile As Image = Image.FromFile(strFile), bmpFile As New Bitmap(imgFile)
                            Bitmap = bmpFile
                        End Using
                        sDragDropFile = strFile
                        DragDropImageChange = True
                    Next
                Catch

                End Try
            End If
        End If
    End Sub

#End Region


    Private Sub ImageBox_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picImageBox.MouseMove
        If Editable = True Then
            If bMoving AndAlso Not bResizing Then
                ' Move
                BringToFront()
                Dim newLocation As Point = Parent.PointToClient(Cursor.Position)
                MyBase.Location = New Point(newLocation.X - oCursorOffset.X, newLocation.Y - oCursorOffset.Y)

            ElseIf bResizing Then
                ' Resize
                BringToFront()
                If bLeftRightOnly Then

                    If bLeftEdge Then
                        ' Only resize from the left or right edge
                        Width -= e.X - oCursorOffset.X
                        Left += e.X - oCursorOffset.X

                    ElseIf bRightEdge Then
                        Width = (e.X - oCursorOffset.X) + oActualSize.Width

                    End If
                Else
                    If bLeftEdge Then
                        ' Top left
                        If bTopEdge Then
                            Width -= e.X - oCursorOffset.X
                            Left += e.X - oCursorOffset.X
                            Height -= e.Y - oCursorOffset.Y
                            Top += e.Y - oCursorOffset.Y

                            ' Bottom left
                        ElseIf bBottomEdge Then
                            Width -= e.X - oCursorOffset.X
                            Left += e.X - oCursorOffset.X
                            Height = (e.Y - oCursorOffset.Y) + oActualSize.Height

                        Else
                            Width -= e.X - oCursorOffset.X
                            Left += e.X - oCursorOffset.X
                        End If

                    ElseIf bRightEdge Then
                        ' Top right
                        If bTopEdge Then
                            Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Height -= e.Y - oCursorOffset.Y
                            Top += e.Y - oCursorOffset.Y

                            ' Bottom right
                        ElseIf bBottomEdge Then
                            Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Height = (e.Y - oCursorOffset.Y) + oActualSize.Height

                        Else
                            Width = (e.X - oCursorOffset.X) + oActualSize.Width
                        End If

                    Else
                        ' Check vertical
                        If bTopEdge Then
                            Height -= e.Y - oCursorOffset.Y
                            Top += e.Y - oCursorOffset.Y

                        ElseIf bBottomEdge Then
                            Height = (e.Y - oCursorOffset.Y) + oActualSize.Height

                        End If
                    End If
                End If
            Else
                ' Change cursor depends on the position
                Dim tLocation As New Point(e.X, e.Y)
                bLeftEdge = (Math.Abs(tLocation.X) <= 3)
                bRightEdge = (Math.Abs(tLocation.X - Width) <= 7)
                bTopEdge = (Math.Abs(tLocation.Y) <= 3)
                bBottomEdge = (Math.Abs(tLocation.Y - Height) <= 7)
                If (bLeftRightOnly) Then
                    If bLeftEdge Then
                        ' Only left right  resizing
                        Cursor = Cursors.SizeWE
                    ElseIf bRightEdge Then
                        ' Only left right  resizing
                        Cursor = Cursors.SizeWE
                    Else
                        Cursor = Cursors.Default
                    End If
                Else
                    If (bLeftEdge) Then
                        If (bTopEdge) Then
                            Cursor = Cursors.SizeNWSE
                        ElseIf (bBottomEdge) Then
                            Cursor = Cursors.SizeNESW
                        Else
                            Cursor = Cursors.SizeWE
                        End If
                    ElseIf (bRightEdge) Then
                        If (bTopEdge) Then
                            Cursor = Cursors.SizeNESW
                        ElseIf (bBottomEdge) Then
                            Cursor = Cursors.SizeNWSE
                        Else
                            Cursor = Cursors.SizeWE
                        End If
                    ElseIf (bTopEdge OrElse bBottomEdge) Then
                        ' Check vertical
                        Cursor = Cursors.SizeNS
                    Else
                        Cursor = Cursors.Default
                    End If
                End If
            End If
        Else
            picImageBox.ImageBoxSelect_MouseMove(sender, e)
        End If
    End Sub


    Private Sub ImageBox_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picImageBox.MouseUp
        If Editable = True Then
            If bMoving AndAlso FitToGrid Then
                ' Check if moved
                MyBase.Location = New Point(CInt(MyBase.Location.X / FitToGridSize.X) * FitToGridSize.X, CInt(MyBase.Location.Y / FitToGridSize.Y) * FitToGridSize.Y)
            End If
            bMoving = False
            bResizing = False
            Cursor = oCursorStore
        Else
            picImageBox.ImageBoxSelect_MouseUp(sender, e)
        End If
    End Sub


    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Editable
        If Editable AndAlso Not ReducedEditable Then
            ' Delete control.
            If e.KeyCode = Keys.Delete Then
                Parent.Controls.Remove(Me)
                e.Handled = True
                Me.Dispose()

                ' Copy control to clipboard
            ElseIf e.KeyCode = Keys.C AndAlso (Control.ModifierKeys = Keys.Control) Then
                ' Copy the control to clipboard
                CopyPasteControls.CopyControl2ClipBoard(Me)

                ' Handled by me
                e.Handled = True

                ' Cut control to clipboard
            ElseIf e.KeyCode = Keys.X AndAlso (Control.ModifierKeys = Keys.Control) Then
                ' Cut the control to clipboard
                CopyPasteControls.MoveControl2ClipBoard(Me)

                ' Handled by me
                e.Handled = True
            End If

            ' Basic Edit
        Else
            ' Copy paste
            If AllowCopyPaste Then
                ' Copy to Clipboard
                If e.KeyCode = Keys.C AndAlso (Control.ModifierKeys = Keys.Control) AndAlso Bitmap IsNot Nothing Then

                    ' Copy to Clipboard
                    Clipboard.SetImage(Bitmap)

                    ' Handled by me
                    e.Handled = True
                    ' Paste from Clipboard
                ElseIf e.KeyCode = Keys.V AndAlso (Control.ModifierKeys = Keys.Control) AndAlso Clipboard.ContainsImage() Then
                    Bitmap = CType(Clipboard.GetImage(), Bitmap)
                    CopyPasteImageChange = True

                    ' Handled by me
                    e.Handled = True

                    ' Delete
                ElseIf e.KeyCode = Keys.Delete Then
                    Clear()
                End If
            Else
                MyBase.OnKeyDown(e)
            End If
        End If
    End Sub


    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        If Editable Then
            Me.Select()
            picImageBox.BackColor = Color.LightCoral
        Else
            If AllowCopyPaste Then
                picImageBox.BackColor = SystemColors.ActiveCaption
            Else
                picImageBox.BackColor = oBackColor
            End If
        End If
        MyBase.OnGotFocus(e)
    End Sub


    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        If Editable Then
            picImageBox.BackColor = Color.LightBlue
        Else
            picImageBox.BackColor = oBackColor
        End If
        MyBase.OnLostFocus(e)
    End Sub

#End Region


#Region "Invert, Grayscale, Dithering"

    Private Function InvertBitmap(ByVal picBitmap As Bitmap) As Image
        Dim ptr As IntPtr '  Ptr to first byte in memory 
        Dim index As Integer = 0

        Dim bmData As BitmapData = picBitmap.LockBits(New Rectangle(0, 0, picBitmap.Width, picBitmap.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)

        ' RGB order
        ptr = bmData.Scan0
        Dim bitVal As Byte
        For y As Integer = 0 To picBitmap.Height - 1
            ' For each pixel in the Y direction 
            index = y * bmData.Stride
            For x As Integer = 0 To (picBitmap.Width * 3) - 1
                ' For each pixel in the X direction 
                ' Invert the pixel and write it back to memory 
                bitVal = 255 - Marshal.ReadByte(ptr, index)
                Marshal.WriteByte(ptr, index, bitVal)
                index += 1
            Next
        Next

        picBitmap.UnlockBits(bmData)
        Return picBitmap
    End Function

    Private Function GrayscaleBitmap(ByVal picBitmap As Bitmap) As Image
        Dim ptr As IntPtr '  Ptr to first byte in memory 
        Dim index As Integer = 0
        ' Lock the Bitmap 
        Dim bmData As BitmapData = picBitmap.LockBits(New Rectangle(0, 0, picBitmap.Width, picBitmap.Height), ImageLockMode.ReadWrite, PixelFormat.Format32bppRgb)
        ' Memory Address of first byte
        ' BGR order
        ptr = bmData.Scan0
        ' For each byte in the Green color plane for every 4 bytes 
        Dim B, G, R As Byte, Gray As Byte
        For i As Integer = 0 To picBitmap.Height - 1
            ' For each pixel in the Y direction 
            For j As Integer = 0 To picBitmap.Width - 1
                ' For each pixel in the X direction 
                ' Read the value 
                B = Marshal.ReadByte(ptr, index)
                ' Read the value 
                G = Marshal.ReadByte(ptr, index + 1)
                ' Read the value 
                R = Marshal.ReadByte(ptr, index + 2)
                ' Calculate the gray value 
                Gray = CByte((77 * R + 151 * G + 28 * B) / 256)
                ' Set the new Gray value 
                Marshal.WriteByte(ptr, index, Gray)
                ' Set the new Gray value 
                Marshal.WriteByte(ptr, index + 1, Gray)
                ' Set the new Gray value 
                Marshal.WriteByte(ptr, index + 2, Gray)
                ' Increment the index 
                index += 4
            Next
        Next
        ' Unlock ie release the lock on the bitmap 
        ' so its not permanently locked in memory!!! 
        picBitmap.UnlockBits(bmData)
        Return picBitmap
    End Function
    Private Function DitheringGauss(ByVal Orginalbild As Bitmap) As Bitmap
        '___________________Variabeln Initialisieren___________________
        Dim hoehe As Integer = Orginalbild.Height
        Dim breite As Integer = Orginalbild.Width
        ReDim DitheringArray(hoehe - 1, breite - 1)
        Dim x, y, z As Integer
        '___Bild als 2-Dimensionales Array in Attribut (DitheringArray) kopieren___
        Dim BildMatrix As New Bitmap(breite, hoehe)
        Dim rot, gruen, blau As Integer
        Dim grau As Integer

        For x = 0 To breite - 1
            For y = 0 To hoehe - 1
                Dim Pixel As Color = Orginalbild.GetPixel(x, y)
                rot = Pixel.R
                gruen = Pixel.G
                blau = Pixel.B
                grau = (rot + gruen + blau) \ 3
                DitheringArray(y, x) = grau
            Next
        Next

        '___________________PixelWerte (diffuse) in Array berechnen und ggf. speichern___________________
        For y = 1 To hoehe - 2

            For x = 1 To breite - 2
                DitheringBerechnen(y, x)
            Next
        Next

        '___________________grobes Dithering fertigstellen___________________
        For x = 0 To breite - 1

            For y = 0 To hoehe - 1
                z = DitheringArray(y, x)
                If z = 0 Then
                    z = 0
                Else
                    z = 255
                End If
                BildMatrix.SetPixel(x, y, System.Drawing.Color.FromArgb(z, z, z))
            Next
        Next

        '___________________ fertig ;-) ___________________
        DitheringGauss = BildMatrix
    End Function
    '  Setzt den Punkt an der Schwelle 128 auf schwarz (0) oder weiss (255) und verteilt den Fehler
    '  auf die noch offenen Punkte: 7/16 rechts, 3/16 links unten, 5/16 unten, 1/16 rechts unten
    Private Sub DitheringBerechnen(ByVal y As Integer, ByVal x As Integer)
        Dim nOld As Integer = DitheringArray(y, x)
        Dim nNew As Integer = If(nOld < 128, 0, 255)
        Dim nError As Integer = nOld - nNew
        DitheringArray(y, x) = nNew
        DitheringArray(y, x + 1) += nError * 7 \ 16
        DitheringArray(y + 1, x - 1) += nError * 3 \ 16
        DitheringArray(y + 1, x) += nError * 5 \ 16
        DitheringArray(y + 1, x + 1) += nError \ 16
    End Sub
    ' Listing 1 (Basismodul) 
    Private DitheringArray As Integer(,)
    Private VecColor As Integer() = New Integer(765) {}

    '  Berechnet den ¸bertragsfehler
    Public Function DitheringDiffusion(ByVal InBitmap As Bitmap) As Bitmap
        For Vec As Integer = 0 To 765
            VecColor(Vec) = Vec \ 3
        Next Vec

        Dim Xanz As Integer = InBitmap.Width '  Breite der Bildelemente 
        Dim Yanz As Integer = InBitmap.Height '  H÷he der Bildelemente 
        Dim sourceRectangle As New Rectangle(0, 0, Xanz, Yanz) '  Size the bitmap objects like the image 
        Dim Stride As Integer = ((Xanz * 3) + 3) And (Not 3) '  breite bytes einer Bildzeile 
        Dim Data As Byte() = New Byte(((Yanz * Stride) - 1)) {}
        Dim DataD As Byte() = New Byte(((Yanz * Stride) - 1)) {}
        Dim Daten_Handle As GCHandle = GCHandle.Alloc(Data, GCHandleType.Pinned)

        Dim Ziel_Handle As GCHandle = GCHandle.Alloc(Data, GCHandleType.Pinned) '  Data pinnen (ansonsten kann der GC es bewegen!) 
        Dim Ziel_Bitmap As New Bitmap(Xanz, Yanz, Stride, PixelFormat.Format24bppRgb, Ziel_Handle.AddrOfPinnedObject()) '  Zielbitmap erstellen und Header einsetzen 

        Using gr As Graphics = Graphics.FromImage(Ziel_Bitmap)
            gr.DrawImageUnscaledAndClipped(InBitmap, sourceRectangle) '  /Zielbitmap mit den Bilddaten f¸llen. Unscaled, also 1:1-Kopie ohne Zoom etc. 
        End Using
        Dim x1 As Integer, y1 As Integer
        ColOrgDiff = 0
        ErrDiff = 0
        For y1 = 0 To Yanz - 1
            For x1 = 0 To Xanz - 1
                OrgPixelPos = (y1 * Stride) + (x1 * 3) '  Bytep¸osition selektieren
                Red = Data(OrgPixelPos + 2) '  RGB(Intensit必)-Werte holen
                Green = Data(OrgPixelPos + 1)
                Blue = Data(OrgPixelPos + 0)
                ColOrgDiff += VecColor(Red + Green + Blue) '  Grauwert bilden 
            Next
        Next
        ColOrgDiff = ColOrgDiff \ (Xanz * Yanz) '  Durchschnitt berechnen 
        Dim x2 As Integer, y2 As Integer

        For y2 = 0 To Yanz - 1
            For x2 = 0 To Xanz - 1
                Red = 0
                Green = 0
                Blue = 0
                MatrixXX = 0
                For My As Integer = (y2 - MatrixY) To (y2 + MatrixY)
                    MatrixYY = 0
                    For Mx As Integer = (x2 - MatrixX) To (x2 + MatrixX)
                        PixelX = Mx
                        PixelY = My
                        '  ÷berlauf in Matrix korrigieren 
                        If PixelX < 0 Then PixelX = Math.Abs(PixelX)
                        If PixelY < 0 Then PixelY = Math.Abs(PixelY)
                        If PixelX > Xanz - 1 Then PixelX = (Xanz - 1) - (PixelX - (Xanz - 1))
                        If PixelY > Yanz - 1 Then PixelY = (Yanz - 1) - (PixelY - (Yanz - 1))
                        OrgPixelPos = (PixelY * Stride) + (PixelX * 3) '  absolute Bytematrix-Position extrahieren 
                        Red += Data(OrgPixelPos + 2) * mMatrix(MatrixXX, MatrixYY) '  die jeweiligen Bildpunkte mit dem Matrixwert von -1 bis 10 
                        Green += Data(OrgPixelPos + 1) * mMatrix(MatrixXX, MatrixYY) '  (gesetzt in Attribut) multiplizieren und die aufaddierten 
                        Blue += Data(OrgPixelPos + 0) * mMatrix(MatrixXX, MatrixYY) '  Farbwerte in Attribute schreiben. Sie sind nun temp. gespeichert 

                        MatrixYY += 1
                    Next Mx
                    MatrixXX += 1
                Next My
                '  Grauwert errechnen und das Ergebnis aller return 
                Red = Red \ mDivisor + mOffset
                Green = Green \ mDivisor + mOffset
                Blue = Blue \ mDivisor + mOffset
                If Red < 0 Then Red = 0
                If Red > 255 Then Red = 255
                If Green < 0 Then Green = 0
                If Green > 255 Then Green = 255
                If Blue < 0 Then Blue = 0
                If Blue > 255 Then Blue = 255

                ColMatDiff = VecColor(Red + Green + Blue) + ErrDiff '  Transformierten Grauwert berechnen und Ergebnis zuweisen 

                If ColMatDiff < 0 Then ColMatDiff = 0 '  Bereichsgrenzen einhalten 
                If ColMatDiff > 255 Then ColMatDiff = 255

                If ColMatDiff < ColOrgDiff Then '  Pixelwert setzen 
                    ColPixel = 0
                Else
                    ColPixel = 255
                End If

                ErrDiff = (ColMatDiff - ColPixel) \ 4 '  Differenzwert (transformierter Wert minus Originalwert) errechnen und (\) durch 4 (Anzahl der zu verteilenden Pixel... x + y) teilen (Divisor √ler Zeichen bei VB.NET). Dies ist der zu verteilende Fehlerwert 

                NewPixelPos = (y2 * Stride) + (x2 * 3) '  Ermittelter Farbwert √ler Transformation in Bildpunkte zur¸ckf¸hren (zum Beispiel (x + 1), ohne Abbruch) 

                DataD(NewPixelPos + 2) = CByte(ColPixel) '  Bildpunkte umformatieren 
                DataD(NewPixelPos + 1) = CByte(ColPixel)
                DataD(NewPixelPos + 0) = CByte(ColPixel)

                ' _______________________________________________ 

                ' ___________________ÅbertragsÇfehler verteilen___________________ 
                ' {}> Fehlerwert zum Originalwert addieren, um Farbdifferenz als Fehler zu erhalten und √ler Transformation zu Åbertragen 
                '  diese Version √ler √Ünderungselementanzahl verwendet vier exemplarisch 
            Next x2
        Next y2
        ' _______________________________________________ 

        Ziel_Handle.Free()

        Dim Locked As BitmapData = New BitmapData()
        Locked.Width = Xanz
        Locked.Height = Yanz
        Locked.Stride = Stride
        Locked.PixelFormat = Ziel_Bitmap.PixelFormat
        Ziel_Handle = GCHandle.Alloc(DataD, GCHandleType.Pinned)
        Locked.Scan0 = Ziel_Handle.AddrOfPinnedObject()
        Dim Bmp As BitmapData = Ziel_Bitmap.LockBits(sourceRectangle, ImageLockMode.WriteOnly Or ImageLockMode.UserInputBuffer, Ziel_Bitmap.PixelFormat, Locked) '  Locken-Header f¸r die Offsetermittlung dem Bitmapheader zuweisen 
        Ziel_Bitmap.UnlockBits(Bmp) '  Bitmap sperren und Bitmapinfo (Bmp) return √ler Header (Locked) gesetzt 
        Ziel_Handle.Free() '  Datahandle freigeben, sodass der Bitmapheader √ler Locked-Instanz mit den Daten gef¸llt und dem Bitmapheader zugewiesen werden kann, denn erst dann sperrt er die Instanz (Bmp) und instanziert die Info korrekt 
        Dim Ergebnis As New Bitmap(Ziel_Bitmap)
        Ziel_Bitmap.Dispose()
        Daten_Handle.Free()
        Return Ergebnis '  Bitmap zur¸ckliefern 
    End Function

    Private mDivisor As Integer = 2
    Private mOffset As Integer = 0
    Private mMatrix As Integer(,) = New Integer(2, 2) {{-1, -1, -1}, {-1, 10, -1}, {-1, -1, -1}}

    Private MatrixX As Integer = (mMatrix.GetLength(0) - 1) \ 2
    Private MatrixY As Integer = (mMatrix.GetLength(1) - 1) \ 2
    Private MatrixXX As Integer
    Private MatrixYY As Integer

    Private PixelX As Integer
    Private PixelY As Integer
    Private OrgPixelPos As Integer
    Private NewPixelPos As Integer
    Private Red As Integer
    Private Green As Integer
    Private Blue As Integer
    Private ColOrgDiff As Integer
    Private ColMatDiff As Integer
    Private ColPixel As Integer
    Private ErrDiff As Integer

#End Region

#Region "Load PPM | TGA"

    Private Structure PPM_HEADER
        Public sType As String
        Public nHight As Integer
        Public nWidth As Integer
        Public nColorDepth As Integer
        Public colInfoText As List(Of String)
        Public nHeaderLines As Integer
    End Structure


    Private Function PPMHeader(ByVal sFile As String) As PPM_HEADER
        Dim head As New PPM_HEADER
        head.sType = ""
        head.nHight = 0
        head.nWidth = 0
        head.nColorDepth = 0
        head.colInfoText = New List(Of String)
        Try
            Using sr As StreamReader = New StreamReader(sFile)
                Dim sLine As String
                Try
                    sLine = sr.ReadLine().ToLower().Trim()
                    head.nHeaderLines += 1
                    While (sLine.StartsWith("#"))
                        head.colInfoText.Add(sLine)
                        sLine = sr.ReadLine().ToLower()
                        head.nHeaderLines += 1
                    End While
                    head.sType = sLine

                    sLine = sr.ReadLine().ToLower().Trim()
                    head.nHeaderLines += 1
                    While (sLine.StartsWith("#"))
                        head.colInfoText.Add(sLine)
                        sLine = sr.ReadLine().ToLower()
                        head.nHeaderLines += 1
                    End While

                    head.nWidth = CInt(sLine.Split(" "c)(0))
                    head.nHight = CInt(sLine.Split(" "c)(1))

                    sLine = sr.ReadLine().ToLower().Trim()
                    head.nHeaderLines += 1
                    If (head.sType <> "p1" And head.sType <> "p4") Then
                        While (sLine.StartsWith("#"))
                            head.colInfoText.Add(sLine)
                            sLine = sr.ReadLine().ToLower()
                            head.nHeaderLines += 1
                        End While
                        head.nColorDepth = CInt(sLine)
                    End If
                Catch
                    head.sType = ""
                    head.nHight = 0
                    head.nWidth = 0
                    head.nColorDepth = 0
                End Try
            End Using
        Catch
            head.sType = ""
            head.nHight = 0
            head.nWidth = 0
            head.nColorDepth = 0
        End Try
        Return head
    End Function

    Private Function LoadPPM(ByVal sFile As String) As Image
        Dim bmp As System.Drawing.Image = Nothing
        Dim head = PPMHeader(sFile)
        Dim nPosbyte As Integer
        Try
            Select Case head.sType
                Case "p1"
                    Dim bmp_p1 = New System.Drawing.Bitmap(head.nWidth, head.nHight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Dim nFileLength As Long
                    Dim sLine As String = ""
                    Dim nPosc As Integer = 0
                    Dim bm2 As System.Drawing.Imaging.BitmapData
                    Try
                        Using sr As StreamReader = New StreamReader(sFile)
                            sLine = sr.ReadLine().ToLower().Trim()
                            While (sLine.StartsWith("#"))
                                sLine = sr.ReadLine()
                            End While
                            sLine = sr.ReadLine().ToLower().Trim()
                            While (sLine.StartsWith("#"))
                                sLine = sr.ReadLine()
                            End While
                            nPosc = 0
                            bm2 = bmp_p1.LockBits(New System.Drawing.Rectangle(0, 0, head.nWidth, head.nHight), System.Drawing.Imaging.ImageLockMode.ReadWrite,
                                System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                            nFileLength = head.nWidth * head.nHight * 4L - 4L

                            Dim bmppointer = bm2.Scan0

                            Try
                                While (sLine <> Nothing)
                                    sLine = sr.ReadLine()
                                    Dim lWerte = sLine.Split(" "c)

                                    For Each sWerte As String In lWerte
                                        Dim nWert As Integer
                                        If (Integer.TryParse(sWerte.Trim(), nWert)) AndAlso nPosc <= nFileLength Then
                                            If (CInt(sWerte.Trim()) = 0) Then
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, 255)
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, 255)
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, 255)
                                                If (nPosc < nFileLength) Then
                                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                                End If
                                            Else
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, 0)
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, 0)
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, 0)
                                                If (nPosc < nFileLength) Then
                                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                                End If
                                            End If
                                            nPosc += 4
                                        End If
                                    Next
                                End While
                            Catch
                            End Try
                            bmp_p1.UnlockBits(bm2)
                            bmp = bmp_p1
                        End Using
                    Catch
                    End Try
                    Exit Select
                Case "p2"
                    Dim bmp_p2 = New System.Drawing.Bitmap(head.nWidth, head.nHight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Dim nFileLength As Long
                    Dim sLine As String = ""
                    Dim nPosc As Integer = 0
                    Dim bm2 As System.Drawing.Imaging.BitmapData
                    Try
                        Using sr As StreamReader = New StreamReader(sFile)
                            sLine = sr.ReadLine().ToLower().Trim()
                            While (sLine.StartsWith("#"))
                                sLine = sr.ReadLine()
                            End While
                            sLine = sr.ReadLine().ToLower().Trim()
                            While (sLine.StartsWith("#"))
                                sLine = sr.ReadLine()
                            End While
                            sLine = sr.ReadLine().ToLower().Trim()
                            If (head.sType <> "p1" And head.sType <> "p4") Then
                                While (sLine.StartsWith("#"))
                                    sLine = sr.ReadLine()
                                End While
                            End If
                            nPosc = 0
                            bm2 = bmp_p2.LockBits(New System.Drawing.Rectangle(0, 0, head.nWidth, head.nHight), System.Drawing.Imaging.ImageLockMode.ReadWrite,
                                System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                            nFileLength = head.nWidth * head.nHight * 4L - 4L

                            Dim bmppointer = bm2.Scan0

                            Try
                                While (sLine <> Nothing)
                                    sLine = sr.ReadLine()
                                    Dim lWerte = sLine.Split(" "c)

                                    For Each sWerte As String In lWerte
                                        Dim nWert As Integer
                                        If (Integer.TryParse(sWerte.Trim(), nWert)) AndAlso nPosc <= nFileLength Then
                                            Dim nFarbe = CByte(sWerte.Trim())
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, nFarbe)
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, nFarbe)
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, nFarbe)
                                            If (nPosc < nFileLength) Then
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                            End If
                                            nPosc += 4
                                        End If
                                    Next
                                End While
                            Catch
                            End Try
                            bmp_p2.UnlockBits(bm2)
                            bmp = bmp_p2
                        End Using
                    Catch
                    End Try
                    Exit Select
                Case "p3"
                    Dim bmp_p3 As System.Drawing.Bitmap = New System.Drawing.Bitmap(head.nWidth, head.nHight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Dim nFileLength As Long
                    Dim sLine As String = ""
                    Dim nPosc As Integer = 0
                    Dim bm2 As System.Drawing.Imaging.BitmapData
                    Try
                        Using sr As StreamReader = New StreamReader(sFile)
                            sLine = sr.ReadLine().ToLower().Trim()
                            While (sLine.StartsWith("#"))
                                sLine = sr.ReadLine()
                            End While
                            sLine = sr.ReadLine().ToLower().Trim()
                            While (sLine.StartsWith("#"))
                                sLine = sr.ReadLine()
                            End While
                            sLine = sr.ReadLine().ToLower().Trim()
                            If (head.sType <> "p1" And head.sType <> "p4") Then
                                While (sLine.StartsWith("#"))
                                    sLine = sr.ReadLine()
                                End While
                            End If
                            nPosc = 0
                            bm2 = bmp_p3.LockBits(New System.Drawing.Rectangle(0, 0, head.nWidth, head.nHight), System.Drawing.Imaging.ImageLockMode.ReadWrite,
                                System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                            nFileLength = head.nWidth * head.nHight * 4L - 4L

                            Dim bmppointer = bm2.Scan0

                            Try
                                Dim nColor = New Byte((4) - 1) {}
                                While (sLine <> Nothing)
                                    sLine = sr.ReadLine()
                                    Dim lWerte = sLine.Split(" "c)

                                    For Each sWerte As String In lWerte
                                        Dim nWert As Integer
                                        If (Integer.TryParse(sWerte.Trim(), nWert)) Then
                                            Dim nFarbe = CByte(sWerte.Trim())

                                            nColor(nPosbyte) = CByte(sWerte.Trim())
                                            nPosbyte += 1
                                            If (nPosbyte = 3) Then
                                                nPosbyte = 0
                                                If (nPosc <= nFileLength) Then
                                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, nColor(2))
                                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, nColor(1))
                                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, nColor(0))
                                                    If (nPosc < nFileLength) Then
                                                        System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                                    End If
                                                    nPosc += 4
                                                End If

                                            End If
                                        End If
                                    Next
                                End While
                            Catch

                            End Try
                            bmp_p3.UnlockBits(bm2)
                            bmp = bmp_p3
                        End Using
                    Catch
                    End Try
                    Exit Select
                Case "p4"
                    Dim nDiff = head.nWidth Mod 8
                    If (nDiff > 0) Then
                        nDiff = 8 - nDiff
                    End If
                    Dim bmp_p4 = New System.Drawing.Bitmap(head.nWidth + nDiff, head.nHight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

                    Dim nFileLengthArray As Long
                    Dim nFileLength As Long
                    Using fsIn As FileStream = New FileStream(sFile, FileMode.Open, FileAccess.Read)
                        Dim arr1 = New Byte((CInt(fsIn.Length) + 1) - 1) {}
                        fsIn.Read(arr1, 0, CInt(fsIn.Length))
                        Dim nPosc As Integer = 0
                        If (head.nColorDepth <= 255) Then
                            Dim bm2 As System.Drawing.Imaging.BitmapData = bmp_p4.LockBits(New System.Drawing.Rectangle(0, 0, head.nWidth + nDiff, head.nHight),
                                System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                            nFileLengthArray = CLng((head.nWidth + nDiff) * head.nHight / 8)
                            nFileLength = nFileLengthArray * 4 - 4

                            Dim bmppointer = bm2.Scan0
                            Dim arrColor() As Integer
                            Try
                                For i As Integer = CInt(fsIn.Length - nFileLengthArray) To CInt(fsIn.Length - 1)
                                    Try
                                        arrColor = GetBits(arr1(i))
                                    Catch
                                        Exit For
                                    End Try

                                    For nPos As Integer = 8 To 1 Step -1
                                        If (arrColor(nPos) = 0) Then
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, 255)
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, 255)
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, 255)
                                            If (nPosc < nFileLength) Then
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                            End If
                                        Else
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, 0)
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, 0)
                                            System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, 0)
                                            If (nPosc < nFileLength) Then
                                                System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                            End If
                                        End If
                                        nPosc += 4
                                    Next
                                Next
                            Catch
                            End Try
                            bmp_p4.UnlockBits(bm2)
                        End If
                        bmp = bmp_p4
                    End Using
                    Exit Select
                Case "p5"
                    Dim bmp_p5 = New System.Drawing.Bitmap(head.nWidth, head.nHight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Dim nFileLength As Long
                    Dim nFileLengthArray As Long
                    Using fsIn As FileStream = New FileStream(sFile, FileMode.Open, FileAccess.Read)
                        Dim arr1 = New Byte((CInt(fsIn.Length) + 1) - 1) {}
                        fsIn.Read(arr1, 0, CInt(fsIn.Length))
                        Dim nPosc As Integer = 0
                        If (head.nColorDepth <= 255) Then
                            Dim bm2 As System.Drawing.Imaging.BitmapData = bmp_p5.LockBits(New System.Drawing.Rectangle(0, 0, head.nWidth, head.nHight),
                                System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                            nFileLengthArray = head.nWidth * head.nHight
                            nFileLength = nFileLengthArray \ 4

                            Dim bmppointer = bm2.Scan0

                            Try
                                For i As Integer = CInt(fsIn.Length - nFileLengthArray) To CInt(fsIn.Length - 1)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, arr1(i))
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, arr1(i))
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, arr1(i))
                                    If (nPosc < nFileLength) Then
                                        System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                    End If
                                    nPosc += 4
                                Next
                            Catch
                            End Try
                            bmp_p5.UnlockBits(bm2)

                        End If
                        bmp = bmp_p5
                    End Using
                    Exit Select
                Case "p6"
                    Dim bmp_p6 = New System.Drawing.Bitmap(head.nWidth, head.nHight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Dim nFileLength As Long
                    Dim nFileLengthArray As Long
                    Using fsIn As FileStream = New FileStream(sFile, FileMode.Open, FileAccess.Read)
                        Dim arr1 = New Byte((CInt(fsIn.Length) + 1) - 1) {}
                        fsIn.Read(arr1, 0, CInt(fsIn.Length))
                        Dim nPosc As Integer = 0
                        Dim bm2 As System.Drawing.Imaging.BitmapData
                        If (head.nColorDepth <= 255) Then
                            bm2 = bmp_p6.LockBits(New System.Drawing.Rectangle(0, 0, head.nWidth, head.nHight), System.Drawing.Imaging.ImageLockMode.ReadWrite,
                                System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                            nFileLengthArray = head.nWidth * head.nHight * 3
                            nFileLength = nFileLengthArray - 4
                            Dim bmppointer = bm2.Scan0

                            Try
                                Dim i = CInt(fsIn.Length - nFileLengthArray)
                                While (i <= CInt(fsIn.Length - 1))
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, arr1(i + 2))
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, arr1(i + 1))
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, arr1(i))
                                    If (nPosc < nFileLength) Then
                                        System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 255)
                                    End If
                                    nPosc += 4


                                    i += 3
                                End While
                            Catch
                            End Try
                            bmp_p6.UnlockBits(bm2)

                        Else
                            bm2 = bmp_p6.LockBits(New System.Drawing.Rectangle(0, 0, bmp_p6.Width, bmp_p6.Height), System.Drawing.Imaging.ImageLockMode.ReadWrite,
                                System.Drawing.Imaging.PixelFormat.Format64bppArgb)

                            nFileLengthArray = head.nWidth * head.nHight * 6
                            nFileLength = nFileLengthArray - 8
                            Dim bmppointer = bm2.Scan0

                            Try
                                Dim i = CInt(fsIn.Length - nFileLengthArray)

                                While (i <= CInt(fsIn.Length)) AndAlso (nPosc + 8L <= CLng(bm2.Stride) * bm2.Height)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 4, 0)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 5, 0)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 2, 0)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 3, 0)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc, 0)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 1, 0)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 6, 0)
                                    System.Runtime.InteropServices.Marshal.WriteByte(bmppointer, nPosc + 7, 0)
                                    nPosc = nPosc + 8
                                    i += 6
                                End While
                            Catch
                            End Try

                            bmp_p6.UnlockBits(bm2)
                        End If
                        bmp = bmp_p6
                    End Using
                Case Else
            End Select
        Catch
        End Try
        Return bmp
    End Function

    Private Structure TgaHeader
        Public IdentSize As Byte
        Public ColorMapType As Byte
        Public ImageType As Byte
        Public ColorMapStart As Short
        Public ColorMapLength As Short
        Public ColorMapBits As Byte
        Public xStart As Short
        Public yStart As Short
        Public Width As Short
        Public Height As Short
        Public Bits As Byte
        Public Descriptor As Byte
    End Structure

    Private Function LoadTGA(ByVal sFile As String) As Image
        ' Check file exists
        If Not IO.File.Exists(sFile) Then
            Return Nothing
        End If

        ' Check file extension
        If Path.GetExtension(sFile).ToUpper <> ".TGA" Then
            Return Nothing
        End If

        Dim FileHeader As New TgaHeader
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim nRead As Integer = 0
        Dim nCount As Integer = 0
        Dim nImage As Integer = 0
        Dim nDest As Integer = 0
        Dim nRowBytes As Integer = 0
        Dim nByteCnt As Integer = 0
        Dim nByteWidth As Integer = 0
        Dim bDWORDAligned As Boolean = False
        Dim bData As Byte() = Nothing
        Dim bAligned As Byte() = Nothing
        Dim bPalette As Byte() = Nothing
        Dim oPalette As ColorPalette = Nothing
        Dim pfFormat As New PixelFormat
        Dim bmpNew As Bitmap = Nothing

        ' Open the file
        Using fs As New FileStream(sFile, FileMode.Open, FileAccess.Read)
            ' Set up the binary reader for the file
            Dim br As New BinaryReader(fs)

            ' Get the header information
            FileHeader.IdentSize = br.ReadByte()
            FileHeader.ColorMapType = br.ReadByte()
            FileHeader.ImageType = br.ReadByte()
            FileHeader.ColorMapStart = br.ReadInt16()
            FileHeader.ColorMapLength = br.ReadInt16()
            FileHeader.ColorMapBits = br.ReadByte()
            FileHeader.xStart = br.ReadInt16()
            FileHeader.yStart = br.ReadInt16()
            FileHeader.Width = br.ReadInt16()
            FileHeader.Height = br.ReadInt16()
            FileHeader.Bits = br.ReadByte()
            FileHeader.Descriptor = br.ReadByte()

            ' Set the width and height for the image.
            ' This is used as the bitmap width and height
            nByteWidth = FileHeader.Width
            nByteCnt = FileHeader.Height

            ' Check to see if the image is DWORD aligned.
            If ((nByteWidth Mod 4 = 0) Or (FileHeader.Bits = 32)) Then
                bDWORDAligned = True
            End If

            ' Determine what type of image is to be read and process accordingly.
            Select Case FileHeader.ImageType
                Case 1, 2, 3, 9, 10, 11
                    ' Set up how the image should be processed
                    Select Case FileHeader.Bits
                        Case 8
                            ' Image is 8 bits per pixel
                            nRead = 1

                            ' Calculate the DWORD aligned row length
                            nRowBytes = (nByteWidth + 3) And (Not 3)

                            ' Set the pixel format for the bitmap
                            pfFormat = PixelFormat.Format8bppIndexed

                        Case 16
                            ' Image is 15 or 16 bits per pixel
                            nRead = 2

                            ' Calculate the DWORD aligned row length
                            nRowBytes = (nByteWidth * 2 + 2) And (Not 2)

                            ' Set the pixel format for the bitmap
                            pfFormat = PixelFormat.Format16bppRgb555

                        Case 24
                            ' Image is 24 bits per pixel
                            nRead = 3

                            ' Calculate the DWORD aligned row length
                            nRowBytes = (nByteWidth * 3 + 3) And (Not 3)

                            ' Set the pixel format for the bitmap
                            pfFormat = PixelFormat.Format24bppRgb

                        Case 32
                            ' Image is 32 bits per pixel
                            nRead = 4

                            ' Each row is automatically 32 bit aligned, so we don't need to adjust anything
                            nRowBytes = nByteWidth * 4

                            ' Set the pixel format for the bitmap
                            pfFormat = PixelFormat.Format32bppArgb

                        Case Else
                            ' No other image types are valid
                            pfFormat = PixelFormat.Undefined
                    End Select

                    ' Only set this up if the image is not 32 bit aligned
                    If Not bDWORDAligned Then
                        ' Create the data array
                        ReDim bAligned(nByteCnt * nRowBytes - 1)
                    End If

                    ' Set the data array
                    ReDim bData(nByteCnt * (nByteWidth * nRead) - 1)
            End Select

            ' Position to the end of the ID tag (which we don't need)
            fs.Seek(FileHeader.IdentSize, SeekOrigin.Current)

            ' Read the color map table if there is one
            If FileHeader.ColorMapType = 1 Then
                Select Case FileHeader.ColorMapBits
                    Case 8
                        ' Allocate the array
                        ReDim bPalette(FileHeader.ColorMapLength * 1 - 1)
                    Case 16
                        ' Allocate the array
                        ReDim bPalette(FileHeader.ColorMapLength * 2 - 1)
                    Case 24
                        ' Allocate the array
                        ReDim bPalette(FileHeader.ColorMapLength * 3 - 1)
                    Case 32
                        ' Allocate the array
                        ReDim bPalette(FileHeader.ColorMapLength * 4 - 1)
                End Select

                ' Read the palette
                bPalette = br.ReadBytes(bPalette.Length)
            End If

            ' Now process the image data
            Select Case FileHeader.ImageType
                Case 1, 2, 3
                    ' Read the image data for uncompressed images
                    Dim bRead As Byte() = br.ReadBytes(bData.Length)
                    Array.Copy(bRead, bData, bRead.Length)

                Case 9, 10, 11
                    ' Read the image data for compressed images
                    For x = 0 To bData.Length - 1
                        ' Read a byte from the file
                        nCount = br.ReadByte

                        ' Check to see if the byte is part of an RLE packet
                        If (nCount And RleFlag) Then
                            ' Strip off the RLE header
                            nCount = nCount - RleFlag + 1
                            Select Case FileHeader.Bits
                                Case 8, 16, 24, 32
                                    ' Read in the next pixel
                                    br.ReadBytes(nRead).CopyTo(bData, x)

                                    For y = 1 To nCount - 1
                                        ' Copy the bytes for the RLE packet
                                        Array.Copy(bData, x, bData, x + y * nRead, nRead)
                                    Next y

                                    ' Update the destination index
                                    x += nCount * nRead - 1
                            End Select
                        Else
                            ' Strip off the RLE header
                            nCount += 1
                            Select Case FileHeader.Bits
                                Case 8, 16, 24, 32
                                    ' Read in the next series of pixels
                                    br.ReadBytes(nCount * nRead).CopyTo(bData, x)

                                    ' Update the destination index
                                    x += nCount * nRead - 1
                            End Select
                        End If
                    Next
            End Select

            ' Close the file
            br.Close()
            fs.Close()
        End Using

        ' Check for invalid image type
        If pfFormat = PixelFormat.Undefined Then
            Return Nothing
        End If

        ' Process the images
        Select Case FileHeader.ImageType
            Case 1, 2, 3, 9, 10, 11
                If Not bDWORDAligned Then
                    ' Align the date to a 32 bit boundary since this is what the bitmap expects 
                    For y = 0 To nByteCnt - 1
                        For x = 0 To nByteWidth - 1
                            Select Case FileHeader.Bits
                                Case 8, 16, 24, 32
                                    nDest = y * nRowBytes + x * nRead
                                    nImage = y * (nByteWidth * nRead) + x * nRead
                                    Array.Copy(bData, nImage, bAligned, nDest, nRead)
                            End Select
                        Next
                    Next
                End If

                Dim sData As GCHandle

                ' Create a handle for the data
                If bDWORDAligned Then
                    sData = GCHandle.Alloc(bData, GCHandleType.Pinned)
                Else
                    sData = GCHandle.Alloc(bAligned, GCHandleType.Pinned)
                End If

                Dim bmData As New BitmapData

                ' Create the BitmapData object
                bmData.Width = nByteWidth
                bmData.Height = nByteCnt
                bmData.Stride = nRowBytes
                bmData.PixelFormat = pfFormat
                bmData.Scan0 = sData.AddrOfPinnedObject()

                ' Create the bitmap
                bmpNew = New Bitmap(nByteWidth, nByteCnt, pfFormat)

                ' Lock the bitmap
                Dim bm2 As BitmapData = bmpNew.LockBits(New Rectangle(0, 0, nByteWidth, nByteCnt), ImageLockMode.WriteOnly Or ImageLockMode.UserInputBuffer, pfFormat, bmData)

                ' Unlock the bitmap
                bmpNew.UnlockBits(bm2)

                ' Release the data
                sData.Free()

                ' Copy the palette if there is one
                If FileHeader.ColorMapType = 1 Then
                    oPalette = bmpNew.Palette
                    For y = FileHeader.ColorMapStart To FileHeader.ColorMapLength - 1
                        Select Case FileHeader.ColorMapBits
                            Case 16
                            Case 24
                                oPalette.Entries(y) = Color.FromArgb(255, bPalette(y * 3 + 2), bPalette(y * 3 + 1), bPalette(y * 3 + 0))
                            Case 32
                                oPalette.Entries(y) = Color.FromArgb(bPalette(y * 4 + 3), bPalette(y * 4 + 2), bPalette(y * 4 + 1), bPalette(y * 4 + 0))
                        End Select
                    Next
                    bmpNew.Palette = oPalette
                Else
                    ' Grayscale needs a palette as well
                    Select Case FileHeader.ImageType
                        Case 3, 11
                            oPalette = bmpNew.Palette
                            For y = 0 To oPalette.Entries.Length - 1
                                oPalette.Entries(y) = Color.FromArgb(255, y, y, y)
                            Next
                            bmpNew.Palette = oPalette
                    End Select
                End If

                ' Flip if necessary
                ' NOTE: For some odd reason, the flipping of the TGA image seems backwards.
                ' 		Vertical flip true flips it the other way, while horizontal flip
                '		true flips it vertically.

                ' Flip vertically
                If (FileHeader.Descriptor And VFlag) Then bmpNew.RotateFlip(RotateFlipType.RotateNoneFlipX)

                ' Flip horizontally
                If (FileHeader.Descriptor And HFlag) = 0 Then bmpNew.RotateFlip(RotateFlipType.RotateNoneFlipY)

        End Select

        Return bmpNew
    End Function

#End Region

#Region "Settings"
    Public Class Settings
        <Category("Layout")>
        Public Property Anchor() As AnchorStyles

        <Category("Layout")>
        Public Property Location() As Point

        <Category("Layout")>
        Public Property Size() As Size

        <Category("Data")>
        <Editor(GetType(System.Windows.Forms.Design.FileNameEditor), GetType(System.Drawing.Design.UITypeEditor))>
        Public Property File() As String

        <Category("Behavior")>
        Public Property SizeMode() As ImageSizeType

        <Category("Behavior")>
        Public Property ShowOnly() As Boolean
    End Class

    Public Class SettingsReduced
        <Category("Appearance")>
        Public Property Text() As String

        <Category("Layout")>
        Public Property Location() As Point

        <Category("Layout")>
        Public Property Size() As Size
    End Class
#End Region

End Class
