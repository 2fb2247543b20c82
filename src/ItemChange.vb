''' <summary>
''' Closes the window when its set button is clicked, doing nothing else.
''' </summary>
Public Class ItemChange

    Private Sub ButtonSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSet.Click
        Me.Close()
    End Sub
End Class
