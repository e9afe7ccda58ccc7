' A wizard form that imports contact rows from either an Excel XML spreadsheet or an Access
' database and hands the chosen columns to frmMainScreen. NextButton_Click moves through the
' panels in order: start, file choice, sheet or table choice, then column and phone-column choice.
' BackButton_Click goes back one step at a time. On the Excel path, ReadWorkbook fills
' m_TablesList, and the sheet picked from it sets myTable. On the Access path, AccessConn stays
' open from step 1 to Finish and supplies the table list and the column schema in FieldsTable, and
' ShowFields feeds both paths into the shared step 3.
Imports SMS_ClassLibrary
Imports NumericControl
Imports System.Data.OleDb


Public Class frmContacts
    Dim m_XMLData As New SortedList
    Dim m_ExcelData As New SortedList
    ''' <summary>
    ''' Filled by ReadWorkbook and bound to SheetComboBox, with SheetName shown and TableData used
    ''' as the value.
    ''' </summary>
    Dim m_TablesList As List(Of ExcelTables)

    Public Sub New()
        InitializeComponent()
        ' NextButton_Click has no Handles clause, so this line is its only wiring; without it the
        ' Next and Finish button does nothing.
        AddHandler NextButton.Click, AddressOf NextButton_Click
    End Sub

    ''' <summary>
    ''' One entry per worksheet that had at least one row; it holds the parsed table together with
    ''' the sheet's name, raw XML and header width.
    ''' </summary>
    Public Class ExcelTables
        Private _NoofColumns As Integer

        Public Property SheetName As String
        Public Property XMLData As String
        Public Property ColumnCount As Integer
            Get
                Return _NoofColumns
            End Get
            Set(ByVal value As Integer)
                _NoofColumns = value
            End Set
        End Property
        Public Property TableData As DataTable
    End Class
    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        FilePathTextBox.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub frmContacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
    ''' <summary>
    ''' Nothing in this form assigns it; the caller must set it before Finish, which replaces its
    ''' drop-down items with the checked column names.
    ''' </summary>
    Public Variables As ToolStripDropDownButton

    ''' <summary>
    ''' The sheet chosen on Excel step 2; Next from that step refuses to continue while it is
    ''' Nothing.
    ''' </summary>
    Dim myTable As DataTable
    Private Sub SheetComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SheetComboBox.SelectionChangeCommitted
        ' SelectedValue is the chosen entry's DataTable because ValueMember is "TableData".
        myTable = SheetComboBox.SelectedValue
        SheetDataGridView.DataSource = myTable

    End Sub
    ''' <summary>
    ''' Swaps the first selected item with the one above it, then reselects it at its new index and
    ''' refocuses the list so the selection stays visible. Nothing happens with no selection or when
    ''' the item is already first.
    ''' </summary>
    Private Sub Items_Up(ByVal View As ListView)
        Dim currentIndex As Integer, neighbourItem As ListViewItem
        Dim selectedItem As ListViewItem

        If View.SelectedItems.Count = 0 Then Exit Sub
        currentIndex = View.SelectedItems.Item(0).Index
        If currentIndex < 0 Then Exit Sub
        If currentIndex = 0 Then Exit Sub
        ' get the item above

        neighbourItem = View.Items(currentIndex - 1)
        selectedItem = View.Items(currentIndex)

        ' Removing the upper item first keeps currentIndex on the selected item. With A,B,C and C
        ' selected (index 2), the steps give A,C, then A,C,C, then A,C, then A,C,B. Clones keep each
        ' item's check mark and subitems.
        View.Items.RemoveAt(currentIndex - 1)

        View.Items.Insert(currentIndex - 1, selectedItem.Clone())
        View.Items.RemoveAt(currentIndex)

        View.Items.Insert(currentIndex, neighbourItem.Clone())
        View.Items(currentIndex - 1).Selected = True
        View.Focus()
    End Sub
    ''' <summary>
    ''' Mirror of Items_Up. With A,B,C and A selected (index 0), the steps give A,C, then A,A,C,
    ''' then A,C, then B,A,C, and index 1 (A) is reselected.
    ''' </summary>
    Private Sub Items_Down(ByVal View As ListView)
        Dim currentIndex As Integer, neighbourItem As ListViewItem
        Dim selectedItem As ListViewItem

        If View.SelectedItems.Count = 0 Then Exit Sub
        currentIndex = View.SelectedItems.Item(0).Index
        If currentIndex < 0 Then Exit Sub
        ' The last item has no item below it to swap with.
        If currentIndex = View.Items.Count - 1 Then Exit Sub
        ' get the item below

        neighbourItem = View.Items(currentIndex + 1)
        selectedItem = View.Items(currentIndex)

        View.Items.RemoveAt(currentIndex + 1)

        View.Items.Insert(currentIndex + 1, selectedItem.Clone())
        View.Items.RemoveAt(currentIndex)

        View.Items.Insert(currentIndex, neighbourItem.Clone())
        View.Items(currentIndex + 1).Selected = True
        View.Focus()
    End Sub

    Private Sub UpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpButton.Click
        Items_Up(FieldsListView)

    End Sub

    Private Sub DownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownButton.Click
        Items_Down(FieldsListView)
    End Sub

    ''' <summary>
    ''' Checks the panels in wizard order and steps back from the first visible one, so only one
    ''' branch runs. Both step 1 panels return to the start panel and disable Back.
    ''' </summary>
    Private Sub BackButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackButton.Click
        If Step1Panel.Visible = True Then

            StartPanel.Visible = True
            Step1Panel.Visible = False
            Step1AccessPanel.Visible = False
            Step2Panel.Visible = False
            Step2AccessPanel.Visible = False
            Step3Panel.Visible = False
            BackButton.Enabled = False
            Exit Sub
        End If

        If Step1AccessPanel.Visible = True Then

            StartPanel.Visible = True
            Step1Panel.Visible = False
            Step1AccessPanel.Visible = False
            Step2Panel.Visible = False
            Step2AccessPanel.Visible = False
            Step3Panel.Visible = False
            BackButton.Enabled = False
            Exit Sub
        End If

        If Step2Panel.Visible = True Then
            Step1Panel.Visible = True
            Step1AccessPanel.Visible = False
            Step2Panel.Visible = False
            Step2AccessPanel.Visible = False
            Step3Panel.Visible = False
            BackButton.Enabled = True
            Exit Sub
        End If
        If Step2AccessPanel.Visible = True Then
            Step1Panel.Visible = False
            Step1AccessPanel.Visible = True
            Step2Panel.Visible = False
            Step2AccessPanel.Visible = False
            Step3Panel.Visible = False
            BackButton.Enabled = True
            Exit Sub
        End If
        If Step3Panel.Visible = True Then
            Step1Panel.Visible = False
            Step1AccessPanel.Visible = False
            ' Step 3 is shared by both sources, so the radio button decides which step 2 panel to
            ' return to.
            If ExcelRadioButton.Checked = True Then
                Step2Panel.Visible = True
                Step2AccessPanel.Visible = False
            Else
                Step2Panel.Visible = False
                Step2AccessPanel.Visible = True
            End If
            Step3Panel.Visible = False
            BackButton.Enabled = True
            ' ShowFields renamed the button to Finish on entering step 3.
            NextButton.Text = "&Next >"
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Picking the phone column also checks its item so it is imported. A previously picked phone
    ''' column stays checked.
    ''' </summary>
    Private Sub PhoneField_SelectionCommited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhoneFieldComboBox.SelectionChangeCommitted

        If PhoneFieldComboBox.Text <> "" Then
            For Each Item As ListViewItem In FieldsListView.Items
                If Item.Text = PhoneFieldComboBox.Text Then
                    Item.Checked = True
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Closes without setting frmMainScreen's imported data.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Me.Close()
    End Sub

    Private Sub BrowseAccessButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseAccessButton.Click
        If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        FilePathAccessTextBox.Text = OpenFileDialog1.FileName
    End Sub
    ''' <summary>
    ''' Opened on Access step 1 and closed after Finish fills the data.
    ''' </summary>
    Dim AccessConn As OleDbConnection
    Dim FieldsTable As DataTable
    Private Sub TablesComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TablesComboBox.SelectionChangeCommitted
        ' The restrictions are catalog, schema and table name, giving one schema row per column of
        ' the chosen table; COLUMN_NAME is read from these rows on the next step.
        FieldsTable = AccessConn.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Columns, New Object() {vbNullString, vbNullString, TablesComboBox.Text})
        ' Only the columns designed on the grid are shown, not every field of the schema table.
        AccessFieldsDataGridView.AutoGenerateColumns = False
        AccessFieldsDataGridView.DataSource = FieldsTable

    End Sub

    ''' <summary>
    ''' Each branch checks its input and returns without changing panels on failure, so the wizard
    ''' advances only on valid input.
    ''' </summary>
    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If StartPanel.Visible Then
            StartPanel.Visible = False
            Step1Panel.Visible = ExcelRadioButton.Checked
            Step1AccessPanel.Visible = Not ExcelRadioButton.Checked
            BackButton.Enabled = True
        ElseIf Step1Panel.Visible Then
            If Not IO.File.Exists(FilePathTextBox.Text) Then
                MessageBox.Show("Choose the Excel XML file to import")
                Exit Sub
            End If
            Try
                ReadWorkbook(FilePathTextBox.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            ' Clears any earlier sheet choice so a freshly read workbook needs a new pick.
            myTable = Nothing
            SheetComboBox.DataSource = m_TablesList
            SheetComboBox.DisplayMember = "SheetName"
            SheetComboBox.ValueMember = "TableData"
            ' Leaves nothing selected; myTable is set only when the user commits a selection.
            SheetComboBox.SelectedIndex = -1
            Step1Panel.Visible = False
            Step2Panel.Visible = True
        ElseIf Step1AccessPanel.Visible Then
            ' Builds a Jet 4.0 connection string from the chosen file path and the password box.
            AccessConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilePathAccessTextBox.Text & ";Jet OLEDB:Database Password=" & PasswordTextBox.Text)
            Try
                AccessConn.Open()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            FieldsTable = Nothing
            ' The "TABLE" type restriction lists user tables only, leaving out views and system
            ' tables.
            TablesComboBox.DataSource = AccessConn.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            TablesComboBox.DisplayMember = "TABLE_NAME"
            TablesComboBox.SelectedIndex = -1
            Step1AccessPanel.Visible = False
            Step2AccessPanel.Visible = True
        ElseIf Step2Panel.Visible Then
            If myTable Is Nothing Then
                MessageBox.Show("Select a sheet")
                Exit Sub
            End If
            ' Column names come from the sheet's header row as parsed by ReadWorkbook.
            ShowFields(From Column As DataColumn In myTable.Columns Select Column.ColumnName)
        ElseIf Step2AccessPanel.Visible Then
            If FieldsTable Is Nothing Then
                MessageBox.Show("Select a table")
                Exit Sub
            End If
            ShowFields(From Field As DataRow In FieldsTable.Rows Select CStr(Field("COLUMN_NAME")))
        Else
            ' Finish step: it needs a phone column and at least one checked column.
            If PhoneFieldComboBox.Text = "" OrElse FieldsListView.CheckedItems.Count = 0 Then
                MessageBox.Show("Select the phone column and the columns to import")
                Exit Sub
            End If
            Dim Columns As New List(Of String)
            Variables.DropDownItems.Clear()
            ' CheckedItems follow list order, so moves made with Up and Down set the order of the
            ' imported columns.
            For Each Item As ListViewItem In FieldsListView.CheckedItems
                Columns.Add(Item.Text)
                ' Each checked column becomes a menu item handled by
                ' frmMainScreen.ToolStripVariables_Click.
                Variables.DropDownItems.Add(Item.Text, My.Resources.applications4, AddressOf frmMainScreen.ToolStripVariables_Click)
            Next
            If ExcelRadioButton.Checked Then
                ' ToTable with distinct False keeps every row but copies only the checked columns,
                ' in list order.
                frmMainScreen.ImportedData = myTable.DefaultView.ToTable(False, Columns.ToArray)
            Else
                Dim Data As New DataSet
                ' Brackets allow names with spaces; with columns Name and Phone and table People
                ' this gives SELECT [Name], [Phone] FROM [People].
                Dim Adapter As New OleDbDataAdapter("SELECT [" & String.Join("], [", Columns) & "] FROM [" & TablesComboBox.Text & "]", AccessConn)
                Adapter.Fill(Data)
                AccessConn.Close()
                frmMainScreen.ImportedData = Data.Tables(0)
            End If
            frmMainScreen.PhoneField = PhoneFieldComboBox.Text
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lists the chosen sheet's or table's columns for step 3.
    ''' </summary>
    Private Sub ShowFields(ByVal Names As IEnumerable(Of String))
        ' Clearing both lists stops names piling up when the user goes back and comes forward
        ' again.
        FieldsListView.Items.Clear()
        PhoneFieldComboBox.Items.Clear()
        For Each Name As String In Names
            FieldsListView.Items.Add(Name)
            PhoneFieldComboBox.Items.Add(Name)
        Next
        Step2Panel.Visible = False
        Step2AccessPanel.Visible = False
        Step3Panel.Visible = True
        NextButton.Text = "&Finish"
    End Sub

    ''' <summary>
    ''' Reads each worksheet of an Excel XML spreadsheet into a table whose first row names the
    ''' columns; sheets without rows are left out.
    ''' </summary>
    Private Sub ReadWorkbook(ByVal FileName As String)
        Dim Workbook As New Xml.XmlDocument
        ' Without a resolver the load does not fetch external DTDs or entities.
        Workbook.XmlResolver = Nothing
        Workbook.Load(FileName)
        m_TablesList = New List(Of ExcelTables)
        For Each Sheet As Xml.XmlElement In Workbook.GetElementsByTagName("Worksheet")
            ' The table takes its name from the value of the sheet element's first attribute.
            Dim Table As New DataTable(Sheet.Attributes(0).Value)
            For Each Row As Xml.XmlNode In Sheet.GetElementsByTagName("Row")
                ' ss:Index gives a cell's column, from 1, where empty cells before it were left out.
                Dim Cells As New List(Of String)
                For Each Cell As Xml.XmlElement In Row.ChildNodes
                    Dim Index As String = Cell.GetAttribute("Index", "urn:schemas-microsoft-com:office:spreadsheet")
                    ' With a first cell "A" and a next cell carrying Index 4, padding brings Cells
                    ' to A,"","" before the cell's text is added as the fourth value.
                    Do While Index <> "" AndAlso Cells.Count < CInt(Index) - 1
                        Cells.Add("")
                    Loop
                    Cells.Add(Cell.InnerText)
                Next
                ' The first row of a sheet becomes the header. Later rows with fewer cells than
                ' headers leave the remaining columns DBNull.
                If Table.Columns.Count = 0 Then
                    For Each Cell As String In Cells
                        ' A repeated header gets its column's number, as Name3.
                        Table.Columns.Add(If(Table.Columns.Contains(Cell), Cell & Table.Columns.Count + 1, Cell), GetType(String))
                    Next
                Else
                    ' Cells past the last header have no column and are left out.
                    Table.Rows.Add(Cells.Take(Table.Columns.Count).ToArray)
                End If
            Next
            If Table.Columns.Count > 0 Then
                ' ColumnCount records the header width, and XMLData keeps the sheet's raw inner
                ' XML.
                m_TablesList.Add(New ExcelTables With {.SheetName = Table.TableName, .XMLData = Sheet.InnerXml, .ColumnCount = Table.Columns.Count, .TableData = Table})
            End If
        Next
    End Sub
End Class
