' Prints a snapshot of a form's client area, the primary screen or a given bitmap, one image per
' page. A Print overload stores the image in the shared oImage field, then shows the printer
' dialog. If the user confirms, it either previews or prints. Each PrintPage event then draws
' oImage scaled to fit the page margins. Because of this, oImage must be assigned before the
' document prints.
Imports System.Drawing.Printing
Imports System.Drawing
Public Class PrintScreenShot
    Private oImage As System.Drawing.Image
    ''' <summary>
    ''' When True, CaptureForm rotates each capture by 90 degrees. The Bitmap overload of Print
    ''' ignores this flag.
    ''' </summary>
    Private bLandscape As Boolean
    Public Property Landscape As Boolean
        Get
            Return bLandscape
        End Get
        Set(value As Boolean)
            bLandscape = value
        End Set
    End Property

    Public Sub Print(oForm As Form, Optional ByVal bPreview As Boolean = False)
        Dim ppd As New PrintPreviewDialog()
        Dim pd As New PrintDialog()
        Dim prntdoc As New Drawing.Printing.PrintDocument()

        oImage = CaptureForm(oForm)
        AddHandler prntdoc.PrintPage, AddressOf OnPrintPage

        If pd.ShowDialog() = DialogResult.OK Then
            prntdoc.PrinterSettings = pd.PrinterSettings
            If bPreview = True Then
                ppd.Document = prntdoc
                ppd.ShowDialog()
            Else
                prntdoc.Print()
            End If
        End If
        ppd.Dispose()
        pd.Dispose()
        prntdoc.Dispose()
        ' The form overload created this capture, so it disposes it after printing. The Bitmap
        ' overload leaves its image to the caller.
        oImage.Dispose()
    End Sub

    Public Sub Print(oBitmap As Bitmap, Optional ByVal bPreview As Boolean = False)
        Dim ppd As New PrintPreviewDialog()
        Dim pd As New PrintDialog()
        Dim prntdoc As New Drawing.Printing.PrintDocument()


        ' RotateFlip changes the caller's bitmap in place, so wide images stay rotated after this
        ' call returns.
        If oBitmap.Width > oBitmap.Height Then oBitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
        oImage = oBitmap


        AddHandler prntdoc.PrintPage, AddressOf OnPrintPage

        If pd.ShowDialog() = DialogResult.OK Then
            prntdoc.PrinterSettings = pd.PrinterSettings
            If bPreview = True Then
                ppd.Document = prntdoc
                ppd.ShowDialog()
            Else
                prntdoc.Print()
            End If
        End If
        ppd.Dispose()
        pd.Dispose()
        prntdoc.Dispose()
    End Sub
    Private Sub OnPrintPage(ByVal obj As Object, ByVal ppea As PrintPageEventArgs)
        Dim grfx As Drawing.Graphics = ppea.Graphics

        ' Shifts the margins by half the unprintable border into Graphics coordinates. For
        ' example, with a left margin of 100, a page width of 850 and a visible width of 810, X
        ' becomes 80.
        Dim rectf As New RectangleF(ppea.MarginBounds.Left - (ppea.PageBounds.Width - grfx.VisibleClipBounds.Width) / 2, _
        ppea.MarginBounds.Top - (ppea.PageBounds.Height - grfx.VisibleClipBounds.Height) / 2, _
        ppea.MarginBounds.Width, _
        ppea.MarginBounds.Height)

        ' Draw the Image isotropically and vertically aligned with top of print margin
        ScaleImageIsotropically(grfx, oImage, rectf)
    End Sub
    Private Sub ScaleImageIsotropically(ByVal grfx As Drawing.Graphics, ByVal img As Drawing.Image, ByVal rectf As RectangleF)

        ' Calculate image size in device units
        Dim sizef As New SizeF(img.Width / img.HorizontalResolution, _
                               img.Height / img.VerticalResolution)

        ' Scale to fit in recangle
        Dim fScale As Single = Math.Min(rectf.Width / sizef.Width, _
                                        rectf.Height / sizef.Height)

        ' Set new Width and Height of (scaled) image
        sizef.Width *= fScale
        sizef.Height *= fScale

        ' Draw image centered in the rectangle
        grfx.DrawImage(img, rectf.X + (rectf.Width - sizef.Width) / 2, _
                            rectf.Y + (rectf.Height - sizef.Height) / 2, _
                            sizef.Width, sizef.Height)

    End Sub
    Private Function CaptureForm(Optional oForm As System.Windows.Forms.Form = Nothing) As Bitmap
        Dim bmpCapture As Bitmap
        Dim graph As Graphics
        Dim mb As Integer = 0
        If Not oForm Is Nothing Then
            For Each ctl As Control In oForm.Controls
                Try
                    ' Matches only the exact type name; if several menu strips exist, the last one
                    ' found sets the offset.
                    If ctl.GetType.ToString = "System.Windows.Forms.MenuStrip" Then mb = ctl.Height
                Catch
                End Try
            Next
            bmpCapture = New Bitmap(oForm.ClientSize.Width, oForm.ClientSize.Height - mb)

            graph = Graphics.FromImage(bmpCapture)

            ' Starting the copy at client Y = mb leaves the menu strip out of the image.
            graph.CopyFromScreen(oForm.PointToScreen(New Point(0, mb)), Point.Empty, bmpCapture.Size)
        Else
            ' With no form given, the whole primary screen is captured instead.
            Dim rc = Screen.PrimaryScreen.Bounds
            bmpCapture = New Bitmap(rc.Width, rc.Height)
            graph = Graphics.FromImage(bmpCapture)
            graph.CopyFromScreen(0, 0, 0, 0, bmpCapture.Size)
        End If
        graph.Dispose()
        If bLandscape Then
            bmpCapture.RotateFlip(RotateFlipType.Rotate90FlipNone)
        End If

        Return bmpCapture

    End Function
End Class
