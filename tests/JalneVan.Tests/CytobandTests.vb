Imports System.IO
Imports JalneVan

''' <summary>
''' Checks the band data behind the drawings: the band lists of each build, the CSV reader,
''' chromosome-name order, band heights, palettes, stain colours and sorting.
''' </summary>
Public Class CytobandTests

    ''' <summary>Clicks View Cytobands in a new drawing window.</summary>
    Private Function OpenCytobandsWindow() As CytobandsForm
        OpenDrawingWindow().viewCytobandBTN.PerformClick()
        ' The click shows the default CytobandsForm instance, which is handed back for the test to
        ' drive.
        Return Global.JalneVan.My.MyProject.Forms.CytobandsForm
    End Function

    Private Function DisplayCytobands(build As Func(Of CytobandsForm, RadioButton)) As String()
        Dim bands = OpenCytobandsWindow()
        build(bands).Checked = True
        bands.DisplayBandsBTN.PerformClick()
        ' Blank lines are dropped, so index i is the i-th band listed.
        Return bands.cytobandsTxtBox.Lines.Where(Function(line) line <> "").ToArray()
    End Function

    <Fact>
    Public Sub DisplayListsEveryBandOfHG19()
        Dim lines = DisplayCytobands(Function(bands) bands.HG19RdioBTN)
        ' hg19 has 862 bands, from chr1 p36.33 to chrY q12, and each line is the five fields
        ' joined by spaces with a trailing space.
        Assert.Equal(862, lines.Length)
        Assert.Equal("chr1 0 2300000 p36.33 gneg ", lines(0))
        Assert.Equal("chrY 28800000 59373566 q12 gvar ", lines(861))
    End Sub

    <Fact>
    Public Sub DisplayListsEveryBandOfHG18()
        Dim lines = DisplayCytobands(Function(bands) bands.HG18RdioBTN)
        Assert.Equal(862, lines.Length)
        Assert.Equal("chr1 2300000 5300000 p36.32 gpos25 ", lines(1))
    End Sub

    <Fact>
    Public Sub ReaderSplitsEachLineIntoItsFiveFields()
        Dim reader As New CytobandReader
        ' Two lines with a trailing line feed give exactly two bands, so the empty end adds none.
        reader.createReader(TempFile("chr1,0,2300000,p36.33,gneg" & vbLf & "chrX,58100000,60600000,p11.1,acen" & vbLf))
        Dim band As Cytoband = reader.getCytobandsArray()(1)
        Assert.Equal(2, reader.getCytobandsArray().Count)
        ' Start and end are compared through ToString, so they must parse as whole numbers that
        ' print back as the file's digits.
        Assert.Equal({"chrX", "58100000", "60600000", "p11.1", "acen"},
                     {band.getName(), band.getStartPos().ToString(), band.getEndPos().ToString(), band.getIdentity(), band.getColor()})
    End Sub

    <Fact>
    Public Sub ChromosomeNamesSortByNumberWithXAndYLast()
        Dim expected = Enumerable.Range(1, 22).Select(Function(n) "chr" & n).Concat({"chrX", "chrY"}).ToArray()
        ' Builders made with Nothing and zero sizes are enough for getChrNames, which gives each
        ' of the 24 hg19 names once, in numeric order.
        Assert.Equal(expected, New ChromosomeBuilder(Nothing, 0, 0, 0, 1).getChrNames(Bands19).Cast(Of String)().ToArray())
        Dim shuffled As New ArrayList From {New Cytoband("chr10", 0, 1, "p1", "gneg"), New Cytoband("chr2", 0, 1, "p1", "gneg"),
                                            New Cytoband("chr1", 0, 1, "p1", "gneg"), New Cytoband("chrX", 0, 1, "p1", "gneg"),
                                            New Cytoband("chrY", 0, 1, "p1", "gneg")}
        ' chr10 after chr2 shows the sort is by number rather than by text, with chrX and chrY
        ' after the numbered ones.
        Assert.Equal({"chr1", "chr2", "chr10", "chrX", "chrY"}, New DerivativeBuilder(Nothing, 0, 0, 0, 1).getChrNames(shuffled).Cast(Of String)().ToArray())
    End Sub

    <Fact>
    Public Sub BandHeightIsItsLengthIn100kbDividedByTheScale()
        Dim bands As New ArrayList From {New Cytoband("chr1", 0, 2500000, "p36.33", "gneg"), New Cytoband("chr1", 0, 2300000, "p36.33", "gneg")}
        ' 25 / 2 = 12.5 and 23 / 2 = 11.5 both round to the even 12.
        Assert.Equal(12, New ChromosomeBuilder(Nothing, 0, 0, 0, 2).makeDifference(bands, 0))
        Assert.Equal(12, New DerivativeBuilder(Nothing, 0, 0, 0, 2).makeDifference(bands, 1))
        ' With a scale of 4, 25 / 4 = 6.25 rounds to 6.
        Assert.Equal(6, New ChromosomeBuilder(Nothing, 0, 0, 0, 4).makeDifference(bands, 0))
    End Sub

    <Fact>
    Public Sub PaletteRunsFromLightToDarkAndIgnoresUnknownNames()
        Dim chr1 = {Color.FromArgb(255, 204, 204), Color.FromArgb(255, 153, 153), Color.FromArgb(255, 102, 102), Color.FromArgb(255, 0, 0), Color.FromArgb(102, 0, 0)}
        Assert.Equal(chr1.Select(Function(c) c.ToArgb()).ToArray(), Shades("chr1"))
        ' chr23 has no palette of its own and gets the same shades as chr1.
        Assert.Equal(Shades("chr1"), Shades("chr23"))
        Assert.NotEqual(Shades("chr1"), Shades("chr2"))
    End Sub

    <Fact>
    Public Sub StainsMapToTheirShade()
        Dim palette As Brush() = {Brushes.White, Brushes.Red, Brushes.Green, Brushes.Blue, Brushes.Gray}
        ' gneg and gpos25 to gpos100 take the palette's five entries in order, gvar and stalk
        ' reuse its first two, and acen gets Black, which the palette does not hold.
        Dim expected As Brush() = {Brushes.White, Brushes.Red, Brushes.Green, Brushes.Blue, Brushes.Gray, Brushes.White, Brushes.Red, Brushes.Black}
        Dim stains = {"gneg", "gpos25", "gpos50", "gpos75", "gpos100", "gvar", "stalk", "acen"}
        ' Both builders are called through CytoBuilderInterface and must give the same mapping.
        For Each builder As CytoBuilderInterface In {New ChromosomeBuilder(Nothing, 0, 0, 0, 1), New DerivativeBuilder(Nothing, 0, 0, 0, 1)}
            Assert.Equal(expected, stains.Select(Function(stain) builder.getChrColorByStain(stain, palette)).ToArray())
        Next
    End Sub

    <Fact>
    Public Sub LoadFileListsTheCsvChosenInAnotherFolder()
        ' The CSV sits in the temp folder, away from the program's folder, and the answerer types
        ' its path into the file dialog.
        Dim chosen As String = TempFile("chr21,0,2800000,p13,gvar" & vbLf & "chr21,2800000,6800000,p12,stalk" & vbLf, ".csv")
        Dim bands = OpenCytobandsWindow()
        bands.LoadFileRdioBTN.Checked = True
        Using answerer As New DialogAnswerer(chosen)
            bands.selectCytobandsBTN.PerformClick()
        End Using
        bands.DisplayBandsBTN.PerformClick()
        ' The listing follows the chosen file in its own order.
        Assert.Equal({"chr21 0 2800000 p13 gvar ", "chr21 2800000 6800000 p12 stalk "}, bands.cytobandsTxtBox.Lines.Where(Function(line) line <> "").ToArray())
    End Sub

    ''' <summary>Runs a sort of the reader over the given bands and returns their names and ids in their new order.</summary>
    Private Function Sorted(sort As Action(Of CytobandReader), bands As String) As String()
        Dim reader As New CytobandReader
        reader.createReader(TempFile(bands))
        Using answerer As New DialogAnswerer
            sort(reader)
            ' A sort must finish without showing any message box.
            Assert.Empty(answerer.Messages)
        End Using
        Return reader.getCytobandsArray().Cast(Of Cytoband)().Select(Function(band) band.getName() & band.getIdentity()).ToArray()
    End Function

    <Fact>
    Public Sub SortOrdersEachChromosomeByStartWithoutAsking()
        ' chr1's bands start at 300, 100 and 200, so sorting by start gives q11, q12, q21, and
        ' chr2's band stays after them.
        Dim bands = "chr1,300,400,q21,gneg" & vbLf & "chr1,100,200,q11,gneg" & vbLf & "chr1,200,300,q12,gneg" & vbLf & "chr2,0,100,p11,gneg" & vbLf
        Assert.Equal({"chr1q11", "chr1q12", "chr1q21", "chr2p11"}, Sorted(Sub(reader) reader.sortCytobandArray(), bands))
        Assert.Equal({"chr1q11", "chr1q12", "chr1q21", "chr2p11"}, Sorted(Sub(reader) reader.InDepthSort(), bands))
    End Sub

End Class
