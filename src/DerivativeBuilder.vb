''' <summary>
''' Draws normal and derivative chromosomes as banded diagrams onto one 1455-pixel square bitmap.
''' DrawChromosomes is the entry point. It has the derivative reader parse a file or a typed string,
''' turns each parsed derivative into an ordered list of band objects copied out of the reference
''' band list, and passes those lists to one of three layouts. The layouts draw normal chromosomes
''' with DrawCentromeres, DrawP_Arm and DrawQ_Arm, and derivatives with DrawDerChr2; all of these
''' size bands with makeDifference and colour them with getChrColorByStain. Every drawing call goes
''' through m_g onto m_bitmap, and the layouts share and advance the m_xpos and m_ypos drawing
''' origin.
''' </summary>
Public Class DerivativeBuilder

    Implements CytoBuilderInterface

    ''' <summary>
    ''' Parses derivative descriptions. After each gather call, getDerivatives yields one entry per
    ''' derivative, and each entry holds three lists (p1, p2, p3) that
    ''' createDerivativeCytobandsArray reads by position.
    ''' </summary>
    Private m_derivativeChrReader As New DerivativeChromosomeReader()
    ''' <summary>
    ''' Raw parsed derivatives from the most recent gather call. They are kept so that printDerData
    ''' can show them later.
    ''' </summary>
    Private m_derivatives As New ArrayList
    ''' <summary>
    ''' Only printDerData assigns these three fields. The local Point variables named p1 to p5 in
    ''' the drawing methods hide them inside their own blocks.
    ''' </summary>
    Private p1 As New ArrayList
    Private p2 As New ArrayList
    Private p3 As New ArrayList

    ''' <summary>
    ''' One name per derivative, taken from element 1 of its p1 list. Index j here pairs with index
    ''' j of the band-list list that the layouts receive, so both lists must be filled in the same
    ''' order.
    ''' </summary>
    Private m_derivativeNames As New ArrayList

    Private m_listOfDerivatives As New ArrayList
    Private m_cytobandReader As CytobandReader
    ''' <summary>
    ''' Band list returned by the latest getCytobands call.
    ''' </summary>
    Private m_cytobandsArray As ArrayList

    Private m_chrNameArray As New ArrayList
    ''' <summary>
    ''' Current drawing origin. The constructor seeds it, getXYKaryogramPos overwrites it, and the
    ''' layouts shift m_xpos right after each chromosome. Nothing resets it between DrawChromosomes
    ''' calls.
    ''' </summary>
    Private m_xpos As Integer
    Private m_ypos As Integer
    Private m_height As Integer
    ''' <summary>
    ''' Height in pixels for every q-arm gvar band, used in place of the length-based height. It is
    ''' halved for chr3 and chr16.
    ''' </summary>
    Private m_fixedDifference As Integer
    ''' <summary>
    ''' Divisor that makeDifference applies to band length in units of 100,000 positions. A larger
    ''' value gives shorter bands.
    ''' </summary>
    Private m_scale As Integer
    Private m_chr As String

    Private m_label As Label

    ''' <summary>
    ''' Fields are initialised in declaration order, so both sizes are set before m_bitmap is built
    ''' from them below.
    ''' </summary>
    Private m_BMP_width As Integer = 1455
    Private m_BMP_height As Integer = 1455
    ''' <summary>
    ''' The single canvas for every drawing call. Nothing in this class clears it, so each later
    ''' call draws over what is already there.
    ''' </summary>
    Private m_bitmap As New Bitmap(m_BMP_width, m_BMP_height)
    Private m_g As Graphics
    Private m_pictureBox As PictureBox
    ''' <summary>
    ''' Palette source. Each band's brush array is rebuilt from the band's chromosome name just
    ''' before the band is filled.
    ''' </summary>
    Private m_ChrColors As ChromosomeColorGen = ChromosomeColorGen.getInstance
    ''' <summary>
    ''' Palette of the band drawn most recently. It is overwritten for every band and only read
    ''' inside the same step.
    ''' </summary>
    Private m_chrColorArray As Brush()
    ''' <summary>
    ''' Nucleotide-sequence entry found in a p2 list by addP2P3Bands_Round2. It is stored but not
    ''' drawn.
    ''' </summary>
    Private m_nonTempSeq As String
    ''' <summary>
    ''' Last typed derivative string and last derivative file name passed to DrawChromosomes.
    ''' </summary>
    Private m_derStringNGNC As String
    Private m_derFileName As String

    ''' <summary>
    ''' The ByRef graphics argument is replaced with a Graphics bound to m_bitmap. The caller's
    ''' variable therefore ends up pointing at this builder's canvas, and whatever it held before is
    ''' ignored.
    ''' </summary>
    Public Sub New(ByRef graphics As Graphics, ByVal xpos As Integer, ByVal ypos As Integer, ByVal fixedDifference As Integer, ByVal scale As Integer)

        graphics = System.Drawing.Graphics.FromImage(m_bitmap)
        m_g = graphics
        Me.m_xpos = xpos
        Me.m_ypos = ypos
        Me.m_fixedDifference = fixedDifference
        Me.m_scale = scale

    End Sub

    ''' <summary>
    ''' Returns the same m_bitmap object on every call. The type elements are compared with = as
    ''' late-bound objects, so each one must be a string or convert to one.
    ''' </summary>
    Public Function DrawChromosomes(ByVal myList As ArrayList, ByVal type As ArrayList) As Bitmap Implements CytoBuilderInterface.DrawChromosomes

        Dim DerChr As New ArrayList

        ' type(0) picks the layout, type(1) the input source, and type(2) holds the file name or
        ' the typed string. For ERROR_UI or an unknown source DerChr stays empty, and the chosen
        ' layout still runs. The names are gathered anew with each band list, so a second call
        ' pairs them with the same derivatives.
        m_derivativeNames.Clear()
        ' Each create call appends to m_derivativeNames, which was cleared just above. A
        ' FILEIO_NGNC call followed by a USERINPUT call therefore does not mix their names.
        If type(1) = "FILEIO_NGNC" Then
            m_derFileName = type(2)
            DerChr = createDerivativesList_FILEIO(myList, m_derFileName)
        ElseIf type(1) = "USERINPUT" Then
            m_derStringNGNC = type(2)
            DerChr = createDerivativesList_USERINPUT(myList, m_derStringNGNC)
        ElseIf type(1) = "ERROR_UI" Then
            MessageBox.Show("An error has occured when attempting to gather the USER INPUT")
        End If

        ' Unknown layout values draw nothing, and the bitmap is still returned unchanged.
        If type(0) = "DerivativeKaryogram" Then
            drawDer_with_Karyogram(DerChr, myList)

        ElseIf type(0) = "DerivativeAlone" Then
            drawDer_Alone(DerChr, myList)
        ElseIf type(0) = "DerivativeHomologous" Then
            drawDer_with_Homologous(DerChr, myList)
        End If

        Return m_bitmap
    End Function

    ''' <summary>
    ''' Draws one derivative around its centromere. It first places the acen triangles, then stacks
    ''' the bands before the centromere upward from ypos and the bands after it downward from ypos +
    ''' 10. The return value is the bottom edge plus the last band height, which callers use to
    ''' place the label. If no acen entry exists, index_acen stays 0, so only entry 0 goes up and
    ''' everything from entry 1 goes down.
    ''' </summary>
    Public Function DrawDerChr2(ByVal derivative As ArrayList, ByVal xpos As Integer, ByVal ypos As Integer) As Integer

        Dim begin_ypos As Integer = m_ypos

        Dim difference As Integer = 0
        Dim bandColor As Brush = Brushes.Black
        Dim colorStain As String = ""
        Dim rectangle_acen As New Rectangle(xpos, ypos, 4, 4)
        Dim linearGradientBrush_acen As New Drawing2D.LinearGradientBrush(rectangle_acen, Color.White, Color.Red, 45.0F)

        ' Saved so that both arm walks start from the centromere line after the first loop has
        ' moved ypos.
        Dim temp_ypos As Integer = ypos
        Dim index_acen As Integer = 0

        Dim i As Integer
        ' Draws every acen entry and records the index just before the last one. With a p acen at
        ' 5 and a q acen at 6, index_acen ends at 5. The upward walk then starts on the p acen and
        ' skips it, and the downward walk starts on the q acen and skips it.
        For i = 0 To derivative.Count - 1
            'draw acen
            If derivative(i).getColor = "acen" Then
                index_acen = i - 1
                xpos = xpos + 2
                ' The p half is a downward-pointing triangle 16 px wide and 4 px tall. The q half
                ' below it points up, so together they form a pinched waist.
                If derivative(i).getIdentity.ToString().Contains("p") Then
                    ypos = ypos + 1

                    Dim p1 As New Point(xpos, ypos)
                    Dim p2 As New Point(xpos + 16, ypos)
                    Dim p3 As New Point(xpos + 8, ypos + 4)
                    Dim myPointArray() As Point = {p1, p2, p3}
                    m_g.FillPolygon(linearGradientBrush_acen, myPointArray)
                End If

                If derivative(i).getIdentity.ToString().Contains("q") Then
                    ypos = ypos + 5

                    Dim p3 As New Point(xpos + 8, ypos - 2)
                    Dim p4 As New Point(xpos + 16, ypos + 4)
                    Dim p5 As New Point(xpos, ypos + 4)
                    Dim myPointArray2() As Point = {p3, p4, p5}
                    m_g.FillPolygon(linearGradientBrush_acen, myPointArray2)
                    ypos = ypos + 5
                End If
                xpos = xpos - 2
            End If
        Next
        ypos = temp_ypos
        ' Upward walk. ypos is moved up by each band's height before that band is drawn, so each
        ' band sits directly above the one drawn before it.
        Dim pIndex As Integer = index_acen
        While pIndex >= 0
            'draw acen
            If derivative(pIndex).getColor = "acen" Then

            Else
                'draw rest of chr
                'begin code Update 1/13/2016
                'generate chrs color for each chr!
                m_chrColorArray = m_ChrColors.generateColorsAry(derivative(pIndex).getName)
                colorStain = derivative(pIndex).getcolor
                bandColor = Me.getChrColorByStain(colorStain, m_chrColorArray)
                'end code Update 1/13/2016
                difference = Me.makeDifference(derivative, pIndex)

                ' A band that shares its identity with a neighbour is drawn at half height; the
                ' first and last entries never are. Since / gives a Double that is rounded to the
                ' Integer, 7 becomes 4 and 5 becomes 2.
                If (pIndex > 0) And (pIndex < (derivative.Count - 1)) Then
                    If (derivative(pIndex).getIdentity = derivative(pIndex + 1).getIdentity) Or (derivative(pIndex).getIdentity = derivative(pIndex - 1).getIdentity) Then
                        difference = difference / 2
                    End If
                End If

                ' Any q-arm gvar band ignores its real length and takes the fixed height instead.
                ' The half for chr3 and chr16 is also rounded, so 9 becomes 4.
                If derivative(pIndex).getColor.Equals("gvar") = True And derivative(pIndex).getIdentity.ToString.Contains("q") = True Then
                    difference = m_fixedDifference
                    If derivative(pIndex).getName = "chr3" Or derivative(pIndex).getName = "chr16" Then
                        difference = difference / 2
                    End If
                End If

                'adjust ypos                
                ypos = ypos - difference

                ' gvar on the p arm is drawn as an ellipse, stalk as a rectangle 14 px wide inset
                ' by 3 px, and gvar on the q arm as a black-outlined rectangle followed by a 2 px
                ' gap. Other combinations of these two stains draw nothing.
                If derivative(pIndex).getColor = "gvar" Or derivative(pIndex).getColor = "stalk" Then
                    If derivative(pIndex).getIdentity.ToString.Contains("p") And derivative(pIndex).getColor = "gvar" Then
                        ypos = ypos + 1
                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference)
                    ElseIf derivative(pIndex).getIdentity.ToString.Contains("p") And derivative(pIndex).getColor = "stalk" Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1 + 3, ypos - 1, 15, difference + 1)
                        m_g.FillRectangle(bandColor, xpos + 3, ypos, 14, difference)
                    ElseIf derivative(pIndex).getIdentity.ToString.Contains("q") And derivative(pIndex).getColor = "gvar" Then
                        m_g.DrawRectangle(Pens.Black, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                        ypos = ypos + 2
                    End If
                Else
                    ' The first entry is the p end of the derivative. It is drawn as a rectangle
                    ' shifted down by half its height, plus an ellipse at the band's top, so the
                    ' outer end looks rounded.
                    If pIndex = 0 Then
                        ypos = ypos + (difference / 2)
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                        ypos = ypos - (difference / 2)

                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference + 2)

                    ElseIf pIndex > 0 And pIndex <> derivative.Count - 1 Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                    End If
                End If
            End If
            pIndex = pIndex - 1
        End While

        ' The downward walk starts 10 px below the centromere line, which leaves room for the two
        ' acen triangles.
        ypos = temp_ypos + 10

        ' Downward walk. Each band is drawn at the current ypos, and ypos then advances by that
        ' band's height.
        Dim qIndex As Integer = index_acen + 1
        While qIndex <= derivative.Count - 1
            'draw acen
            If derivative(qIndex).getColor = "acen" Then
            Else
                'draw rest of chr
                'begin code Update 1/13/2016
                'generate chrs color for each chr!
                m_chrColorArray = m_ChrColors.generateColorsAry(derivative(qIndex).getName)
                colorStain = derivative(qIndex).getcolor
                bandColor = Me.getChrColorByStain(colorStain, m_chrColorArray)
                'end code Update 1/13/2016
                difference = makeDifference(derivative, qIndex)

                ' Same neighbour halving and fixed gvar height as the upward walk, so a band looks
                ' the same whichever arm it falls on.
                If (qIndex > 0) And (qIndex < (derivative.Count - 1)) Then
                    If (derivative(qIndex).getIdentity = derivative(qIndex + 1).getIdentity) Or (derivative(qIndex).getIdentity = derivative(qIndex - 1).getIdentity) Then
                        difference = difference / 2
                    End If
                End If
                If derivative(qIndex).getColor.Equals("gvar") = True And derivative(qIndex).getIdentity.ToString.Contains("q") = True Then
                    difference = m_fixedDifference
                    If derivative(qIndex).getName = "chr3" Or derivative(qIndex).getName = "chr16" Then
                        difference = difference / 2
                    End If
                End If

                If derivative(qIndex).getColor = "gvar" Or derivative(qIndex).getColor = "stalk" Then
                    If derivative(qIndex).getIdentity.ToString.Contains("p") And derivative(qIndex).getColor = "gvar" Then
                        ypos = ypos + 1
                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference)
                    ElseIf derivative(qIndex).getIdentity.ToString.Contains("p") And derivative(qIndex).getColor = "stalk" Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1 + 3, ypos - 1, 15, difference + 1)
                        m_g.FillRectangle(bandColor, xpos + 3, ypos, 14, difference)
                    ElseIf derivative(qIndex).getIdentity.ToString.Contains("q") And derivative(qIndex).getColor = "gvar" Then

                        m_g.DrawRectangle(Pens.Black, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)

                        ypos = ypos + 2
                    End If
                Else
                    If qIndex = derivative.Count - 1 Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)

                        ypos = ypos + (difference / 2)

                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 3, 21, difference + 2)

                        ypos = ypos - (difference / 2)
                    ElseIf (qIndex > 0) And (qIndex <> derivative.Count - 1) Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                    End If
                End If
                ' Only non-acen entries advance ypos, so a q acen entry in the list adds no height
                ' here.
                ypos = ypos + difference
            End If
            qIndex = qIndex + 1
            ' Updated on every pass, acen entries included. When the downward walk does not run at
            ' all, the value stays at the field m_ypos rather than the ypos argument.
            begin_ypos = ypos
        End While
        linearGradientBrush_acen.Dispose()
        ' Adds the last computed height once more, to keep the label clear of the rounded end.
        Return begin_ypos + difference
    End Function

    ''' <summary>
    ''' Draws the centromere triangles for every acen entry of chr in the full band list. The ypos
    ''' shift of 5 made for a q entry persists, so a second q entry would be drawn 5 px lower again.
    ''' </summary>
    Public Sub DrawCentromeres(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) Implements CytoBuilderInterface.DrawCentromeres

        Dim rectangle_acen As New Rectangle(xpos, ypos, 4, 4)
        'draw centromere
        Dim linearGradientBrush_acen As New Drawing2D.LinearGradientBrush(rectangle_acen, Color.White, Color.Red, 45.0F)
        Dim i As Integer = 0
        ' Scans the whole list instead of stopping at the chromosome's own entries, so entries
        ' from other chromosomes cost time but draw nothing.
        While i <= myList.Count - 1
            'draw acen 
            If myList(i).getColor.ToString.Equals("acen") And myList(i).getName.ToString.Equals(chr) Then

                ' The p and q triangles have the same shapes as in DrawDerChr2. The p triangle
                ' starts exactly at ypos, because this method does not add the 1 px offset that
                ' DrawDerChr2 uses.
                If myList(i).getIdentity.ToString.Contains("p") Then

                    Dim p1 As New Point(xpos, ypos)
                    Dim p2 As New Point(xpos + 16, ypos)
                    Dim p3 As New Point(xpos + 8, ypos + 4)
                    Dim myPointArray() As Point = {p1, p2, p3}
                    m_g.FillPolygon(linearGradientBrush_acen, myPointArray)

                ElseIf myList(i).getIdentity.ToString.Contains("q") Then
                    ypos = ypos + 5

                    Dim p3 As New Point(xpos + 8, ypos - 2)
                    Dim p4 As New Point(xpos + 16, ypos + 4)
                    Dim p5 As New Point(xpos, ypos + 4)
                    Dim myPointArray2() As Point = {p3, p4, p5}
                    m_g.FillPolygon(linearGradientBrush_acen, myPointArray2)

                End If


            End If
            i = i + 1

        End While
        linearGradientBrush_acen.Dispose()

    End Sub


    ''' <summary>
    ''' Draws the p arm of a normal chromosome upward from the centromere line. It walks the whole
    ''' list backward and picks out this chromosome's non-acen p bands. Each band is moved up by its
    ''' own height before it is drawn, so the band nearest the centromere is drawn first. The entry
    ''' found at firstIndex gets the rounded top end.
    ''' </summary>
    Public Sub DrawP_Arm(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) Implements CytoBuilderInterface.DrawP_Arm

        Dim difference As Integer = 0
        Dim bandColor As Brush = Brushes.Black
        Dim colorStain As String

        ' Starts 1 px up, so the lowest p band touches the top of the acen triangle.
        ypos = ypos - 1

        ' Stays 0 when chr is absent. In that case the walk below matches nothing and draws
        ' nothing.
        Dim firstIndex As Integer = 0
        Dim i As Integer = 0
        While i <= myList.Count - 1
            ' Setting i to the last index ends the loop after the increment, so firstIndex is
            ' the first entry of this chromosome, its p terminal band.
            If myList(i).getName.ToString.Equals(chr) Then
                firstIndex = i
                i = myList.Count - 1 'stop loop
            End If
            i = i + 1
        End While

        Dim j As Integer = myList.Count - 1

        ' Only the list order decides which band sits next to the centromere. Bands are expected
        ' to run from the p end to the q end within each chromosome.
        While j >= 0
            'draw P Arm
            If myList(j).getIdentity.ToString.Contains("p") = True And myList(j).getColor.ToString.Equals("acen") = False Then
                If myList(j).getName.ToString.Equals(chr) = True Then
                    difference = Me.makeDifference(myList, j)
                    ypos = ypos - difference

                    m_chrColorArray = m_ChrColors.generateColorsAry(myList(j).getName)
                    colorStain = myList(j).getColor
                    bandColor = Me.getChrColorByStain(colorStain, m_chrColorArray)

                    ' gvar bands are drawn as ellipses, stalk bands as narrow inset rectangles,
                    ' and all other stains as full 20 px rectangles.
                    If myList(j).getColor.Equals("gvar") Then
                        ypos = ypos + 1
                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference)
                    ElseIf myList(j).getColor.Equals("stalk") Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1 + 3, ypos - 1, 15, difference + 1)
                        m_g.FillRectangle(bandColor, xpos + 3, ypos, 14, difference)
                    ElseIf myList(j).getColor.Equals("gvar") = False Or myList(j).getColor.Equals("stalk") = False Then
                        ' The p-terminal band is shifted down by half its height and topped with
                        ' an ellipse, which rounds the top of the chromosome.
                        If j = firstIndex Then
                            ypos = ypos + (difference / 2)
                            m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                            m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                            ypos = ypos - (difference / 2)

                            m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                            m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference + 2)

                        Else
                            m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                            m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                        End If
                    End If
                End If
            End If
            j = j - 1
        End While

    End Sub

    ''' <summary>
    ''' Draws the q arm of a normal chromosome downward and returns the label position. That
    ''' position is the top of the last q band drawn, plus 1.5 times its height rounded to an
    ''' Integer. When chr has no q bands, the return value is 0.
    ''' </summary>
    Public Function DrawQ_Arm(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) As Integer Implements CytoBuilderInterface.DrawQ_Arm

        Dim difference As Integer = 0
        Dim bandColor As Brush = Brushes.Black
        Dim colorStain As String
        Dim lastIndex As Integer = 0
        Dim qBandCount As Integer = 0
        Dim end_ypos As Integer = 0

        ' Finds the last entry of chr. Setting j to 0 and then decrementing ends the loop at -1.
        ' If no entry matches, lastIndex stays 0.
        Dim j As Integer = myList.Count - 1

        While j >= 0
            If myList(j).getName.Equals(chr) Then
                lastIndex = j
                j = 0
            End If
            j = j - 1
        End While
        Dim i As Integer = 0

        ' A q acen entry drops the start 10 px, so the first q band begins below both triangles.
        ' This only works if the acen entry comes before the q bands in the list.
        While i <= myList.Count - 1
            'draw Q arm
            If myList(i).getIdentity.ToString.Contains("q") = True And (myList(i).getColor.ToString.Equals("acen") = True And myList(i).getName.ToString.Equals(chr)) Then
                ypos = ypos + 10
            End If
            'draw Q arm
            If myList(i).getIdentity.ToString.Contains("q") = True And myList(i).getColor.ToString.Equals("acen") = False AndAlso myList(i).getName.ToString.Equals(chr) Then
                difference = makeDifference(myList, i)
                ' Every q band after the first moves down by the previous entry's height minus 1,
                ' so neighbouring bands overlap by one pixel. This assumes the entry at i - 1 is
                ' the previous q band of the same chromosome. Example: after a 10 px band, the
                ' next one starts 9 px lower.
                If qBandCount.Equals(1) Or qBandCount > 1 Then
                    difference = makeDifference(myList, i - 1)
                    If myList(i - 1).getColor.Equals("gvar") Then
                        difference = m_fixedDifference
                        If myList(i).getName = "chr3" Or myList(i).getName = "chr16" Then
                            difference = difference / 2
                        End If
                    End If
                    ypos = ypos + difference - 1
                End If
                ' Height of the current band: fixed for gvar (halved for chr3 and chr16),
                ' otherwise taken from its length. This value is also what the next band steps
                ' over.
                If myList(i).getColor.Equals("gvar") Then
                    difference = m_fixedDifference
                    If myList(i).getName = "chr3" Or myList(i).getName = "chr16" Then
                        difference = difference / 2
                    End If
                Else
                    difference = Me.makeDifference(myList, i)

                End If

                m_chrColorArray = m_ChrColors.generateColorsAry(myList(i).getName)
                colorStain = myList(i).getColor
                bandColor = Me.getChrColorByStain(colorStain, m_chrColorArray)

                If myList(i).getColor.Equals("gvar") Then
                    If i = lastIndex Then
                        difference = (difference / 3) * 2
                        m_g.DrawRectangle(Pens.Black, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)

                        ypos = ypos + difference

                        ypos = ypos - (difference / 3)
                        difference = difference / 2
                        m_g.FillEllipse(Brushes.Black, xpos - 2, ypos, 23, difference + 1)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 2, 21, difference + 1)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference + 1)
                        difference = difference * 2
                        ypos = ypos - difference
                        ypos = ypos + (difference / 3)
                    Else
                        m_g.DrawRectangle(Pens.Black, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                    End If
                    ypos = ypos + 3
                Else
                    ' The terminal non-gvar band gets an ellipse half a band lower, which rounds
                    ' the bottom. ypos is restored afterwards, so end_ypos is still the band's
                    ' top.
                    If i = lastIndex Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)

                        ypos = ypos + (difference / 2)

                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 3, 21, difference + 2)
                        ypos = ypos - (difference / 2)
                    Else
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                    End If
                End If
                ' Records the top of the last q band drawn. It only reaches the return value
                ' through the 1.5-height offset.
                end_ypos = ypos
                qBandCount = qBandCount + 1
            End If
            i = i + 1
        End While
        Return end_ypos + (difference * 1.5)

    End Function


    ''' <summary>
    ''' Lays out one column per chromosome name, each at a fixed slot. Every chromosome is drawn
    ''' normally with its label, followed 40 px to the right by the first derivative whose name
    ''' matches, or else by a second normal copy (except for chrX and chrY). When there are no
    ''' derivative names at all, bool_NotFound1 stays False, so no second copy is drawn.
    ''' </summary>
    Public Sub drawDer_with_Karyogram(ByVal listOfDerivatives As ArrayList, ByVal myList As ArrayList)

        Dim bool_NotFound1 As Boolean = False

        Dim end_ypos As Integer = 0
        ' Karyogram bands come out smaller: the scale grows by 6 here and is put back at the end.
        m_scale = m_scale + 6

        Dim currentChr As String = ""
        Dim currentDer As String = ""

        'xpos and ypos
        Dim XYarray As ArrayList
        ' Column order comes from getChrNames, but the actual positions come from the fixed table
        ' in getXYKaryogramPos, so this order only decides drawing sequence.
        m_chrNameArray = getChrNames(myList)
        Dim i As Integer = 0
        While i <= m_chrNameArray.Count - 1
            currentChr = m_chrNameArray(i)
            'chr arm x,y
            XYarray = getXYKaryogramPos(currentChr)

            ' getXYKaryogramPos has already set these fields. The assignment repeats the values
            ' and also resets any x shift left from the previous column.
            m_xpos = XYarray.Item(0)
            m_ypos = XYarray.Item(1)


            'Draw CenTromeres
            DrawCentromeres(myList, currentChr, m_xpos + 1, m_ypos)

            'Draw P arm
            DrawP_Arm(myList, currentChr, m_xpos, m_ypos)

            'Draw Q arm
            end_ypos = DrawQ_Arm(myList, currentChr, m_xpos, m_ypos)

            'DRAW CTRL BANDS
            Me.DrawBandLabels(currentChr, m_xpos - 8, end_ypos)

            'DRAW DERIVATIVES WITH KARYOGRAM 
            m_xpos = m_xpos + 40

            ' Looks for a derivative named after this chromosome. Building "chr" + name lets a
            ' derivative "9" match "chr9". A match draws it, then jumps j to the end, so at most
            ' one derivative per chromosome is drawn and the flag stays False.
            Dim j As Integer = 0
            While j <= m_derivativeNames.Count - 1
                bool_NotFound1 = False
                currentDer = "chr" + m_derivativeNames.Item(j)
                If currentDer = currentChr Then
                    currentDer = "der" + m_derivativeNames.Item(j)
                    end_ypos = Me.DrawDerChr2(listOfDerivatives.Item(j), m_xpos, m_ypos)
                    Me.DrawBandLabels(currentDer, m_xpos - 13, end_ypos)
                    j = m_derivativeNames.Count - 1
                    m_xpos = m_xpos + 40
                Else
                    bool_NotFound1 = True

                End If
                j = j + 1
            End While

            ' True only when no name matched, because a match leaves the loop with the flag at
            ' False. An unmatched autosome is drawn a second time as its normal homologue.
            If bool_NotFound1 = True Then
                If currentChr = "chrX" Or currentChr = "chrY" Then
                Else
                    m_chrColorArray = m_ChrColors.generateColorsAry(m_chrNameArray(i))
                    DrawCentromeres(myList, currentChr, m_xpos + 1, m_ypos)

                    'Draw P arm
                    DrawP_Arm(myList, currentChr, m_xpos, m_ypos)

                    'Draw Q arm
                    end_ypos = DrawQ_Arm(myList, currentChr, m_xpos, m_ypos)

                    'DRAW CTRL BANDS
                    Me.DrawBandLabels(currentChr, m_xpos - 8, end_ypos)

                    'Increment Xposition
                    m_xpos = m_xpos + 40
                End If
            End If
            i = i + 1
        End While
        ' Restores the scale that was raised by 6 on entry. If anything above throws, the raised
        ' scale stays in place.
        m_scale = m_scale - 6
    End Sub


    ''' <summary>
    ''' Draws each derivative side by side, 100 px apart, starting at the current m_xpos. Each is
    ''' labelled der(name). m_xpos is left advanced after the call.
    ''' </summary>
    Private Sub drawDer_Alone(ByVal listOfDerivatives As ArrayList, ByVal myList As ArrayList)

        Dim end_ypos As Integer = 0
        Dim currentDer As String

        currentDer = ""

        Dim j As Integer = 0
        While j <= m_derivativeNames.Count - 1
            currentDer = "der(" + m_derivativeNames.Item(j) + ")"
            end_ypos = Me.DrawDerChr2(listOfDerivatives.Item(j), m_xpos, m_ypos)
            Me.DrawBandLabels(currentDer, m_xpos - 13, end_ypos)
            m_xpos = m_xpos + 100
            j = j + 1
        End While

    End Sub


    ''' <summary>
    ''' For each derivative, draws the normal chromosome of the same name, then the derivative 50 px
    ''' to its right, and then moves 50 px on. Names that match no chromosome in myList produce a
    ''' label with no bands above it.
    ''' </summary>
    Private Sub drawDer_with_Homologous(ByVal listOfDerivatives As ArrayList, ByVal myList As ArrayList)

        Dim end_ypos As Integer = 0
        Dim currentDer As String = ""

        Dim j As Integer = 0
        While j <= m_derivativeNames.Count - 1
            currentDer = "chr" + m_derivativeNames.Item(j)
            Me.DrawCentromeres(myList, currentDer, m_xpos + 1, m_ypos)

            'Draw P arm
            Me.DrawP_Arm(myList, currentDer, m_xpos, m_ypos)

            'Draw Q arm
            end_ypos = Me.DrawQ_Arm(myList, currentDer, m_xpos, m_ypos)

            'DRAW CTRL BANDS
            Me.DrawBandLabels(currentDer, m_xpos - 8, end_ypos)
            m_xpos = m_xpos + 50

            currentDer = "der(" + m_derivativeNames.Item(j) + ")"
            end_ypos = Me.DrawDerChr2(listOfDerivatives.Item(j), m_xpos, m_ypos)
            Me.DrawBandLabels(currentDer, m_xpos - 13, end_ypos)
            m_xpos = m_xpos + 50
            j = j + 1
        End While


    End Sub

    ''' <summary>
    ''' Parses the file and converts each derivative into its band list, keeping parse order.
    ''' createDerivativeCytobandsArray adds one name per derivative, which is what keeps names and
    ''' band lists aligned.
    ''' </summary>
    Public Function createDerivativesList_FILEIO(ByVal mylist As ArrayList, ByVal filename As String) As ArrayList

        Dim derivative As ArrayList
        Dim listOfDerivatives As ArrayList = New ArrayList()
        Dim listOfDerivCytobands As ArrayList

        m_derivativeChrReader.gatherDerivatives_FILEIO(filename)

        'GET Derivative data
        m_derivatives = m_derivativeChrReader.getDerivatives

        Dim i As Integer = 0
        While i <= m_derivatives.Count - 1
            derivative = m_derivatives.Item(i)
            listOfDerivCytobands = Me.createDerivativeCytobandsArray(mylist, derivative)
            listOfDerivatives.Add(listOfDerivCytobands)
            i = i + 1
        End While
        Return listOfDerivatives
    End Function

    ''' <summary>
    ''' Same conversion as the file version, but it parses a typed string. The two methods differ
    ''' only in the gather call they make.
    ''' </summary>
    Public Function createDerivativesList_USERINPUT(ByVal mylist As ArrayList, ByVal derivativeString As String) As ArrayList

        Dim derivative As ArrayList
        Dim listOfDerivatives As ArrayList = New ArrayList()
        Dim listOfDerivCytobands As ArrayList

        m_derivativeChrReader.gatherDerivatives_USERINPUT(derivativeString)

        'GET Derivative data
        m_derivatives = m_derivativeChrReader.getDerivatives

        Dim i As Integer = 0
        While i <= m_derivatives.Count - 1
            derivative = m_derivatives.Item(i)
            listOfDerivCytobands = Me.createDerivativeCytobandsArray(mylist, derivative)
            listOfDerivatives.Add(listOfDerivCytobands)
            i = i + 1
        End While

        Return listOfDerivatives
    End Function


    ''' <summary>
    ''' Builds one derivative's band list in two rounds. p1 gives the derivative's name and its
    ''' starting terminal end, and p2(0) gives the first breakpoint. Round 1 copies the bands
    ''' between those two points from the reference list, and round 2 appends the segments described
    ''' by the rest of p2 and by p3.
    ''' </summary>
    Private Function createDerivativeCytobandsArray(ByVal myList As ArrayList, ByVal derivative As ArrayList) As ArrayList

        Dim derMainChr As String
        Dim beginIndex As Integer
        Dim endBand1 As String
        Dim derMainBandId As String
        Dim newArray As ArrayList = New ArrayList()

        Dim derP1 As ArrayList

        Dim derP2 As ArrayList

        Dim derP3 As ArrayList

        ' Stays 0 when the terminal band is not found. Round 1 then starts from the first list
        ' entry.
        beginIndex = 0
        derP1 = derivative(0)
        derP2 = derivative(1)
        derP3 = derivative(2)

        ' Must happen once per derivative, in step with listOfDerivatives.Add, so that name j
        ' labels band list j.
        m_derivativeNames.Add(derP1(1))
        derMainChr = getDerChrName(derP1(2))
        ' p1(2) is treated as a pter or qter token, such as "9qter". The band's chromosome name
        ' comes from its leading digits, and its band id is the first or last band of that
        ' chromosome.
        endBand1 = getDerBandId_PQTER_ONLY(derP1(2), myList)
        derMainBandId = getDerBandId(derP2(0))
        '(1) get starting index

        Dim i As Integer = (myList.Count - 1)
        ' Scans downward and keeps overwriting, so the lowest matching index wins.
        While i >= 0
            If myList(i).getName = "chr" + derMainChr And myList(i).getIdentity = endBand1 Then
                beginIndex = i
            End If

            i = i - 1
        End While

        ' The arm letters of the start point and the breakpoint choose the direction. A start on q
        ' walks backward toward the centromere, and a start on p walks forward. When neither arm
        ' letter pair matches, round 1 contributes an empty list.
        If derP1(2).ToString.Contains("q") And derP2(0).ToString.Contains("q") Then
            newArray = addP1P2Bands_Round1(myList, derMainChr, derMainBandId, beginIndex, "QQ")

        ElseIf derP1(2).ToString.Contains("p") And derP2(0).ToString.Contains("p") Then
            newArray = addP1P2Bands_Round1(myList, derMainChr, derMainBandId, beginIndex, "PP")

        ElseIf derP1(2).ToString.Contains("p") And derP2(0).ToString.Contains("q") Then
            newArray = addP1P2Bands_Round1(myList, derMainChr, derMainBandId, beginIndex, "PQ")

        ElseIf derP1(2).ToString.Contains("q") And derP2(0).ToString.Contains("p") Then
            newArray = addP1P2Bands_Round1(myList, derMainChr, derMainBandId, beginIndex, "QP")
        End If

        '(2) get bands from p2 array list

        newArray = addP2P3Bands_Round2(myList, derP2, derP3, newArray)

        Return newArray
    End Function

    ''' <summary>
    ''' Copies bands of chromosome bandChr, starting at continueIndex, until it reaches the band
    ''' endband1, which is included. For example, QQ starting at the last chr9 band with endband1
    ''' "q34" copies the q terminal band back up to and including q34, in reverse list order. If
    ''' endband1 is never met, the walk runs to the list edge.
    ''' </summary>
    Private Function addP1P2Bands_Round1(ByVal myList As ArrayList, ByVal bandChr As String, ByVal endband1 As String, ByVal continueIndex As Integer, ByVal type As String) As ArrayList
        Dim newArray As New ArrayList()

        ' Backward walk. Setting j to 0 and then decrementing ends the loop right after the
        ' matching band.
        If type = "QQ" Or type = "QP" Then
            Dim j As Integer = continueIndex
            While j >= 0
                If myList(j).getName = "chr" + bandChr Then
                    If Not myList(j).getIdentity = endband1 Then
                        newArray.Add(myList(j))
                    Else
                        newArray.Add(myList(j))
                        j = 0
                    End If
                End If
                j = j - 1
            End While
        ElseIf type = "PP" Or type = "PQ" Then
            ' Forward walk. Setting j to the last index and then incrementing ends the loop right
            ' after the matching band.
            Dim j As Integer = continueIndex
            While j <= (myList.Count - 1)

                If myList(j).getName = "chr" + bandChr Then
                    If Not myList(j).getIdentity = endband1 Then
                        newArray.Add(myList(j))
                    Else
                        newArray.Add(myList(j))
                        j = myList.Count - 1
                    End If
                End If
                j = j + 1
            End While
        End If

        Return newArray
    End Function

    ''' <summary>
    ''' Appends one segment per processed p2 band entry to the list from round 1. Each segment
    ''' starts at der and ends at nonDer, inclusive. Odd positions of p2 are never read here.
    ''' </summary>
    Private Function addP2P3Bands_Round2(ByVal myList As ArrayList, ByVal p2 As ArrayList, ByVal p3 As ArrayList, ByVal newArray As ArrayList) As ArrayList
        Dim i As Integer = 0
        Dim der As String = ""
        Dim nonDer As String = ""
        Dim tempChr As String
        Dim tempBand As String
        Dim tempIndex As Integer

        ' Assigning n inside a For loop carries into the loop's own increment. After a processed
        ' even entry, n gains 2 and then 1 more from Next. With no sequence entries, positions 2,
        ' 6, 10 and so on are visited.
        For n = 1 To p2.Count - 1
            i = n Mod 2
            If i = 0 Then
                If n = p2.Count - 2 Then 'Need ot get solely the first die configuration of the seq.
                    der = p2.Item(n)
                    nonDer = p3.Item(0)
                End If
                ' Before the last pair, a segment normally ends at the band two positions ahead in
                ' p2.
                If n < p2.Count - 2 Then

                    If Not p2.Item(n).Contains("A") Or p2.Item(n).Contains("T") Or p2.Item(n).Contains("C") Or p2.Item(n).Contains("G") Then

                        der = p2.Item(n)
                        nonDer = p2.Item(n + 2)
                    End If

                    ' When the entry is a nucleotide sequence, it is kept in m_nonTempSeq, n steps
                    ' past it, and the following entry becomes the start. That segment ends at
                    ' p3(0).
                    If p2.Item(n).Contains("A") Or p2.Item(n).Contains("T") Or p2.Item(n).Contains("C") Or p2.Item(n).Contains("G") Then
                        ' IF AD-NP-ND
                        m_nonTempSeq = p2.Item(n)
                        n = n + 1
                        der = p2.Item(n)
                        nonDer = p3.Item(0)
                    End If
                End If

                'NO INVALID BAND SEQUENCE EVER STARTS WITH A, T, C, OR G
                tempChr = ""
                tempBand = ""
                tempIndex = 0
                ' The start band keeps the chromosome of der. The scan below keeps overwriting, so
                ' the highest matching index wins.
                tempChr = "chr" + getDerChrName(der)
                tempBand = getDerBandId(der)

                'get starting index
                Dim q As Integer = 0
                While q <= myList.Count - 1
                    If myList(q).getName = tempChr And myList(q).getIdentity = tempBand Then
                        tempIndex = q
                    End If
                    q = q + 1
                End While

                ' For a pter or qter end, tempChr stays der's chromosome and only the terminal
                ' band id is looked up. Otherwise both the chromosome and the band come from
                ' nonDer.
                If nonDer.Contains("pter") Or nonDer.Contains("qter") Then
                    'special method
                    tempBand = getDerBandId_PQTER_ONLY(nonDer, myList)
                Else
                    tempChr = "chr" + getDerChrName(nonDer)
                    tempBand = getDerBandId(nonDer)
                End If
                ' And binds tighter than Or, so any nonDer on the q arm walks forward from the
                ' start index.
                If der.Contains("q") And nonDer.Contains("q") Or der.Contains("p") And nonDer.Contains("q") Then
                    'QQ or PQ
                    Dim q2 As Integer = tempIndex
                    While q2 <= myList.Count - 1

                        If myList(q2).getName = tempChr Then
                            If Not myList(q2).getIdentity = tempBand Then
                                newArray.Add(myList(q2))
                            Else
                                newArray.Add(myList(q2))
                                q2 = myList.Count - 1
                            End If
                        End If
                        q2 = q2 + 1
                    End While
                End If


                ' Any nonDer on the p arm walks backward from the start index. A string holding
                ' both letters would run both walks.
                If der.Contains("p") And nonDer.Contains("p") Or der.Contains("q") And nonDer.Contains("p") Then
                    'PP or QP
                    Dim q2 As Integer = tempIndex
                    While q2 >= 0
                        If myList(q2).getName = tempChr Then
                            If Not myList(q2).getIdentity = tempBand Then
                                newArray.Add(myList(q2))
                            Else
                                newArray.Add(myList(q2))
                                q2 = 0
                            End If
                        End If
                        q2 = q2 - 1
                    End While
                End If
                'Finally
                n = n + 2

            ElseIf i = 1 Then
            End If
        Next
        Return newArray
    End Function

    ''' <summary>
    ''' Takes the chromosome part of a band token by finding where the arm letter sits. For "11q23",
    ''' p or q at index 2 gives "11". For "9q34", the letter at index 1 gives "9". The token must
    ''' have at least three characters, or the index throws.
    ''' </summary>
    Private Function getDerChrName(ByVal band As String) As String
        Dim derName As String
        derName = band
        ' Index 2 is checked first. A single-digit token whose third character happens to be p or
        ' q would therefore get two characters back.
        If (band(2).ToString().Contains("q")) Or (band(2).ToString().Contains("p")) Then
            derName = band.Substring(0, 2)
        ElseIf (band(1).ToString().Contains("q")) Or (band(1).ToString().Contains("p")) Then
            derName = band.Substring(0, 1)
        End If
        Return derName
    End Function

    ''' <summary>
    ''' Returns the band id from the arm letter onward. For example, "11q23" gives "q23" and "Xp22"
    ''' gives "p22". Without an arm letter at index 1 or 2, the result is a single space, which
    ''' matches no identity.
    ''' </summary>
    Private Function getDerBandId(ByVal band1 As String) As String
        Dim derId As String
        derId = " "
        If (band1(2).ToString().Contains("q")) Or (band1(2).ToString().Contains("p")) Then
            derId = band1.Substring(2)
        ElseIf (band1(1).ToString().Contains("q")) Or (band1(1).ToString().Contains("p")) Then
            derId = band1.Substring(1)
        End If
        Return derId
    End Function


    ''' <summary>
    ''' Turns a pter or qter token into a real band id. The chromosome is read from the length: 6
    ''' characters such as "11qter" give "11", and 5 such as "9qter" give "9". qter takes the last
    ''' band of that chromosome in list order, and pter takes the first. The result is empty when
    ''' the chromosome is absent.
    ''' </summary>
    Private Function getDerBandId_PQTER_ONLY(ByVal band As String, ByVal myList As ArrayList) As String
        Dim tempId As String = ""
        ' q is tested first, and the p branch runs only when no q is present.
        If band.Contains("q") Then
            If band.Count.Equals(6) Then
                band = band.Substring(0, 2)
            ElseIf band.Count.Equals(5) Then
                band = band.Substring(0, 1)
            End If

            ' count2 keeps only the first match in scan direction. Scanning from the end, that is
            ' the chromosome's last entry.
            Dim count2 As Integer = 0
            Dim i As Integer = myList.Count - 1
            While i >= 0
                If myList(i).getName = "chr" + band Then
                    If count2 = 0 Then
                        tempId = myList(i).getIdentity
                        count2 = count2 + 1
                    End If
                End If
                i = i - 1
            End While


        ElseIf band.Contains("p") Then
            If band.Count.Equals(6) Then
                band = band.Substring(0, 2)
            ElseIf band.Count.Equals(5) Then
                band = band.Substring(0, 1)
            End If

            Dim count2 As Integer = 0
            Dim i As Integer = 0
            While i <= myList.Count - 1
                If myList(i).getName = "chr" + band Then
                    If count2 = 0 Then
                        tempId = myList(i).getIdentity

                        count2 = count2 + 1
                    End If
                End If
                i = i + 1
            End While
        End If
        Return tempId
    End Function


    ''' <summary>
    ''' Debug view of the derivatives last gathered into m_derivatives. For each one it shows a
    ''' message box listing p1 from index 1, then the even positions of p2, then all of p3, with
    ''' "-&gt;," between the parts.
    ''' </summary>
    Private Sub printDerData(ByVal derivatives As ArrayList)

        Dim derivative As ArrayList = New ArrayList()
        Dim data As String = ""
        Dim index As Integer = 0
        Dim j As Integer = 0
        Dim k As Integer

        While j <= m_derivatives.Count - 1

            'assign derivative ArrayList to item

            derivative = m_derivatives.Item(j)

            'assign p1, p2 and p3 Array list
            p1 = derivative.Item(0)
            p2 = derivative.Item(1)
            p3 = derivative.Item(2)

            'load p1
            For k = 1 To p1.Count - 1
                data = data + (" " + p1.Item(k))
            Next
            data = data + "->,"


            ' Only even positions are printed, which mirrors how addP2P3Bands_Round2 reads p2.
            For k = 0 To p2.Count - 1
                index = k Mod 2
                If index = 0 Then
                    data = data + (" " + p2.Item(k))
                ElseIf index = 1 Then
                End If
            Next


            data = data + "->,"

            'Load p3
            For k = 0 To p3.Count - 1
                data = data + (" " + p3.Item(k))
            Next

            MessageBox.Show(data, "p3")
            data = ""

            j = j + 1
        End While


    End Sub

    ''' <summary>
    ''' Maps a stain name to a palette index: gneg 0, gpos25 1, gpos50 2, gpos75 3, gpos100 4. gvar
    ''' shares index 0 and stalk shares index 1. Any other stain, acen included, falls back to
    ''' black. chrColor needs at least five entries before gpos100 can be used.
    ''' </summary>
    Public Function getChrColorByStain(ByVal colorStain As String, ByVal chrColor() As Brush) As Brush Implements CytoBuilderInterface.getChrColorByStain

        Dim bandColor As Brush = Brushes.Black
        If colorStain.Equals("gneg") Then
            bandColor = chrColor(0)
        ElseIf colorStain.Equals("gpos25") Then
            bandColor = chrColor(1)
        ElseIf colorStain.Equals("gpos50") Then
            bandColor = chrColor(2)
        ElseIf colorStain.Equals("gpos75") Then
            bandColor = chrColor(3)
        ElseIf colorStain.Equals("gpos100") Then
            bandColor = chrColor(4)
        ElseIf colorStain.Equals("gvar") Then
            bandColor = chrColor(0)
        ElseIf colorStain.Equals("stalk") Then
            bandColor = chrColor(1)
        End If

        Return bandColor
    End Function

    ''' <summary>
    ''' Draws a 45 by 20 px sky-blue box with the name in bold 10 pt Arial at its top-left corner.
    ''' The box hides whatever lies under the label area.
    ''' </summary>
    Public Sub DrawBandLabels(ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) Implements CytoBuilderInterface.DrawBandLabels
        Dim labelStyle As FontStyle = FontStyle.Bold
        Dim labelBrush As SolidBrush = New System.Drawing.SolidBrush(Color.Black)
        Dim labelFont As New Font("Arial", 10, labelStyle)
        m_g.FillRectangle(Brushes.SkyBlue, xpos, ypos, 45, 20)
        m_g.DrawString(chr, labelFont, labelBrush, xpos, ypos)
        labelFont.Dispose()
        labelBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Collects the distinct chromosome names in order of first appearance, then bubble-sorts them
    ''' by the number after "chr". Because the comparison is numeric, chr2 comes before chr10. The
    ''' last two names are never compared, so they keep their first-appearance positions. With fewer
    ''' than four names, nothing is sorted.
    ''' </summary>
    Public Function getChrNames(ByVal myList As ArrayList) As ArrayList
        'Purpose: get chroms. for karyogram.
        Dim tempArray As New ArrayList
        Dim sorted As Boolean = False
        Dim tempString As String = ""
        Dim chrNumber As Integer = 0
        Dim nextChrNumber As Integer = 0

        For i = 0 To myList.Count - 1
            If Not tempArray.Contains(myList(i).getName) Then
                tempArray.Add(myList(i).getName)
            End If
        Next
        'Sort Array
        While sorted = False
            sorted = True
            For j = 0 To tempArray.Count - 4
                ' Assigning the Substring to an Integer converts the text to a number, which is
                ' what makes the comparison numeric rather than alphabetical.
                chrNumber = (tempArray.Item(j).ToString().Substring(3))
                nextChrNumber = (tempArray.Item(j + 1).ToString().Substring(3))
                If (chrNumber > nextChrNumber) Then
                    tempString = tempArray(j)
                    tempArray(j) = tempArray(j + 1)
                    tempArray(j + 1) = tempString
                    sorted = False
                End If
            Next
        End While
        Return tempArray
    End Function

    ''' <summary>
    ''' Creates a new reader on every call, so getReader afterwards returns the reader from the
    ''' latest call.
    ''' </summary>
    Public Function getCytobands(ByVal filename As String) As ArrayList Implements CytoBuilderInterface.getCytobands

        m_cytobandReader = New CytobandReader()
        m_cytobandReader.createReader(filename)
        m_cytobandsArray = m_cytobandReader.getCytobandsArray()

        Return m_cytobandsArray

    End Function

    ''' <summary>
    ''' Returns Nothing until getCytobands has been called.
    ''' </summary>
    Public Function getReader() As CytobandReader


        Return m_cytobandReader
    End Function

    ''' <summary>
    ''' Band height in pixels: the band length divided by 100,000 and then by m_scale. Each / yields
    ''' a Double that is rounded on assignment. For example, a band from 0 to 5,000,000 gives 50,
    ''' and with a scale of 5 gives 10. A scale of 0 makes the quotient infinite, and the Integer
    ''' conversion then throws.
    ''' </summary>
    Public Function makeDifference(ByVal myList As ArrayList, ByVal position As Integer) As Integer
        Dim difference As Integer = 0

        Dim start As Integer = myList.Item(position).getStartPos()
        Dim fin As Integer = myList.Item(position).getEndPos()

        ' Rounded to a whole number here, before the scale is applied. Bands shorter than 50,000
        ' positions become 0 px tall.
        difference = fin - start
        difference = difference / 100000

        Return difference / m_scale
    End Function

    ''' <summary>
    ''' Fixed column and row slot for each chromosome, in rows at y 150, 420, 600 and 770. It writes
    ''' m_xpos and m_ypos as a side effect. A name not in the table keeps the previous origin.
    ''' </summary>
    Private Function getXYKaryogramPos(ByVal currentChr As String) As ArrayList

        Dim XYCoor As New ArrayList

        If currentChr.Equals("chr1") Then
            m_xpos = 100
            m_ypos = 150
        ElseIf currentChr.Equals("chr2") Then
            m_xpos = 200
            m_ypos = 150
        ElseIf currentChr.Equals("chr3") Then
            m_xpos = 300
            m_ypos = 150
        ElseIf currentChr.Equals("chr4") Then
            m_xpos = 600
            m_ypos = 150
        ElseIf currentChr.Equals("chr5") Then
            m_xpos = 700
            m_ypos = 150
        ElseIf currentChr.Equals("chr6") Then
            m_xpos = 100
            m_ypos = 420
        ElseIf currentChr.Equals("chr7") Then
            m_xpos = 200
            m_ypos = 420
        ElseIf currentChr.Equals("chr8") Then
            m_xpos = 300
            m_ypos = 420
        ElseIf currentChr.Equals("chr9") Then
            m_xpos = 400
            m_ypos = 420
        ElseIf currentChr.Equals("chr10") Then
            m_xpos = 500
            m_ypos = 420
        ElseIf currentChr.Equals("chr11") Then
            m_xpos = 600
            m_ypos = 420
        ElseIf currentChr.Equals("chr12") Then
            m_xpos = 700
            m_ypos = 420
        ElseIf currentChr.Equals("chr13") Then
            m_xpos = 100
            m_ypos = 600
        ElseIf currentChr.Equals("chr14") Then
            m_xpos = 200
            m_ypos = 600
        ElseIf currentChr.Equals("chr15") Then
            m_xpos = 300
            m_ypos = 600
        ElseIf currentChr.Equals("chr16") Then
            m_xpos = 500
            m_ypos = 600
        ElseIf currentChr.Equals("chr17") Then
            m_xpos = 600
            m_ypos = 600
        ElseIf currentChr.Equals("chr18") Then
            m_xpos = 700
            m_ypos = 600
        ElseIf currentChr.Equals("chr19") Then
            m_xpos = 100
            m_ypos = 770
        ElseIf currentChr.Equals("chr20") Then
            m_xpos = 200
            m_ypos = 770
        ElseIf currentChr.Equals("chr21") Then
            m_xpos = 400
            m_ypos = 770
        ElseIf currentChr.Equals("chr22") Then
            m_xpos = 500
            m_ypos = 770
        ElseIf currentChr.Equals("chrX") Then
            m_xpos = 700
            m_ypos = 770
        ElseIf currentChr.Equals("chrY") Then
            m_xpos = 770
            m_ypos = 770
        End If
        XYCoor.Add(m_xpos)
        XYCoor.Add(m_ypos)

        Return XYCoor
    End Function

    ''' <summary>
    ''' Single top-down pass over a derivative that draws bands and acen triangles in list order.
    ''' The halving and fixed-height rules match DrawDerChr2, and the first and last entries get
    ''' rounded ends. The result is the final ypos plus the last height, or m_ypos for an empty
    ''' list.
    ''' </summary>
    Public Function DrawDerChr(ByVal derivative As ArrayList, ByVal xpos As Integer, ByVal ypos As Integer) As Integer

        Dim begin_ypos As Integer = m_ypos

        Dim difference As Integer = 0
        Dim bandColor As Brush = Brushes.Black
        Dim colorStain As String = ""
        Dim rectangle_acen As New Rectangle(xpos, ypos, 4, 4)
        Dim linearGradientBrush_acen As New Drawing2D.LinearGradientBrush(rectangle_acen, Color.White, Color.Red, 45.0F)
        ' The palette and brush are chosen before the acen test, so acen entries also build a
        ' palette that they never use.
        For i = 0 To derivative.Count - 1
            'begin code Update 1/13/2016
            'generate chrs color for each chr!
            m_chrColorArray = m_ChrColors.generateColorsAry(derivative(i).getName)
            colorStain = derivative(i).getcolor
            bandColor = Me.getChrColorByStain(colorStain, m_chrColorArray)
            'end code Update 1/13/2016


            If Not derivative(i).getColor = "acen" Then
                difference = makeDifference(derivative, i)
                If (i > 0) And (i < (derivative.Count - 1)) Then
                    If (derivative(i).getIdentity = derivative(i + 1).getIdentity) Or (derivative(i).getIdentity = derivative(i - 1).getIdentity) Then
                        difference = difference / 2
                    End If
                End If
                If derivative(i).getColor.Equals("gvar") = True And derivative(i).getIdentity.ToString.Contains("q") = True Then
                    difference = m_fixedDifference
                    If derivative(i).getName = "chr3" Or derivative(i).getName = "chr16" Then
                        difference = difference / 2
                    End If
                End If


                If derivative(i).getColor = "gvar" Or derivative(i).getColor = "stalk" Then
                    If derivative(i).getIdentity.ToString.Contains("p") And derivative(i).getColor = "gvar" Then
                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference)
                        ypos = ypos - 1
                    ElseIf derivative(i).getIdentity.ToString.Contains("p") And derivative(i).getColor = "stalk" Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1 + 3, ypos - 1, 15, difference + 1)
                        m_g.FillRectangle(bandColor, xpos + 3, ypos, 14, difference)
                    ElseIf derivative(i).getIdentity.ToString.Contains("q") And derivative(i).getColor = "gvar" Then
                        m_g.DrawRectangle(Pens.Black, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                        ypos = ypos + 2
                    End If
                Else
                    ' Only entry 0 gets a rounded top and only the last entry a rounded bottom.
                    ' ypos is restored after each, so the shared advance below moves by exactly
                    ' one height.
                    If i = 0 Then
                        'move down 1/2 difference
                        ypos = ypos + (difference / 2)
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                        ypos = ypos - (difference / 2)

                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 1, 21, difference + 2)
                    ElseIf i = derivative.Count - 1 Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)

                        ypos = ypos + (difference / 2)

                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, difference + 2)
                        m_g.FillEllipse(bandColor, xpos - 1, ypos - 3, 21, difference + 2)

                        ypos = ypos - (difference / 2)
                    ElseIf i > 0 And i <> derivative.Count - 1 Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, difference + 1)
                        m_g.FillRectangle(bandColor, xpos, ypos, 20, difference)
                    End If

                End If
                ypos = ypos + difference
            ElseIf derivative(i).getColor = "acen" Then
                xpos = xpos + 2
                If derivative(i).getIdentity.ToString.Contains("p") Then
                    ypos = ypos + 1

                    Dim p1 As New Point(xpos, ypos)
                    Dim p2 As New Point(xpos + 16, ypos)
                    Dim p3 As New Point(xpos + 8, ypos + 4)
                    Dim myPointArray() As Point = {p1, p2, p3}
                    m_g.FillPolygon(linearGradientBrush_acen, myPointArray)
                End If

                If derivative(i).getIdentity.ToString().Contains("q") Then
                    ypos = ypos + 5

                    Dim p3 As New Point(xpos + 8, ypos - 2)
                    Dim p4 As New Point(xpos + 16, ypos + 4)
                    Dim p5 As New Point(xpos, ypos + 4)
                    Dim myPointArray2() As Point = {p3, p4, p5}
                    m_g.FillPolygon(linearGradientBrush_acen, myPointArray2)
                    ypos = ypos + 5
                End If
                xpos = xpos - 2
            End If
            ' For an acen entry this still adds the height of the last band drawn, because
            ' difference is left over from that band.
            begin_ypos = ypos + difference
        Next
        linearGradientBrush_acen.Dispose()
        Return begin_ypos

    End Function

End Class
