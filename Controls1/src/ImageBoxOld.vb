' Shows a bitmap in a picture box at its own size, stretched to fit, or at full size with
' scrollbars, in which case the visible part is painted straight onto the control. Loading a file,
' replacing the bitmap, setting StretchPicture and PictureRedraw all go through OpenPicture2,
' which picks the layout from imPicture and the stretch flag. In stretch mode ResizePicture sizes
' the picture box to the image's aspect ratio. In scroll mode the picture box is hidden and
' RedrawPicture copies the region at the scrollbar values, again after each scroll change and
' paint. Resizing the control reruns ResizePicture to refit the box or recompute the scroll
' ranges.
Imports System.ComponentModel
<Obsolete(), System.Drawing.ToolboxBitmap(GetType(ListBox), "ImageBox.png")> Partial Public Class ImageBoxOld

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Public Functions/Subs "
    ''' <summary>
    ''' The bitmap being shown; every layout and drawing step reads it, and it stays Nothing until
    ''' OpenPicture or ReplaceImage supplies one.
    ''' </summary>
    Private imPicture As Bitmap

    ''' <summary>
    ''' Returns False only when loading the file throws, since OpenPicture2 catches its own errors
    ''' and its result is ignored here.
    ''' </summary>
    Public Function OpenPicture(ByVal sPicturePath As String) As Boolean
        Try
            imPicture = Bitmap.FromFile(sPicturePath)
            OpenPicture2()
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Changes the stored bitmap only, so the change is not on screen until a redraw such as
    ''' PictureRedraw or the next paint; any exception, e.g. coordinates outside the bitmap or no
    ''' bitmap loaded, is swallowed.
    ''' </summary>
    Public Sub DrawPixel(ByVal x As Integer, ByVal y As Integer, ByVal tColor As Color)
        Try
            imPicture.SetPixel(x, y, tColor)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the whole layout, not just a repaint, so scroll ranges and the stretched size are
    ''' recomputed from the current bitmap.
    ''' </summary>
    Public Sub PictureRedraw()
        OpenPicture2()
    End Sub

    ''' <summary>
    ''' A picture smaller than the picture box in both directions is shown at its own size;
    ''' otherwise the stretch flag chooses between a fitted picture box and a hidden one with
    ''' scrollbars. Any exception, such as imPicture being Nothing, makes it return False.
    ''' </summary>
    Private Function OpenPicture2() As Boolean
        Try
            ' the picture is smaller than the picturebox
            If imPicture.Width < picPicture.Width And imPicture.Height < picPicture.Height Then
                ' I'll set width and size of the picture to pic and return
                picPicture.Width = imPicture.Width
                picPicture.Height = imPicture.Height
                picPicture.Image = imPicture
                ' Returning here skips both branches below, so StretchPicture has no effect on
                ' such a picture.
                Return True
            End If
            If (bStretchImage) Then
                ' make it all visible and stretch out the image
                picPicture.SizeMode = PictureBoxSizeMode.StretchImage
                picPicture.Visible = True
                Me.vsScrollBar.Visible = False
                Me.hsScrollBar.Visible = False
                picPicture.Image = imPicture
                ' The image is assigned first so the box shows it, then ResizePicture narrows or
                ' shortens the box to keep the aspect ratio.
                ResizePicture()
            Else
                ' make it normal sized and make it scrollable
                picPicture.Visible = False
                Me.vsScrollBar.Visible = True
                Me.hsScrollBar.Visible = True
                Me.vsScrollBar.Minimum = 0
                Me.hsScrollBar.Minimum = 0
                ' Example: an 800x600 image in the 217x197 control lets the value reach 800-(217-16) = 599
                ' for this bar and 600-(197-16) = 419 for the one below.
                Me.hsScrollBar.Maximum = imPicture.Width - (Me.Width - 16) + Me.hsScrollBar.LargeChange - 1
                Me.vsScrollBar.Maximum = imPicture.Height - (Me.Height - 16) + Me.vsScrollBar.LargeChange - 1
                ' The image is still set on the hidden box because RedrawPicture draws from
                ' picPicture.Image, not from imPicture.
                picPicture.Image = imPicture
                RedrawPicture()
            End If

        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Needs a loaded bitmap; with imPicture Nothing, reading it throws.
    ''' </summary>
    Public ReadOnly Property PictureHeigth() As Integer
        Get
            Return imPicture.Height
        End Get
    End Property


    Public ReadOnly Property PictureWidth() As Integer
        Get
            Return imPicture.Width
        End Get
    End Property

    ''' <summary>
    ''' Stretch mode is used until StretchPicture is set to False.
    ''' </summary>
    Private bStretchImage As Boolean = True

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property StretchPicture() As Boolean
        Get
            Return bStretchImage
        End Get
        Set(ByVal Value As Boolean)
            ' Setting it lays the picture out again at once, switching between the stretched
            ' picture box and the scrolled drawing.
            bStretchImage = Value
            OpenPicture2()
        End Set
    End Property


    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> Public Property ReplaceImage() As Bitmap
        Get
            ' Returns the same bitmap the control draws from, so pixels changed on it show up on
            ' the next redraw.
            Return imPicture
        End Get
        Set(ByVal Value As Bitmap)
            imPicture = Value
            Try
                imPicture = Value
                ' Layout errors after the assignment are swallowed, so the new bitmap is kept even
                ' when it cannot be laid out.
                OpenPicture2()
            Catch
            End Try
        End Set
    End Property

    Public ReadOnly Property VScrollbarMaximum() As Integer
        Get
            Return Me.vsScrollBar.Maximum
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> Public Property VScrollbarValue() As Integer
        Get
            Return Me.vsScrollBar.Value
        End Get
        Set(ByVal Value As Integer)
            ' Out-of-range values are clamped instead of reaching the scrollbar, e.g. 700 against
            ' a Maximum of 608 becomes 608; setting Value raises ValueChanged, which redraws.
            If Value > Me.vsScrollBar.Maximum Then
                Me.vsScrollBar.Value = Me.vsScrollBar.Maximum
            ElseIf Value < Me.vsScrollBar.Minimum Then
                Me.vsScrollBar.Value = Me.vsScrollBar.Minimum
            Else
                Me.vsScrollBar.Value = Value
            End If
        End Set
    End Property

    Public ReadOnly Property HScrollbarMaximum() As Integer
        Get
            Return Me.hsScrollBar.Maximum
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> Public Property HScrollbarValue() As Integer
        Get
            Return Me.hsScrollBar.Value
        End Get
        Set(ByVal Value As Integer)
            ' Same clamping as VScrollbarValue; the resulting ValueChanged redraws the picture.
            If Value > Me.hsScrollBar.Maximum Then
                Me.hsScrollBar.Value = Me.hsScrollBar.Maximum
            ElseIf Value < Me.hsScrollBar.Minimum Then
                Me.hsScrollBar.Value = Me.hsScrollBar.Minimum
            Else
                Me.hsScrollBar.Value = Value
            End If
        End Set
    End Property
#End Region

#Region " Private Functions/Subs "

    ''' <summary>
    ''' In stretch mode the box starts at the control size and is then narrowed or shortened to the
    ''' image's width/height ratio; e.g. 800x600 (ratio 1.333) in 217x197: width becomes
    ''' CInt(197*1.333)=263, is clamped to 217, then height becomes CInt(217/1.333)=163, giving
    ''' 217x163.
    ''' </summary>
    Private Sub ResizePicture()
        If (bStretchImage) Then
            ' Resizing the picturesize to keep the ratio
            Try
                picPicture.Width = Me.Width
                picPicture.Height = Me.Height
                Dim fRatio As Double = imPicture.Width / imPicture.Height
                If imPicture.Height > picPicture.Height Then
                    picPicture.Width = CInt(picPicture.Height * fRatio)
                End If
                If picPicture.Width > Me.Width Then
                    picPicture.Width = Me.Width
                End If
                If imPicture.Width > picPicture.Width Then
                    picPicture.Height = CInt(picPicture.Width / fRatio)
                End If
            Catch
            End Try
        Else
            ' Set the maximum for the scrollbar
            Try
                ' Scroll mode recomputes the ranges with the same formula as OpenPicture2, since
                ' the visible width and height follow the control size.
                Me.hsScrollBar.Maximum = imPicture.Width - (Me.Width - 16) + Me.hsScrollBar.LargeChange - 1
                Me.vsScrollBar.Maximum = imPicture.Height - (Me.Height - 16) + Me.vsScrollBar.LargeChange - 1
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies only the part of the bitmap at the scroll offsets, at 1:1 scale, straight onto the
    ''' control surface through a Graphics that Using disposes; stretch mode draws nothing here.
    ''' </summary>
    Private Sub RedrawPicture()
        ' redraw the picture on the picturebox.
        If Not (bStretchImage) Then
            Try
                Using oGraph As Graphics = Me.CreateGraphics
                Dim rectDest, rectSrc As Rectangle
                ' if the width of the picture is smaller than the width of the
                ' box, no horizontal bar is needed
                If imPicture.Width <= Me.Width Then
                    ' I'll draw only what can be shown
                    rectSrc = New Rectangle(0, Me.vsScrollBar.Value, imPicture.Width, Me.Height - 16)
                    rectDest = New Rectangle(0, 0, imPicture.Width, Me.Height - 16)
                    Me.hsScrollBar.Visible = False
                    ' if the height of the picture is smaller than the height of the
                    ' box, no vertical bar is needed
                ElseIf imPicture.Height <= Me.Height Then
                    rectSrc = New Rectangle(Me.hsScrollBar.Value, 0, Me.Width - 16, imPicture.Height)
                    rectDest = New Rectangle(0, 0, Me.Width - 16, imPicture.Height)
                    Me.vsScrollBar.Visible = False
                Else
                    ' I'll draw only what can be shown
                    rectSrc = New Rectangle(Me.hsScrollBar.Value, Me.vsScrollBar.Value, Me.Width - 16, Me.Height - 16)
                    rectDest = New Rectangle(0, 0, Me.Width - 16, Me.Height - 16)
                End If
                ' Example: an 800x600 image in the 217x197 control scrolled to (100,50) copies
                ' source (100,50,201,181) to (0,0,201,181).
                oGraph.DrawImage(picPicture.Image, rectDest, rectSrc, GraphicsUnit.Pixel)
                End Using
            Catch
            End Try
        End If
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' Each scroll step repaints the newly visible window.
    ''' </summary>
    Private Sub hsScrollBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsScrollBar.ValueChanged
        RedrawPicture()
    End Sub
    Private Sub vsScrollBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsScrollBar.ValueChanged
        RedrawPicture()
    End Sub

    ''' <summary>
    ''' Every paint recopies the scrolled window; in stretch mode RedrawPicture does nothing and the
    ''' picture box shows the image.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        RedrawPicture()
    End Sub

    ''' <summary>
    ''' Refits the stretched box or recomputes scroll ranges for the new control size; it does not
    ''' redraw by itself.
    ''' </summary>
    Private Sub On_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ResizePicture()
    End Sub
#End Region

End Class
