''' <summary>
''' Turns comma-separated derivative descriptions into nested ArrayLists. Results pile up in
''' m_AllDerivatives across every gather call, and nothing here clears it.
''' </summary>
Public Class DerivativeChromosomeReader
    Private m_derivative As ArrayList                'mutable class variable
    Private m_AllDerivatives As ArrayList           'mutable class variable
    Private m_line As String                        'mutable class variable
    Private m_token(0) As String                    'mutable class variable

    Public Sub New()
        MyBase.New()
        m_derivative = New ArrayList
        m_AllDerivatives = New ArrayList
    End Sub
    'Derivative parser
    'userInput = command Line Input
    Public Sub gatherDerivatives_USERINPUT(derivativeChr As String)
        Dim rowSplit() As Char = New Char() {","c}
        m_line = derivativeChr
        ' Count is the number of characters, so only a truly empty string gets this message. A
        ' string of spaces goes on to the comma check.
        If m_line.Count = 0 Then
            MessageBox.Show(" User input is empty. Cannot Gather Derivatives", "IO User Input Error")

        Else
            If m_line.Contains(rowSplit) Then   'CATCH - MISSING delimiters
                'comma split based on the no. of derivative chromosomes

                m_token = m_line.Split(rowSplit)  'no. of derivatives in derivativeChromosome input
                ' The count check sits inside the loop, so a line with n pieces shows the error
                ' pair n times. With exactly one comma, each side is parsed on its own and added
                ' as a separate entry.
                For i As Integer = 0 To m_token.Count - 1
                    'CATCH - WRONG NO. OF COMMAS
                    If m_token.Count = 2 Then
                        m_derivative = round1Parse(m_token(i))
                        m_derivative = round2Parse(m_derivative)
                        m_AllDerivatives.Add(m_derivative)
                    Else
                        MessageBox.Show("Error in parsing individual derivatives", "IO Derivatives.txt Error")
                        MessageBox.Show("Cannot draw: " & m_line, "IO Derivatives.txt Error :: Wrong Number of (',')")
                    End If
                Next

            ElseIf m_line.Contains(rowSplit) = False Then
                MessageBox.Show("Missing ',' delimiter in User Input", "IO User Input Error")
                MessageBox.Show("Error:" & m_line, "IO User Input Error :: Missing (',') delimiter")
            End If
        End If
    End Sub
    'Derivative parser
    'Derivatives.txt = derivatives.txt file
    Public Sub gatherDerivatives_FILEIO(filename As String)
        Using reader As New System.IO.StreamReader(filename)
            Dim rowSplit() As Char = New Char() {","c}
            'CATCH - EMPTY FILE
            If reader.Peek() = -1 Then
                MessageBox.Show("Derivatives Text File is empty. Cannot Gather Derivatives", "IO Derivatives.txt Error")
            End If

            ' An empty file gets its message and this loop never runs. Each line is handled exactly
            ' like user input.
            Do While reader.Peek <> -1
                m_line = reader.ReadLine()
                If m_line.Contains(rowSplit) Then   'CATCH - MISSING delimiters
                    'comma split based on the no. of derivative chromosomes

                    m_token = m_line.Split(rowSplit)  'no. of derivatives in derivativeChromosome input
                    For i As Integer = 0 To m_token.Count - 1
                        'CATCH - WRONG NO. OF COMMAS
                        If m_token.Count = 2 Then
                            m_derivative = round1Parse(m_token(i))
                            m_derivative = round2Parse(m_derivative)
                            m_AllDerivatives.Add(m_derivative)
                        Else
                            MessageBox.Show("Error in parsing individual derivatives", "IO Derivatives.txt Error")
                            MessageBox.Show("Cannot draw: " & m_line, "IO Derivatives.txt Error :: Wrong Number of (',')")
                        End If
                    Next

                ElseIf m_line.Contains(rowSplit) = False Then
                    MessageBox.Show("Missing ',' delimiter in the Derivatives.txt File", "IO Derivatives.txt Error")
                    MessageBox.Show("Error:" & m_line, "IO Derivatives.txt Error :: Missing (',') delimiter")
                End If
            Loop
        End Using
    End Sub
    'Derivative parser

    Public Sub readDerArray(ByVal allDerivatives As ArrayList)
        'temp casting, so that console prints do not print the object path
        Dim derivative As ArrayList  'mutable for printing
        Dim part1 As ArrayList  'mutable for printing
        Dim part2 As ArrayList  'mutable for printing
        Dim part3 As ArrayList  'mutable for printing
        'index purposes
        For i As Integer = 0 To allDerivatives.Count - 1
            ' Each entry is a list of three ArrayLists, in the order round2Parse returns them.
            derivative = allDerivatives(i)    'index view (Derivatives = List)
            part1 = derivative(0)
            part2 = derivative(1)
            part3 = derivative(2)
            'PURELY FOR CONSOLE PRINT PURPOSES
            'CONSOLE PRINT
            'Loop through list
            For item1 As Integer = 0 To part1.Count - 1
                ' ReadLine pauses for Enter after every printed item.
                Console.WriteLine("P1: " + part1(item1))
                Console.ReadLine()
            Next

            For item2 As Integer = 0 To part2.Count - 1
                Console.WriteLine("P2: " + part2(item2))
                Console.ReadLine()
            Next

            For item3 As Integer = 0 To part3.Count - 1
                Console.WriteLine("P3: " + part3(item3))
                Console.ReadLine()
            Next
        Next
    End Sub

    'return derivatives to the Chromosome Reader which will
    'then pass the validated Derivatives to the ChromoBuilder for Drawing.
    Public Function getDerivatives() As ArrayList
        Return m_AllDerivatives
    End Function

    'The Validated Derivatives List is passed on and drawing begins
    'OK
    'returns derivatives split into the studied mutations to be parsed into the road components (roadmap, cmd1(),res() (renderType), clrcmds() (clr input with indexing))
    Private Function round1Parse(derChr As String) As ArrayList
        ' Splits at the first and last "->". For "A->B->C" the result is {"A", "->B", "C"}.
        Dim roadmap As New ArrayList
        Dim btwnPiece As String = "->"      'The beginning setup keyword for the derivative chromosome
        Dim mPiece1 As String               'The first piece of the derivative chromosome m_line
        Dim mPiece2 As String               'The mPiece2 of the derivative chromosome m_line
        Dim mPiece3 As String               'The mPiece3 of the derivative chromosome m_line
        Dim derSplit() As Char = derChr.ToArray
        Dim k As Integer                    'Starting indexing for checking the beginning of the mPiece2
        Dim u As Integer                    'If 0 then SPLIT is not valid
        mPiece1 = ""
        mPiece2 = ""
        mPiece3 = ""
        k = 0
        u = 0

        '=========Chromosome derivative VALIDATER MODULE=========
        'Search for "->"
        For t As Integer = derSplit.Count - 1 To 0 Step -1
            ' Scanning from the end finds the last "->", and k marks its "-". Setting t to 0 ends
            ' the scan after that first hit. With no arrow, k stays 0.
            If t <= 0 Then
            Else
                Dim temp_larrow As String = derSplit(t - 1) & derSplit(t)
                If temp_larrow = btwnPiece Then
                    u = u + 1
                    If u = 1 Then
                        k = t - 1
                        t = 0
                    End If
                End If
            End If
        Next
        u = 0
        ' u counts the arrows that start at or before p. mPiece1 is therefore everything before
        ' the first "->".
        For p As Integer = 0 To derSplit.Count - 1
            Dim temp_rarrow As String
            If p >= derSplit.Count - 1 Then 'To avoid IndexOutOfRange error. Last index has no right neighbor
                'No Statement
            Else
                temp_rarrow = derSplit(p) & derSplit(p + 1)
                If temp_rarrow = btwnPiece Then
                    u = u + 1
                End If
            End If

            If u < 1 Then
                mPiece1 = mPiece1 & derSplit(p)
            End If

            'Chromosome derivative PARSER MODULE
            'Split chromosome strand 1 based on k marker
            If p < k And u > 0 Then
                ' mPiece2 keeps the first arrow's "->", and round2Parse removes it with
                ' Substring(2). With only one arrow, p < k never holds after it, so mPiece2 stays
                ' empty.
                mPiece2 = mPiece2 & derSplit(p)
            End If

            ' Every "-" and ">" from k onward is dropped, not just the arrow itself.
            If p >= k And (derSplit(p) <> ">") And derSplit(p) <> "-" Then
                mPiece3 = mPiece3 & derSplit(p)
            End If
        Next

        roadmap.Add(mPiece1)
        roadmap.Add(mPiece2)
        roadmap.Add(mPiece3)

        Return roadmap
    End Function

    'Returns input.add(ID, < strand1 components >)
    'OK
    Private Function round2Parse(round1String As ArrayList) As ArrayList
        ' Returns {strand1Hash (3 strings), strand2Hash (variable count), strand2 (piece3 alone)}.
        Dim finalDerivative As New ArrayList
        Dim piece1 As String = ""
        Dim piece2 As String = ""
        Dim piece3 As String = ""

        Dim baseArray(0) As String

        'ROUND2 TEMPS
        Dim strand2Hash As ArrayList
        Dim strand2 As ArrayList
        Dim strand1Hash As ArrayList
        Dim lCmpStrand As String
        Dim rCmpStrand As String
        Dim cmpStrand As String
        Dim cmpBases As String        'counts base compliments
        Dim par As Boolean
        Dim colon As Boolean
        Dim cmpBaseMarkers() As Char     'the characters to ignore when parsing cmp bases

        Dim mUID As String
        Dim cPiece1 As String = "seq[GRCh37]"
        Dim cPiece2 As String
        Dim cPiece3 As String

        cmpBaseMarkers = New Char() {"]"c, " "c}
        strand1Hash = New ArrayList
        strand2 = New ArrayList
        strand2Hash = New ArrayList
        rCmpStrand = ""
        lCmpStrand = ""
        cmpStrand = ""
        cmpBases = ""
        par = False
        colon = False
        mUID = ""

        piece1 = round1String(0)
        piece2 = round1String(1)
        piece3 = round1String(2)

        '=====>strand1 Parser
        If piece1.Contains("seq") Then
            ' "seq[GRCh37] xyz" splits into {"seq[GRCh37", "", "xyz"}. This needs "]" followed
            ' directly by a single space before the text.
            baseArray = piece1.Split(cmpBaseMarkers)
            'Filter out the tags {seq...]}. We keep the second part.
            piece1 = baseArray(2)
            cPiece1 = baseArray(0) & "]"
        End If

        ' piece1 must contain ")" and have at least 4 characters before it, or the Substring calls
        ' throw.
        baseArray = piece1.Split(")"c)

        'Carve the 'non subscript... ->(cmpbases)'
        cPiece2 = baseArray(0).Substring(4)
        'difference between (cmpbases) and baseID. The baseID has a mutable count, so it varies
        cPiece3 = baseArray(1).Substring(1)
        strand1Hash.Add(cPiece1)
        strand1Hash.Add(cPiece2)
        strand1Hash.Add(cPiece3)

        ' piece2 has at least 2 characters only when the entry has two "->". With one arrow or
        ' none it is empty and stays so.
        If piece2.Length > 1 Then piece2 = piece2.Substring(2)
        '==>So on Piece2 and remove the ->
        Dim sigProcess() As Char = piece2.ToArray
        For t As Integer = 0 To sigProcess.Count - 1
            If t >= sigProcess.Count - 1 Then
                'No operation
            Else
                ' At the last index rCmpStrand keeps the previous pair.
                rCmpStrand = sigProcess(t) & sigProcess(t + 1)
            End If
            lCmpStrand = sigProcess(t)

            '==========================PARSER MODULE FOR MULTIPLE CMP BASES===============================
            If lCmpStrand = "(" Then
                par = True
                ' The gathered ID is pushed even when empty, so two "(" groups in a row add an
                ' empty string.
                strand2Hash.Add(mUID)
                mUID = ""
            End If

            'If - Data grab the baseID
            If par = True Then
                cmpStrand = cmpStrand & sigProcess(t)

                If lCmpStrand = ")" Then
                    par = False
                    strand2Hash.Add(cmpStrand)
                    cmpStrand = ""
                End If
            End If

            ' A, T, G or C starts a base run, even inside parentheses.
            If sigProcess(t) = "A" Or sigProcess(t) = "T" Or sigProcess(t) = "G" Or sigProcess(t) = "C" Then
                colon = True
            End If

            'If - Data grab the baseID
            If colon = True Then
                'If the cmpStrand is a complete = 'AT
                If rCmpStrand <> "::" Or lCmpStrand <> ":" Then
                    ' A character is skipped only when it is ":" and the next one is also ":". A
                    ' single ":" is kept and then ends the run.
                    cmpBases = cmpBases & sigProcess(t)
                End If
                'Output the base count
                If rCmpStrand = "::" Or lCmpStrand = ":" Then
                    colon = False
                    strand2Hash.Add(cmpBases)
                    cmpBases = ""
                End If
            End If
            '=================================END OF COMPLEMENT BASE PARSER MODULE===================================

            If par = True Then
            ElseIf rCmpStrand = "::" Or lCmpStrand = ")" Or lCmpStrand = ":" Or lCmpStrand = "-" Or lCmpStrand = ">" Or rCmpStrand = "->" Then
            ElseIf colon = True Then
            Else
                ' Text gathered here reaches strand2Hash only when a later "(" is met. Whatever
                ' follows the last group is discarded.
                mUID = mUID & sigProcess(t)
            End If
        Next

        ' piece3 is stored as it came from round1Parse.
        strand2.Add(piece3)

        finalDerivative.Add(strand1Hash)
        finalDerivative.Add(strand2Hash)
        finalDerivative.Add(strand2)

        Return finalDerivative
    End Function
End Class
