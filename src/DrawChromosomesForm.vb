' Windows Forms window that draws chromosome or derivative-chromosome pictures into a picture box,
' saves them as BMP and starts an external BOSToN.exe for FASTA input. Both draw paths read the
' position, scale and difference text boxes, build a fresh builder over the form's Graphics from
' Load, load cytobands from the currently selected file name, and pass an ArrayList whose item 0
' names the drawing mode. Radio-button and file-dialog handlers only record choices in fields
' (mode, cytoband file, NGNC/FASTA file names), which the next draw reads. The last drawn bitmap
' stays in m_bitmap for saving and zoom reset.
Imports System.IO

Public Class DrawChromosomesForm

    ''' <summary>
    ''' Shared by both draw paths: derivative modes start with "Derivative", plain chromosome modes
    ''' with "DC"; each draw refreshes it from its own radio group first.
    ''' </summary>
    Private m_drawingType As String
    Private m_xpos As Integer
    Private m_ypos As Integer
    Private m_scale As Integer
    Private m_fixedDifference As Integer

    ''' <summary>
    ''' Created once in Load from the form itself and handed to every builder constructed
    ''' afterwards.
    ''' </summary>
    Private m_g As Graphics

    Private m_bitmap As Bitmap

    Private m_saveFileDialog As New SaveFileDialog()

    Private m_derivativeBuilder As CytoBuilderInterface
    Private m_chromosomeBuilder As CytoBuilderInterface

    Private m_cytobands As ArrayList
    ''' <summary>
    ''' Instruction list for DrawChromosomes: three items on the derivative path (mode, input kind,
    ''' NGNC text or file path), one item (mode) on the plain chromosome path.
    ''' </summary>
    Private m_type As ArrayList

    ''' <summary>
    ''' Starts as the hg19 table; the HG19/HG18 radios swap the name and the cytoband dialog
    ''' replaces it with a full path.
    ''' </summary>
    Private m_cytobandFileName As String = "cytobands_hg19.csv"

    Private m_NGNCString As String
    Private m_NGNCFileName As String

    Private m_FASTAFileName As String
    Private m_FASTAString As String

    'memeters and variables for derivatives are above
    Private m_defaultBMPWidth As Integer
    Private m_defaultBMPHeight As Integer

    Sub drawDerivatives()
        DD_RadioButtonHandler()

        ' Convert.ToInt32 throws FormatException on empty or non-numeric text, so the draw stops
        ' before any builder is made.
        m_xpos = Convert.ToInt32(XTextBox.Text)
        m_ypos = Convert.ToInt32(YTextBox.Text)
        m_fixedDifference = Convert.ToInt32(fixedDifferenceTextBox.Text)
        m_scale = Convert.ToInt32(scaleTxtBox.Text)

        ' ArrayList.Item can only overwrite existing slots, so three placeholders are added before
        ' items 0 to 2 are assigned below.
        m_type = New ArrayList
        m_type.Add("Null")
        m_type.Add("Null")
        m_type.Add("Null")


        m_derivativeBuilder = New DerivativeBuilder(m_g, m_xpos, m_ypos, m_fixedDifference, m_scale)
        m_cytobands = m_derivativeBuilder.getCytobands(m_cytobandFileName)

        ' With NGNC chosen, typed text wins; empty text falls back to the picked file, or the
        ' default TEMP/PYTHON_NGNC.txt under the startup folder if none was picked.
        If NGNC_RdioBTN.Checked = True Then
            m_NGNCString = NGNC_TxtBox.Text


            If m_NGNCString = "" Then
                MessageBox.Show("No NGNC has been entered by the user, Please enter in a NGNC", "No NGNC File Entered ")


                ' In VB a String compared with = Nothing is also true for "", so this catches both
                ' an unset and an empty name.
                If m_NGNCFileName = Nothing Then
                    MessageBox.Show("No NGNC File has been selected as well. Drawing from PYTHON_NGNC.txt. Click on the 'Select NGNC Text File' button if you wish to use another file", "No NGNC File Entered ")

                    m_NGNCFileName = Application.StartupPath.ToString + "/TEMP/PYTHON_NGNC.txt"
                End If

                ' Shown whether or not a file was picked, so the title names the default file even
                ' when another one is used.
                MessageBox.Show("Drawing from PYTHON_NGNC.txt.", "NGNC File Entered ")

                m_type.Item(1) = "FILEIO_NGNC"
                m_type.Item(2) = m_NGNCFileName
            Else
                m_type.Item(1) = "USERINPUT"
                m_type.Item(2) = m_NGNCString
            End If


        ElseIf FASTA_RdioBTN.Checked = True Then

            ' FASTA text and file are only checked to show messages; the derivative data path is
            ' always reset to the default PYTHON_NGNC.txt, replacing any NGNC file picked earlier.
            m_FASTAString = FASTATextBox1.Text
            m_NGNCFileName = Application.StartupPath.ToString + "/TEMP/PYTHON_NGNC.txt"

            If m_FASTAString = "" Then
                MessageBox.Show("No FASTA was entered, attempting FASTA File IO", "User Entry Error")
                If m_FASTAFileName = "" Then
                    MessageBox.Show("No FASTA File was specified either. Please Click on the 'Select FASTA Text File' Button. ", "User Entry Error")
                    MessageBox.Show("Drawing Derivative Chromosomes from PYTHON_NGNC.txt by DEFAULT ", "Default Derivatives File Executed")
                End If

            End If

            ' If neither source radio is checked, items 1 and 2 keep their "Null" placeholders.
            m_type.Item(1) = "FILEIO_NGNC"
            m_type.Item(2) = m_NGNCFileName

        End If

        ' The three branches differ only in the mode put in item 0; if the mode matches none,
        ' m_bitmap keeps whatever the previous draw left.
        If m_drawingType = "DerivativeAlone" Then
            m_type.Item(0) = m_drawingType
            m_bitmap = m_derivativeBuilder.DrawChromosomes(m_cytobands, m_type)

        ElseIf m_drawingType = "DerivativeHomologous" Then
            m_type.Item(0) = m_drawingType
            m_bitmap = m_derivativeBuilder.DrawChromosomes(m_cytobands, m_type)
        ElseIf m_drawingType = "DerivativeKaryogram" Then
            m_type.Item(0) = m_drawingType

            m_bitmap = m_derivativeBuilder.DrawChromosomes(m_cytobands, m_type)
        End If


        ' Sizing the box to the bitmap shows it at 1:1, the same state resetBTN restores after
        ' zooming.
        PictureBox1.Height = m_bitmap.Height
        PictureBox1.Width = m_bitmap.Width
        PictureBox1.Image = m_bitmap
    End Sub
    Private Sub drawDerivativeBTN_Click(sender As Object, e As EventArgs) Handles drawDerivativeBTN.Click

        drawDerivatives()

    End Sub


    ''' <summary>
    ''' Also called directly by drawDerivatives; when none of the three is checked, m_drawingType
    ''' keeps its last value, which may be a chromosome mode.
    ''' </summary>
    Private Sub DD_RadioButtonHandler() Handles DD_AloneRdioBTN.CheckedChanged, DD_HomoRdioBTN.CheckedChanged, DD_KaryoRdioBTN.CheckedChanged
        If DD_AloneRdioBTN.Checked Then
            m_drawingType = "DerivativeAlone"

        ElseIf DD_HomoRdioBTN.Checked Then
            m_drawingType = "DerivativeHomologous"

        ElseIf DD_KaryoRdioBTN.Checked Then
            m_drawingType = "DerivativeKaryogram"

        End If
    End Sub

    ''' <summary>
    ''' Writes the entered FASTA to VISUALBASIC_FASTA01.txt in the startup folder, then starts
    ''' BOSToN.exe from the same folder without waiting for it to finish.
    ''' </summary>
    Private Sub runBostonBTN_Click(sender As Object, e As EventArgs) Handles runBostonBTN.Click
        PictureBox1.Image = Nothing
        m_FASTAString = FASTATextBox1.Text

        ' = Nothing on a String is true for an empty text box too.
        If m_FASTAString = Nothing Then
            MessageBox.Show("FASTA was not entered. Please Enter FASTA input or click on 'Select FASTA Text File' Button.", "FASTA Input/File Error - No Entry Detected")
        Else
            OutputFASTAFile(m_FASTAString)

            Dim shellname As String = Application.StartupPath.ToString
            Dim BOSToN As String = shellname + "\BOSToN.exe"
            Process.Start(BOSToN)

        End If
        ' The loading form opens even when no FASTA was entered and nothing was started.
        BOSToNLoadingForm.Visible = True
    End Sub

    ''' <summary>
    ''' Running BOSToN and entering or loading FASTA are only possible while the FASTA source is
    ''' selected.
    ''' </summary>
    Private Sub FASTA_RdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles FASTA_RdioBTN.CheckedChanged
        If FASTA_RdioBTN.Checked = True Then
            runBostonBTN.Enabled = True
            FASTATextBox1.Enabled = True
            FASTA_IOBTN.Enabled = True
        Else
            runBostonBTN.Enabled = False
            FASTATextBox1.Enabled = False
            FASTA_IOBTN.Enabled = False
        End If
    End Sub

    Private Sub NGNC_RdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles NGNC_RdioBTN.CheckedChanged
        If NGNC_RdioBTN.Checked = True Then
            NGNC_TxtBox.Enabled = True
            NGNC_IOBTN.Enabled = True
        Else
            NGNC_TxtBox.Enabled = False
            NGNC_IOBTN.Enabled = False
        End If
    End Sub

    Private Sub FASTATextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles FASTATextBox1.MouseClick
        ' Clicking the small box opens the separate FASTA entry form instead of typing here.
        EnterFASTAForm.Visible = True

    End Sub

    Private Sub FASTA_IOBTN_Click(sender As Object, e As EventArgs) Handles FASTA_IOBTN.Click
        ' Preselects the last chosen FASTA file in the dialog.
        OpenFileDialogFASTA.FileName = m_FASTAFileName
        OpenFileDialogFASTA.ShowDialog()

    End Sub

    ''' <summary>
    ''' FileOk fires only when the user confirms a file; its text is copied into this form's box and
    ''' the entry form's box.
    ''' </summary>
    Private Sub OpenFileDialogFASTA_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogFASTA.FileOk
        m_FASTAFileName = OpenFileDialogFASTA.FileName
        m_FASTAString = "" 'lets set this to an empty string and then load it from the text file
        Dim FASTAsr As New System.IO.StreamReader(m_FASTAFileName)

        ' Peek returns -1 when there is nothing to read, which for a fresh reader means the file
        ' is empty.
        If FASTAsr.Peek = -1 Then
            MessageBox.Show("FASTA Text File is empty. Please select another file", "FASTA File must contain text")
        Else
            m_FASTAString = FASTAsr.ReadToEnd()
            FASTATextBox1.Text = m_FASTAString
            EnterFASTAForm.FASTAtxtBox.Text = FASTATextBox1.Text


        End If
        ' Closed on both branches so the file is not left locked.
        FASTAsr.Close()


    End Sub

    Private Sub OutputFASTAFile(FASTA_String As String)


        ' FileMode.Create overwrites any earlier file, so BOSToN only sees the latest input.
        Dim fileLoc = Application.StartupPath.ToString + "\VISUALBASIC_FASTA01.txt"
        Dim strm As FileStream
        ' The platform's default encoding, not a fixed one.
        Dim enc = System.Text.Encoding.Default
        strm = New FileStream(fileLoc, FileMode.Create, FileAccess.Write)

        Dim strw As New StreamWriter(strm, enc)

        strw.WriteLine(FASTA_String)

        ' Closing the writer flushes the text before the stream is closed.
        strw.Close()
        strm.Close()

    End Sub

    Private Sub NGNC_IOBTN_Click(sender As Object, e As EventArgs) Handles NGNC_IOBTN.Click
        ' Only records the chosen path in FileOk; drawDerivatives reads it when the NGNC text box
        ' is empty.
        OpenFileDialogDerivatives.ShowDialog()
    End Sub

    Private Sub OpenFileDialogDerivatives_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogDerivatives.FileOk
        m_NGNCFileName = OpenFileDialogDerivatives.FileName

    End Sub

    Private Sub drawChromosomes()
        DC_RadioButtonHandler()

        ' Plain chromosomes need only the mode, so the list holds a single slot.
        m_type = New ArrayList
        m_type.Add("Null")

        m_xpos = Convert.ToInt32(XTextBox.Text)
        m_ypos = Convert.ToInt32(YTextBox.Text)
        m_fixedDifference = Convert.ToInt32(fixedDifferenceTextBox.Text)
        m_scale = Convert.ToInt32(scaleTxtBox.Text)


        ' A new builder is made on every draw so it picks up the current text-box values.
        m_chromosomeBuilder = New ChromosomeBuilder(m_g, m_xpos, m_ypos, m_fixedDifference, m_scale)

        m_cytobands = m_chromosomeBuilder.getCytobands(m_cytobandFileName)

        'craft an Arraylist. It will communicate what it needs to draw. It will contain its size, etc. 

        If m_drawingType = "DCALONE" Then
            m_type.Item(0) = m_drawingType
            m_bitmap = m_chromosomeBuilder.DrawChromosomes(m_cytobands, m_type)

        ElseIf m_drawingType = "DCHOMOLOGOUS" Then
            m_type.Item(0) = m_drawingType
            m_bitmap = m_chromosomeBuilder.DrawChromosomes(m_cytobands, m_type)

        ElseIf m_drawingType = "DCKARYOGRAM" Then
            m_type.Item(0) = m_drawingType

            m_bitmap = m_chromosomeBuilder.DrawChromosomes(m_cytobands, m_type)
        End If

        PictureBox1.Height = m_bitmap.Height
        PictureBox1.Width = m_bitmap.Width
        PictureBox1.Image = m_bitmap
    End Sub


    Private Sub drawChromosomeBTN_Click(sender As Object, e As EventArgs) Handles drawChromosomeBTN.Click
        drawChromosomes()
    End Sub

    Private Sub DC_RadioButtonHandler() Handles DC_AloneRdioBTN.CheckedChanged, DC_HomoRdioBTN.CheckedChanged, DC_KaryoRdioBTN.CheckedChanged
        If DC_AloneRdioBTN.Checked Then
            m_drawingType = "DCALONE"
        ElseIf DC_HomoRdioBTN.Checked Then
            m_drawingType = "DCHOMOLOGOUS"
        ElseIf DC_KaryoRdioBTN.Checked Then
            m_drawingType = "DCKARYOGRAM"
        End If
    End Sub


    Private Sub clrBTN_Click(sender As Object, e As EventArgs) Handles clrBTN.Click
        PictureBox1.Image = Nothing
    End Sub

    Private Sub saveImgBTN_Click(sender As Object, e As EventArgs) Handles saveImgBTN.Click
        ' Before any drawing there is no image to save.
        If m_bitmap Is Nothing Then Exit Sub
        ' Clearing the name first means a cancelled dialog leaves it empty, so the check below
        ' exits without writing.
        m_saveFileDialog.FileName = Nothing
        m_saveFileDialog.Filter = "Bitmap file's |*.bmp"

        m_saveFileDialog.ShowDialog()
        If m_saveFileDialog.FileName = "" Then
            Exit Sub
        End If

        ' Always written in BMP format, whatever extension the user typed.
        m_bitmap.Save(m_saveFileDialog.FileName, Imaging.ImageFormat.Bmp)
    End Sub

    Private Sub viewCytobandBTN_Click(sender As Object, e As EventArgs) Handles viewCytobandBTN.Click
        CytobandsForm.Visible = True
    End Sub

    Private Sub LoadFileRdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles LoadFileRdioBTN.CheckedChanged
        If LoadFileRdioBTN.Checked = True Then
            selectCytoBandFileBTN.Enabled = True

        Else
            selectCytoBandFileBTN.Enabled = False

        End If

    End Sub

    Private Sub selectCytoBandFileBTN_Click(sender As Object, e As EventArgs) Handles selectCytoBandFileBTN.Click
        OpenFileDialogCytobands.ShowDialog()
    End Sub

    Private Sub DrawChromosomesForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Graphics from CreateGraphics is tied to this form's surface.
        m_g = CreateGraphics()
    End Sub

    Private Sub HG19RdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles HG19RdioBTN.CheckedChanged
        ' Acting only on Checked ignores the event fired when this radio is cleared, so it does
        ' not undo the other radio's choice.
        If HG19RdioBTN.Checked = True Then
            m_cytobandFileName = "cytobands_hg19.csv"

        End If
    End Sub

    Private Sub HG18RdioBTN_CheckedChanged(sender As Object, e As EventArgs) Handles HG18RdioBTN.CheckedChanged
        If HG18RdioBTN.Checked = True Then
            m_cytobandFileName = "cytobands_hg18.csv"

        End If
    End Sub

    Private Sub OpenFileDialogCytobands_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogCytobands.FileOk
        ' The full path is kept, so getCytobands reads the file from the folder picked in the
        ' dialog.
        m_cytobandFileName = OpenFileDialogCytobands.FileName


    End Sub

    Private Sub zoom_inBTN_Click(sender As Object, e As EventArgs) Handles zoom_inBTN.Click
        ' Zoom scales the image to fit the box while keeping its aspect ratio, so each click grows
        ' the picture by about 50 pixels per side.
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom

        PictureBox1.Width += 50
        PictureBox1.Height += 50


    End Sub

    Private Sub zoom_OutBTN_Click(sender As Object, e As EventArgs) Handles zoom_OutBTN.Click
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom

        ' Shrinks the box by 50 pixels each way per click; the image follows through Zoom mode.
        PictureBox1.Width -= 50
        PictureBox1.Height -= 50
    End Sub

    Private Sub resetBTN_Click(sender As Object, e As EventArgs) Handles resetBTN.Click
        ' Undoes the zoom: the box takes the drawing's own size again and shows it at 1:1. Before
        ' any drawing there is nothing to reset.
        If m_bitmap Is Nothing Then Exit Sub
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Height = m_bitmap.Height
        PictureBox1.Width = m_bitmap.Width
    End Sub

End Class
