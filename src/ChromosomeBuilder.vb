' Renders cytoband records as chromosome ideograms on a private 1455 by 1455 bitmap, in one of
' three layouts: a single row, homologous pairs over two rows, or a fixed karyogram grid. Each
' layout routine gets the distinct chromosome names from getChrNames. For each chromosome it calls
' DrawCentromeres, then DrawP_Arm, which stacks bands upward from the start y, then DrawQ_Arm,
' which stacks them downward and returns a y for the label. Band heights come from makeDifference,
' which divides base-pair lengths by the shared m_scale field. The position and scale fields are
' shared state that these routines move as they draw.
Imports System.Windows.Forms
Imports System.Drawing.Image
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D

''' <summary>
''' Draws every chromosome onto one 1455 by 1455 bitmap owned by this instance. The position is a
''' field that the drawing routines change, so a second call on the same instance starts where the
''' last one stopped and draws over the same bitmap.
''' </summary>
Public Class ChromosomeBuilder : Implements CytoBuilderInterface


    ''' <summary>
    ''' Holds the reader created by getCytobands; it stays Nothing until that method has run.
    ''' </summary>
    Private m_cytobandReader As CytobandReader
    Private m_cytobandsArray As ArrayList
    Private m_chrNameArray As ArrayList
    ''' <summary>
    ''' Current drawing origin; the layout routines advance it and never reset it, so consecutive
    ''' calls continue from where the last one left off.
    ''' </summary>
    Private m_xpos As Integer
    Private m_ypos As Integer
    Private m_height As Integer
    ''' <summary>
    ''' Band height used in DrawQ_Arm for gvar bands, and for the band after a gvar band, instead of
    ''' a height derived from positions.
    ''' </summary>
    Private m_fixedDifference As Integer
    ''' <summary>
    ''' Divisor applied by makeDifference after base pairs are reduced to units of 100000; larger
    ''' values give shorter bands, and it must not be zero.
    ''' </summary>
    Private m_scale As Integer
    Private m_BMP_width As Integer = 1455
    Private m_BMP_height As Integer = 1455
    Private m_chr As String
    Private m_label As Label
    ''' <summary>
    ''' Field initializers run in declaration order, so the width and height above are already set
    ''' when this bitmap is created.
    ''' </summary>
    Private m_bitmap As Bitmap = New Bitmap(m_BMP_width, m_BMP_height)
    Private m_g As Graphics
    Private m_pictureBox As PictureBox
    ''' <summary>
    ''' Obtained from a shared getInstance accessor, so every builder uses the same color generator.
    ''' </summary>
    Private m_ChrColors As ChromosomeColorGen = ChromosomeColorGen.getInstance
    ''' <summary>
    ''' Five or more brushes indexed by getChrColorByStain; regenerated for each chromosome before
    ''' its arms are drawn.
    ''' </summary>
    Private m_chrColorArray As Brush()

    ''' <summary>
    ''' The caller's graphics variable is replaced, not used: on return it refers to a Graphics
    ''' drawing on this instance's bitmap, the same object kept in m_g.
    ''' </summary>
    Public Sub New(ByRef graphics As Graphics, ByVal xpos As Integer, ByVal ypos As Integer, ByVal fixedDifference As Integer, ByVal scale As Integer)
        graphics = Graphics.FromImage(m_bitmap)
        m_g = graphics
        m_xpos = xpos
        m_ypos = ypos
        m_fixedDifference = fixedDifference
        m_scale = scale
    End Sub


    ''' <summary>
    ''' Only the first entry of type selects the layout; any other value draws nothing and returns
    ''' the bitmap unchanged, and an empty type list throws. The same bitmap object is returned on
    ''' every call.
    ''' </summary>
    Public Function DrawChromosomes(ByVal myList As ArrayList, ByVal type As ArrayList) As Bitmap Implements CytoBuilderInterface.DrawChromosomes
        If (type.Item(0) = "DCALONE") Then
            Call Me.drawChromosomesAlone(myList)
        ElseIf (type.Item(0) = "DCHOMOLOGOUS") Then
            Call Me.drawChromosomes_Homologous(myList)
        ElseIf (type.Item(0) = "DCKARYOGRAM") Then
            Call Me.drawChromosomes_Karyogram(myList)
        End If
        Return m_bitmap
    End Function

    ' Routine to draw the chromosomes in a list form
    Public Sub drawChromosomesAlone(ByVal myList As ArrayList)
        ' The names come back in the order produced by getChrNames, which sets the left-to-right
        ' order of the row.
        m_chrNameArray = getChrNames(myList)

        Dim ypos_q As Integer = 0

        For i As Integer = 0 To m_chrNameArray.Count - 1
            m_chr = m_chrNameArray.Item(i)
            m_chrColorArray = m_ChrColors.generateColorsAry(m_chr)

            ' The centromere is drawn 2 px right of the arm so that its 16 px triangles sit inside
            ' the 20 px band width.
            Call Me.DrawCentromeres(myList, m_chr, m_xpos + 2, m_ypos)
            Call Me.DrawP_Arm(myList, m_chr, m_xpos, m_ypos)
            ypos_q = Me.DrawQ_Arm(myList, m_chr, m_xpos, m_ypos)
            ' DrawQ_Arm returns a y just below the last q band, so each label hangs under its
            ' chromosome, shifted 8 px left.
            Call Me.DrawBandLabels(m_chr, (m_xpos - 8), ypos_q)
            ' Each chromosome takes 55 px; starting at x 20, chromosomes land at 20, 75, 130 and
            ' so on.
            m_xpos = m_xpos + 55
        Next i
    End Sub

    ' Routine to draw Chromosomes in homologous pairs
    Public Sub drawChromosomes_Homologous(ByVal mylist As ArrayList)
        ' m_chr and m_chrColorArray are set again before each copy is drawn, so the second copy of
        ' a pair does not rely on state left by the first.
        m_chrNameArray = getChrNames(mylist)
        Dim ypos_q_tmp As Integer = 0
        ' Homologous bands come out shorter: the scale grows by 2 here and is put back at the end.
        m_scale = m_scale + 2
        Dim xpos_tmp As Integer = m_xpos

        For i As Integer = 0 To m_chrNameArray.Count - 1
            m_chr = m_chrNameArray.Item(i)
            m_chrColorArray = m_ChrColors.generateColorsAry(m_chr)
            Call Me.DrawCentromeres(mylist, m_chr, m_xpos + 2, m_ypos)
            Call Me.DrawP_Arm(mylist, m_chr, m_xpos, m_ypos)
            ypos_q_tmp = Me.DrawQ_Arm(mylist, m_chr, m_xpos, m_ypos)
            ' Only the first copy of each pair gets a label.
            Call Me.DrawBandLabels(m_chr, (m_xpos + 5), ypos_q_tmp + 5)
            ' The first copy moves x by 35; the second copy below moves it a further 50, so a pair
            ' takes 85 px. From x 20, the pair copies sit at 20 and 55, and the next pair starts
            ' at 105.
            m_xpos = m_xpos + 35


            ' chrX and chrY are drawn once, which advances x only by the 35 above.
            If ((m_chrNameArray.Item(i) = "chrX") Or (m_chrNameArray.Item(i) = "chrY")) Then
            Else
                m_chr = m_chrNameArray.Item(i)
                m_chrColorArray = m_ChrColors.generateColorsAry(m_chr)
                Call Me.DrawCentromeres(mylist, m_chr, m_xpos + 2, m_ypos)
                Call Me.DrawP_Arm(mylist, m_chr, m_xpos, m_ypos)
                ypos_q_tmp = Me.DrawQ_Arm(mylist, m_chr, m_xpos, m_ypos)
                m_xpos = m_xpos + 50
            End If


            ' After chr11 the drawing wraps to a second row 500 px lower, back at the x the call
            ' started from. If no chr11 is present, everything stays on one row.
            If (m_chrNameArray.Item(i) = "chr11") Then
                m_ypos = m_ypos + 500
                m_xpos = xpos_tmp

            End If

        Next i
        ' Restoring the scale keeps later calls on this instance at the band heights set in the
        ' constructor.
        m_scale = m_scale - 2
    End Sub


    Public Sub drawChromosomes_Karyogram(ByVal mylist As ArrayList)
        m_chrNameArray = getChrNames(mylist)
        Dim chrName As String
        Dim ypos_q As Integer = 0
        Dim karyoXYPos As New ArrayList
        chrName = ""
        ' Karyogram bands come out shorter: the scale grows by 6 here and is put back at the end.
        m_scale = m_scale + 6
        For i As Integer = 0 To m_chrNameArray.Count - 1
            chrName = m_chrNameArray.Item(i)
            ' getXYKaryogramPos also writes m_xpos and m_ypos itself, so the two assignments below
            ' only copy back the same values.
            karyoXYPos = Me.getXYKaryogramPos(chrName)

            m_xpos = karyoXYPos.Item(0)
            m_ypos = karyoXYPos.Item(1)

            ' Sex chromosomes get one copy with the label 7 px to its left; autosomes get two
            ' copies 40 px apart with the label 13 px right of the first, between the copies.
            If (chrName.Equals("chrX") Or chrName.Equals("chrY")) Then
                Call Me.DrawCentromeres(mylist, chrName, m_xpos + 2, m_ypos)
                m_chrColorArray = m_ChrColors.generateColorsAry(chrName)
                Call Me.DrawP_Arm(mylist, chrName, m_xpos, m_ypos)
                ypos_q = Me.DrawQ_Arm(mylist, chrName, m_xpos, m_ypos)
                Call Me.DrawBandLabels(chrName, (m_xpos - 7), ypos_q)
            Else
                Call Me.DrawCentromeres(mylist, chrName, m_xpos + 2, m_ypos)
                m_chrColorArray = m_ChrColors.generateColorsAry(chrName)
                Call Me.DrawP_Arm(mylist, chrName, m_xpos, m_ypos)
                ypos_q = Me.DrawQ_Arm(mylist, chrName, m_xpos, m_ypos)
                Call Me.DrawBandLabels(chrName, (m_xpos + 13), ypos_q)

                Call Me.DrawCentromeres(mylist, chrName, (m_xpos) + 2 + 40, m_ypos)
                Call Me.DrawP_Arm(mylist, chrName, m_xpos + 40, m_ypos)
                ypos_q = Me.DrawQ_Arm(mylist, chrName, m_xpos + 40, m_ypos)
            End If

        Next i
        m_scale = m_scale - 6
    End Sub

    ''' <summary>
    ''' Maps each chromosome name to a fixed grid slot, with rows at y 150, 420, 600 and 770, for
    ''' example chr9 at (400, 420). The fields are written as a side effect, and the list returns
    ''' them as two boxed integers, x then y. A name not listed leaves the fields unchanged, so that
    ''' chromosome is drawn wherever the previous one was.
    ''' </summary>
    Private Function getXYKaryogramPos(ByVal currentChr As String) As ArrayList
        Dim xy_arr As New ArrayList
        If (currentChr.Equals("chr1")) Then
            m_xpos = 100
            m_ypos = 150
        ElseIf (currentChr.Equals("chr2")) Then
            m_xpos = 200
            m_ypos = 150
        ElseIf (currentChr.Equals("chr3")) Then
            m_xpos = 300
            m_ypos = 150
        ElseIf (currentChr.Equals("chr4")) Then
            m_xpos = 600
            m_ypos = 150
        ElseIf (currentChr.Equals("chr5")) Then
            m_xpos = 700
            m_ypos = 150
        ElseIf (currentChr.Equals("chr6")) Then
            m_xpos = 100
            m_ypos = 420
        ElseIf (currentChr.Equals("chr7")) Then
            m_xpos = 200
            m_ypos = 420
        ElseIf (currentChr.Equals("chr8")) Then
            m_xpos = 300
            m_ypos = 420
        ElseIf (currentChr.Equals("chr9")) Then
            m_xpos = 400
            m_ypos = 420
        ElseIf (currentChr.Equals("chr10")) Then
            m_xpos = 500
            m_ypos = 420
        ElseIf (currentChr.Equals("chr11")) Then
            m_xpos = 600
            m_ypos = 420
        ElseIf (currentChr.Equals("chr12")) Then
            m_xpos = 700
            m_ypos = 420
        ElseIf (currentChr.Equals("chr13")) Then
            m_xpos = 100
            m_ypos = 600
        ElseIf (currentChr.Equals("chr14")) Then
            m_xpos = 200
            m_ypos = 600
        ElseIf (currentChr.Equals("chr15")) Then
            m_xpos = 300
            m_ypos = 600
        ElseIf (currentChr.Equals("chr16")) Then
            m_xpos = 500
            m_ypos = 600
        ElseIf (currentChr.Equals("chr17")) Then
            m_xpos = 600
            m_ypos = 600
        ElseIf (currentChr.Equals("chr18")) Then
            m_xpos = 700
            m_ypos = 600
        ElseIf (currentChr.Equals("chr19")) Then
            m_xpos = 100
            m_ypos = 770
        ElseIf (currentChr.Equals("chr20")) Then
            m_xpos = 200
            m_ypos = 770
        ElseIf (currentChr.Equals("chr21")) Then
            m_xpos = 400
            m_ypos = 770
        ElseIf (currentChr.Equals("chr22")) Then
            m_xpos = 500
            m_ypos = 770
        ElseIf (currentChr.Equals("chrX")) Then
            m_xpos = 700
            m_ypos = 770
        ElseIf (currentChr.Equals("chrY")) Then
            m_xpos = 740
            m_ypos = 770
        End If
        xy_arr.Add(m_xpos)
        xy_arr.Add(m_ypos)
        Return xy_arr
    End Function


    ''' <summary>
    ''' Draws one small triangle per acen record of chr: a p record gives a triangle pointing down
    ''' to the centromere, and a q record gives one pointing up just below it. The record members
    ''' are resolved by late binding at run time.
    ''' </summary>
    Public Sub DrawCentromeres(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) Implements CytoBuilderInterface.DrawCentromeres
        Dim i As Integer
        Dim centromereRect As New Rectangle(xpos, ypos, 4, 4)
        ' The gradient is defined over a 4 px square and repeats across the 16 px triangles.
        Dim centromereBrush As New LinearGradientBrush(centromereRect, White, Red, 45F)

        For i = 0 To myList.Count - 1
            ' trace the p and q arm centromeres
            If (myList(i).getColor.ToString.Equals("acen")) And (myList(i).getName.ToString.Equals(chr)) Then
                If (myList(i).getIdentity.ToString.Contains("p")) Then
                    Dim point1 As New Point(xpos, ypos)
                    Dim point2 As New Point(xpos + 16, ypos)
                    Dim point3 As New Point(xpos + 8, ypos + 4)
                    Dim curvePoints() As Point = New Point() {point1, point2, point3}
                    m_g.FillPolygon(centromereBrush, curvePoints)

                ElseIf (myList(i).getIdentity.ToString.Contains("q")) Then
                    ' The shift is applied to the parameter, so a second q acen record for the
                    ' same chromosome would be drawn a further 5 px lower.
                    ypos = ypos + 5

                    Dim point1 As New Point(xpos + 8, ypos - 2)
                    Dim point2 As New Point(xpos + 16, ypos + 4)
                    Dim point3 As New Point(xpos, ypos + 4)
                    Dim curvePoints() As Point = New Point() {point1, point2, point3}
                    m_g.FillPolygon(centromereBrush, curvePoints)

                End If
            End If
        Next i
        ' Graphics do not keep the brush after FillPolygon returns, so disposing it here leaves
        ' the drawn pixels in place.
        centromereBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Maps a stain name to one of the first five brushes: gvar shares index 0 with gneg, and stalk
    ''' shares index 1 with gpos25. acen and any unknown stain fall back to black.
    ''' </summary>
    Private Function getChrColorByStain(ByVal colorStain As String, ByVal chrColor() As Brush) As Brush Implements CytoBuilderInterface.getChrColorByStain
        'gvar, acen, gpos100, stalk, gpos25, gpos75, gpos50, gneg
        Dim chr_colorBrush As Brush = Brushes.Black
        If colorStain.Equals("gneg") Then
            chr_colorBrush = chrColor(0)
        ElseIf colorStain.Equals("gpos25") Then
            chr_colorBrush = chrColor(1)
        ElseIf colorStain.Equals("gpos50") Then
            chr_colorBrush = chrColor(2)
        ElseIf colorStain.Equals("gpos75") Then
            chr_colorBrush = chrColor(3)
        ElseIf colorStain.Equals("gpos100") Then
            chr_colorBrush = chrColor(4)
        ElseIf colorStain.Equals("gvar") Then
            chr_colorBrush = chrColor(0)
        ElseIf colorStain.Equals("stalk") Then
            chr_colorBrush = chrColor(1)
        End If
        Return chr_colorBrush
    End Function

    ''' <summary>
    ''' Draws the p arm upward from just above ypos. Each band's top is moved up by its height
    ''' before the band is drawn, so the band fills the space between that top and the previous
    ''' band's top. Example: ypos 100 and a 12 px band give a top of 87, so the band fills 87 to 99.
    ''' </summary>
    Public Sub DrawP_Arm(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) Implements CytoBuilderInterface.DrawP_Arm
        Dim i As Integer
        Dim start As Integer = 0
        Dim chr_color As String
        Dim chr_colorBrush As Brush = Brushes.Black

        Dim firstIndex As Integer = 0
        ' The 1 px lift keeps the lowest p band from overlapping the centromere drawn at ypos.
        ypos = ypos - 1


        ' Setting i to the last index ends the loop after this pass, so firstIndex is the first
        ' record of chr, or 0 if none matches.
        For i = 0 To myList.Count - 1
            If (myList(i).getName.ToString.Equals(chr)) Then
                firstIndex = i
                i = myList.Count - 1
            End If
        Next i

        ' Bands are walked from the end of the list backwards, each stacked above the previous
        ' one. This assumes a chromosome's records are contiguous and in ascending position. The
        ' record at firstIndex is drawn last, at the top, with a rounded end.
        For j As Integer = myList.Count - 1 To 0 Step -1
            If myList(j).getIdentity.ToString.Contains("p") And Not (myList(j).getColor.ToString.Equals("acen")) Then
                If (myList(j).getName.ToString.Equals(chr)) Then

                    ' The height is computed before the stain check, so gvar and stalk bands also
                    ' move ypos by their scaled length.
                    start = makeDifference(myList, j)
                    ypos = ypos - start

                    m_chrColorArray = m_ChrColors.generateColorsAry(myList(j).getName)
                    chr_color = myList(j).getColor
                    chr_colorBrush = getChrColorByStain(chr_color, m_chrColorArray)

                    If (myList(j).getColor).Equals("gvar") Then
                        ' This 1 px nudge persists, so each gvar band shifts every band above it
                        ' down by one pixel.
                        ypos = ypos + 1
                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, start + 2)
                        m_g.FillEllipse(chr_colorBrush, xpos - 1, ypos - 1, 21, start)
                    ElseIf (myList(j).getColor).Equals("stalk") Then
                        ' Stalks are drawn 14 px wide and inset 3 px, narrower than the 20 px body
                        ' bands.
                        m_g.DrawRectangle(Pens.Gray, (xpos - 1) + 3, ypos - 1, 15, start + 1)
                        m_g.FillRectangle(chr_colorBrush, xpos + 3, ypos, 14, start)
                    Else
                        If Not ((myList(j).getColor).Equals("gvar")) Or Not ((myList(j).getColor).Equals("stalk")) Then
                            ' spanning centromere
                            If j = firstIndex Then
                                ' The top band's rectangle is drawn half a band lower, with an
                                ' ellipse over its top half, which rounds the end of the p arm.
                                ' ypos is restored between the two shapes.
                                ypos = ypos + CInt(start / 2)
                                m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, start + 1)
                                m_g.FillRectangle(chr_colorBrush, xpos, ypos, 20, start)
                                ypos = ypos - CInt(start / 2)
                                m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, start + 2)
                                m_g.FillEllipse(chr_colorBrush, xpos - 1, ypos - 1, 21, start + 2)
                            Else
                                m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, start + 1)
                                m_g.FillRectangle(chr_colorBrush, xpos, ypos, 20, start)
                            End If
                        End If
                    End If
                End If
            End If
        Next j
    End Sub

    ''' <summary>
    ''' Draws the q arm downward from ypos, skipping 10 px for each q acen record of chr so the
    ''' bands clear the centromere. It returns a y just below the arm, which is used to place the
    ''' label.
    ''' </summary>
    Public Function DrawQ_Arm(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) As Integer Implements CytoBuilderInterface.DrawQ_Arm
        Dim i As Integer
        Dim start As Integer = 0
        Dim chr_color As String
        Dim chr_colorBrush As Brush = Brushes.Black
        Dim qBandCount As Integer = 0
        Dim lastStart As Integer = 0
        Dim lastIndex As Integer = 0

        ' Setting j to 0 ends the loop after this pass, so lastIndex is the last record of chr, and
        ' that band gets the rounded bottom end.
        For j As Integer = myList.Count - 1 To 0 Step -1
            If (myList(j).getName.Equals(chr)) Then
                lastIndex = j
                j = 0
            End If
        Next j

        For i = 0 To myList.Count - 1
            If ((myList(i).getIdentity.ToString.Contains("q")) And ((myList(i).getColor.ToString.Equals("acen")) And (myList(i).getName.ToString.Equals(chr)))) Then
                ypos = ypos + 10
            End If
            ' For chrom 22 -acen drawing
            If ((myList(i).getIdentity.ToString.Contains("q")) And Not (myList(i).getColor.ToString.Equals("acen")) AndAlso ((myList(i).getName.ToString.Equals(chr)))) Then

                ' This value only survives for the first q band; later bands overwrite it.
                start = makeDifference(myList, i)

                ' **** Accounts for variable region being placed on the start of the q-arm
                If (qBandCount.Equals(1)) Or (qBandCount > 1) Then
                    ' From the second q band on, ypos first moves down by the previous band's
                    ' height minus 1, which puts this band under the last one. After a gvar band,
                    ' the fixed gvar height is used instead.
                    start = makeDifference(myList, i - 1)

                    If (myList(i - 1).getColor).Equals("gvar") Then
                        start = m_fixedDifference

                        ' *** Set to half, puts q-arm variables are of the same size
                        If (myList(i).getName = "chr3") Or (myList(i).getName = "chr16") Then
                            start = CInt(start / 2)
                        End If

                    End If
                    ' *** end

                    ypos = ypos + start - 1
                End If
                ' *** end


                ' for q_arm
                If (myList(i).getColor).Equals("gvar") Then
                    start = m_fixedDifference

                    ' *** Set to half, puts q-arm variables are of the same size
                    If (myList(i).getName = "chr3") Or (myList(i).getName = "chr16") Then
                        start = CInt(start / 2)
                    End If

                ElseIf (Not (myList(i).getColor).Equals("stalk")) Then
                    start = makeDifference(myList, i)
                End If

                m_chrColorArray = m_ChrColors.generateColorsAry(myList(i).getName)
                chr_color = myList(i).getColor



                chr_colorBrush = getChrColorByStain(chr_color, m_chrColorArray)

                If (myList(i).getColor).Equals("gvar") Then
                    If i = lastIndex Then
                        ' A closing gvar band is cut to two thirds of its height and finished with
                        ' half-height ellipses; ypos is then put back near its value before the
                        ' ellipses. Example: start 9 becomes 6, then 3 for the ellipses, then 6
                        ' again.
                        start = CInt(start / 3 * 2)
                        m_g.DrawRectangle(Pens.Black, xpos - 1, ypos - 1, 21, start + 1)
                        m_g.FillRectangle(chr_colorBrush, xpos, ypos, 20, start)
                        ypos = ypos + start
                        ypos = ypos - CInt(start / 3)
                        start = CInt(start / 2)
                        m_g.FillEllipse(Brushes.Black, xpos - 2, ypos, 23, start + 1)
                        m_g.FillEllipse(chr_colorBrush, xpos - 1, ypos - 2, 21, start + 1)
                        m_g.FillEllipse(chr_colorBrush, xpos - 1, ypos - 1, 21, start + 1)
                        start = start * 2
                        ypos = ypos - start
                        ypos = ypos + CInt(start / 3)
                    Else
                        m_g.DrawRectangle(Pens.Black, xpos - 1, ypos - 1, 21, start + 1)
                        m_g.FillRectangle(chr_colorBrush, xpos, ypos, 20, start)
                    End If
                    ' Every gvar band adds 3 px, which pushes all later q bands down.
                    ypos = ypos + 3
                Else
                    If i = lastIndex Then
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, start + 1)
                        m_g.FillRectangle(chr_colorBrush, xpos, ypos, 20, start)
                        ' The closing band gets an ellipse centered on its middle, which rounds
                        ' the bottom end. ypos is then restored so lastStart still marks the
                        ' band's top.
                        ypos = ypos + CInt(start / 2)
                        m_g.FillEllipse(Brushes.Gray, xpos - 2, ypos - 2, 23, start + 2)
                        m_g.FillEllipse(chr_colorBrush, xpos - 1, ypos - 3, 21, start + 2)
                        ypos = ypos - CInt(start / 2)
                    Else
                        m_g.DrawRectangle(Pens.Gray, xpos - 1, ypos - 1, 21, start + 1)
                        m_g.FillRectangle(chr_colorBrush, xpos, ypos, 20, start)
                    End If
                End If
                lastStart = ypos
                qBandCount += 1

            End If
        Next i
        ' The Double result is rounded back to Integer. Example: a last band top of 400 with start
        ' 10 returns 415. When chr has no q bands, both values are 0 and the result is 0.
        Return (lastStart + (start * 1.5))
    End Function

    ''' <summary>
    ''' Draws the name in bold 10 pt Arial over a 50 by 20 sky-blue box whose top-left corner is at
    ''' the given point. The font and brush are created and disposed on every call.
    ''' </summary>
    Public Sub DrawBandLabels(ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) Implements CytoBuilderInterface.DrawBandLabels
        Dim font As Font
        Dim drawingFont As Drawing.FontStyle = FontStyle.Bold
        Dim drawingBrush As SolidBrush
        drawingBrush = New SolidBrush(Color.Black)
        font = New Font("Arial", 10, drawingFont)
        m_g.FillRectangle(Brushes.SkyBlue, xpos, ypos, 50, 20)
        m_g.DrawString(chr, font, drawingBrush, xpos, ypos)
        font.Dispose()
        drawingBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Collects each distinct name in order of first appearance, then bubble-sorts them by the
    ''' integer after the first three characters, so chr2 comes before chr10. The pass repeats until
    ''' it makes no swap.
    ''' </summary>
    Public Function getChrNames(ByVal myList As ArrayList) As ArrayList
        Dim tmpList As New ArrayList
        Dim sorted As Boolean
        Dim nextChrNumber As Integer
        Dim chrNumber As Integer
        Dim strTmp As String = ""
        sorted = False
        chrNumber = 0
        nextChrNumber = 0

        For i As Integer = 0 To myList.Count - 1
            If Not (tmpList.Contains((myList(i).getName))) Then
                tmpList.Add(myList(i).getName)
            End If
        Next i

        While (sorted = False)
            sorted = True
            ' Only pairs up to index Count - 3 are compared, so the last two names keep their
            ' first-seen order and their suffixes are never converted to numbers. With fewer than
            ' four names, no sorting happens.
            For i As Integer = 0 To tmpList.Count - 4
                ' The suffix string is converted implicitly to Integer, so the comparison below is
                ' numeric: chr10 gives 10 and chr2 gives 2, so the two are swapped.
                chrNumber = tmpList(i).ToString.Substring(3)
                nextChrNumber = tmpList(i + 1).ToString.Substring(3)
                If (chrNumber > nextChrNumber) Then
                    strTmp = tmpList(i)
                    tmpList(i) = tmpList(i + 1)
                    tmpList(i + 1) = strTmp
                    sorted = False
                End If
            Next i
        End While
        Return tmpList
    End Function

    Public Function getCytobands(ByVal filename As String) As ArrayList Implements CytoBuilderInterface.getCytobands
        ' A new reader replaces any earlier one, so getReader returns the reader from the most
        ' recent call.
        m_cytobandReader = New CytobandReader
        m_cytobandReader.createReader(filename)
        m_cytobandsArray = m_cytobandReader.getCytobandsArray()
        Return m_cytobandsArray
    End Function

    Public Function getReader() As CytobandReader
        Return m_cytobandReader
    End Function

    ''' <summary>
    ''' Converts one record's base-pair span into a height in pixels: divide by 100000, round, then
    ''' divide by m_scale and round again. Example: start 0, end 2300000 gives 23; with scale 2 that
    ''' is 11.5, which CInt rounds to 12.
    ''' </summary>
    Public Function makeDifference(ByVal myList As ArrayList, ByVal position As Integer) As Integer
        Dim difference As Integer = 0
        Dim endPos As Integer = 0
        Dim startPos As Integer = 0

        startPos = myList(position).getStartPos
        endPos = myList(position).getEndPos

        difference = endPos - startPos
        difference = CInt(difference / 100000)

        Return CInt(difference / m_scale)
    End Function

End Class
