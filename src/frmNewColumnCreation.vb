Public Class frmNewColumnCreation

    ''' <summary>
    ''' Esc also ends up here, because this button is the form's CancelButton.
    ''' </summary>
    Private Sub CancelsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelsButton.Click
        Me.Close()

    End Sub

End Class
