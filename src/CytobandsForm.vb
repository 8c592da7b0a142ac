Public Class CytobandsForm
    ''' <summary>
    ''' Matches HG19RdioBTN being checked when the form opens.
    ''' </summary>
    Dim m_cytobandFileName As String = "cytobands_hg19.csv"
    Dim m_reader As CytobandReader
    Dim m_cytobands As ArrayList

    Private Sub DisplayBandsBTN_Click(sender As Object, e As EventArgs) Handles DisplayBandsBTN.Click
        'Creates an instance of the cytoband reader and reads the selected file
        m_reader = New CytobandReader
        m_reader.createReader(m_cytobandFileName)
        m_cytobands = m_reader.getCytobandsArray()
        'These values are retrieved from the object instance
        readArray(m_cytobands)
        'This is a function call that iterates the list and extracts the variables using object instance
    End Sub
    'displays the values of each cytoband object
    Public Sub readArray(myList As ArrayList)
        ' This also removes the column header the text box starts with.
        cytobandsTxtBox.Text = "" 'clearing the text box so there are no duplicates
        For i As Integer = 0 To myList.Count - 1 'this loop iterates whole list
            'Extraction of each value from objects PUT INTO TEXT BOX
            cytobandsTxtBox.Text += myList(i).getName().ToString() + " " + myList(i).getStartPos().ToString() + " " + myList(i).getEndPos().ToString() + " " + myList(i).getIdentity().ToString() + " " + myList(i).getColor().ToString() + " " + vbNewLine

        Next
    End Sub

   
    Private Sub HG19RdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles HG19RdioBTN.CheckedChanged
        If HG19RdioBTN.Checked = True Then
            m_cytobandFileName = "cytobands_hg19.csv"

        End If
    End Sub

    Private Sub HG18RdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles HG18RdioBTN.CheckedChanged
        If HG18RdioBTN.Checked = True Then
            m_cytobandFileName = "cytobands_hg18.csv"

        End If
    End Sub

    Private Sub LoadFileRdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles LoadFileRdioBTN.CheckedChanged
        ' Checking this does not change m_cytobandFileName, so the last HG build name stays until
        ' a file is confirmed.
        If LoadFileRdioBTN.Checked = True Then
            selectCytobandsBTN.Enabled = True
        Else : selectCytobandsBTN.Enabled = False
        End If
    End Sub

    Private Sub selectCytobandsBTN_Click(sender As Object, e As EventArgs) Handles selectCytobandsBTN.Click
        ' The dialog result is not checked; on Cancel FileOk never fires and the previous file
        ' name stays in use.
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The full path is kept, so createReader finds the file in the folder the user browsed to.
        m_cytobandFileName = OpenFileDialog1.FileName
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
