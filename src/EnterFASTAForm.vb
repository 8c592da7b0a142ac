Imports System.IO
Public Class EnterFASTAForm
    Dim m_fastaSeq As String
    Dim m_myFileStream As FileStream
    Dim m_myStreamWriter As StreamWriter
    Dim m_StreamEncoding As System.Text.Encoding
    Private Sub FASTA_BTN_Click(sender As Object, e As EventArgs) Handles FASTA_BTN.Click

        Dim appPath As String = Application.StartupPath.ToString


        Dim my_fileDirectory As String = Application.StartupPath.ToString & "\VISUALBASIC_FASTA01.txt"


        'open stream to df file for writing.
        m_StreamEncoding = System.Text.Encoding.Default

        ' Create overwrites the sequence from any earlier submit.
        m_myFileStream = New FileStream(my_fileDirectory, FileMode.Create, FileAccess.Write)
        m_myStreamWriter = New StreamWriter(m_myFileStream, m_StreamEncoding)

        m_fastaSeq = DrawChromosomesForm.FASTATextBox1.Text

        'BOSToN requires a FASTA sequence.

        If FASTAtxtBox.Text = "" Then
            ' The file was already truncated, so an empty submit leaves it empty. Whitespace-only
            ' text passes this check.
            MessageBox.Show("Must enter a FASTA Sequence")
            m_myStreamWriter.Close()
            m_myFileStream.Close()
            Exit Sub
        Else
            m_fastaSeq = FASTAtxtBox.Text
        End If

        'write sequence to file within BOSToN for use
        m_myStreamWriter.WriteLine(m_fastaSeq)
        'BOSToN will do what it does
        m_myStreamWriter.Close()
        ' Closed before the tool starts so the sequence is flushed to disk before it reads the
        ' file.
        m_myFileStream.Close()

        'Run BOSToN Here
        Dim progName As String = appPath & "\BOSToN.exe"
        ' This does not wait for the tool, so the windows switch at once.
        Process.Start(progName)

        'alert user to BOSToN glory
        BOSToNLoadingForm.Visible = True
        DrawChromosomesForm.Visible = False
        Me.Visible = False

        DrawChromosomesForm.FASTATextBox1.Text = m_fastaSeq

    End Sub
End Class
