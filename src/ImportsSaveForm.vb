''' <summary>
''' Merges a list view of imported contacts into Contacts.xml under one chosen group. The caller
''' must set myContactsListView before the form loads, because Load fills both column pickers from
''' its headers. The user picks which column holds names and which holds phone numbers. Save then
''' loads the existing file with its schema, or builds a three-column table if there is none. It
''' updates or adds one row per list item, writes the file back with its schema and closes the form.
''' </summary>
Public Class ImportsSaveForm
    Public myContactsListView As ListView

    Private Sub ImportsSaveForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NameComboBox.Items.Clear()
        PhoneNoComboBox.Items.Clear()

        For Each columnHeader As ColumnHeader In myContactsListView.Columns
            NameComboBox.Items.Add(columnHeader.Text)
            PhoneNoComboBox.Items.Add(columnHeader.Text)
        Next
    End Sub

    Private Sub NewGroupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGroupButton.Click
        Dim newEditGroupsForm As New GroupsForm
        newEditGroupsForm.ShowDialog()
        If newEditGroupsForm.LatestGroup <> String.Empty Then
            GroupComboBox.Items.Add(newEditGroupsForm.LatestGroup)
            GroupComboBox.Text = newEditGroupsForm.LatestGroup
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim newDataSet As New DataSet
        ' Reading with the schema restores the table and column layout that WriteXml stores at the
        ' end of this method.
        If IO.File.Exists(Application.StartupPath & "\Contacts.xml") Then
            newDataSet.ReadXml(New IO.StringReader(IO.File.ReadAllText(Application.StartupPath & "\Contacts.xml")), System.Data.XmlReadMode.ReadSchema)
        Else
            newDataSet.Tables.Add("Contacts")
            newDataSet.Tables("Contacts").Columns.Add("ContactName", GetType(String))
            newDataSet.Tables("Contacts").Columns.Add("PhoneNo", GetType(String))
            newDataSet.Tables("Contacts").Columns.Add("GroupName", GetType(String))
        End If

        For Each eachlistViewItem As ListViewItem In myContactsListView.Items
            Dim phoneNo As String = ""
            Dim name As String = ""

            ' colCount is the column index. Column 0 is the item's own Text, and later columns are
            ' read from SubItems at the same index. For example, with headers Name and Phone and
            ' Phone chosen, colCount 1 reads SubItems(1).
            Dim colCount As Integer = 0
            For Each column As ColumnHeader In myContactsListView.Columns
                ' Because the checks use ElseIf, picking the same column in both boxes fills only
                ' name. phoneNo then stays empty, so the row is always added.
                If column.Text = NameComboBox.Text Then
                    If colCount = 0 Then
                        name = eachlistViewItem.Text
                    Else
                        name = eachlistViewItem.SubItems(colCount).Text
                    End If
                ElseIf column.Text = PhoneNoComboBox.Text Then
                    If colCount = 0 Then
                        phoneNo = eachlistViewItem.Text
                    Else
                        phoneNo = eachlistViewItem.SubItems(colCount).Text
                    End If
                End If
                colCount += 1
            Next

            ' Group plus phone number is the match key, so the same number can sit in several
            ' groups; only the first match is updated. An empty number matches nothing, so a contact
            ' without one is added. Doubled single quotes keep names like O'Brien valid in the filter.
            Dim selectedRows As DataRow() = newDataSet.Tables("Contacts").Select("GroupName='" & GroupComboBox.Text.Replace("'", "''") & "' and PhoneNo='" & phoneNo.Replace("'", "''") & "'")
            If selectedRows.Length > 0 AndAlso phoneNo <> "" Then
                selectedRows(0).Item("ContactName") = name
                selectedRows(0).Item("PhoneNo") = phoneNo
                selectedRows(0).Item("GroupName") = GroupComboBox.Text
            Else
                Dim newRow As DataRow = newDataSet.Tables("Contacts").NewRow
                newRow.Item("ContactName") = name
                newRow.Item("PhoneNo") = phoneNo
                newRow.Item("GroupName") = GroupComboBox.Text
                newDataSet.Tables("Contacts").Rows.Add(newRow)
            End If
        Next

        ' WriteSchema stores the layout so the next ReadSchema load gives the same columns back.
        newDataSet.WriteXml(Application.StartupPath & "\Contacts.xml", System.Data.XmlWriteMode.WriteSchema)
        MessageBox.Show("Data saved")
        Me.Close()
    End Sub
End Class
