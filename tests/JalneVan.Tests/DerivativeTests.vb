Imports System.IO
Imports JalneVan

''' <summary>
''' Draws derivative chromosomes from a typed NGNC, a chosen file or the default file, checks each
''' view by pixel columns, and tests the NGNC reader and the builder's joined band lists.
''' </summary>
Public Class DerivativeTests

    ''' <summary>Clicks Draw Derivative Chromosome(s) in the given view and answers its messages.</summary>
    Private Function DrawDerivatives(window As DrawChromosomesForm, view As RadioButton, Optional ngnc As String = Nothing) As DialogAnswerer
        ' Without an NGNC, the window keeps whatever source is already selected.
        If ngnc IsNot Nothing Then
            window.NGNC_RdioBTN.Checked = True
            window.NGNC_TxtBox.Text = ngnc
        End If
        view.Checked = True
        Using answerer As New DialogAnswerer
            window.drawDerivativeBTN.PerformClick()
            ' The answerer is disposed on return, which stops its timer, but its Messages list
            ' stays readable.
            Return answerer
        End Using
    End Function

    <Fact>
    Public Sub TypedNgncDrawsBothDerivativesAlone()
        Dim window = OpenDrawingWindow()
        ' Example's der(11) runs chr19 down to p13.2 and then chr11, so chr19 sits above chr11 at
        ' x = 110; der(19) is the reverse at x = 210.
        DrawDerivatives(window, window.DD_AloneRdioBTN, Example)
        Assert.True(Joins(window.PictureBox1.Image, 110, "chr19", "chr11"))
        Assert.True(Joins(window.PictureBox1.Image, 210, "chr11", "chr19"))
    End Sub

    <Fact>
    Public Sub TypedNgncSetsEachDerivativeBesideItsNormalChromosome()
        Dim window = OpenDrawingWindow()
        DrawDerivatives(window, window.DD_HomoRdioBTN, Example)
        Dim picture = window.PictureBox1.Image
        ' Each normal chromosome is followed 50 px to its right by its derivative: chr11 at 110,
        ' der(11) at 160, chr19 at 210 and der(19) at 260.
        Assert.True(HasBands(picture, 110, "chr11") AndAlso Not HasBands(picture, 110, "chr19"))
        Assert.True(Joins(picture, 160, "chr19", "chr11"))
        Assert.True(HasBands(picture, 210, "chr19") AndAlso Not HasBands(picture, 210, "chr11"))
        Assert.True(Joins(picture, 260, "chr11", "chr19"))
    End Sub

    <Fact>
    Public Sub TypedNgncSetsTheDerivativesInTheKaryogram()
        Dim window = OpenDrawingWindow()
        DrawDerivatives(window, window.DD_KaryoRdioBTN, Example)
        Dim picture = window.PictureBox1.Image
        Assert.True(HasBands(picture, 110, "chr1") AndAlso HasBands(picture, 150, "chr1"))
        ' In the karyogram, der(11) is found at x = 650 from y = 300 and der(19) at x = 150 from y
        ' = 700, while chr1's pair stays at 110 and 150.
        Assert.True(Joins(picture, 650, "chr19", "chr11", 300))
        Assert.True(Joins(picture, 150, "chr11", "chr19", 700))
    End Sub

    <Fact>
    Public Sub EmptyNgncBoxDrawsTheFileChosenInTheDialog()
        Dim window = OpenDrawingWindow()
        window.NGNC_RdioBTN.Checked = True
        Using answerer As New DialogAnswerer(TempFile(Philadelphia))
            ' The chosen file holds Philadelphia, so chr9 over chr22 below shows the drawing came
            ' from that file while the NGNC box stayed empty.
            window.NGNC_IOBTN.PerformClick()
        End Using
        Dim messages = DrawDerivatives(window, window.DD_AloneRdioBTN).Messages
        Assert.Equal({"No NGNC has been entered by the user, Please enter in a NGNC", "Drawing from PYTHON_NGNC.txt."}, messages)
        Assert.True(Joins(window.PictureBox1.Image, 110, "chr9", "chr22"))
        Assert.True(Joins(window.PictureBox1.Image, 210, "chr22", "chr9"))
    End Sub

    <Fact>
    Public Sub EnterFastaDrawsFromTheDefaultNgncFile()
        Dim window = OpenDrawingWindow()
        ' With no source selected, the drawing uses the shipped PYTHON_NGNC.txt, whose text puts
        ' chr19 over chr11 in the first column.
        Dim messages = DrawDerivatives(window, window.DD_AloneRdioBTN).Messages
        Assert.Equal(3, messages.Count)
        Assert.Equal("Drawing Derivative Chromosomes from PYTHON_NGNC.txt by DEFAULT ", messages(2))
        Assert.True(Joins(window.PictureBox1.Image, 110, "chr19", "chr11"))
    End Sub

    <Fact>
    Public Sub SelectedFastaFileFillsBothFastaBoxesUnlessItIsEmpty()
        Dim window = OpenDrawingWindow()
        Dim fasta As String = ">t(11;19)" & vbLf & "CTTAAGGGTTAAGTAAGTGTGATGCATACG" & vbLf
        Using answerer As New DialogAnswerer(TempFile(fasta))
            window.FASTA_IOBTN.PerformClick()
        End Using
        ' The file's text, trailing line feed included, goes unchanged into both the drawing
        ' window's box and the Enter FASTA window's box.
        Assert.Equal(fasta, window.FASTATextBox1.Text)
        Assert.Equal(fasta, Global.JalneVan.My.MyProject.Forms.EnterFASTAForm.FASTAtxtBox.Text)

        Using answerer As New DialogAnswerer(TempFile(""))
            window.FASTA_IOBTN.PerformClick()
            Assert.Equal({"FASTA Text File is empty. Please select another file"}, answerer.Messages)
        End Using
        Assert.Equal(fasta, window.FASTATextBox1.Text)
    End Sub

    <Fact>
    Public Sub NgncErrorsAreAnsweredByTheirMessages()
        Dim window = OpenDrawingWindow()
        ' Without a comma, the input is reported as missing its delimiter and then echoed back as
        ' an error.
        Assert.Equal({"Missing ',' delimiter in User Input", "Error:der(11)"}, DrawDerivatives(window, window.DD_AloneRdioBTN, "der(11)").Messages)
        Dim twoCommas = DrawDerivatives(window, window.DD_AloneRdioBTN, "a,b,c").Messages
        ' Two commas yield six messages, and the second names the whole input as not drawable.
        Assert.Equal(6, twoCommas.Count)
        Assert.Equal("Cannot draw: a,b,c", twoCommas(1))
        window.NGNC_TxtBox.Text = ""
        Using answerer As New DialogAnswerer(TempFile(""))
            window.NGNC_IOBTN.PerformClick()
        End Using
        ' An empty chosen file is reported, yet the picture box still gets an image.
        Assert.Contains("Derivatives Text File is empty. Cannot Gather Derivatives", DrawDerivatives(window, window.DD_AloneRdioBTN).Messages)
        Assert.NotNull(window.PictureBox1.Image)
    End Sub

    Private Function Parse(ngnc As String) As String()()
        Dim reader As New DerivativeChromosomeReader
        reader.gatherDerivatives_USERINPUT(ngnc)
        ' Each derivative is a list of parts, and each part is a list of items; joining the items
        ' with spaces makes each part one string.
        Return reader.getDerivatives().Cast(Of ArrayList)().Select(Function(derivative) derivative.Cast(Of ArrayList)().Select(Function(part) String.Join(" ", part.ToArray())).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub ReaderParsesEachDerivativeIntoItsThreeParts()
        Dim parts = Parse(Example)
        ' The parts split at the arrows: first the prefix, chromosome number and pter; then the
        ' bands with their bracketed positions as written, without the '::'; then the qter item
        ' with its closing bracket.
        Assert.Equal({"seq[GRCh37] 11 19pter", "19p13.2 (803012{6}) 11p11.2 (4596506{9})", "11qter)"}, parts(0))
        Assert.Equal({"seq[GRCh37] 19 11pter", "11p11.2 (45965064) 19p13.2 (8030133)", "19qter)"}, parts(1))
        ' One arrow leaves the middle part empty, and the next derivative is still read.
        parts = Parse("der(11)(11pter->11qter)," & Example.Split(","c)(1))
        Assert.Equal({"seq[GRCh37] 11 11pter", "", "11qter)"}, parts(0))
        Assert.Equal({"seq[GRCh37] 19 11pter", "11p11.2 (45965064) 19p13.2 (8030133)", "19qter)"}, parts(1))
    End Sub

    <Fact>
    Public Sub DrawingTwiceWithOneBuilderKeepsEachNameWithItsDerivative()
        Dim builder As New DerivativeBuilder(Nothing, 100, 360, 30, 4)
        Dim type As New ArrayList From {"DerivativeAlone", "USERINPUT", Example}
        builder.DrawChromosomes(Bands19, type)
        ' The reader keeps the first call's derivatives, so the second draws them again after its own.
        Dim picture = builder.DrawChromosomes(Bands19, type)
        ' At x = 510 and 610, each derivative must still show its own chromosomes in its own
        ' order, chr19 over chr11 and then chr11 over chr19.
        Assert.True(Joins(picture, 510, "chr19", "chr11"))
        Assert.True(Joins(picture, 610, "chr11", "chr19"))
    End Sub

    <Fact>
    Public Sub BuilderJoinsTheBandsOfBothChromosomesAtTheBreakpoints()
        Dim bands = Bands19
        Dim derivatives = New DerivativeBuilder(Nothing, 0, 0, 30, 4).createDerivativesList_USERINPUT(bands, Example)
        Dim names = Function(list As ArrayList) list.Cast(Of Cytoband)().Select(Function(band) band.getName() & band.getIdentity()).ToArray()
        Dim arm = Function(chr As String, first As String, last As String)
                      Dim all = names(New ArrayList(bands.Cast(Of Cytoband)().Where(Function(band) band.getName() = chr).ToArray()))
                      ' Takes the chromosome's bands in file order from first to last, both
                      ' included; if first is absent, only last remains.
                      Return all.SkipWhile(Function(band) band <> chr & first).TakeWhile(Function(band) band <> chr & last).Concat({chr & last})
                  End Function
        ' der(11) is chr19 from p13.3 through the breakpoint band p13.2, then chr11 from its
        ' breakpoint band p11.2 to q25, with each breakpoint band kept once.
        Assert.Equal(arm("chr19", "p13.3", "p13.2").Concat(arm("chr11", "p11.2", "q25")).ToArray(), names(derivatives(0)))
        Assert.Equal(arm("chr11", "p15.5", "p11.2").Concat(arm("chr19", "p13.2", "q13.43")).ToArray(), names(derivatives(1)))
    End Sub

End Class
