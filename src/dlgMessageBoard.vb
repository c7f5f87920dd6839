Public Class dlgMessageBoard

    ''' <summary>
    ''' Counts gint_waitingTime down once a second while formDiagnostics waits between repeated
    ''' scans, and closes the board at 0.
    ''' </summary>
    Private Sub tmrCounter_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCounter.Tick
        gint_waitingTime -= 1
        txtTime.Text = gint_waitingTime.ToString + " Sec"
        If gint_waitingTime <= 0 Then
            tmrCounter.Enabled = False
            txtTime.Visible = False
            Me.Close()
        End If
    End Sub
End Class
