Public Class inForm
    ''' <summary>
    ''' Closing hides the window, so the one instance is shown again by the next click.
    ''' </summary>
    Private Sub inForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
