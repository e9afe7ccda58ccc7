''' <summary>
''' Appends a run of evenly spaced mobile numbers to the list view held in myContactsListView, after
''' checking that the three inputs are filled in. The starting number is split into a head and a
''' five-digit tail; the tail is stepped and any carry moves into the head. The form closes once
''' every row is added.
''' </summary>
Public Class AutoBroadcastingForm

    ''' <summary>
    ''' Must point to a ListView before Save runs, or the first Items.Add throws and only the error
    ''' message appears.
    ''' </summary>
    Public myContactsListView As ListView

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Try
            If StartingMobileNoTextBox.Text = String.Empty Then
                MessageBox.Show("Starting Mobile No is required.")
                Return
            End If
            If IncrementNoTextBox.Text = String.Empty Then
                MessageBox.Show("Increment No is required.")
                Return
            End If
            If TotalNosTextBox.Text = String.Empty Then
                MessageBox.Show("Total Nos required.")
                Return
            End If
            ' Under six digits, no head would remain after the five-digit tail is taken.
            If StartingMobileNoTextBox.TextLength < 6 Then
                MessageBox.Show("Invalid Mobile No")
                Return
            End If
            ' A non-numeric or too-large head fails this conversion and goes to the catch.
            Dim startingMobileNoHead As Integer = StartingMobileNoTextBox.Text.Remove(StartingMobileNoTextBox.TextLength - 5, 5)
            ' The head keeps its own width, so a leading zero stays: 0987612345 gives 09876.
            Dim headFormat As New String("0"c, StartingMobileNoTextBox.TextLength - 5)
            Dim startingMobileNoTail As Integer = CType(Microsoft.VisualBasic.Right(StartingMobileNoTextBox.Text, 5), Integer)
            Dim incrementNo As Integer = Convert.ToInt32(IncrementNoTextBox.Text)
            Dim totalNos As Integer = Convert.ToInt32(TotalNosTextBox.Text)
            ' With a total of zero or less, no rows are added and the form just closes.
            For ctr As Integer = 1 To totalNos
                ' Each row holds "-", then the number tagged "Phone No", then an empty column.
                Dim newListViewItem As ListViewItem = myContactsListView.Items.Add("-")
                Dim newSubItem As ListViewItem.ListViewSubItem = newListViewItem.SubItems.Add(startingMobileNoHead.ToString(headFormat) & startingMobileNoTail.ToString("00000"))
                newSubItem.Tag = "Phone No"
                newListViewItem.SubItems.Add("")
                startingMobileNoTail += incrementNo
                ' A tail past 99999 carries into the head: 9876599990 with step 10 gives 9876600000.
                startingMobileNoHead += startingMobileNoTail \ 100000
                startingMobileNoTail = startingMobileNoTail Mod 100000
            Next
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
End Class
