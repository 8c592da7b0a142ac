Imports System.IO
Imports JalneVan

''' <summary>
''' Draws normal chromosomes in each view of a new window and finds them by their palette shades in
''' single pixel columns.
''' </summary>
Public Class ChromosomeTests

    ''' <summary>Clicks Draw Chromosomes in the given view of a new drawing window.</summary>
    Private Function DrawChromosomes(view As Func(Of DrawChromosomesForm, RadioButton)) As DrawChromosomesForm
        Dim window = OpenDrawingWindow()
        view(window).Checked = True
        window.drawChromosomeBTN.PerformClick()
        Return window
    End Function

    <Fact>
    Public Sub AloneDrawsEachChromosomeInItsOwnColumn()
        Dim picture = DrawChromosomes(Function(window) window.DC_AloneRdioBTN).PictureBox1.Image
        ' Columns 55 px apart from x = 100: chr1 first, chrY the 24th.
        Assert.True(HasBands(picture, 110, "chr1"))
        ' 110 + 22 * 55 = 1320 for chrX, and 1375 for chrY in the last column.
        Assert.True(HasBands(picture, 110 + 22 * 55, "chrX"))
        Assert.True(HasBands(picture, 110 + 23 * 55, "chrY"))
    End Sub

    <Fact>
    Public Sub HomologousPairsDrawsTwoRowsOfPairs()
        Dim picture = DrawChromosomes(Function(window) window.DC_HomoRdioBTN).PictureBox1.Image
        ' chr1 and its pair open the first row; chr12 opens the second row, 500 px lower.
        Assert.True(HasBands(picture, 110, "chr1"))
        Assert.True(HasBands(picture, 145, "chr1"))
        ' fromY 700 counts only rows from y = 700 down, so the second row is told apart from the
        ' first.
        Assert.True(HasBands(picture, 110, "chr12", 700))
        Assert.True(HasBands(picture, 145, "chr12", 700))
    End Sub

    <Fact>
    Public Sub FullKaryogramPutsEachPairInItsSlot()
        Dim picture = DrawChromosomes(Function(window) window.DC_KaryoRdioBTN).PictureBox1.Image
        Assert.True(HasBands(picture, 110, "chr1"))
        ' The karyogram sets chr1's pair 40 px apart, where the homologous view sets it 35 px
        ' apart.
        Assert.True(HasBands(picture, 150, "chr1"))
        Assert.True(HasBands(picture, 510, "chr22", 700))
        Assert.True(HasBands(picture, 750, "chrY", 700))
    End Sub

    <Fact>
    Public Sub SaveImageWritesTheDrawingAndClearFormEmptiesThePicture()
        Dim saved As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        Using answerer As New DialogAnswerer(saved)
            ' With nothing drawn yet, saving writes no file, even though a name is ready for any
            ' dialog.
            OpenDrawingWindow().saveImgBTN.PerformClick()
        End Using
        Assert.False(File.Exists(saved))
        Dim window = DrawChromosomes(Function(form) form.DC_AloneRdioBTN)
        Dim picture = window.PictureBox1.Image
        Using answerer As New DialogAnswerer(saved)
            window.saveImgBTN.PerformClick()
        End Using
        Using written As New Bitmap(saved)
            ' The saved file is a BMP of the picture's size, and its sampled pixel matches the
            ' drawing.
            Assert.Equal(Imaging.ImageFormat.Bmp, written.RawFormat)
            Assert.Equal(picture.Size, written.Size)
            Assert.Equal(CType(picture, Bitmap).GetPixel(110, 300), written.GetPixel(110, 300))
        End Using
        window.clrBTN.PerformClick()
        ' Clear removes the image rather than painting over it.
        Assert.Null(window.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub ZoomGrowsAndShrinksThePictureAndResetUndoesIt()
        ' A reset on a window with nothing drawn must not throw.
        OpenDrawingWindow().resetBTN.PerformClick()
        Dim window = DrawChromosomes(Function(form) form.DC_AloneRdioBTN)
        Dim picture = window.PictureBox1.Image
        Dim box = window.PictureBox1
        Assert.Equal(picture.Size, box.Size)
        window.zoom_inBTN.PerformClick()
        window.zoom_inBTN.PerformClick()
        ' Each zoom in adds 50 px to width and height: two clicks give +100, one zoom out brings
        ' it back to +50, and zooming puts the box in Zoom mode.
        Assert.Equal(New Size(picture.Width + 100, picture.Height + 100), box.Size)
        Assert.Equal(PictureBoxSizeMode.Zoom, box.SizeMode)
        window.zoom_OutBTN.PerformClick()
        Assert.Equal(New Size(picture.Width + 50, picture.Height + 50), box.Size)
        window.resetBTN.PerformClick()
        Assert.Equal(picture.Size, box.Size)
        ' Reset restores the image's own size and Normal mode.
        Assert.Equal(PictureBoxSizeMode.Normal, box.SizeMode)
    End Sub

End Class
