''' <summary>
''' Main window that opens other forms from its buttons, shows a hint picture while the pointer is
''' over a button, and lets the window be moved by dragging its menu strip. Dragging uses two shared
''' fields: a left press on the menu strip records the pointer position and sets the flag, moves
''' while the flag is set shift the window, and a left release clears it. On load the chromosome
''' drawing form is shown straight away.
''' </summary>
Public Class MainForm
  
    Private Sub DrawChromosomesBTN_Click(sender As Object, e As EventArgs) Handles DrawChromosomesBTN.Click
        ' Setting Visible shows the form without blocking, so the main window stays usable.
        DrawChromosomesForm.Visible = True
    End Sub
    Private Sub runBostonBTN_Click(sender As Object, e As EventArgs) Handles runBostonBTN.Click
        EnterFASTAForm.Visible = True
    End Sub

    Private Sub loadPhotos()


    End Sub

    'hover with nuc label'
    Private Sub DrawChromosomesBTN_MouseHover(sender As Object, e As EventArgs) Handles DrawChromosomesBTN.MouseHover
        ' The picture box stays shown only until MouseLeave hides it again.
        PictureBox1.Visible = True


    End Sub
    Private Sub DrawChromosomesBTN_MouseLeave(sender As Object, e As EventArgs) Handles DrawChromosomesBTN.MouseLeave
        PictureBox1.Visible = False

    End Sub

    'hover run bostonBTN'
    Private Sub runBostonBTN_MouseHover(sender As Object, e As EventArgs) Handles runBostonBTN.MouseHover
        PictureBox2.Visible = True


    End Sub
    Private Sub runBostonBTN_MouseLeave(sender As Object, e As EventArgs) Handles runBostonBTN.MouseLeave
        PictureBox2.Visible = False

    End Sub

    'Dragging by menu strip '
    Dim IsDraggingForm As Boolean
    ''' <summary>
    ''' This is the press point in the coordinates of the control that was pressed, and
    ''' IsDraggingForm gates every move.
    ''' </summary>
    Dim MousePos As Point
    'drag menustrip'
  
    Private Sub MainForm_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            IsDraggingForm = True
            MousePos = e.Location
        End If
    End Sub

    Private Sub MainForm_MouseUp(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            IsDraggingForm = False
        End If
    End Sub

    Private Sub MainForm_MouseMove(sender As Object, e As MouseEventArgs)
        If IsDraggingForm Then
            Dim p As Point
            ' This is the same offset as in the menu strip handler, measured in the form's own
            ' coordinates.
            p = Me.Location + New Size(e.Location.X - MousePos.X, e.Location.Y - MousePos.Y)
            Me.Location = p
        End If
    End Sub
  

    Private Sub MenuStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseDown
        If e.Button = MouseButtons.Left Then
            IsDraggingForm = True
            MousePos = e.Location
        End If
    End Sub

    Private Sub MenuStrip1_MouseUp(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseUp
        If e.Button = MouseButtons.Left Then
            IsDraggingForm = False
        End If
    End Sub

    Private Sub MenuStrip1_MouseMove(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseMove
        If IsDraggingForm Then
            Dim p As Point
            ' For a press at (10,5) and a move to (14,8), the window shifts by (4,3). The strip
            ' moves with the window, so the pointer returns to (10,5) relative to it and MousePos
            ' never needs updating.
            p = Me.Location + New Size(e.Location.X - MousePos.X, e.Location.Y - MousePos.Y)
            Me.Location = p
        End If

    End Sub

 

    Private Sub minimizeBTN_Click(sender As Object, e As EventArgs) Handles minimizeBTN.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub exitBTN_Click(sender As Object, e As EventArgs) Handles exitBTN.Click
        Me.Close()


    End Sub

    Private Sub instructionsBTN_Click(sender As Object, e As EventArgs) Handles instructionsBTN.Click

    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The drawing form appears at startup without a button click.
        DrawChromosomesForm.Visible = True
    End Sub
End Class
