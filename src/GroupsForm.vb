''' <summary>
''' Keeps group names in a one-column table that is loaded from Groups.xml next to the executable
''' and bound to the grid. Picking a grid cell fills the name box, and Save and Remove then act on
''' the row matching that box and rewrite the whole file. Both buttons rely on Load having created
''' the table first.
''' </summary>
Public Class GroupsForm
    Private myGroups As DataSet
    Public LatestGroup As String

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Quotes are doubled so that a name containing an apostrophe is still a valid filter
        ' literal; a match means the name already exists, so no second row is added.
        Dim myRows As DataRow() = myGroups.Tables("Groups").Select("GroupName='" + NameTextBox.Text.Replace("'", "''") + "'")
        If myRows.Length > 0 Then
            myRows(0)("GroupName") = NameTextBox.Text
        Else
            Dim myNewRow As DataRow = myGroups.Tables("Groups").NewRow
            myNewRow("GroupName") = NameTextBox.Text
            myGroups.Tables("Groups").Rows.Add(myNewRow)
        End If
        LatestGroup = NameTextBox.Text
        ' The schema is written with the rows so that Load can rebuild the table and its string
        ' column through ReadSchema.
        myGroups.WriteXml(Application.StartupPath + "\Groups.xml", XmlWriteMode.WriteSchema)
        NameTextBox.Text = ""
    End Sub

    Private Sub GroupsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IO.File.Exists(Application.StartupPath + "\Groups.xml") Then
            myGroups = New DataSet
            myGroups.ReadXml(New IO.StringReader(IO.File.ReadAllText(Application.StartupPath + "\Groups.xml")), XmlReadMode.ReadSchema)
        Else
            myGroups = New DataSet
            ' With no file yet, an empty table with one string column is built so that Save has
            ' somewhere to add rows.
            myGroups.Tables.Add("Groups")
            myGroups.Tables("Groups").Columns.Add("GroupName", GetType(String))
        End If
        GroupsDataGridView.AutoGenerateColumns = False
        GroupsDataGridView.DataSource = myGroups.Tables("Groups")
    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        If MessageBox.Show("Are you sure you want to remove", "Confirm!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Dim myRows As DataRow() = myGroups.Tables("Groups").Select("GroupName='" + NameTextBox.Text.Replace("'", "''") + "'")
            If myRows.Length > 0 Then
                ' Only the first match is removed, and the file below is rewritten even when
                ' nothing matched.
                myGroups.Tables("Groups").Rows.Remove(myRows(0))
            End If
            myGroups.WriteXml(Application.StartupPath + "\Groups.xml", XmlWriteMode.WriteSchema)
        End If
    End Sub

    Private Sub GroupsDataGridView_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GroupsDataGridView.RowEnter

    End Sub

    Private Sub GroupsDataGridView_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GroupsDataGridView.CellEnter
        If Not IsDBNull(GroupsDataGridView.CurrentRow.Cells(0)) Then
            ' Convert.ToString turns a null value into an empty string, so the box is simply
            ' cleared.
            NameTextBox.Text = Convert.ToString(GroupsDataGridView.CurrentRow.Cells(0).Value)
        End If
    End Sub
End Class
