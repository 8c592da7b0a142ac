''' <summary>
''' Reads comma-separated band records from a text file into an ArrayList of Cytoband objects, then
''' reorders that list in place. createReader appends to the list the class holds, so reading two
''' files gathers both. sortCytobandArray and InDepthSort both change that same list, and
''' getCytobandsArray returns the list object itself. Both sorts compare each slot i with every
''' later slot j and swap only bands that share a name, so bands with other names keep their places.
''' </summary>
Public Class CytobandReader
    Private m_CytobandsArray As ArrayList
    Private m_line As String
    Private m_band As Cytoband
    Dim token(0) As String
    Private Shared m_instance As CytobandReader

    Public Sub New()


        Me.m_CytobandsArray = New ArrayList()
        Me.m_line = ""
    End Sub

    ''' <summary>
    ''' Builds one shared reader the first time it is read and returns that same object on every
    ''' later read.
    ''' </summary>
    Private Shared ReadOnly Property Instance() As CytobandReader
        Get
            If m_instance Is Nothing Then
                m_instance = New CytobandReader
            End If
            Return m_instance
        End Get
    End Property

    Public Sub createReader(ByRef filename As String)
        Using reader As New IO.StreamReader(filename)

            ' Every line, including the first, is parsed as a band; a line with fewer than five
            ' fields or non-numeric positions throws, and the reader is closed on the way out.
            Do While reader.Peek <> -1
                m_line = reader.ReadLine
                token = m_line.Split(","c)
                ' Fields are name, start, end, identity and color, so "chr1,0,2300000,p36.33,gneg"
                ' gives a band chr1 from 0 to 2300000 with identity p36.33.
                m_band = New Cytoband(token(0), CInt(token(1)), CInt(token(2)), token(3), token(4))
                m_CytobandsArray.Add(m_band)
            Loop
            reader.Close()
        End Using
    End Sub

    Public Function getCytobandsArray() As ArrayList
        Return m_CytobandsArray
    End Function

    Public Sub sortCytobandArray()
        Dim name1 As String = ""
        Dim StartPos1 As Integer = 0
        Dim id1 As String = ""
        Dim name2 As String = ""
        Dim StartPos2 As Integer = 0
        Dim id2 As String = ""
        Dim temp As Cytoband

        ' After the inner loop, slot i holds the smallest start among same-name bands from i
        ' onward. For starts 500, 100, 300 the first pass gives 100, 500, 300 and the second pass
        ' gives 100, 300, 500.
        For i As Integer = 0 To m_CytobandsArray.Count - 1
            name1 = m_CytobandsArray(i).getName
            StartPos1 = m_CytobandsArray(i).getStartPos
            id1 = m_CytobandsArray(i).getIdentity
            For j As Integer = i To m_CytobandsArray.Count - 1
                name2 = m_CytobandsArray(j).getName
                StartPos2 = m_CytobandsArray(j).getStartPos
                id2 = m_CytobandsArray(j).getIdentity

                If name1 = name2 Then
                    ' Equal starts match neither branch, so those bands keep their order.
                    If StartPos1 < StartPos2 And StartPos1 <> StartPos2 Then
                        Continue For
                    ElseIf StartPos1 > StartPos2 And StartPos1 <> StartPos2 Then

                        Debug.WriteLine("Must swap Chromosomes " + id1.ToString + "with  ID2:" + id2.ToString, "else statement Chromosome Notification")

                        ' Slot i is copied before it is overwritten, so the band at i survives the
                        ' swap.
                        temp = New Cytoband(m_CytobandsArray(i).getName, m_CytobandsArray(i).getStartPos, m_CytobandsArray(i).getEndPos, m_CytobandsArray(i).getIdentity, m_CytobandsArray(i).getColor)
                        m_CytobandsArray(i) = m_CytobandsArray(j)
                        m_CytobandsArray(j) = temp
                        ' Slot i now holds the smaller start, which the rest of j compares with.
                        StartPos1 = StartPos2
                        id1 = id2
                    End If
                End If
            Next
        Next
    End Sub

    Public Sub InDepthSort()
        Dim name1 As String = ""
        Dim StartPos1 As Integer = 0
        Dim id1 As String = ""
        Dim name2 As String = ""
        Dim StartPos2 As Integer = 0
        Dim id2 As String = ""
        Dim temp As Cytoband

        For i As Integer = 0 To m_CytobandsArray.Count - 1
            name1 = m_CytobandsArray(i).getName
            ' The key is start plus end, which is twice the band's midpoint.
            StartPos1 = m_CytobandsArray(i).getStartPos + m_CytobandsArray(i).getEndPos
            id1 = m_CytobandsArray(i).getIdentity
            For j As Integer = i To m_CytobandsArray.Count - 1
                name2 = m_CytobandsArray(j).getName
                StartPos2 = m_CytobandsArray(j).getStartPos + m_CytobandsArray(j).getEndPos
                id2 = m_CytobandsArray(j).getIdentity
                If name1.Equals(name2) Then
                    ' A swap needs both a larger key and a larger number after the first identity
                    ' character, so "p36.33" compares as 36.33. An identity that is empty or has
                    ' no number after its first character throws.
                    If StartPos1 > StartPos2 And Convert.ToDouble(id1.Substring(1)) > Convert.ToDouble(id2.Substring(1)) Then

                        ' Identities must share their first character, so a "p" band never swaps
                        ' with a "q" band.
                        If id1.Substring(0, 1) = id2.Substring(0, 1) Then
                            temp = New Cytoband(m_CytobandsArray(i).getName, m_CytobandsArray(i).getStartPos, m_CytobandsArray(i).getEndPos, m_CytobandsArray(i).getIdentity, m_CytobandsArray(i).getColor)
                            m_CytobandsArray(i) = m_CytobandsArray(j)
                            m_CytobandsArray(j) = temp
                            ' Resets the comparison values to the band now in slot i.
                            StartPos1 = StartPos2
                            id1 = id2
                        End If
                    End If
                Else
                    ' Writes one message for every pair with different names.
                    Debug.WriteLine("Cannot swap these because their different chromosomes", "If Logic")
                End If
            Next
        Next
    End Sub

End Class
