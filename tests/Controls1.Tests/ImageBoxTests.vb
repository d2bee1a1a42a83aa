Imports System.Linq

''' <summary>A picture opened, saved and opened again, and the rules of ImageBox: file formats, filters, Gauss dithering, transforms, selection.</summary>
Public Class ImageBoxTests

    ''' <summary>Test picture: red, green, blue over white, white, black.</summary>
    Private Shared ReadOnly aRgb As Color(,) = {{Color.FromArgb(255, 0, 0), Color.FromArgb(0, 255, 0), Color.FromArgb(0, 0, 255)},
                                                {Color.FromArgb(255, 255, 255), Color.FromArgb(255, 255, 255), Color.FromArgb(0, 0, 0)}}

    Private Shared Function ToBitmap(ByVal aPixels As Color(,)) As Bitmap
        Dim oBitmap As New Bitmap(aPixels.GetLength(1), aPixels.GetLength(0))
        For y = 0 To oBitmap.Height - 1
            For x = 0 To oBitmap.Width - 1
                oBitmap.SetPixel(x, y, aPixels(y, x))
            Next
        Next
        Return oBitmap
    End Function

    Private Shared Function NewBox(ByVal oForm As Form) As Controls1.ImageBox
        Dim oBox As New Controls1.ImageBox With {.Size = New Size(200, 150)}
        oForm.Controls.Add(oBox)
        Return oBox
    End Function

    Private Shared Function TempFile(ByVal sName As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & "-" & sName)
    End Function

    Private Shared Sub AssertPixels(ByVal aExpected As Color(,), ByVal oActual As Image, Optional ByVal nTolerance As Integer = 0)
        Dim oBitmap = CType(oActual, Bitmap)
        Assert.Equal(New Size(aExpected.GetLength(1), aExpected.GetLength(0)), oBitmap.Size)
        For y = 0 To oBitmap.Height - 1
            For x = 0 To oBitmap.Width - 1
                Dim c = oBitmap.GetPixel(x, y), e = aExpected(y, x)
                Assert.True({CInt(c.R) - e.R, CInt(c.G) - e.G, CInt(c.B) - e.B}.All(Function(d) Math.Abs(d) <= nTolerance), $"({x},{y}): {e} <> {c}")
            Next
        Next
    End Sub

    ''' <summary>A picture opened in the box is shown, saved as another format and opened again unchanged.</summary>
    <Fact>
    Public Sub OpenShowSaveAndReopen()
        Using oForm = Ui.NewForm()
            Dim oBox = NewBox(oForm)
            Dim sPng = TempFile("bild.png"), sBmp = TempFile("bild.bmp")
            ToBitmap(aRgb).Save(sPng, Imaging.ImageFormat.Png)
            Assert.True(oBox.LoadAndShowImage(sPng))
            AssertPixels(aRgb, oBox.Bitmap)
            Assert.True(oBox.Save(sBmp))
            Assert.Equal(AscW("B"c), IO.File.ReadAllBytes(sBmp)(0))
            oBox.File = sBmp
            AssertPixels(aRgb, oBox.Original)
            IO.File.Delete(sPng) : IO.File.Delete(sBmp)
        End Using
    End Sub

    ''' <summary>Each format the box reads gives the picture's pixels (jpg within its loss).</summary>
    <Theory>
    <InlineData("jpg")>
    <InlineData("p6.ppm")>
    <InlineData("p3.ppm")>
    <InlineData("p2.pgm")>
    <InlineData("p5.pgm")>
    <InlineData("p1.pbm")>
    <InlineData("p4.pbm")>
    <InlineData("bottomup.tga")>
    <InlineData("topdown.tga")>
    <InlineData("rle.tga")>
    Public Sub OpensEachFormat(ByVal sKind As String)
        Dim aGrey As Color(,) = {{Color.Black, Color.Gray, Color.White}, {Color.White, Color.Gray, Color.Black}}
        Dim aBits As Color(,) = {{Color.Black, Color.White, Color.Black, Color.White, Color.White, Color.White, Color.White, Color.White},
                                 {Color.White, Color.Black, Color.White, Color.Black, Color.Black, Color.Black, Color.Black, Color.Black}}
        Dim aSolid(15, 15) As Color
        For i = 0 To 255 : aSolid(i \ 16, i Mod 16) = Color.FromArgb(200, 40, 40) : Next
        Dim aExpected As Color(,) = aRgb, nTolerance As Integer = 0
        Dim sFile = TempFile("bild" & IO.Path.GetExtension("." & sKind))
        Dim oBytes As New List(Of Byte)
        Dim Header = Sub(s As String) oBytes.AddRange(Text.Encoding.ASCII.GetBytes(s.Replace("|", vbLf)))
        Dim Rgb = Sub(y As Integer, bBgr As Boolean)
                      For x = 0 To 2
                          Dim c = aRgb(y, x)
                          oBytes.AddRange(If(bBgr, {c.B, c.G, c.R}, {c.R, c.G, c.B}))
                      Next
                  End Sub
        Select Case sKind
            Case "jpg" : ToBitmap(aSolid).Save(sFile, Imaging.ImageFormat.Jpeg) : aExpected = aSolid : nTolerance = 8
            Case "p6.ppm" : Header("P6|3 2|255|") : Rgb(0, False) : Rgb(1, False)
            Case "p3.ppm" : Header("P3|3 2|255|255 0 0 0 255 0 0 0 255|255 255 255 255 255 255 0 0 0|")
            Case "p2.pgm" : Header("P2|3 2|255|0 128 255|255 128 0|") : aExpected = aGrey
            Case "p5.pgm" : Header("P5|3 2|255|") : oBytes.AddRange({0, 128, 255, 255, 128, 0}) : aExpected = aGrey
            Case "p1.pbm" : Header("P1|8 2|1 0 1 0 0 0 0 0|0 1 0 1 1 1 1 1|") : aExpected = aBits
            Case "p4.pbm" : Header("P4|8 2|") : oBytes.AddRange({&HA0, &H5F}) : aExpected = aBits
            Case "bottomup.tga" : oBytes.AddRange({0, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3, 0, 2, 0, 24, 0}) : Rgb(1, True) : Rgb(0, True)
            Case "topdown.tga" : oBytes.AddRange({0, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3, 0, 2, 0, 24, &H20}) : Rgb(0, True) : Rgb(1, True)
            Case "rle.tga"
                ' A raw packet of three pixels, a run of two white pixels and a raw packet of one.
                oBytes.AddRange({0, 0, 10, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3, 0, 2, 0, 24, &H20, 2}) : Rgb(0, True)
                oBytes.AddRange({&H81, 255, 255, 255, 0, 0, 0, 0})
        End Select
        If oBytes.Count > 0 Then IO.File.WriteAllBytes(sFile, oBytes.ToArray())
        Using oForm = Ui.NewForm()
            Dim oBox = NewBox(oForm)
            Assert.True(oBox.LoadAndShowImage(sFile))
            AssertPixels(aExpected, oBox.Original, nTolerance)
        End Using
        IO.File.Delete(sFile)
    End Sub

    ''' <summary>
    ''' Gauss dithering turns every pixel black or white; the share of white inside the border
    ''' follows the grey level, black stays black and white stays white.
    ''' </summary>
    <Theory>
    <InlineData(0)>
    <InlineData(100)>
    <InlineData(255)>
    Public Sub GaussDitheringKeepsTheGreyLevel(ByVal nGrey As Integer)
        Using oForm = Ui.NewForm()
            Dim oBox = NewBox(oForm)
            Dim oGrey As New Bitmap(40, 40)
            Using g = Graphics.FromImage(oGrey)
                g.Clear(Color.FromArgb(nGrey, nGrey, nGrey))
            End Using
            oBox.Bitmap = oGrey
            oBox.FilterDitheringGauss()
            Dim oResult = oBox.Bitmap
            Dim nWhite As Integer = 0
            For y = 0 To 39
                For x = 0 To 39
                    Dim n = oResult.GetPixel(x, y).ToArgb
                    Assert.True(n = Color.Black.ToArgb OrElse n = Color.White.ToArgb)
                    If (nGrey = 0 OrElse nGrey = 255) Then Assert.Equal(Color.FromArgb(nGrey, nGrey, nGrey).ToArgb, n)
                    If x > 0 AndAlso x < 39 AndAlso y > 0 AndAlso y < 39 AndAlso n = Color.White.ToArgb Then nWhite += 1
                Next
            Next
            Assert.InRange(nWhite / (38 * 38), nGrey / 255 - 0.03, nGrey / 255 + 0.03)
        End Using
    End Sub

    ''' <summary>
    ''' Invert and Greyscale change the shown picture and leave the original; colour correction
    ''' adds brightness to the shown picture and scales the original by the contrast.
    ''' </summary>
    <Fact>
    Public Sub FiltersAndColourCorrection()
        Using oForm = Ui.NewForm()
            Dim oBox = NewBox(oForm)
            Dim aPicture As Color(,) = {{Color.FromArgb(255, 0, 0), Color.FromArgb(100, 100, 100), Color.FromArgb(200, 200, 200), Color.FromArgb(0, 0, 255)}}
            oBox.Bitmap = ToBitmap(aPicture)
            oBox.Invert = True
            AssertPixels({{Color.FromArgb(0, 255, 255), Color.FromArgb(155, 155, 155), Color.FromArgb(55, 55, 55), Color.FromArgb(255, 255, 0)}}, oBox.Bitmap)
            oBox.Greyscale = True
            AssertPixels({{Color.FromArgb(178, 178, 178), Color.FromArgb(155, 155, 155), Color.FromArgb(55, 55, 55), Color.FromArgb(227, 227, 227)}}, oBox.Bitmap)
            oBox.Invert = False
            AssertPixels({{Color.FromArgb(77, 77, 77), Color.FromArgb(100, 100, 100), Color.FromArgb(200, 200, 200), Color.FromArgb(28, 28, 28)}}, oBox.Bitmap)
            AssertPixels(aPicture, oBox.Original)

            oBox.Greyscale = False
            oBox.ColorCorrection(0.2, 1, 1)
            AssertPixels({{Color.FromArgb(255, 51, 51), Color.FromArgb(151, 151, 151), Color.FromArgb(251, 251, 251), Color.FromArgb(51, 51, 255)}}, oBox.Bitmap, 1)
            oBox.ColorCorrectionOriginal(0, 0.5, 1)
            AssertPixels({{Color.FromArgb(128, 0, 0), Color.FromArgb(50, 50, 50), Color.FromArgb(100, 100, 100), Color.FromArgb(0, 0, 128)}}, oBox.Original, 1)
        End Using
    End Sub

    ''' <summary>The invert filter reaches every pixel of rows whose bytes are padded, and ShowOriginal undoes it.</summary>
    <Fact>
    Public Sub InvertFilterKeepsTheOriginal()
        Using oForm = Ui.NewForm()
            Dim oBox = NewBox(oForm)
            oBox.Bitmap = ToBitmap(aRgb)
            oBox.FilterInvert()
            AssertPixels({{Color.FromArgb(0, 255, 255), Color.FromArgb(255, 0, 255), Color.FromArgb(255, 255, 0)},
                          {Color.FromArgb(0, 0, 0), Color.FromArgb(0, 0, 0), Color.FromArgb(255, 255, 255)}}, oBox.Bitmap)
            oBox.ShowOriginal()
            AssertPixels(aRgb, oBox.Bitmap)
        End Using
    End Sub

    ''' <summary>Rotating turns or mirrors the original; resizing scales the shown picture and, if asked, the box.</summary>
    <Fact>
    Public Sub RotateAndResize()
        Using oForm = Ui.NewForm()
            Dim oBox = NewBox(oForm)
            oBox.Bitmap = ToBitmap(aRgb)
            oBox.Rotate90()
            Assert.Equal(New Size(2, 3), oBox.Original.Size)
            Assert.Equal(aRgb(0, 0), oBox.Original.GetPixel(1, 0))
            oBox.RotateN90()
            oBox.RotateHorizontal()
            Assert.Equal(aRgb(0, 0), oBox.Original.GetPixel(2, 0))
            oBox.RotateVertical()
            Assert.Equal(aRgb(0, 0), oBox.Original.GetPixel(2, 1))

            oBox.Bitmap = New Bitmap(40, 20)
            oBox.ResizeImage(50, True)
            Assert.Equal(New Size(20, 10), oBox.Size)
            Assert.Equal(New Size(20, 10), oBox.Bitmap.Size)
            oBox.ResizeImage(30, 0, True, False)
            Assert.Equal(New Size(30, 15), oBox.Bitmap.Size)
            Assert.Equal(New Size(20, 10), oBox.Size)
        End Using
    End Sub

    ''' <summary>A drag on the picture draws the selection that GetRect returns; Copy puts the picture on the clipboard.</summary>
    <Fact>
    Public Sub SelectionAndClipboard()
        Using oForm = Ui.NewForm()
            Dim oBox = NewBox(oForm)
            oBox.Bitmap = New Bitmap(100, 100)
            oBox.SelectRectangle = True
            Ui.Drag(oBox.Controls(0), New Point(10, 10), New Point(60, 40))
            Assert.Equal(New Rectangle(10, 10, 50, 30), oBox.GetRect())
            Clipboard.Clear()
            oBox.Copy()
            Assert.True(Clipboard.ContainsImage())
        End Using
    End Sub

End Class
