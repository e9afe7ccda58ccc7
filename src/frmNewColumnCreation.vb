''' <summary>
''' Adds a user-named entry to the Variables drop-down, wired to the main screen's click handler,
''' and then closes.
''' </summary>
Public Class frmNewColumnCreation

    Private Sub CancelsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelsButton.Click
        Me.Close()

    End Sub

    Private Sub CreateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateButton.Click
        ' Trimming means that names made only of spaces count as empty, and padded copies of an
        ' existing name are still caught as duplicates.
        Dim ColumnName As String = ColumnNameTextBox.Text.Trim
        For Each Variable As ToolStripItem In Variables.DropDownItems
            ' Blanking the name on a match sends duplicates to the same "enter a name" message as
            ' an empty entry.
            If Variable.Text = ColumnName Then ColumnName = String.Empty
        Next
        If ColumnName = String.Empty Then
            MessageBox.Show("Enter a new column name")
            Exit Sub
        End If
        ' The new variable goes before "New Column", the last item.
        Variables.DropDownItems.Insert(Variables.DropDownItems.Count - 1, New ToolStripMenuItem(ColumnName, My.Resources.applications4, AddressOf frmMainScreen.ToolStripVariables_Click))
        Me.Close()
    End Sub

End Class
