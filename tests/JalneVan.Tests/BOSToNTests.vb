Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the drawing window's BOSToN buttons end to end: each test seeds TEMP/PYTHON_NGNC.txt with
''' one NGNC, so derivatives other than the seeded ones can only come from what BOSToN wrote.
''' </summary>
Public Class BOSToNTests

    ''' <summary>
    ''' The TEMP file that BOSToN writes, rooted at the program's folder and not at the current
    ''' folder.
    ''' </summary>
    Private ReadOnly NgncFile As String = Path.Combine(Application.StartupPath, "TEMP", "PYTHON_NGNC.txt")
    ''' <summary>
    ''' BOSToN's FASTA reader joins the two 30-base lines under the header into one 60-base
    ''' sequence.
    ''' </summary>
    Private Const Junction1119 As String = ">t(11;19)" & vbLf & "CTTAAGGGTTAAGTAAGTGTGATGCATACG" & vbLf & "GAAACAGAACTCGGGTAATTTTGACAGGTC"
    ''' <summary>
    ''' With no '&gt;' header, all 63 bases are read as one record named "sequence 1".
    ''' </summary>
    Private Const Junction922 As String = "GCGCCCTCCTGAAGTGCGTGGACACTCGCTATGGTCAGTTCCATCACCCTAAGTAACCGAATA"

    ''' <summary>Runs the test with TEMP/PYTHON_NGNC.txt holding the given NGNC, and puts the shipped one back.</summary>
    Private Sub WithNgncFile(ngnc As String, test As Action)
        Dim shipped As String = File.ReadAllText(NgncFile)
        File.WriteAllText(NgncFile, ngnc)
        Try
            test()
        Finally
            ' Runs even when an assertion throws, so later tests that draw from the default file
            ' find its shipped text again.
            File.WriteAllText(NgncFile, shipped)
        End Try
    End Sub

    ''' <summary>Lets the loading window run its bar to the end, when it draws and must close.</summary>
    Private Sub WaitForLoading()
        Dim loading = Global.JalneVan.My.MyProject.Forms.BOSToNLoadingForm
        ' PumpUntil gives up silently after 30 seconds, so the assertion below turns a window that
        ' never closed into a failure.
        PumpUntil(Function() loading.IsDisposed)
        Assert.True(loading.IsDisposed)
    End Sub

    ''' <summary>Clicks in the drawing window's FASTA box, which opens the Enter FASTA window.</summary>
    Private Function OpenEnterFastaWindow(window As JalneVan.DrawChromosomesForm) As JalneVan.EnterFASTAForm
        ' OnMouseClick is protected, so it is called through reflection with a left click at (5,
        ' 5), raising MouseClick as a real click would.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window.FASTATextBox1, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Return Global.JalneVan.My.MyProject.Forms.EnterFASTAForm
    End Function

    <Fact>
    Public Sub RunBostonDrawsTheDerivativesTheStandInFinds()
        ' Philadelphia joins chr9 and chr22, so chr19 and chr11 in the picture can only come from
        ' BOSToN's output for Junction1119.
        WithNgncFile(Philadelphia,
            Sub()
                Dim window = OpenDrawingWindow()
                window.FASTATextBox1.Text = Junction1119
                window.runBostonBTN.PerformClick()
                WaitForLoading()
                Assert.True(Joins(window.PictureBox1.Image, 110, "chr19", "chr11"))
                Assert.True(Joins(window.PictureBox1.Image, 210, "chr11", "chr19"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SubmitInTheEnterFastaWindowDrawsTheDerivativesTheStandInFinds()
        ' Example joins chr11 and chr19, so chr9 and chr22 below come from BOSToN's output for
        ' Junction922.
        WithNgncFile(Example,
            Sub()
                Dim window = OpenDrawingWindow()
                Dim enterFASTA = OpenEnterFastaWindow(window)
                Assert.True(enterFASTA.Visible)
                enterFASTA.FASTAtxtBox.Text = Junction922
                enterFASTA.FASTA_BTN.PerformClick()
                WaitForLoading()
                Assert.True(Joins(window.PictureBox1.Image, 110, "chr9", "chr22"))
                Assert.True(Joins(window.PictureBox1.Image, 210, "chr22", "chr9"))
            End Sub)
    End Sub

    <Fact>
    Public Sub EmptyFastaIsAnsweredByItsMessageAndWritesNoNgnc()
        WithNgncFile(Example,
            Sub()
                Dim window = OpenDrawingWindow()
                Using answerer As New DialogAnswerer
                    OpenEnterFastaWindow(window).FASTA_BTN.PerformClick()
                    Assert.Equal({"Must enter a FASTA Sequence"}, answerer.Messages)
                    window.runBostonBTN.PerformClick()
                    ' Index 1, because the answerer still holds the first click's message at index
                    ' 0.
                    Assert.StartsWith("FASTA was not entered.", answerer.Messages(1))
                    WaitForLoading()
                End Using
                ' The file still holds exactly its seeded text, so nothing was written.
                Assert.Equal(Example, File.ReadAllText(NgncFile))
            End Sub)
    End Sub

End Class
