Public Class BOSToNLoadingForm
    Dim m_loadComplete As Boolean = False

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        m_loadComplete = startLoadbar()

        If m_loadComplete = True Then
            ' Give the user time to reach 100%
            Timer1.Stop()
            ' Stop before closing so no later tick runs drawDerivatives again.
            Timer1.Enabled = False
            showCompletionMessage()
            ' Mono does not close a disabled form, and the designer disables this one.
            Me.Enabled = True
            ' The app keeps running because it exits only when its main form, DrawChromosomesForm,
            ' closes.
            Me.Close()

        End If
    End Sub

    Private Sub BOSToNLoadingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Start the loading.
        Timer1.Enabled = True
        Timer1.Start()
        'Hide the other forms while loading
        DrawChromosomesForm.Visible = False
        EnterFASTAForm.Visible = False
    End Sub

    Private Function startLoadbar() As Boolean
        Dim result As Boolean = False

        ' Increment stops at Maximum, so Value lands exactly on it: 0 to 100 in steps of 2 takes
        ' 50 ticks, and completion is seen one tick later.
        If bostonLoadBar.Value = bostonLoadBar.Maximum Then
            ' Give the user time to reach 100%. Otherwise, making this boolean true will 
            ' prevent reaching 100%.
            result = True
        Else
            ' Increment quickly
            bostonLoadBar.Increment(2)
        End If

        Return result
    End Function

    Private Sub showCompletionMessage()
        ' Any message to tell the user the application loaded successfully can go here.
        DrawChromosomesForm.Visible = True
        DrawChromosomesForm.drawDerivatives()
    End Sub

End Class
