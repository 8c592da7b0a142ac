''' <summary>
''' Stand-in for BOSToN (BLAST OUTPUT SEQUENCE TOOL of NOMENCLATURE), the outside program that
''' JalneVan starts from its own folder. The real tool BLASTs a FASTA sequence against the human
''' genome; this one looks each record up in genome.csv, a few made-up segments of real hg19 bands
''' (chromosome, band, position of the first base, bases), and writes the derivative chromosomes of
''' the junction it finds to TEMP/PYTHON_NGNC.txt as NGNC, one line a record.
''' It works in its working folder, the program's folder.
''' </summary>
Module BOSToN

    Private Const SeedLength As Integer = 20

    Sub Main()
        Dim genome As New List(Of String())
        Using reader As New StreamReader(GetType(BOSToN).Assembly.GetManifestResourceStream("genome.csv"))
            Do While reader.Peek <> -1
                Dim line As String = reader.ReadLine()
                If Not line.StartsWith("#") Then genome.Add(line.Split(","c))
            Loop
        End Using

        Dim lines As New List(Of String)
        For Each record As KeyValuePair(Of String, String) In readFASTA("VISUALBASIC_FASTA01.txt")
            Dim ngnc As String = findJunction(record.Value, genome)
            If ngnc Is Nothing Then
                Console.WriteLine("No junction of two segments found for " & record.Key)
            Else
                lines.Add(ngnc)
            End If
        Next

        Directory.CreateDirectory("TEMP")
        File.WriteAllLines(Path.Combine("TEMP", "PYTHON_NGNC.txt"), lines)
    End Sub

    ' Each record is a '>' header and the sequence lines below it; a bare sequence is one record.
    Private Function readFASTA(filename As String) As List(Of KeyValuePair(Of String, String))
        Dim records As New List(Of KeyValuePair(Of String, String))
        Dim name As String = "sequence 1"
        Dim bases As New Text.StringBuilder
        For Each line As String In File.ReadAllLines(filename)
            line = line.Trim()
            If line.StartsWith(">") Then
                If bases.Length > 0 Then records.Add(New KeyValuePair(Of String, String)(name, bases.ToString()))
                name = line.Substring(1).Trim()
                bases.Clear()
            Else
                bases.Append(line.ToUpperInvariant())
            End If
        Next
        If bases.Length > 0 Then records.Add(New KeyValuePair(Of String, String)(name, bases.ToString()))
        Return records
    End Function

    ' The segment holding the first bases is chromosome A; the match runs on to the junction, and
    ' the segment holding the rest is chromosome B. Nothing when no two segments match.
    Private Function findJunction(sequence As String, genome As List(Of String())) As String
        If sequence.Length <= SeedLength Then Return Nothing
        Dim a As String() = Nothing
        Dim offsetA As Integer = -1
        For Each segment As String() In genome
            offsetA = segment(3).IndexOf(sequence.Substring(0, SeedLength))
            If offsetA >= 0 Then
                a = segment
                Exit For
            End If
        Next
        If a Is Nothing Then Return Nothing

        Dim matched As Integer = SeedLength
        Do While matched < sequence.Length AndAlso offsetA + matched < a(3).Length AndAlso sequence(matched) = a(3)(offsetA + matched)
            matched += 1
        Loop
        If matched = sequence.Length Then Return Nothing

        Dim rest As String = sequence.Substring(matched)
        For Each b As String() In genome
            Dim offsetB As Integer = b(3).IndexOf(rest)
            If b IsNot a AndAlso offsetB >= 0 Then
                Dim bandA As String = a(0) & a(1) & "(" & (CLng(a(2)) + offsetA + matched - 1) & ")"
                Dim bandB As String = b(0) & b(1) & "(" & (CLng(b(2)) + offsetB) & ")"
                ' A derivative keeps the centromere of the chromosome whose band is on q, else the other's.
                Dim first As String = If(a(1).StartsWith("q"), a(0), b(0))
                Dim second As String = If(b(1).StartsWith("q"), b(0), a(0))
                Return "seq[GRCh37] der(" & first & ")(" & a(0) & "pter->" & bandA & "::" & bandB & "->" & b(0) & "qter)," &
                       "der(" & second & ")(" & b(0) & "pter->" & bandB & "::" & bandA & "->" & a(0) & "qter)"
            End If
        Next
        Return Nothing
    End Function

End Module
