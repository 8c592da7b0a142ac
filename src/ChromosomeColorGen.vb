Imports System.Drawing

''' <summary>
''' Singleton that hands out one shared brush array. Each call to generateColorsAry overwrites that
''' array with the five shades for the requested chromosome.
''' </summary>
Public Class ChromosomeColorGen
    ''' <summary>
    ''' VB array bounds give the upper index, so this holds six brushes, indices 0 to 5.
    ''' generateColorsAry writes only indices 0 to 4, so index 5 always keeps the black brush set in
    ''' the constructor. Callers that loop over the whole array see six entries.
    ''' </summary>
    Dim m_colorsAry As Brush() = New Brush(5) {}
    ''' <summary>
    ''' Starts as opaque black. After any matched call it refers to the index-4 brush of the last
    ''' chromosome requested, because each branch assigns it last, at count 4.
    ''' </summary>
    Dim m_color As Brush  = New SolidBrush(Color.FromArgb(0, 0, 0))
    ''' <summary>
    ''' Holds the one instance. It is created on the first read of getInstance and is never
    ''' replaced.
    ''' </summary>
    Private Shared m_instance As ChromosomeColorGen
    ''' <summary>
    ''' Creates the instance on first access. Every caller gets the same object, and so the same
    ''' m_colorsAry. A palette obtained earlier therefore changes when another chromosome is
    ''' requested.
    ''' </summary>
    Public Shared ReadOnly Property getInstance As ChromosomeColorGen
        Get
            ' The first read finds m_instance still Nothing and builds the object. Any later read
            ' that finds it set skips straight to the return, so the same object comes back from
            ' then on.
            If (m_instance Is Nothing) Then
                ' Calling the Private Sub New is allowed here because this code sits inside the
                ' class. Field initializers run before the constructor body, so by the time its
                ' loop runs, m_colorsAry already has six empty slots and m_color already holds the
                ' black brush.
                m_instance = New ChromosomeColorGen()
            End If

            ' Each read after creation returns the identical reference. Two callers that each
            ' fetch the instance and call generateColorsAry are therefore reading and writing one
            ' array and one m_color field.
            Return m_instance
        End Get
    End Property

    ''' <summary>
    ''' Private, so instances come only from getInstance. Every slot gets the same black brush, so
    ''' no element is Nothing, even if generateColorsAry is never called or matches no name.
    ''' </summary>
    Private Sub New()
        ' Count here is the LINQ extension over the array and yields 6, so the loop covers indices
        ' 0 to 5.
        For count = 0 To m_colorsAry.Count - 1
            ' Assignment copies the reference, not the brush, so all six slots point at one
            ' SolidBrush object. Later reassigning m_color in generateColorsAry does not touch
            ' these slots. Only the explicit m_colorsAry(n) writes replace them, which is why slot
            ' 5 keeps this very object.
            m_colorsAry(count) = m_color
        Next
    End Sub
    ''' <summary>
    ''' Returns five shades for chr1 to chr22, chrX or chrY, with index 0 lightest and index 4
    ''' darkest. For example, chr1 runs from (255,204,204) to (102,0,0). The result is m_colorsAry
    ''' itself, typed as Array, so callers must cast it to Brush() and must not expect it to stay
    ''' unchanged across calls. Any other name, such as "1", "chr23" or "Chr1" under the default
    ''' comparison, matches no branch. The array then comes back as the previous call left it, or
    ''' all black before the first match. A Nothing name throws NullReferenceException here, because
    ''' Equals is called on it.
    ''' </summary>
    Public Function generateColorsAry(chrName As String) As Array
        ' Equals is an ordinal, case-sensitive comparison. The later branches use VB's = operator,
        ' which follows the file's Option Compare setting and is case-sensitive only under Binary,
        ' the default.
        If chrName.Equals("chr1") Then
            ' Each pass sets exactly one slot, so the loop amounts to five assignments in index
            ' order. Order matters only in that m_color ends on the count-4 brush.
            For count As Integer = 0 To 4
                ' The loop variable runs 0 to 4 and this chain has one test for each of those
                ' values, so each pass enters exactly one arm and no Else is needed. If an arm
                ' were removed, its slot would keep whatever the previous call or the constructor
                ' left there.
                If (count = 0) Then
                    ' The three-argument FromArgb yields alpha 255, so every shade in this method
                    ' is fully opaque and draws over whatever lies beneath.
                    m_color = New SolidBrush(Color.FromArgb(255, 204, 204))
                    ' Writing to m_colorsAry also changes the array that earlier calls returned,
                    ' since it is the same object. A caller that copied one Brush out of it keeps
                    ' the old brush, while a caller that kept the array sees this new one.
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    ' In chr1, red stays 255 through indices 0 to 3 while green and blue fall
                    ' together: 204, 153, 102 in steps of 51, then straight to 0 at index 3.
                    m_color = New SolidBrush(Color.FromArgb(255, 153, 153))
                    ' The slot index is written as a literal rather than as count. The two agree
                    ' only because each arm writes the slot whose number it just tested, so an
                    ' edited arm must keep that match.
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 102, 102))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    ' Index 3 is pure red (255,0,0): green and blue have reached 0 while red is
                    ' still at its maximum.
                    m_color = New SolidBrush(Color.FromArgb(255, 0, 0))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    ' The darkest step lowers red instead, from 255 to 102, giving (102,0,0).
                    ' Green and blue are already 0, so red is the only channel left that can fall.
                    m_color = New SolidBrush(Color.FromArgb(102, 0, 0))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr2" Then
            ' Same five-step, light-to-dark layout as chr1; only the RGB values differ. Adding a
            ' chromosome means adding another branch that fills indices 0 to 4 with the same
            ' ordering.
            For count As Integer = 0 To 4
                ' chr2 keeps red at 255 for all five indices and darkens through the other two
                ' channels. Green falls 229, 204, 174, 128, 69, and blue falls 204, 153, 91, 0, 0.
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 229, 204))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 204, 153))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 174, 91))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 128, 0))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    ' Unlike chr1, the last chr2 step leaves red at 255 and only cuts green from
                    ' 128 to 69. Blue stays at 0 for both index 3 and index 4.
                    m_color = New SolidBrush(Color.FromArgb(255, 69, 0))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr3" Then
            ' chr3 follows chr1's pattern, but with red and green both held at 255. Blue falls
            ' 204, 153, 102, 0 over indices 0 to 3.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 255, 204))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 255, 153))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 255, 102))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    ' Index 3 is (255,255,0): as in chr1, the falling channel reaches 0 at this
                    ' index while the held channels are still at 255.
                    m_color = New SolidBrush(Color.FromArgb(255, 255, 0))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    ' As in chr1, the last step lowers the held channels, red and green from 255
                    ' to 153, because blue is already 0.
                    m_color = New SolidBrush(Color.FromArgb(153, 153, 0))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr4" Then
            ' chr4 holds green at 255 for indices 0 to 3. Red falls 229, 204, 178, 128 and blue
            ' falls 204, 153, 102, 0.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(229, 255, 204))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(204, 255, 153))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(178, 255, 102))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(128, 255, 0))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    ' Index 4 (76,153,0) is the only step in this branch where green drops below
                    ' 255.
                    m_color = New SolidBrush(Color.FromArgb(76, 153, 0))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr5" Then
            ' chr5 holds green at 255 for indices 0 to 2 only. Red and blue fall together 153,
            ' 102, 51 and reach 0 at index 3, where green starts dropping, to 204 and then 102.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    ' chr5's lightest shade starts its equal channels at 153, not at 204 as chr1
                    ' and chr3 do.
                    m_color = New SolidBrush(Color.FromArgb(153, 255, 153))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(102, 255, 102))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(51, 255, 51))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 204, 0))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 102, 0))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr6" Then
            ' chr6 holds green at 255 for indices 0 to 3. Red falls 204, 153, 102, 0 and blue
            ' falls 229, 204, 178, 128, ending at (0,153,76).
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(204, 255, 229))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 255, 204))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb( 102, 255, 178))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 255, 128))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 153, 76))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr7" Then
            ' chr7 keeps green equal to blue at every index, from (204,255,255) to (0,153,153).
            ' Red falls 204, 153, 102, 0, 0, and green and blue leave 255 only at index 3.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(204, 255, 255))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 255, 255))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(102, 255, 255))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 204, 204))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 153, 153))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr8" Then
            ' chr8 is chr6 with green and blue swapped at every index. For example, chr6's
            ' (0,153,76) becomes (0,76,153) here, and chr6's held green becomes held blue.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(204, 229, 255))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 204, 255))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(102, 178, 255))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 128, 255))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 76, 153))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr9" Then
            ' chr9 holds blue at 255 for indices 0 to 3 while red and green fall together 204,
            ' 153, 102, 51. At index 3 they stop at 51 rather than 0, and index 4 is (0,0,204).
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(204, 204, 255))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 153, 255))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(102, 102, 255))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(51, 51, 255))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(0, 0, 204))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr10" Then
            ' chr10 holds red and blue at 255 for indices 0 to 3, and green falls 204, 153, 102,
            ' 0, the same steps as chr1 and chr3. Index 4 is (153,0,153).
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 204, 255))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 153, 255))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 102, 255))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 0, 255))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 0, 153))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr11" Then
            ' chr11 keeps blue at 255 for all five indices, including the last. Red falls 229,
            ' 204, 178, 153, 127 and green falls 204, 153, 102, 51, 0.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(229, 204, 255))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(204, 153, 255))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(178, 102, 255))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 51, 255))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(127, 0, 255))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr12" Then
            ' In chr12, red runs 255, 255, 205, 255, 153 across the five indices. Green falls 204,
            ' 153, 102, 0, 0 and blue falls 229, 204, 178, 127, 76.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 204, 229))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 153, 204))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(205, 102, 178))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(255, 0, 127))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 0, 76))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr13" Then
            ' From here the palettes use muted tones, each step scaled down from the last. For
            ' example, chr13 goes (230,203,172), (215,167,112), (183,134,78), (139,95,44),
            ' (88,55,18).
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(230, 203, 172))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(215, 167, 112))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(183, 134, 78))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(139, 95, 44))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    ' From chr13 to chrY, every channel falls at every step. In the branches
                    ' above, at least one channel was held at 255 or at 0 across some steps.
                    m_color = New SolidBrush(Color.FromArgb(88, 55, 18))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr14" Then
            ' In chr14, red falls 208, 172, 128, 90, 43, green falls 178, 135, 89, 55, 24, and
            ' blue falls 162, 114, 66, 35, 14. Red stays highest and blue lowest at each index.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(208, 178, 162))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(172, 135, 114))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(128, 89, 66))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(90, 55, 35))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(43, 24, 14))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr15" Then
            ' In chr15, blue is the highest channel at every index. Red and green stay within 5 of
            ' each other: 140/139, 116/114, 81/76, 50/48, 20/18.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(140, 139, 183))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(116, 114, 169))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(81, 76, 149))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(50, 48, 112))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(20, 18, 60))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr16" Then
            ' In chr16, red is below green and green is below blue at every index, for example
            ' 147, 170, 189 at index 0 and 22, 32, 41 at index 4.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(147, 170, 189))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(114, 133, 149))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(79, 98, 114))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(46, 64, 80))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(22, 32, 41))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr17" Then
            ' chr17 keeps the same red below green below blue order as chr16, with a wider gap
            ' between red and green, for example 129 against 174 at index 0.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(129, 174, 185))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(97, 142, 154))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(66, 111, 122))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(42, 79, 88))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(16, 42, 48))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr18" Then
            ' In chr18, green stays far below the other two channels at every index, falling only
            ' from 17 to 4. Red and blue stay within 5 of each other, from 186/181 down to 38/37.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(186, 17, 181))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(144, 14, 139))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(101, 10, 98))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(64, 6, 62))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(38, 4, 37))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr19" Then
            ' In chr19, red and blue are within 1 of each other at every index (191/190, 156/156,
            ' 118/117, 82/82, 50/49), while green sits lower.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(191, 166, 190))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(156, 133, 156))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(118, 98, 117))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(82, 66, 82))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(50, 37, 49))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr20" Then
            ' In chr20, green is the highest channel and blue the lowest at every index, from
            ' (203,218,155) down to (72,78,51).
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(203, 218, 155))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(175, 188, 132))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(147, 158, 111))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(108, 117, 80))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(72, 78, 51))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr21" Then
            ' In chr21, red is above green and green is above blue at every index. Blue falls
            ' fastest, 56, 48, 40, 27, 13.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(189, 171, 56))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(164, 148, 48))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(137, 124, 40))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(102, 92, 27))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(65, 58, 13))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chr22" Then
            ' In chr22, green equals blue at every index (155, 131, 107, 87, 57), with red above
            ' them at 202, 172, 142, 114, 77.
            For count As Integer = 0 To 4
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(202, 155, 155))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(172, 131, 131))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(142, 107, 107))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(114, 87, 87))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(77, 57, 57))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chrX" Then
            ' The sex chromosomes are matched by letter suffix, so "chrX" and "chrY" must be
            ' spelled exactly as here.
            For count As Integer = 0 To 4
                ' chrX has the same shape as chr22, with green equal to blue at every index (131,
                ' 114, 99, 85, 62), but red starts higher, at 246.
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(246, 131, 131))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(212, 114, 114))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(185, 99, 99))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(159, 85, 85))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(118, 62, 62))
                    m_colorsAry(4) = m_color
                End If
            Next
        ElseIf chrName = "chrY" Then
            ' Runs from near-white (236,236,236) to dark grey (40,40,40), the only nearly neutral
            ' palette in this method.
            For count As Integer = 0 To 4
                ' Indices 0 and 4 of chrY have three equal channels. At indices 1 to 3, green sits
                ' a few units above blue and blue above red, for example (185,192,190).
                If (count = 0) Then
                    m_color = New SolidBrush(Color.FromArgb(236, 236, 236))
                    m_colorsAry(0) = m_color
                ElseIf (count = 1) Then
                    m_color = New SolidBrush(Color.FromArgb(185, 192, 190))
                    m_colorsAry(1) = m_color
                ElseIf (count = 2) Then
                    m_color = New SolidBrush(Color.FromArgb(153, 159, 157))
                    m_colorsAry(2) = m_color
                ElseIf (count = 3) Then
                    m_color = New SolidBrush(Color.FromArgb(100, 104, 103))
                    m_colorsAry(3) = m_color
                ElseIf (count = 4) Then
                    m_color = New SolidBrush(Color.FromArgb(40, 40, 40))
                    m_colorsAry(4) = m_color
                End If
            Next
        End If

        ' Reached after any branch and also when nothing matched. Index 5 is never written above.
        Return m_colorsAry

    End Function
End Class
