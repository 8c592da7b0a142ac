Imports System.IO
Imports System.Reflection
Imports JalneVan

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the program's windows as it does itself, through its default form instances, and reads
''' what they draw.
''' </summary>
Friend Module Program

    Friend ReadOnly Example As String = "seq[GRCh37] der(11)(19pter->19p13.2(803012{6})::11p11.2(4596506{9})->11qter),der(19)(11pter->11p11.2(45965064)::19p13.2(8030133)->19qter)"
    Friend ReadOnly Philadelphia As String = "seq[GRCh37] der(9)(9pter->9q34.12(133729432)::22q11.23(23632510)->22qter),der(22)(22pter->22q11.23(23632510)::9q34.12(133729432)->9qter)"

    ''' <summary>The drawing window, new and shown, as the program starts it.</summary>
    Friend Function OpenDrawingWindow() As DrawChromosomesForm
        Dim forms = Global.JalneVan.My.MyProject.Forms
        forms.DrawChromosomesForm = Nothing
        forms.EnterFASTAForm = Nothing
        forms.CytobandsForm = Nothing
        forms.BOSToNLoadingForm = Nothing
        forms.DrawChromosomesForm.Show()
        Application.DoEvents()
        Return forms.DrawChromosomesForm
    End Function

    Friend ReadOnly Property Bands19 As ArrayList
        Get
            Dim reader As New CytobandReader
            reader.createReader("cytobands_hg19.csv")
            Return reader.getCytobandsArray()
        End Get
    End Property

    ''' <summary>The five shades of a chromosome's palette, as ARGB values.</summary>
    Friend Function Shades(chr As String) As Integer()
        Dim brushes As Brush() = ChromosomeColorGen.getInstance.generateColorsAry(chr)
        Return brushes.Take(5).Select(Function(b) CType(b, SolidBrush).Color.ToArgb()).ToArray()
    End Function

    ''' <summary>The rows of column x that hold one of the chromosome's shades.</summary>
    Friend Function RowsOf(picture As Image, x As Integer, chr As String) As List(Of Integer)
        Dim bitmap As Bitmap = CType(picture, Bitmap)
        Dim palette As Integer() = Shades(chr)
        Return Enumerable.Range(0, bitmap.Height).Where(Function(y) palette.Contains(bitmap.GetPixel(x, y).ToArgb())).ToList()
    End Function

    ''' <summary>True when column x holds bands in at least two shades of the chromosome.</summary>
    Friend Function HasBands(picture As Image, x As Integer, chr As String, Optional fromY As Integer = 0) As Boolean
        Dim bitmap As Bitmap = CType(picture, Bitmap)
        Return RowsOf(picture, x, chr).Where(Function(y) y >= fromY).Select(Function(y) bitmap.GetPixel(x, y).ToArgb()).Distinct().Count() >= 2
    End Function

    ''' <summary>True when column x holds bands of the first chromosome above bands of the second.</summary>
    Friend Function Joins(picture As Image, x As Integer, top As String, bottom As String, Optional fromY As Integer = 0) As Boolean
        Dim upper = RowsOf(picture, x, top).Where(Function(y) y >= fromY).ToList()
        Dim lower = RowsOf(picture, x, bottom).Where(Function(y) y >= fromY).ToList()
        Return HasBands(picture, x, top, fromY) AndAlso HasBands(picture, x, bottom, fromY) AndAlso upper.Max() < lower.Min()
    End Function

    ''' <summary>Lets the window's timers run until the condition holds.</summary>
    Friend Sub PumpUntil(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim watch = Diagnostics.Stopwatch.StartNew()
        Do Until condition() OrElse watch.Elapsed.TotalSeconds > seconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Friend Function TempFile(text As String, Optional extension As String = ".txt") As String
        Dim name As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
        File.WriteAllText(name, text)
        Return name
    End Function
End Module

''' <summary>
''' Answers the dialogs that a test's click opens, as a user would: each message box is closed and
''' its text kept; a file dialog gets FileName typed into its name box and its button pressed.
''' Under Mono these are forms of the test's own thread, so a timer of that thread sees them.
''' </summary>
Friend Class DialogAnswerer
    Implements IDisposable

    Friend ReadOnly Messages As New List(Of String)
    Friend FileName As String
    Private ReadOnly m_answered As New HashSet(Of Form)
    Private WithEvents m_timer As New Timer With {.Interval = 50}

    Friend Sub New(Optional fileName As String = Nothing)
        Me.FileName = fileName
        m_timer.Start()
    End Sub

    Private Shared Function Field(target As Object, type As Type, name As String) As Object
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Private Sub m_timer_Tick(sender As Object, e As EventArgs) Handles m_timer.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not dialog.Visible OrElse m_answered.Contains(dialog) Then Continue For
            If dialog.GetType().Name = "MessageBoxForm" Then
                m_answered.Add(dialog)
                Messages.Add(CStr(Field(dialog, dialog.GetType(), "msgbox_text")))
                dialog.Close()
            ElseIf dialog.GetType().Name = "DialogForm" Then
                m_answered.Add(dialog)
                Dim owner As Object = Field(dialog, dialog.GetType(), "owner")
                CType(Field(owner, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = FileName
                ' Pressed after this tick, since a tick's timer does not tick again until it returns.
                dialog.BeginInvoke(New Action(AddressOf CType(Field(owner, GetType(FileDialog), "openSaveButton"), Button).PerformClick))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Dispose()
    End Sub
End Class
